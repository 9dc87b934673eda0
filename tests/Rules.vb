Imports slwslib

''' <summary>The rules that the jobs rest on.</summary>
Public Class Rules
    Private ReadOnly Library As String = NewLibrary("Acme", "Generic")

    ''' <summary>
    ''' Joins the names in list order with spaces, so an order check reads like B C A D.
    ''' </summary>
    Private Shared Function Names(ByVal F As frmMain) As String
        Return String.Join(" ", Fixture(F).Parameter.Select(Function(P) P.Name))
    End Function

    <Fact()> Public Sub CopyLibraryFolders_CopiesOnlyWhatIsMissing()
        ' Source holds a.xml at its root, Acme/b.xml and Acme/Alt/c.xml; Dest already has its own
        ' a.xml.
        Dim Source As String = NewLibrary(Path.Combine("Acme", "Alt"))
        File.WriteAllText(Path.Combine(Source, "a.xml"), "neu")
        File.WriteAllText(Path.Combine(Source, "Acme", "b.xml"), "b")
        File.WriteAllText(Path.Combine(Source, "Acme", "Alt", "c.xml"), "c")
        Dim Dest As String = NewLibrary()
        File.WriteAllText(Path.Combine(Dest, "a.xml"), "alt")
        Using F As New frmMain
            F.CopyLibraryFolders(New DirectoryInfo(Source), New DirectoryInfo(Dest))
            ' A source folder that does not exist must be passed over without an exception.
            F.CopyLibraryFolders(New DirectoryInfo(Path.Combine(Source, "fehlt")), New DirectoryInfo(Dest))
        End Using
        ' The existing a.xml keeps alt rather than neu, while b and c are copied into newly made
        ' subfolders, three files in all.
        Assert.Equal("alt", File.ReadAllText(Path.Combine(Dest, "a.xml")))
        Assert.Equal("b", File.ReadAllText(Path.Combine(Dest, "Acme", "b.xml")))
        Assert.Equal("c", File.ReadAllText(Path.Combine(Dest, "Acme", "Alt", "c.xml")))
        Assert.Equal(3, Directory.GetFiles(Dest, "*", SearchOption.AllDirectories).Length)
    End Sub

    <Fact()> Public Sub GeneralTab_RefusesAnEmptyNameAndNumbersOutOfRange()
        Using F As frmMain = Start(Library)
            ' Accepted edges: pan and tilt from 0 to 9999, beams from 0 to 360, as the values here
            ' and the refusals below show.
            Assert.False(Enter(F, "txtName", "Spot") Or Enter(F, "txtWinkPan", "9999") Or Enter(F, "txtWinkTilt", "0") Or
                Enter(F, "txtWinkMinBeam", "360") Or Enter(F, "txtWinkmaxBeam", "0"))
            For Each Refused As String In {"txtName=", "txtWinkPan=abc", "txtWinkPan=-1", "txtWinkPan=10000", "txtWinkTilt=10000",
                    "txtWinkMinBeam=361", "txtWinkmaxBeam=-1", "txtWinkmaxBeam=zehn"}
                ' Each entry is split at = into box and text, so txtName= tries an empty name; the
                ' entry itself is the failure message.
                Assert.True(Enter(F, Refused.Split("="c)(0), Refused.Split("="c)(1)), Refused)
            Next
            Dim X As clsFixture = Fixture(F)
            Assert.Equal("Spot", X.Name)
            Assert.Equal({9999.0F, 0.0F, 360.0F, 0.0F}, {X.MaxPan, X.MaxTilt, X.MinBeam, X.MaxBeam})
        End Using
    End Sub

    <Fact()> Public Sub GridEditors_KeepTheirRangesAndShortNamesFiveLong()
        Using F As frmMain = Start(Library)
            Answer(Sub() Handle(F, "bNewPar_Click"), "dimmer")
            Answer(Sub() Handle(F, "bNewPreset_Click"), "voll")
            Dim P As clsParameter = Fixture(F).Parameter(0), S As clsPreset = Fixture(F).Presets(0)
            ' Channel 512 is accepted, and SHUTTER is cut to five letters, SHUTT.
            Answer(Sub() RightClick(F, "dgv1", 0, 0), "512")
            Answer(Sub() RightClick(F, "dgv1", 2, 0), "SHUTTER")
            Answer(Sub() RightClick(F, "dgv2", 2, 0), "255")
            ' Every refused value must be dropped without a further dialog, since Answer fails on
            ' a modal form it has no answer for.
            For Each Value As String In {"0", "513", "eins"}
                Answer(Sub() RightClick(F, "dgv1", 0, 0), Value)
            Next
            ' Columns 4 to 8 are Min, Home, Max, BlackoutValue and FlashValue, each limited to 0
            ' to 255, so they stay 0.
            For Each Column As Integer In {4, 5, 6, 7, 8}
                For Each Value As String In {"-1", "256", "x"}
                    Answer(Sub() RightClick(F, "dgv1", Column, 0), Value)
                Next
            Next
            ' Preset columns 1 to 3 are Min, Send and Max; Send keeps 255.
            For Each Column As Integer In {1, 2, 3}
                For Each Value As String In {"-1", "256"}
                    Answer(Sub() RightClick(F, "dgv2", Column, 0), Value)
                Next
            Next
            Assert.Equal({512, 0, 0, 0, 0, 0}, {P.Channel, P.Min, P.Home, P.Max, P.BlackoutValue, P.FlashValue})
            Assert.Equal("SHUTT", P.ShortName)
            Assert.Equal({0, 255, 0}, {S.Min, S.Send, S.Max})
        End Using
    End Sub

    <Fact()> Public Sub DuplicateNamesAndAnEmptyAnswerAreRefused()
        Using F As frmMain = Start(Library)
            Answer(Sub() Handle(F, "bNewPar_Click"), "pan")
            ' Pan equals the existing PAN once upper-cased, so it is refused with a message,
            ' answered OK.
            Answer(Sub() Handle(F, "bNewPar_Click"), "Pan", "OK")
            Assert.Equal("PAN", Names(F))
            ' An existing manufacturer folder is refused too, and Cancel on the input box creates
            ' nothing: two folders remain.
            Answer(Sub() Handle(F, "bNewEntry_Click"), "Acme", "OK")
            Answer(Sub() Handle(F, "bNewEntry_Click"), "Cancel")
            Assert.Equal(2, Directory.GetDirectories(Library).Length)
            Assert.Equal("", Fixture(F).Manufacturer)
        End Using
    End Sub

    <Fact()> Public Sub NewParameter_TakesTheChannelAfterTheHighest()
        Using F As frmMain = Start(Library)
            Display(F, Sample())
            ' With channels now 5 and 2, a new parameter takes 5 + 1 = 6, not the count plus one.
            Answer(Sub() RightClick(F, "dgv1", 0, 0), "5")
            Answer(Sub() Handle(F, "bNewPar_Click"), "tilt")
            Assert.Equal({5, 2, 6}, Fixture(F).Parameter.Select(Function(P) P.Channel))
        End Using
    End Sub

    <Fact()> Public Sub MoveUpAndDown_MovesTheSelectedBlockTogether()
        Using F As frmMain = Start(Library)
            For Each N As String In {"a", "b", "c", "d"}
                Answer(Sub() Handle(F, "bNewPar_Click"), N)
            Next
            Dim Grid As DataGridView = CType(Member(F, "dgv1"), DataGridView)
            Dim SelectedRows As Func(Of IEnumerable(Of Integer)) = Function() Grid.SelectedCells.Cast(Of DataGridViewCell).Select(Function(C) C.RowIndex).OrderBy(Function(R) R)
            ' Selects column 1 of rows 1 and 2, B and C, as one block.
            RightClick(F, "dgv1", 1, 1, 2)
            Handle(F, "bParUp_Click")
            Assert.Equal("B C A D", Names(F))
            Assert.Equal({0, 1}, SelectedRows())
            Handle(F, "bParUp_Click")
            Assert.Equal("B C A D", Names(F))
            Handle(F, "bParDown_Click")
            ' Two moves down: A B C D, then A D B C.
            Handle(F, "bParDown_Click")
            Assert.Equal("A D B C", Names(F))
            Handle(F, "bParDown_Click")
            Assert.Equal("A D B C", Names(F))
            ' The selection follows the block to rows 2 and 3, and the grid shows the new order.
            Assert.Equal({2, 3}, SelectedRows())
            Assert.Equal({"A", "D", "B", "C"}, Grid.Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells(1).Value.ToString))
        End Using
    End Sub

    <Fact()> Public Sub Presets_AreListedForTheChosenParameterOnly()
        Dim X As clsFixture = Sample()
        ' KLEIN points at pan in lower case, which equals no parameter name exactly, so it is
        ' never listed.
        X.Presets.Add(New clsPreset With {.KeyName = "KLEIN", .ParameterGUID = "pan"})
        Using F As frmMain = Start(Library)
            Display(F, X)
            Dim C As ComboBox = CType(Member(F, "cmbGetPar"), ComboBox)
            Dim Keys As Func(Of IEnumerable(Of String)) = Function() CType(Member(F, "dgv2"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(R) R.Cells(0).Value.ToString)
            Assert.Empty(Keys())
            ' Index 1 is DIMMER and shows VOLL; index 0, PAN, shows MITTE only.
            C.SelectedIndex = 1
            Assert.Equal({"VOLL"}, Keys())
            C.SelectedIndex = 0
            Assert.Equal({"MITTE"}, Keys())
        End Using
    End Sub
End Class
