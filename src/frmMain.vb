' A Windows Forms editor for DMX device descriptions ("fixtures") stored as XML files in a library
' folder, with one subfolder per manufacturer. One fixture at a time lives in AktFixture. The
' first tab edits its general fields and picture, dgv1 edits its parameter list, and dgv2 edits
' the presets of the parameter held in AktParameter, linked by that parameter's Name. Every edit
' writes straight into the fixture object and sets ChangeData, which CheckChangeData consults
' before the form closes or another fixture is opened, created or copied. ShowAll repaints all
' tabs from AktFixture and must follow any replacement of it. Loading and saving go through
' slwslib.FileIO, and LastFileName decides whether Save writes directly or asks for a path.
Imports slwslib
Imports System.IO
Imports System.Xml
Public Class frmMain
    ''' <summary>
    ''' The manufacturer folder picked in cmbManuf. FillComboHersteller reselects it by name after
    ''' rebuilding the list, and it is cleared whenever another fixture is loaded.
    ''' </summary>
    Private AktManufacturer As DirectoryInfo
    ''' <summary>
    ''' The fixture being edited. Handlers write straight into it, so replacing it must be followed
    ''' by ShowAll to repaint the tabs.
    ''' </summary>
    Private AktFixture As New clsFixture
    ''' <summary>
    ''' The parameter whose presets dgv2 shows; while it is Nothing that grid stays empty.
    ''' </summary>
    Private AktParameter As clsParameter
    ''' <summary>
    ''' Set by every edit and cleared after a save, load, new or copy. CheckChangeData offers to
    ''' save while it is True.
    ''' </summary>
    Private ChangeData As Boolean = False
    ''' <summary>
    ''' Full path of the file last opened or saved. When empty, Save asks for a path; otherwise Save
    ''' overwrites this file without asking.
    ''' </summary>
    Private LastFileName As String = ""

#Region "Allgemeines"
    ''' <summary>
    ''' The close is cancelled, and the form stays open, when the user picks Cancel in the save
    ''' prompt or cancels the save dialog.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        e.Cancel = Not CheckChangeData()
    End Sub

    ''' <summary>
    ''' Prepares the library on first start, then fills the manufacturer combo and shows the empty
    ''' fixture created with the form.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Prüfen ob Bibliothekpfad in den Einstellungen existiert.
        If My.Settings.LibraryPath = "" Then
            ' First run only. The library goes on the root of the program's drive, for example
            ' C:\GARVIREN\Library\Fixtures when the program starts from C:\Programs\Editor.
            Dim S As New DirectoryInfo(Application.StartupPath)
            ' Keep only the drive root of the startup folder.
            S = New DirectoryInfo(S.Root.FullName)
            Dim SL0 As DirectoryInfo = New DirectoryInfo(Path.Combine(S.FullName, "GARVIREN"))
            Dim SL1 As DirectoryInfo = New DirectoryInfo(Path.Combine(SL0.FullName, "Library"))
            Dim SL2 As DirectoryInfo = New DirectoryInfo(Path.Combine(SL1.FullName, "Fixtures"))

            If Not SL0.Exists Then SL0.Create()
            If Not SL1.Exists Then SL1.Create()
            If Not SL2.Exists Then SL2.Create()
            ' Saving the setting makes later starts skip this block.
            My.Settings.LibraryPath = SL2.FullName
            My.Settings.Save()

            'Jetzt die Standardgeräte kopieren.
            Cursor.Current = Cursors.WaitCursor
            ' The bundled library lies in Library\Fixtures beside the executable. If it is
            ' missing, CopyLibraryFolders does nothing and the new library stays empty.
            CopyLibraryFolders(New DirectoryInfo(Path.Combine(Application.StartupPath, "Library\Fixtures")), SL2)
            Cursor.Current = Cursors.Default
        End If
        ' The manufacturer combo must be filled first, because ShowDefaults picks the manufacturer
        ' by scanning its items.
        FillComboHersteller()
        ShowAll()
    End Sub

    ''' <summary>
    ''' Copies a folder tree into Dest without overwriting anything. A file whose name already
    ''' exists at the target is skipped, so files already present survive a repeat copy. A missing
    ''' Source returns at once.
    ''' </summary>
    Public Sub CopyLibraryFolders(ByVal Source As DirectoryInfo, ByVal Dest As DirectoryInfo)
        If Source.Exists Then
            ' Kopieren von Dateien
            For Each Datei As FileInfo In Source.GetFiles
                Dim F As New FileInfo(Path.Combine(Dest.FullName, Datei.Name))
                If Not F.Exists Then
                    ' Datei kopieren
                    Datei.CopyTo(F.FullName, False)
                End If
            Next

            ' Kopieren von Verzeichnissen
            For Each Ordner As DirectoryInfo In Source.GetDirectories()
                ' Each subfolder is created on demand, filled, and then descended into
                ' recursively, so every depth of the tree is reached.
                Dim Verz As New DirectoryInfo(Path.Combine(Dest.FullName, Ordner.Name))
                If Not Verz.Exists Then Verz.Create()
                ' Dateien in dem neuen Verzeichnis kopieren
                For Each Datei As FileInfo In Ordner.GetFiles()
                    Dim F As New FileInfo(Path.Combine(Verz.FullName, Datei.Name))
                    If Not F.Exists() Then
                        Datei.CopyTo(F.FullName, False)
                    End If
                Next
                ' Rekursiver Aufruf für das Kopieren von Unterverzeichnissen
                CopyLibraryFolders(Ordner, Verz)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Repaints all three tabs from AktFixture. ShowPresets comes last because it filters by
    ''' AktParameter, which the combo refill may reset through cmbGetPar_SelectedIndexChanged.
    ''' </summary>
    Private Sub ShowAll()
        ShowDefaults()
        ShowParameters()
        FillComboPresetParameter()
        ShowPresets()
    End Sub

