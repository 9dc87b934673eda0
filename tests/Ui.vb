Imports slwslib

''' <summary>
''' Starts frmMain as the program does and answers its modal dialogs (InputBox, MsgBox, file
''' dialogs, frmGetFromCombo) from a timer that runs inside their message loop.
''' </summary>
Module Ui
    ''' <summary>Every dialog answered so far. Under Mono a closed dialog can stay in OpenForms.</summary>
    Private ReadOnly Seen As New HashSet(Of Form)
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>A new library folder holding the given manufacturer folders.</summary>
    Function NewLibrary(ParamArray Manufacturers() As String) As String
        Dim L As String = Path.Combine(Path.GetTempPath(), "wsfe-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(L)
        For Each M As String In Manufacturers
            Directory.CreateDirectory(Path.Combine(L, M))
        Next
        Return L
    End Function

    ''' <summary>A fixture with every field set, two parameters and a preset for each.</summary>
    Function Sample() As clsFixture
        Dim X As New clsFixture With {.Name = "Spot", .Revision = "2", .Manufacturer = "Acme", .ImageFile = "spot.png", .MaxPan = 540, .MaxTilt = 270,
            .MinBeam = 12.5, .MaxBeam = 40, .ShowPanTilt = True, .ShowDimmer = True, .ShowRGB = True, .ShowShutter = True}
        X.Parameter.Add(New clsParameter With {.Channel = 1, .Name = "PAN", .ShortName = "PAN", .Funktion = SystemFunktionen.Pan, .Min = 1, .Home = 128,
            .Max = 254, .BlackoutValue = 3, .FlashValue = 4, .BlackoutEnabled = True, .FlashEnabled = True, .HTP = True, .Snap = True})
        X.Parameter.Add(New clsParameter With {.Channel = 2, .Name = "DIMMER", .ShortName = "DIMME", .Funktion = SystemFunktionen.Dimmer})
        X.Presets.Add(New clsPreset With {.KeyName = "MITTE", .ParameterGUID = "PAN", .Min = 120, .Send = 128, .Max = 136})
        X.Presets.Add(New clsPreset With {.KeyName = "VOLL", .ParameterGUID = "DIMMER", .Send = 255, .Max = 255})
        Return X
    End Function

    ''' <summary>Sets LibraryPath, then creates and shows the main form, which runs frmMain_Load.</summary>
    Function Start(ByVal Library As String) As frmMain
        Dim S = CType(GetType(frmMain).Assembly.GetType("wsFixtureEditor.My.MySettings").GetProperty("Default").GetValue(Nothing), Configuration.ApplicationSettingsBase)
        S("LibraryPath") = Library
        Dim F As New frmMain
        F.Show()
        Return F
    End Function

    Function Member(ByVal O As Object, ByVal Name As String) As Object
        Dim P As PropertyInfo = O.GetType().GetProperty(Name, Flags)
        If P IsNot Nothing Then Return P.GetValue(O)
        Return O.GetType().GetField(Name, Flags).GetValue(O)
    End Function

    Sub SetMember(ByVal O As Object, ByVal Name As String, ByVal Value As Object)
        O.GetType().GetField(Name, Flags).SetValue(O, Value)
    End Sub

    ''' <summary>Shows X on all tabs, unchanged, as the open handler does after reading a file.</summary>
    Sub Display(ByVal F As frmMain, ByVal X As clsFixture)
        SetMember(F, "AktFixture", X)
        F.GetType().GetMethod("ShowAll", Flags).Invoke(F, Nothing)
        SetMember(F, "ChangeData", False)
    End Sub

    Function Fixture(ByVal F As frmMain) As clsFixture
        Return CType(Member(F, "AktFixture"), clsFixture)
    End Function

    ''' <summary>Runs a handler of the form as its control would, with the given arguments.</summary>
    Sub Handle(ByVal F As frmMain, ByVal Handler As String, Optional ByVal Sender As Object = Nothing, Optional ByVal E As Object = Nothing)
        F.GetType().GetMethod(Handler, Flags).Invoke(F, New Object() {Sender, If(E, EventArgs.Empty)})
    End Sub

    ''' <summary>Types Text into a box of tab 1 and leaves it. Returns True when the box refuses it.</summary>
    Function Enter(ByVal F As frmMain, ByVal Box As String, ByVal Text As String) As Boolean
        Dim T As TextBox = CType(Member(F, Box), TextBox)
        T.Text = Text
        Dim E As New ComponentModel.CancelEventArgs
        Handle(F, Box & "_Validating", T, E)
        Return E.Cancel
    End Function

    ''' <summary>Selects the given rows in one column of a grid and right-clicks it.</summary>
    Sub RightClick(ByVal F As frmMain, ByVal Grid As String, ByVal Column As Integer, ParamArray Rows() As Integer)
        Dim G As DataGridView = CType(Member(F, Grid), DataGridView)
        G.ClearSelection()
        For Each R As Integer In Rows
            G.Rows(R).Cells(Column).Selected = True
        Next
        Handle(F, Grid & "_CellMouseUp", G, New DataGridViewCellMouseEventArgs(Column, Rows(0), 0, 0, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)))
    End Sub

    ''' <summary>
    ''' Runs Action and answers each modal dialog it opens with the next answer: the text of a button
    ''' to click, or else a value to enter before clicking OK, Open or Save. Fails on a dialog with no
    ''' answer left, and on answers left over.
    ''' </summary>
    Sub Answer(ByVal Action As Action, ParamArray Answers() As String)
        Dim Left As New Queue(Of String)(Answers)
        Dim Unexpected As String = Nothing
        Using T As New Timer With {.Interval = 50}
            AddHandler T.Tick, Sub()
                                   For Each D As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       If Not D.Modal OrElse Not Seen.Add(D) Then Continue For
                                       If Left.Count = 0 Then
                                           Unexpected = D.GetType().Name
                                           D.Close()
                                       Else
                                           Reply(D, Left.Dequeue())
                                       End If
                                   Next
                               End Sub
            T.Start()
            Action()
        End Using
        Assert.Null(Unexpected)
        Assert.Empty(Left)
    End Sub

    Private Sub Reply(ByVal D As Form, ByVal A As String)
        Dim All As List(Of Control) = D.Controls.Cast(Of Control).ToList()
        Dim B As Button = All.OfType(Of Button).FirstOrDefault(Function(X) X.Text = A)
        If B Is Nothing Then
            ' A box to type in comes first. A file dialog's file type list is a drop-down list too.
            Dim IsList As Func(Of Control, Boolean) = Function(X) TypeOf X Is ComboBox AndAlso CType(X, ComboBox).DropDownStyle = ComboBoxStyle.DropDownList
            Dim Box As Control = All.Where(Function(X) TypeOf X Is TextBox OrElse X.GetType() Is GetType(ComboBox)).OrderBy(IsList).First()
            If IsList(Box) Then CType(Box, ComboBox).SelectedItem = A Else Box.Text = A
            B = All.OfType(Of Button).First(Function(X) {"OK", "Open", "Save"}.Contains(X.Text))
        End If
        B.PerformClick()
    End Sub
End Module
