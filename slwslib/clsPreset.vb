Public Class clsPreset
    Public Property KeyName As String = ""
    ''' <summary>
    ''' Holds the Name of the parameter that the preset belongs to.
    ''' </summary>
    Public Property ParameterGUID As String = ""
    Public Property Min As Integer
    Public Property Send As Integer
    Public Property Max As Integer

    Friend Function Copy() As clsPreset
        Return CType(MemberwiseClone(), clsPreset)
    End Function
End Class
