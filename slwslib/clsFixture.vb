Public Class clsFixture
    Implements ICloneable

    Public Property Name As String = ""
    Public Property Revision As String = ""
    Public Property Manufacturer As String = ""
    ''' <summary>
    ''' The picture's file name, resolved against the library root by the editor.
    ''' </summary>
    Public Property ImageFile As String = ""
    Public Property MaxPan As Single
    Public Property MaxTilt As Single
    Public Property MinBeam As Single
    Public Property MaxBeam As Single
    Public Property ShowPanTilt As Boolean
    Public Property ShowDimmer As Boolean
    Public Property ShowRGB As Boolean
    Public Property ShowShutter As Boolean
    ''' <summary>
    ''' Held in memory only. The file keeps ImageFile.
    ''' </summary>
    <XmlIgnore()> Public Property Image As System.Drawing.Image
    ''' <summary>
    ''' A BindingList, so a control bound to it follows every add, remove and swap.
    ''' </summary>
    Public Property Parameter As New BindingList(Of clsParameter)
    Public Property Presets As New List(Of clsPreset)
    Public Property GUID As String = System.Guid.NewGuid.ToString
    Public Property LibGUID As String = System.Guid.NewGuid.ToString

    ''' <summary>
    ''' The copy has its own parameter and preset objects, so editing it leaves this fixture as it is.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim F As clsFixture = CType(MemberwiseClone(), clsFixture)
        F.Parameter = New BindingList(Of clsParameter)(Parameter.Select(Function(P) P.Copy()).ToList())
        F.Presets = Presets.ConvertAll(Function(P) P.Copy())
        Return F
    End Function
End Class