#End Region

#Region "Funktionen Tab1 Gerätebeschreibung"
    ''' <summary>
    ''' Lists each subfolder of the library as a manufacturer. Tag = "X" tells
    ''' cmbManuf_SelectedIndexChanged to ignore the events raised while the data source is swapped.
    ''' </summary>
    Private Sub FillComboHersteller()
        Dim S As New DirectoryInfo(My.Settings.LibraryPath)
        'zuerst die Werte auslesen
        cmbManuf.Tag = "X"
        cmbManuf.DataSource = Nothing
        cmbManuf.DataSource = S.GetDirectories()
        cmbManuf.DisplayMember = "Name"
        cmbManuf.SelectedItem = Nothing
        ' Tag is cleared before reselection, so selecting AktManufacturer below does run the
        ' change handler. That handler copies the name into the fixture and sets ChangeData.
        cmbManuf.Tag = Nothing
        For I As Integer = 0 To cmbManuf.Items.Count - 1
            Dim D As DirectoryInfo = CType(cmbManuf.Items(I), DirectoryInfo)
            ' With no current manufacturer the combo stays unselected. Names are compared
            ' case-sensitively here, unlike in ShowDefaults.
            If Not AktManufacturer Is Nothing Then
                If D.Name = AktManufacturer.Name Then cmbManuf.SelectedIndex = I
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copies the fixture's general fields into the first tab. Setting the check boxes and the
    ''' manufacturer index raises their change handlers, which write the values back into the
    ''' fixture and can set ChangeData.
    ''' </summary>
    Private Sub ShowDefaults()
        txtName.Text = AktFixture.Name
        txtRev.Text = AktFixture.Revision
        txtWinkPan.Text = AktFixture.MaxPan
        txtWinkTilt.Text = AktFixture.MaxTilt
        txtWinkMinBeam.Text = AktFixture.MinBeam
        txtWinkmaxBeam.Text = AktFixture.MaxBeam
        chkShowPT.Checked = AktFixture.ShowPanTilt
        chkShowDim.Checked = AktFixture.ShowDimmer
        chkShowRGB.Checked = AktFixture.ShowRGB
        chkShowShut.Checked = AktFixture.ShowShutter
        For I As Integer = 0 To cmbManuf.Items.Count - 1
            Dim F As DirectoryInfo = CType(cmbManuf.Items(I), DirectoryInfo)
            ' Matches the stored manufacturer to a folder ignoring case; for example "abc" selects
            ' the folder "ABC". With no match, the previous selection stays.
            If (F.Name.ToUpper = AktFixture.Manufacturer.ToUpper) Then cmbManuf.SelectedIndex = I
        Next
        If Not AktFixture.ImageFile = "" Then
            ' ImageFile is a name relative to the library root. When that file is missing,
            ' whatever Image the fixture already holds is shown.
            Dim A As New FileInfo(Path.Combine(My.Settings.LibraryPath, AktFixture.ImageFile))
            ' Image.FromFile keeps the file open for as long as the image lives, so a copy is kept
            ' and the file closed at once. The previous picture is released.
            If A.Exists Then
                Dim Old As Drawing.Image = AktFixture.Image
                Using I As Drawing.Image = Drawing.Image.FromFile(A.FullName)
                    AktFixture.Image = New Drawing.Bitmap(I)
                End Using
                If Old IsNot Nothing Then Old.Dispose()
            End If
        End If
        pImage.BackgroundImage = AktFixture.Image
    End Sub
#End Region

#Region "Funktionen Tab 2"

    ''' <summary>
    ''' Rebuilds dgv1 with one row per parameter, in list order. Each row's Tag holds the
    ''' clsParameter itself, and the edit methods change that object through the Tag, so grid and
    ''' list stay in step without a reload. These column indices are the ones dgv1_CellMouseUp
    ''' dispatches on.
    ''' </summary>
    Private Sub ShowParameters()
        dgv1.Rows.Clear()
        For Each Par As clsParameter In AktFixture.Parameter
            Dim n As Integer = dgv1.Rows.Add()
            Dim r As DataGridViewRow = dgv1.Rows(n)
            r.Tag = Par
            r.Cells(0).Value = Par.Channel
            r.Cells(1).Value = Par.Name
            r.Cells(2).Value = Par.ShortName
            ' The function is shown by its enum name, and dgv1_ChangeFunktion parses that name
            ' back.
            r.Cells(3).Value = [Enum].GetName(GetType(slwslib.SystemFunktionen), Par.Funktion)
            r.Cells(4).Value = Par.Min
            r.Cells(5).Value = Par.Home
            r.Cells(6).Value = Par.Max
            r.Cells(7).Value = Par.BlackoutValue
            r.Cells(8).Value = Par.FlashValue
            r.Cells(9).Value = Par.BlackoutEnabled
            r.Cells(10).Value = Par.FlashEnabled
            r.Cells(11).Value = Par.HTP
            r.Cells(12).Value = Par.Snap
        Next
        dgv1.ClearSelection()
    End Sub

#End Region

#Region "Funktionen Tab3"

    ''' <summary>
    ''' Binds the preset tab's combo to the parameter list itself, guarded by Tag as in
    ''' FillComboHersteller, then reselects AktParameter.
    ''' </summary>
    Private Sub FillComboPresetParameter()
        cmbGetPar.Tag = "X"
        cmbGetPar.DataSource = Nothing
        cmbGetPar.DataSource = AktFixture.Parameter
        cmbGetPar.SelectedItem = Nothing
        cmbGetPar.Tag = Nothing
        ' With Tag cleared, this selection can raise cmbGetPar_SelectedIndexChanged, which reloads
        ' the presets.
        cmbGetPar.SelectedItem = AktParameter
    End Sub

    Private Sub cmbGetPar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGetPar.SelectedIndexChanged
        ' Ignore events raised while the combo is being rebound.
        If Not cmbGetPar.Tag Is Nothing Then Return
        AktParameter = CType(cmbGetPar.SelectedItem, clsParameter)
        ShowPresets()
    End Sub

    Private Sub cmbManuf_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbManuf.SelectedIndexChanged
        If Not cmbManuf.Tag Is Nothing Then Return
        ' The folder name becomes the fixture's Manufacturer string, and ShowDefaults later finds
        ' the folder again by this name.
        AktManufacturer = CType(cmbManuf.SelectedItem, DirectoryInfo)
        AktFixture.Manufacturer = AktManufacturer.Name
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Lists only the presets whose ParameterGUID equals the current parameter's Name, compared
    ''' case-sensitively, so presets are tied to parameters by name. Each row's Tag holds the
    ''' clsPreset.
    ''' </summary>
    Private Sub ShowPresets()
        dgv2.Rows.Clear()
        If AktParameter Is Nothing Then Return
        For Each P As clsPreset In AktFixture.Presets
            If P.ParameterGUID = AktParameter.Name Then
                Dim I As Integer = dgv2.Rows.Add()
                Dim R As DataGridViewRow = dgv2.Rows(I)
                R.Tag = P
                R.Cells(0).Value = P.KeyName
                R.Cells(1).Value = P.Min
                R.Cells(2).Value = P.Send
                R.Cells(3).Value = P.Max
            End If
        Next
    End Sub
