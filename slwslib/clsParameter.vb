''' <summary>
''' Holds one parameter of a fixture: channel, names, function, value limits and flags, all written
''' to the fixture file except Selekt. Copy is a memberwise copy; every field is a value or a
''' string, so a copy shares nothing mutable.
''' </summary>
Public Class clsParameter
    Public Property Channel As Integer
    Public Property Name As String = ""
    Public Property ShortName As String = ""
    Public Property Funktion As SystemFunktionen
    Public Property Min As Integer
    Public Property Home As Integer
    Public Property Max As Integer
    Public Property BlackoutValue As Integer
    Public Property FlashValue As Integer
    Public Property BlackoutEnabled As Boolean
    Public Property FlashEnabled As Boolean
    Public Property HTP As Boolean
    Public Property Snap As Boolean
    ''' <summary>
    ''' The editor's selection mark. It is not written to the file.
    ''' </summary>
    <XmlIgnore()> Public Property Selekt As Boolean

    ''' <summary>
    ''' Lists and combo boxes that show a parameter without a display member show its Name.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return Name
    End Function

    Friend Function Copy() As clsParameter
        Return CType(MemberwiseClone(), clsParameter)
    End Function
End Class
