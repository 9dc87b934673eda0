Imports slwslib

''' <summary>One test per job of shared/JOBS.md, through frmMain's own handlers.</summary>
Public Class Jobs
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own temporary
    ''' library holding the empty manufacturer folders Acme and Generic.
    ''' </summary>
    Private ReadOnly Library As String = NewLibrary("Acme", "Generic")

    ''' <summary>Every public field, and those of each parameter and preset, are equal.</summary>
    Private Shared Sub AssertSameFields(ByVal A As Object, ByVal B As Object)
        ' Reflection visits every public property, the XmlIgnore ones such as Image included, and
        ' GUID and LibGUID as well, so a reloaded fixture must keep its identity to pass.
        For Each P As PropertyInfo In A.GetType().GetProperties()
            Dim X As Object = P.GetValue(A), Y As Object = P.GetValue(B)
            ' Parameter and Presets are compared element by element through late-bound Count and
            ' indexer; clsParameter and clsPreset have no Equals of their own, so each element is
            ' walked by this same method.
            If TypeOf X Is IList Then
                Assert.Equal(X.Count, Y.Count)
                For I As Integer = 0 To X.Count - 1
                    AssertSameFields(X(I), Y(I))
                Next
            Else
                ' Strings, numbers, Booleans and enum values are compared by value, so a MinBeam
                ' of 12.5 must come back as exactly 12.5.
                Assert.Equal(X, Y)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The manufacturer combo holds DirectoryInfo items, one per library subfolder; the names are
    ''' sorted first because folder enumeration order is not fixed.
    ''' </summary>
    <Fact()> Public Sub J1_LoadListsTheLibrarysManufacturers()
        Using F As frmMain = Start(Library)
            Dim Names = CType(Member(F, "cmbManuf"), ComboBox).Items.Cast(Of DirectoryInfo).Select(Function(D) D.Name)
            Assert.Equal({"Acme", "Generic"}, Names.OrderBy(Function(N) N))
        End Using
    End Sub

    <Fact()> Public Sub J2_ChosenAndNewManufacturerBecomeTheFixtures()
        Using F As frmMain = Start(Library)
            Dim C As ComboBox = CType(Member(F, "cmbManuf"), ComboBox)
            ' Choosing an entry runs the combo's change handler at once, which copies the folder
            ' name into Manufacturer.
            C.SelectedIndex = 0
            Assert.Equal(CType(C.SelectedItem, DirectoryInfo).Name, Fixture(F).Manufacturer)
            ' The name is typed into the input box; the handler must create the folder, select it
            ' and set it on the fixture.
            Answer(Sub() Handle(F, "bNewEntry_Click"), "Cirrus")
            Assert.True(Directory.Exists(Path.Combine(Library, "Cirrus")))
            Assert.Equal("Cirrus", CType(C.SelectedItem, DirectoryInfo).Name)
            Assert.Equal("Cirrus", Fixture(F).Manufacturer)
        End Using
    End Sub

    <Fact()> Public Sub J3_GeneralEntriesAreKeptInTheFixture()
        Using F As frmMain = Start(Library)
            ' Or rather than OrElse runs every Enter, and each returns True only when its box
            ' refuses the text, so False means all six were accepted.
            Assert.False(Enter(F, "txtName", "Spot") Or Enter(F, "txtRev", "1.2") Or Enter(F, "txtWinkPan", "540") Or
                Enter(F, "txtWinkTilt", "270") Or Enter(F, "txtWinkMinBeam", "12") Or Enter(F, "txtWinkmaxBeam", "40"))
            For Each Box As String In {"chkShowPT", "chkShowDim", "chkShowRGB", "chkShowShut"}
                CType(Member(F, Box), CheckBox).Checked = True
            Next
            Dim X As clsFixture = Fixture(F)
            Assert.Equal({"Spot", "1.2"}, {X.Name, X.Revision})
            Assert.Equal({540.0F, 270.0F, 12.0F, 40.0F}, {X.MaxPan, X.MaxTilt, X.MinBeam, X.MaxBeam})
            Assert.True(X.ShowPanTilt And X.ShowDimmer And X.ShowRGB And X.ShowShutter)
            Assert.True(CBool(Member(F, "ChangeData")))
        End Using
    End Sub

    <Fact()> Public Sub J4_PictureIsShownAndRemoved()
        ' A 4 by 4 PNG is written into the library root, and after picking it only the bare file
        ' name spot.png is kept.
        Dim Pic As String = Path.Combine(Library, "spot.png")
        Using B As New Drawing.Bitmap(4, 4)
            B.Save(Pic, Drawing.Imaging.ImageFormat.Png)
        End Using
        Using F As frmMain = Start(Library)
            Dim Box As PictureBox = CType(Member(F, "pImage"), PictureBox)
            Answer(Sub() Handle(F, "bGetPic_Click"), Pic)
            Assert.Equal("spot.png", Fixture(F).ImageFile)
            Assert.NotNull(Box.BackgroundImage)
            Handle(F, "bDelPic_Click")
            Assert.Equal("", Fixture(F).ImageFile)
            Assert.Null(Box.BackgroundImage)
        End Using
    End Sub

    <Fact()> Public Sub J5_ParametersAreAddedEditedAndDeleted()
        Using F As frmMain = Start(Library)
            Answer(Sub() Handle(F, "bNewPar_Click"), "pan")
            Answer(Sub() Handle(F, "bNewPar_Click"), "dimmer")
            Dim P As clsParameter = Fixture(F).Parameter(1)
            ' Typed names are upper-cased and the short name is their first five letters: dimmer
            ' becomes DIMMER and DIMME, on channel 2 after PAN's 1.
            Assert.Equal({"DIMMER", "DIMME"}, {P.Name, P.ShortName})
            Assert.Equal(2, P.Channel)
            ' Columns 3 and 6 of row 1 open editors answered with Dimmer and 200; column 11, HTP,
            ' toggles without a dialog, so it is called without Answer.
            Answer(Sub() RightClick(F, "dgv1", 3, 1), "Dimmer")
            Answer(Sub() RightClick(F, "dgv1", 6, 1), "200")
            RightClick(F, "dgv1", 11, 1)
            Assert.Equal(SystemFunktionen.Dimmer, P.Funktion)
            Assert.Equal(200, P.Max)
            Assert.True(P.HTP)
            Dim Row As DataGridViewRow = CType(Member(F, "dgv1"), DataGridView).Rows(1)
            Assert.Equal({"Dimmer", "200", "True"}, {Row.Cells(3).Value.ToString, Row.Cells(6).Value.ToString, Row.Cells(11).Value.ToString})
            CType(Member(F, "dgv1"), DataGridView).ClearSelection()
            Row.Cells(1).Selected = True
            ' Deletion takes the rows of the selected cells; Yes confirms it, leaving only PAN.
            Answer(Sub() Handle(F, "bDelPar_Click"), "Yes")
            Assert.Equal({"PAN"}, Fixture(F).Parameter.Select(Function(X) X.Name))
            ' The presets tab follows the shorter list.
            CType(Member(F, "cmbGetPar"), ComboBox).SelectedIndex = 0
            ' Assert.Same checks the chosen parameter is the fixture's own object, not a copy, so
            ' edits on the presets tab reach it.
            Assert.Same(Fixture(F).Parameter(0), Member(F, "AktParameter"))
        End Using
    End Sub

    <Fact()> Public Sub J6_PresetsAreAddedEditedAndDeleted()
        Using F As frmMain = Start(Library)
            Answer(Sub() Handle(F, "bNewPar_Click"), "dimmer")
            Dim C As ComboBox = CType(Member(F, "cmbGetPar"), ComboBox)
            ' A new parameter becomes the chosen entry of the presets tab's combo.
            Assert.Equal("DIMMER", C.GetItemText(C.SelectedItem))
            Answer(Sub() Handle(F, "bNewPreset_Click"), "voll")
            Answer(Sub() RightClick(F, "dgv2", 2, 0), "255")
            Dim P As clsPreset = Fixture(F).Presets.Single()
            ' The key is upper-cased, VOLL, and the preset is tied to DIMMER through
            ' ParameterGUID.
            Assert.Equal({"VOLL", "DIMMER"}, {P.KeyName, P.ParameterGUID})
            Assert.Equal(255, P.Send)
            Assert.Equal("255", CType(Member(F, "dgv2"), DataGridView).Rows(0).Cells(2).Value.ToString)
            Answer(Sub() Handle(F, "bDelPreset_Click"), "Yes")
            Assert.Empty(Fixture(F).Presets)
            Assert.Equal(0, CType(Member(F, "dgv2"), DataGridView).Rows.Count)
        End Using
    End Sub

    <Fact()> Public Sub J7_J8_SavedFixtureOpensWithEveryField()
        Dim File As String = Path.Combine(Library, "Acme", "Spot.xml")
        Dim Saved As clsFixture = Sample()
        Using F As frmMain = Start(Library)
            Display(F, Saved)
            ' Save As asks for a path; New then runs without Answer, so it must open no dialog,
            ' which holds only if saving cleared the change flag.
            Answer(Sub() Handle(F, "DasAktuelleGerätSpeichernUnterToolStripMenuItem_Click"), File)
            Handle(F, "EinNeuesGerätErstellenToolStripMenuItem_Click")
            Answer(Sub() Handle(F, "ToolStripButton2_Click"), File)
            ' Every field must survive the save and reload, and the tabs must show them, the
            ' Funktion column as the enum name Pan.
            AssertSameFields(Saved, Fixture(F))
            Assert.Equal("Spot", CType(Member(F, "txtName"), TextBox).Text)
            Assert.Equal("Acme", CType(CType(Member(F, "cmbManuf"), ComboBox).SelectedItem, DirectoryInfo).Name)
            Assert.Equal("Pan", CType(Member(F, "dgv1"), DataGridView).Rows(0).Cells(3).Value)
            Assert.False(CBool(Member(F, "ChangeData")))
        End Using
    End Sub

    <Fact()> Public Sub J7_SaveAsksForAFileOnlyWhenThereIsNone()
        Dim File As String = Path.Combine(Library, "Spot.xml")
        Using F As frmMain = Start(Library)
            Display(F, Sample())
            Answer(Sub() Handle(F, "ToolStripButton3_Click"), File)
            Fixture(F).Revision = "3"
            ' Setting Revision directly bypasses the form's handlers, so the change flag is set by
            ' hand.
            SetMember(F, "ChangeData", True)
            ' This Save runs without Answer, so it must write to the file chosen before without a
            ' dialog.
            Handle(F, "ToolStripButton3_Click")
            Assert.Equal("3", FileIO.ImportFixture(New FileInfo(File)).Revision)
            Assert.False(CBool(Member(F, "ChangeData")))
        End Using
    End Sub

    <Fact()> Public Sub J8_BundledFixtureOpens()
        ' CodeBase is a file URI of the app's assembly; LocalPath turns it into a path beside
        ' which the Library folder is looked up.
        Dim Bundled As String = Path.Combine(Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath), "Library", "Fixtures", "Generic", "LED PAR RGB.xml")
        Using F As frmMain = Start(Library)
            Answer(Sub() Handle(F, "EinVorhandenesGerätÖffnenToolStripMenuItem_Click"), Bundled)
            Assert.Equal("LED PAR RGB", CType(Member(F, "txtName"), TextBox).Text)
            Assert.Equal("Generic", CType(CType(Member(F, "cmbManuf"), ComboBox).SelectedItem, DirectoryInfo).Name)
            Assert.Equal(Fixture(F).Parameter.Count, CType(Member(F, "dgv1"), DataGridView).Rows.Count)
            Assert.Equal(Bundled, Member(F, "LastFileName"))
        End Using
    End Sub

    <Fact()> Public Sub J8_FileThatIsNoFixtureGivesAnEmptyFixture()
        Dim Bad As String = Path.Combine(Library, "bad.xml")
        ' Well-formed XML that is not a fixture makes ImportFixture return Nothing.
        IO.File.WriteAllText(Bad, "<Liste><Eintrag /></Liste>")
        Using F As frmMain = Start(Library)
            Display(F, Sample())
            ' The answers are the file to open, then OK on the message that follows; the form then
            ' shows an empty fixture and forgets the file name.
            Answer(Sub() Handle(F, "ToolStripButton2_Click"), Bad, "OK")
            Assert.Equal("", Fixture(F).Name)
            Assert.Empty(Fixture(F).Parameter)
            Assert.Equal("", Member(F, "LastFileName"))
        End Using
    End Sub

    <Fact()> Public Sub J9_NewFixtureAfterDiscardingChanges()
        Using F As frmMain = Start(Library)
            Dim X As clsFixture = Sample()
            X.Image = New Drawing.Bitmap(2, 2)
            Display(F, X)
            ' Unticking a box marks the fixture as changed, so New asks whether to save; No
            ' discards it, picture included.
            CType(Member(F, "chkShowPT"), CheckBox).Checked = False
            Answer(Sub() Handle(F, "ToolStripButton1_Click"), "No")
            Assert.Equal("", Fixture(F).Name)
            Assert.Null(CType(Member(F, "pImage"), PictureBox).BackgroundImage)
            Assert.Empty(Fixture(F).Parameter)
            Assert.Equal("", CType(Member(F, "txtName"), TextBox).Text)
            ' The empty fixture counts as unchanged: a second New asks nothing.
            Answer(Sub() Handle(F, "EinNeuesGerätErstellenToolStripMenuItem_Click"))
        End Using
    End Sub

    <Fact()> Public Sub J10_CopyGetsNewIdentityAndLeavesTheSource()
        Dim File As String = Path.Combine(Library, "Kopie.xml")
        Using F As frmMain = Start(Library)
            Dim Source As clsFixture = Sample()
            Display(F, Source)
            SetMember(F, "LastFileName", "Spot.xml")
            ' Yes answers the copy command's question; the copy takes the prefix Kopie von and new
            ' GUID and LibGUID values.
            Answer(Sub() Handle(F, "NeuesGerätVonKopieErstellenToolStripMenuItem_Click"), "Yes")
            Dim Copy As clsFixture = Fixture(F)
            Assert.Equal("Kopie von Spot", Copy.Name)
            Assert.NotEqual(Source.GUID, Copy.GUID)
            Assert.NotEqual(Source.LibGUID, Copy.LibGUID)
            ' Editing the copy must leave the source's parameter and preset objects untouched, so
            ' the copy needs its own objects.
            Copy.Parameter(0).Name = "TILT"
            Copy.Presets(0).Send = 1
            Assert.Equal({"Spot", "PAN"}, {Source.Name, Source.Parameter(0).Name})
            Assert.Equal(128, Source.Presets(0).Send)
            Assert.False(CBool(Member(F, "ChangeData")))
            ' Save asks for a file, so the copy does not reuse Spot.xml.
            Answer(Sub() Handle(F, "ToolStripButton3_Click"), File)
            Assert.True(IO.File.Exists(File))
        End Using
    End Sub

    <Fact()> Public Sub J11_ExitAsksToSaveAndCancelStays()
        Dim File As String = Path.Combine(Library, "Ende.xml")
        ' No Using here, since the last exit closes the form.
        Dim F As frmMain = Start(Library)
        SetMember(F, "ChangeData", True)
        Answer(Sub() Handle(F, "BeendenToolStripMenuItem_Click"), "Cancel")
        Assert.True(F.Visible)
        ' Cancelling the save dialog after Yes stays too, and keeps the changes.
        Answer(Sub() Handle(F, "BeendenToolStripMenuItem_Click"), "Yes", "Cancel")
        Assert.True(F.Visible)
        ' Yes with a path saves the file and then closes the form.
        Answer(Sub() Handle(F, "BeendenToolStripMenuItem_Click"), "Yes", File)
        Assert.False(F.Visible)
        Assert.True(IO.File.Exists(File))
    End Sub
End Class