#End Region

#Region "Ereignisse"

    ''' <summary>
    ''' Creates a new manufacturer folder under the library and selects it. An empty answer,
    ''' including Cancel on the input box, does nothing, and an existing folder is refused.
    ''' </summary>
    Private Sub bNewEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNewEntry.Click
        Dim Eingabe As String = InputBox("Neue Herstellerbezeichnung", , "")
        If Eingabe = "" Then Return
        Dim A As New DirectoryInfo(Path.Combine(My.Settings.LibraryPath, Eingabe))
        If A.Exists Then
            MsgBox("Dieser Hersteller existiert bereits.", MsgBoxStyle.Information)
            Return
        End If
        Try
            A.Create()
            ' Setting AktManufacturer before the refill makes FillComboHersteller select the new
            ' folder, which also assigns it to the fixture through the change handler.
            AktManufacturer = A
            FillComboHersteller()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' An empty name cancels validation, so focus cannot leave the box until a name is typed.
    ''' </summary>
    Private Sub txtName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtName.Validating
        If sender.text = "" Then
            e.Cancel = True
            Exit Sub
        End If
        AktFixture.Name = sender.text
        ' This runs each time the box loses focus, so leaving it unedited also marks the fixture
        ' as changed.
        ChangeData = True
    End Sub
    Private Sub txtRev_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtRev.Validating
        AktFixture.Revision = sender.text
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Accepts numbers from 0 to 9999; anything else keeps focus in the box. CType parses with the
    ''' current culture, so the system's decimal separator applies.
    ''' </summary>
    Private Sub txtWinkPan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWinkPan.Validating
        If Not IsNumeric(sender.text) Then e.Cancel = True : Exit Sub
        Dim S As Single = CType(sender.text, Single)
        If S < 0 Or S > 9999 Then e.Cancel = True : Exit Sub
        AktFixture.MaxPan = S
        ChangeData = True
    End Sub

    Private Sub txtWinkTilt_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWinkTilt.Validating
        If Not IsNumeric(sender.text) Then e.Cancel = True : Exit Sub
        Dim S As Single = CType(sender.text, Single)
        If S < 0 Or S > 9999 Then e.Cancel = True : Exit Sub
        AktFixture.MaxTilt = S
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Beam angles accept 0 to 360, and each box is checked on its own.
    ''' </summary>
    Private Sub txtWinkMinBeam_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWinkMinBeam.Validating
        If Not IsNumeric(sender.text) Then e.Cancel = True : Exit Sub
        Dim S As Single = CType(sender.text, Single)
        If S < 0 Or S > 360 Then e.Cancel = True : Exit Sub
        AktFixture.MinBeam = S
        ChangeData = True
    End Sub

    Private Sub txtWinkmaxBeam_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtWinkmaxBeam.Validating
        If Not IsNumeric(sender.text) Then e.Cancel = True : Exit Sub
        Dim S As Single = CType(sender.text, Single)
        If S < 0 Or S > 360 Then e.Cancel = True : Exit Sub
        AktFixture.MaxBeam = S
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Also raised when ShowDefaults sets the box, so loading a fixture can set ChangeData.
    ''' </summary>
    Private Sub chkShowPT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowPT.CheckedChanged
        AktFixture.ShowPanTilt = sender.checked
        ChangeData = True
    End Sub

    Private Sub chkShowRGB_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowRGB.CheckedChanged
        AktFixture.ShowRGB = sender.checked
        ChangeData = True
    End Sub

    Private Sub chkShowDim_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowDim.CheckedChanged
        AktFixture.ShowDimmer = sender.checked
        ChangeData = True
    End Sub

    Private Sub chkShowShut_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowShut.CheckedChanged
        AktFixture.ShowShutter = sender.checked
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Loads a fixture file after the unsaved-changes check. On success the path becomes
    ''' LastFileName, so Save writes back to it. When ImportFixture returns Nothing, an empty
    ''' fixture takes its place.
    ''' </summary>
    Private Sub EinVorhandenesGerätÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinVorhandenesGerätÖffnenToolStripMenuItem.Click
        If Not CheckChangeData() Then Return
        'Gerät importieren
        Dim [OF] As New OpenFileDialog
        [OF].InitialDirectory = My.Settings.LibraryPath
        [OF].Filter = "GARVIREN Gerätebibliotheken *.xml|*.xml"
        If Not [OF].ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Exit Sub
        ' Current selections are cleared before the import, so ShowAll reselects nothing from the
        ' previous fixture.
        AktParameter = Nothing
        AktManufacturer = Nothing
        AktFixture = Nothing
        AktFixture = slwslib.FileIO.ImportFixture(New FileInfo([OF].FileName))
        If AktFixture Is Nothing Then
            MsgBox("Fehler in Bibliothek. Datei konnte nicht geladen werden.", MsgBoxStyle.Information)
            AktFixture = New clsFixture
            LastFileName = ""
        Else
            LastFileName = [OF].FileName
        End If
        ' Dann die Objekte füllen
        ShowAll()
        ChangeData = False
        MenuStrip1.Focus()
    End Sub

    ''' <summary>
    ''' Starts an empty fixture after the unsaved-changes check. Clearing LastFileName makes the
    ''' first Save ask for a path.
    ''' </summary>
    Private Sub EinNeuesGerätErstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinNeuesGerätErstellenToolStripMenuItem.Click
        If Not CheckChangeData() Then Return
        AktFixture = Nothing
        AktManufacturer = Nothing
        AktParameter = Nothing
        AktFixture = New clsFixture
        LastFileName = ""
        ShowAll()
        ' Cleared after ShowAll, as in the open handler, because filling the controls sets it.
        ChangeData = False
        MenuStrip1.Focus()
    End Sub

    Private Sub dgv1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgv1.CellContentClick

    End Sub

    ''' <summary>
    ''' Restricts the selection to one column: the column of the first cell met in SelectedCells is
    ''' kept and other cells are deselected. A right click then opens the editor for that column,
    ''' which applies to every selected row. The Name column, index 1, has no editor.
    ''' </summary>
    Private Sub dgv1_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv1.CellMouseUp
        Dim n As Integer = -1
        For Each Cell As DataGridViewCell In dgv1.SelectedCells
            If n = -1 Then
                n = Cell.ColumnIndex
            End If
            If Not Cell.ColumnIndex = n Then Cell.Selected = False
        Next
        If Not e.Button = Windows.Forms.MouseButtons.Right Then Return
        If n = 0 Then dgv1_ChangeChannel()
        If n = 2 Then dgv1_ChangeShort()
        If n = 3 Then dgv1_ChangeFunktion()
        If n = 4 Then dgv1_ChangeMin()
        If n = 5 Then dgv1_ChangeHome()
        If n = 6 Then dgv1_ChangeMax()
        If n = 7 Then dgv1_ChangeBlackVal()
        If n = 8 Then dgv1_ChangeFlashVal()
        If n = 9 Then dgv1_ChangeBlackEnabled()
        If n = 10 Then dgv1_ChangeFlashEnabled()
        If n = 11 Then dgv1_ChangeHTP()
        If n = 12 Then dgv1_ChangeSnap()
    End Sub

    ''' <summary>
    ''' Asks for a channel from 1 to 512 and writes it to every selected row. IsNumeric accepts
    ''' decimals and CType rounds them half to even, so "2.5" becomes 2 and "3.5" becomes 4.
    ''' </summary>
    Private Sub dgv1_ChangeChannel()
        Dim A As String = InputBox("Geben Sie die neue Kanalnummer beginnend mit 1 ein. Achten Sie darauf, das jede Kanalnummer nur einmal vorhanden ist.")
        If A = "" Then Return
        If Not IsNumeric(A) Then Return
        Dim S As Integer = CType(A, Integer)
        If S < 1 Or S > 512 Then Exit Sub
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.Channel = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Truncates to five characters, so "DIMMER1" becomes "DIMME". Every selected row gets the same
    ''' short name.
    ''' </summary>
    Private Sub dgv1_ChangeShort()
        Dim A As String = InputBox("Geben Sie eine Kurzbezeichnung des Parameters ein (max 5 Buchstaben)")
        If A = "" Then Return
        Dim S As String = Strings.Left(A, 5)
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.ShortName = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Offers the names of SystemFunktionen in a picker dialog and parses the chosen name back into
    ''' the enum value.
    ''' </summary>
    Private Sub dgv1_ChangeFunktion()
        Dim Dlg As New frmGetFromCombo
        Dlg.ComboBox1.DataSource = [Enum].GetNames(GetType(slwslib.SystemFunktionen))
        If Not Dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Exit Sub
        If Dlg.ComboBox1.SelectedItem Is Nothing Then Exit Sub
        Dim s As String = CType(Dlg.ComboBox1.SelectedItem, String)
        Dim F As SystemFunktionen = CType([Enum].Parse(GetType(SystemFunktionen), s), SystemFunktionen)
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.Funktion = F
            C.Value = [Enum].GetName(GetType(SystemFunktionen), F)
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Accepts a DMX value from 0 to 255, with the same parsing and rounding as the channel editor.
    ''' </summary>
    Private Sub dgv1_ChangeMin()
        Dim A As String = InputBox("Geben sie den unteren DMX-Wertebereich dieses Parameters ein. (0-255)")
        If A = "" Then Return
        If Not IsNumeric(A) Then Return
        Dim S As Integer = CType(A, Integer)
        If S < 0 Or S > 255 Then Exit Sub
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.Min = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' The parameter's default DMX value, with the range and parsing used for Min.
    ''' </summary>
    Private Sub dgv1_ChangeHome()
        Dim A As String = InputBox("Geben sie den standard DMX-Wert dieses Parameters ein. (0-255)")
        If A = "" Then Return
        If Not IsNumeric(A) Then Return
        Dim S As Integer = CType(A, Integer)
        If S < 0 Or S > 255 Then Exit Sub
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.Home = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    Private Sub dgv1_ChangeMax()
        Dim A As String = InputBox("Geben sie den oberen DMX-Wertebereich dieses Parameters ein. (0-255)")
        If A = "" Then Return
        If Not IsNumeric(A) Then Return
        Dim S As Integer = CType(A, Integer)
        If S < 0 Or S > 255 Then Exit Sub
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.Max = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Stored as the parameter's BlackoutValue and shown in column 7. Range and parsing are as for
    ''' Min.
    ''' </summary>
    Private Sub dgv1_ChangeBlackVal()
        Dim A As String = InputBox("Geben sie einen DMX Wert ein, der bei Betätigung der Blackouttaste gesendet werden soll. (0-255)")
        If A = "" Then Return
        If Not IsNumeric(A) Then Return
        Dim S As Integer = CType(A, Integer)
        If S < 0 Or S > 255 Then Exit Sub
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.BlackoutValue = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Stored as FlashValue in column 8, with the same 0 to 255 range.
    ''' </summary>
    Private Sub dgv1_ChangeFlashVal()
        Dim A As String = InputBox("Geben sie einen DMX Wert ein, der bei Betätigung der Flashtaste gesendet werden soll. (0-255)")
        If A = "" Then Return
        If Not IsNumeric(A) Then Return
        Dim S As Integer = CType(A, Integer)
        If S < 0 Or S > 255 Then Exit Sub
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.FlashValue = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Flips each selected row's flag on its own rather than setting one value, so a mixed
    ''' selection stays mixed: rows holding True and False become False and True.
    ''' </summary>
    Private Sub dgv1_ChangeBlackEnabled()
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.BlackoutEnabled = Not P.BlackoutEnabled
            C.Value = P.BlackoutEnabled
        Next
        ChangeData = True
    End Sub

    Private Sub dgv1_ChangeFlashEnabled()
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.FlashEnabled = Not P.FlashEnabled
            C.Value = P.FlashEnabled
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Toggles HTP per row, like the other flag editors.
    ''' </summary>
    Private Sub dgv1_ChangeHTP()
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.HTP = Not P.HTP
            C.Value = P.HTP
        Next
        ChangeData = True
    End Sub

    Private Sub dgv1_ChangeSnap()
        For I As Integer = dgv1.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv1.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(RD.Tag, clsParameter)
            P.Snap = Not P.Snap
            C.Value = P.Snap
        Next
        ChangeData = True
    End Sub


    ''' <summary>
    ''' Adds a parameter under a unique upper-case name. Uniqueness is checked ignoring case, so
    ''' "pan" is refused when "PAN" exists. The short name is the first five letters, so "SHUTTER"
    ''' gives "SHUTT".
    ''' </summary>
    Private Sub bNewPar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNewPar.Click
        Dim N As String = InputBox("Geben Sie eine neue, einmalige Parameterbezeichnung ein.")
        If N = "" Then Return
        N = N.ToUpper
        For Each X As clsParameter In AktFixture.Parameter
            If X.Name.ToUpper = N Then MsgBox("Diese Parameterbezeichnung existiert bereits.") : Return
        Next
        Dim Par As New clsParameter
        Par.Name = N
        Par.ShortName = Strings.Left(N, 5)
        ' The new parameter takes the channel after the highest one in use.
        Par.Channel = GetNewChannel()
        AktFixture.Parameter.Add(Par)
        ' Making it current selects it in the preset combo after the refill.
        AktParameter = Par
        ShowParameters()
        FillComboPresetParameter()
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Returns one more than the highest channel: channels 1, 2 and 5 give 6, and an empty list
    ''' gives 1. Gaps below the maximum are not reused.
    ''' </summary>
    Private Function GetNewChannel() As Integer
        Dim I As Integer = 0
        For Each Par As clsParameter In AktFixture.Parameter
            If Par.Channel > I Then
                I = Par.Channel
            End If
        Next
        Return I + 1
    End Function

    ''' <summary>
    ''' Removes the parameter of each row holding a selected cell. AktParameter is then cleared, so
    ''' the preset grid stays empty until another parameter is chosen.
    ''' </summary>
    Private Sub bDelPar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDelPar.Click
        If Not MsgBox("Sollen alle ausgewählten Parameter gelöscht werden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then Exit Sub
        For Each Objekt As DataGridViewCell In dgv1.SelectedCells
            Dim RI As Integer = Objekt.RowIndex
            Dim R As DataGridViewRow = dgv1.Rows(RI)
            Dim P As clsParameter = CType(R.Tag, clsParameter)
            AktFixture.Parameter.Remove(P)
        Next
        AktParameter = Nothing
        ShowParameters()
        FillComboPresetParameter()
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Moves the selected parameters up one place, and abandons the whole move if any selected row
    ''' is the first row. Selekt flags record which parameters move, so the selection can be
    ''' restored after the grid is rebuilt.
    ''' </summary>
    Private Sub bParUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bParUp.Click
        Dim Spalte As Integer
        DeSelectParameters()
        For Each Objekt As DataGridViewCell In dgv1.SelectedCells
            If Objekt.RowIndex <= 0 Then Exit Sub
            Spalte = Objekt.ColumnIndex
            Dim R As DataGridViewRow = dgv1.Rows(Objekt.RowIndex)
            Dim P As clsParameter = CType(R.Tag, clsParameter)
            P.Selekt = True
        Next
        ' Walking upward from index 1 moves adjacent selected items as a block. With A,B,C,D and
        ' C,D selected, C swaps to index 1, then D to index 2, giving A,C,D,B.
        For I As Integer = 1 To AktFixture.Parameter.Count - 1
            If AktFixture.Parameter(I).Selekt Then
                SwapParameter(I, I - 1)
            End If
        Next
        ShowParameters()
        dgv1.ClearSelection()
        ' Reselects the moved rows in the column last seen, so repeated clicks keep moving the
        ' same parameters.
        For Each Reihe As DataGridViewRow In dgv1.Rows
            Dim P As clsParameter = CType(Reihe.Tag, clsParameter)
            If P.Selekt Then Reihe.Cells(Spalte).Selected = True
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Exchanges two entries of the parameter list in place, by index.
    ''' </summary>
    Private Sub SwapParameter(ByVal ID1 As Integer, ByVal ID2 As Integer)
        Dim P1 As clsParameter = AktFixture.Parameter(ID1)
        Dim P2 As clsParameter = AktFixture.Parameter(ID2)
        AktFixture.Parameter(ID2) = P1
        AktFixture.Parameter(ID1) = P2
    End Sub

    Private Sub DeSelectParameters()
        For Each P As clsParameter In AktFixture.Parameter
            P.Selekt = False
        Next
    End Sub

    ''' <summary>
    ''' Moves the selected parameters down one place, and abandons the move if any selected row is
    ''' the last row.
    ''' </summary>
    Private Sub bParDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bParDown.Click
        Dim Spalte As Integer
        DeSelectParameters()
        For Each Objekt As DataGridViewCell In dgv1.SelectedCells
            If Objekt.RowIndex >= dgv1.Rows.Count - 1 Then Exit Sub
            Spalte = Objekt.ColumnIndex
            Dim R As DataGridViewRow = dgv1.Rows(Objekt.RowIndex)
            Dim P As clsParameter = CType(R.Tag, clsParameter)
            P.Selekt = True
        Next
        ' Walking from the end keeps adjacent selected items together, mirroring the upward move.
        ' With A,B,C,D and A,B selected, B swaps to index 2, then A to index 1, giving C,A,B,D.
        For I As Integer = AktFixture.Parameter.Count - 2 To 0 Step -1
            If AktFixture.Parameter(I).Selekt Then
                SwapParameter(I, I + 1)
            End If
        Next
        ShowParameters()
        dgv1.ClearSelection()
        For Each Reihe As DataGridViewRow In dgv1.Rows
            Dim P As clsParameter = CType(Reihe.Tag, clsParameter)
            If P.Selekt Then Reihe.Cells(Spalte).Selected = True
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Adds a preset to the parameter chosen in cmbGetPar. The key is stored in upper case, and the
    ''' preset is linked through the parameter's Name.
    ''' </summary>
    Private Sub bNewPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bNewPreset.Click
        If cmbGetPar.SelectedItem Is Nothing Then Exit Sub
        Dim S As String = InputBox("Neuer Presetschlüssel")
        If S = "" Then Return
        Dim P As clsParameter = CType(cmbGetPar.SelectedItem, clsParameter)
        S = S.ToUpper
        Dim B As New clsPreset
        B.KeyName = S
        B.ParameterGUID = P.Name
        AktFixture.Presets.Add(B)
        ShowPresets()
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Removes the preset of each row holding a selected cell, then rebuilds dgv2.
    ''' </summary>
    Private Sub bDelPreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDelPreset.Click
        If dgv2.SelectedCells.Count <= 0 Then Exit Sub
        If Not MsgBox("Alle selektierten Presets entfernen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then Exit Sub
        For Each Objekt As DataGridViewCell In dgv2.SelectedCells
            Dim R As DataGridViewRow = dgv2.Rows(Objekt.RowIndex)
            Dim P As clsPreset = CType(R.Tag, clsPreset)
            AktFixture.Presets.Remove(P)
        Next
        ShowPresets()
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Same single-column selection rule as dgv1_CellMouseUp. A right click opens the editor for
    ''' key, min, send or max.
    ''' </summary>
    Private Sub dgv2_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgv2.CellMouseUp
        Dim n As Integer = -1
        For Each Cell As DataGridViewCell In dgv2.SelectedCells
            If n = -1 Then
                n = Cell.ColumnIndex
            End If
            If Not Cell.ColumnIndex = n Then Cell.Selected = False
        Next
        If Not e.Button = Windows.Forms.MouseButtons.Right Then Return
        If n = 0 Then dgv2_ChangeKey()
        If n = 1 Then dgv2_ChangeMin()
        If n = 2 Then dgv2_ChangeSend()
        If n = 3 Then dgv2_ChangeMax()
    End Sub

    ''' <summary>
    ''' Key names are upper-cased, like those created by bNewPreset.
    ''' </summary>
    Private Sub dgv2_ChangeKey()
        Dim A As String = InputBox("Geben Sie eine neue Schlüsselbezeichnung ein")
        If A = "" Then Return
        Dim S As String = A.ToUpper
        For I As Integer = dgv2.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv2.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv2.Rows(RI)
            Dim P As clsPreset = CType(RD.Tag, clsPreset)
            P.KeyName = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Parses with CInt(Val(A)) instead of CType. Val reads only a period as decimal point and
    ''' stops at the first other character, so "12.7" gives 13 but "1,5" gives 1.
    ''' </summary>
    Private Sub dgv2_ChangeMin()
        Dim A As String = InputBox("Geben Sie den unteren DMX-Bereich ein. (0-255)")
        If A = "" Then Return
        If Not IsNumeric(A) Then Return
        Dim S As Integer = CInt(Val(A))
        If S < 0 Or S > 255 Then Exit Sub
        For I As Integer = dgv2.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv2.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv2.Rows(RI)
            Dim P As clsPreset = CType(RD.Tag, clsPreset)
            P.Min = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    Private Sub dgv2_ChangeSend()
        Dim A As String = InputBox("Geben Sie den Sendewert ein. (0-255)")
        If A = "" Then Return
        If Not IsNumeric(A) Then Return
        Dim S As Integer = CInt(Val(A))
        If S < 0 Or S > 255 Then Exit Sub
        For I As Integer = dgv2.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv2.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv2.Rows(RI)
            Dim P As clsPreset = CType(RD.Tag, clsPreset)
            P.Send = S
            C.Value = S
        Next
        ChangeData = True
    End Sub

    Private Sub dgv2_ChangeMax()
        Dim A As String = InputBox("Geben Sie den oberen DMX-Bereich ein. (0-255)")
        If A = "" Then Return
        If Not IsNumeric(A) Then Return
        Dim S As Integer = CInt(Val(A))
        If S < 0 Or S > 255 Then Exit Sub
        For I As Integer = dgv2.SelectedCells.Count - 1 To 0 Step -1
            Dim C As DataGridViewCell = dgv2.SelectedCells(I)
            Dim RI As Integer = C.RowIndex
            Dim RD As DataGridViewRow = dgv2.Rows(RI)
            Dim P As clsPreset = CType(RD.Tag, clsPreset)
            P.Max = S
            C.Value = S
        Next
        ChangeData = True
    End Sub


    ''' <summary>
    ''' Returns whether the caller may go on. The close, open, new and copy paths call it before
    ''' they discard AktFixture; with no changes it returns True without asking.
    ''' </summary>
    Private Function CheckChangeData() As Boolean
        If ChangeData Then
            Dim S As DialogResult = MsgBox("Veränderungen am aktuellen Gerät speichern?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question)
            ' True lets the caller go on after saving or discarding. False, returned on Cancel or
            ' when the save itself is cancelled, makes the caller abort.
            If S = DialogResult.Yes Then SaveFixture() : Return Not ChangeData
            If S = DialogResult.No Then Return True
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Asks for a file, starting in the manufacturer's folder if it exists, and exports the fixture
    ''' there. Cancelling leaves ChangeData set, which CheckChangeData reads as a cancelled save.
    ''' </summary>
    Private Sub SaveFixture()
        Dim S As New SaveFileDialog
        Dim L As New DirectoryInfo(Path.Combine(My.Settings.LibraryPath, AktFixture.Manufacturer))
        If L.Exists Then
            S.InitialDirectory = L.FullName
        Else
            S.InitialDirectory = My.Settings.LibraryPath
        End If
        S.Filter = "GARVIREN Gerätebibliotheken *.xml|*.xml"
        S.FileName = LastFileName
        If Not S.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Exit Sub
        Cursor.Current = Cursors.WaitCursor()
        slwslib.FileIO.ExportFixture(New FileInfo(S.FileName), AktFixture)
        Cursor.Current = Cursors.Default
        LastFileName = S.FileName
        ChangeData = False
        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
    End Sub

    ''' <summary>
    ''' With a known file name, the fixture is written back without a dialog; otherwise this behaves
    ''' as Save As.
    ''' </summary>
    Private Sub DasAktuelleGerätSpeichernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DasAktuelleGerätSpeichernToolStripMenuItem.Click
        If LastFileName = "" Then

            SaveFixture()
        Else
            Cursor.Current = Cursors.WaitCursor()
            slwslib.FileIO.ExportFixture(New FileInfo(LastFileName), AktFixture)
            Cursor.Current = Cursors.Default
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Asterisk)
            ChangeData = False
            MenuStrip1.Focus()
        End If
    End Sub

    Private Sub DasAktuelleGerätSpeichernUnterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DasAktuelleGerätSpeichernUnterToolStripMenuItem.Click
        SaveFixture()
        MenuStrip1.Focus()
    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Loads a picture into the fixture. Only the file name goes into ImageFile, and ShowDefaults
    ''' looks for that name directly under LibraryPath. If a file of that name lies there,
    ''' ShowDefaults swaps in a copy of it and disposes P.
    ''' </summary>
    Private Sub bGetPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bGetPic.Click
        Dim S As New OpenFileDialog
        S.InitialDirectory = My.Settings.LibraryPath
        S.Filter = "Alle Bildformate|*.jpg;*.tif;*.png;*.gif;*.bmp"
        If Not S.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then Exit Sub
        Dim F As New FileInfo(S.FileName)
        Dim P As Drawing.Image = Drawing.Image.FromFile(F.FullName)

        ' The previous picture is released before it is replaced.
        If AktFixture.Image IsNot Nothing Then AktFixture.Image.Dispose()
        AktFixture.Image = P
        AktFixture.ImageFile = F.Name
        ShowDefaults()
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Clears the picture and its file name. The picture box is emptied directly because
    ''' ShowDefaults is not called.
    ''' </summary>
    Private Sub bDelPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDelPic.Click
        AktFixture.ImageFile = ""
        AktFixture.Image = Nothing
        pImage.BackgroundImage = Nothing
        ChangeData = True
    End Sub

    ''' <summary>
    ''' Toolbar buttons reuse the menu handlers, which ignore sender and e, so Nothing is passed.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        EinNeuesGerätErstellenToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        EinVorhandenesGerätÖffnenToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        DasAktuelleGerätSpeichernToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Duplicates the current fixture as an unsaved new one. Fresh GUID and LibGUID values keep the
    ''' copy distinct from its source, and the empty LastFileName makes Save ask for a new file.
    ''' </summary>
    Private Sub NeuesGerätVonKopieErstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuesGerätVonKopieErstellenToolStripMenuItem.Click
        If Not CheckChangeData() Then Return
        If Not MsgBox("Soll eine Kopie von diesem Gerät zum Bearbeiten erstellt werden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then Exit Sub
        Dim F As clsFixture = CType(AktFixture.Clone(), clsFixture)
        F.GUID = Guid.NewGuid.ToString
        F.LibGUID = Guid.NewGuid.ToString
        F.Name = "Kopie von " & F.Name
        AktFixture = Nothing
        AktFixture = F
        ' Here the flag is cleared before ShowAll, so handlers raised while the controls are
        ' filled can leave the copy marked as changed.
        ChangeData = False
        LastFileName = ""
        AktParameter = Nothing
        ShowAll()
    End Sub
#End Region

End Class
