<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinNeuesGerätErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EinVorhandenesGerätÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DasAktuelleGerätSpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DasAktuelleGerätSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuesGerätVonKopieErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.chkShowShut = New System.Windows.Forms.CheckBox()
        Me.chkShowRGB = New System.Windows.Forms.CheckBox()
        Me.chkShowDim = New System.Windows.Forms.CheckBox()
        Me.chkShowPT = New System.Windows.Forms.CheckBox()
        Me.cmbManuf = New System.Windows.Forms.ComboBox()
        Me.txtWinkmaxBeam = New System.Windows.Forms.TextBox()
        Me.txtWinkMinBeam = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtWinkTilt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtWinkPan = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtRev = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.dgv1 = New System.Windows.Forms.DataGridView()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.cmbGetPar = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dgv2 = New System.Windows.Forms.DataGridView()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.pImage = New System.Windows.Forms.PictureBox()
        Me.bDelPic = New System.Windows.Forms.Button()
        Me.bGetPic = New System.Windows.Forms.Button()
        Me.bNewEntry = New System.Windows.Forms.Button()
        Me.bParUp = New System.Windows.Forms.Button()
        Me.bParDown = New System.Windows.Forms.Button()
        Me.bDelPar = New System.Windows.Forms.Button()
        Me.bNewPar = New System.Windows.Forms.Button()
        Me.bDelPreset = New System.Windows.Forms.Button()
        Me.bNewPreset = New System.Windows.Forms.Button()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.pImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImage = My.Resources.Resources.TopBar
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(530, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinNeuesGerätErstellenToolStripMenuItem, Me.ToolStripMenuItem1, Me.EinVorhandenesGerätÖffnenToolStripMenuItem, Me.ToolStripMenuItem2, Me.DasAktuelleGerätSpeichernUnterToolStripMenuItem, Me.DasAktuelleGerätSpeichernToolStripMenuItem, Me.ToolStripMenuItem3, Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.ForeColor = System.Drawing.Color.Red
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "&Datei"
        '
        'EinNeuesGerätErstellenToolStripMenuItem
        '
        Me.EinNeuesGerätErstellenToolStripMenuItem.Name = "EinNeuesGerätErstellenToolStripMenuItem"
        Me.EinNeuesGerätErstellenToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.EinNeuesGerätErstellenToolStripMenuItem.Text = "Ein neues Gerät erstellen"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(259, 6)
        '
        'EinVorhandenesGerätÖffnenToolStripMenuItem
        '
        Me.EinVorhandenesGerätÖffnenToolStripMenuItem.Name = "EinVorhandenesGerätÖffnenToolStripMenuItem"
        Me.EinVorhandenesGerätÖffnenToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.EinVorhandenesGerätÖffnenToolStripMenuItem.Text = "Ein vorhandenes Gerät öffnen"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(259, 6)
        '
        'DasAktuelleGerätSpeichernUnterToolStripMenuItem
        '
        Me.DasAktuelleGerätSpeichernUnterToolStripMenuItem.Name = "DasAktuelleGerätSpeichernUnterToolStripMenuItem"
        Me.DasAktuelleGerätSpeichernUnterToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.DasAktuelleGerätSpeichernUnterToolStripMenuItem.Text = "Das aktuelle Gerät speichern unter..."
        '
        'DasAktuelleGerätSpeichernToolStripMenuItem
        '
        Me.DasAktuelleGerätSpeichernToolStripMenuItem.Name = "DasAktuelleGerätSpeichernToolStripMenuItem"
        Me.DasAktuelleGerätSpeichernToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.DasAktuelleGerätSpeichernToolStripMenuItem.Text = "Das aktuelle Gerät speichern"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(259, 6)
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(262, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuesGerätVonKopieErstellenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.ForeColor = System.Drawing.Color.Red
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'NeuesGerätVonKopieErstellenToolStripMenuItem
        '
        Me.NeuesGerätVonKopieErstellenToolStripMenuItem.Name = "NeuesGerätVonKopieErstellenToolStripMenuItem"
        Me.NeuesGerätVonKopieErstellenToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.NeuesGerätVonKopieErstellenToolStripMenuItem.Text = "Neues Gerät von Kopie erstellen"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(12, 56)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(511, 326)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Maroon
        Me.TabPage1.Controls.Add(Me.chkShowShut)
        Me.TabPage1.Controls.Add(Me.chkShowRGB)
        Me.TabPage1.Controls.Add(Me.chkShowDim)
        Me.TabPage1.Controls.Add(Me.chkShowPT)
        Me.TabPage1.Controls.Add(Me.pImage)
        Me.TabPage1.Controls.Add(Me.bDelPic)
        Me.TabPage1.Controls.Add(Me.bGetPic)
        Me.TabPage1.Controls.Add(Me.bNewEntry)
        Me.TabPage1.Controls.Add(Me.cmbManuf)
        Me.TabPage1.Controls.Add(Me.txtWinkmaxBeam)
        Me.TabPage1.Controls.Add(Me.txtWinkMinBeam)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtWinkTilt)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.txtWinkPan)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.txtRev)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtName)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(503, 300)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Allgemeine Gerätebeschreibung"
        '
        'chkShowShut
        '
        Me.chkShowShut.AutoSize = True
        Me.chkShowShut.Location = New System.Drawing.Point(179, 267)
        Me.chkShowShut.Name = "chkShowShut"
        Me.chkShowShut.Size = New System.Drawing.Size(106, 17)
        Me.chkShowShut.TabIndex = 13
        Me.chkShowShut.Text = "Shutter anzeigen"
        Me.chkShowShut.UseVisualStyleBackColor = True
        '
        'chkShowRGB
        '
        Me.chkShowRGB.AutoSize = True
        Me.chkShowRGB.Location = New System.Drawing.Point(179, 244)
        Me.chkShowRGB.Name = "chkShowRGB"
        Me.chkShowRGB.Size = New System.Drawing.Size(161, 17)
        Me.chkShowRGB.TabIndex = 11
        Me.chkShowRGB.Text = "RGB / CMY Werte anzeigen"
        Me.chkShowRGB.UseVisualStyleBackColor = True
        '
        'chkShowDim
        '
        Me.chkShowDim.AutoSize = True
        Me.chkShowDim.Location = New System.Drawing.Point(22, 267)
        Me.chkShowDim.Name = "chkShowDim"
        Me.chkShowDim.Size = New System.Drawing.Size(133, 17)
        Me.chkShowDim.TabIndex = 12
        Me.chkShowDim.Text = "Dimmerwerte anzeigen"
        Me.chkShowDim.UseVisualStyleBackColor = True
        '
        'chkShowPT
        '
        Me.chkShowPT.AutoSize = True
        Me.chkShowPT.Location = New System.Drawing.Point(22, 244)
        Me.chkShowPT.Name = "chkShowPT"
        Me.chkShowPT.Size = New System.Drawing.Size(129, 17)
        Me.chkShowPT.TabIndex = 10
        Me.chkShowPT.Text = "Pan und Tilt anzeigen"
        Me.chkShowPT.UseVisualStyleBackColor = True
        '
        'cmbManuf
        '
        Me.cmbManuf.BackColor = System.Drawing.Color.Black
        Me.cmbManuf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbManuf.ForeColor = System.Drawing.Color.White
        Me.cmbManuf.FormattingEnabled = True
        Me.cmbManuf.Location = New System.Drawing.Point(119, 65)
        Me.cmbManuf.Name = "cmbManuf"
        Me.cmbManuf.Size = New System.Drawing.Size(207, 21)
        Me.cmbManuf.TabIndex = 2
        '
        'txtWinkmaxBeam
        '
        Me.txtWinkmaxBeam.BackColor = System.Drawing.Color.Black
        Me.txtWinkmaxBeam.ForeColor = System.Drawing.Color.White
        Me.txtWinkmaxBeam.Location = New System.Drawing.Point(175, 170)
        Me.txtWinkmaxBeam.Name = "txtWinkmaxBeam"
        Me.txtWinkmaxBeam.Size = New System.Drawing.Size(59, 20)
        Me.txtWinkmaxBeam.TabIndex = 7
        Me.txtWinkmaxBeam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtWinkMinBeam
        '
        Me.txtWinkMinBeam.BackColor = System.Drawing.Color.Black
        Me.txtWinkMinBeam.ForeColor = System.Drawing.Color.White
        Me.txtWinkMinBeam.Location = New System.Drawing.Point(175, 144)
        Me.txtWinkMinBeam.Name = "txtWinkMinBeam"
        Me.txtWinkMinBeam.Size = New System.Drawing.Size(59, 20)
        Me.txtWinkMinBeam.TabIndex = 6
        Me.txtWinkMinBeam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(240, 173)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "grad"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(19, 208)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(70, 13)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Geräte Bild"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(19, 173)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(125, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Winkel größter Beam"
        '
        'txtWinkTilt
        '
        Me.txtWinkTilt.BackColor = System.Drawing.Color.Black
        Me.txtWinkTilt.ForeColor = System.Drawing.Color.White
        Me.txtWinkTilt.Location = New System.Drawing.Point(175, 118)
        Me.txtWinkTilt.Name = "txtWinkTilt"
        Me.txtWinkTilt.Size = New System.Drawing.Size(59, 20)
        Me.txtWinkTilt.TabIndex = 5
        Me.txtWinkTilt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(240, 147)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "grad"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(133, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Winkel kleinster Beam"
        '
        'txtWinkPan
        '
        Me.txtWinkPan.BackColor = System.Drawing.Color.Black
        Me.txtWinkPan.ForeColor = System.Drawing.Color.White
        Me.txtWinkPan.Location = New System.Drawing.Point(175, 92)
        Me.txtWinkPan.Name = "txtWinkPan"
        Me.txtWinkPan.Size = New System.Drawing.Size(59, 20)
        Me.txtWinkPan.TabIndex = 4
        Me.txtWinkPan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(240, 121)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "grad"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 121)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Winkelbereich Tilt"
        '
        'txtRev
        '
        Me.txtRev.BackColor = System.Drawing.Color.Black
        Me.txtRev.ForeColor = System.Drawing.Color.White
        Me.txtRev.Location = New System.Drawing.Point(119, 39)
        Me.txtRev.Name = "txtRev"
        Me.txtRev.Size = New System.Drawing.Size(207, 20)
        Me.txtRev.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(240, 95)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "grad"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(114, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Winkelbereich Pan"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Hersteller"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Revision"
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.Black
        Me.txtName.ForeColor = System.Drawing.Color.White
        Me.txtName.Location = New System.Drawing.Point(119, 13)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(207, 20)
        Me.txtName.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Gerätename"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Maroon
        Me.TabPage2.Controls.Add(Me.bParUp)
        Me.TabPage2.Controls.Add(Me.bParDown)
        Me.TabPage2.Controls.Add(Me.bDelPar)
        Me.TabPage2.Controls.Add(Me.bNewPar)
        Me.TabPage2.Controls.Add(Me.dgv1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(503, 300)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Geräte Parameter"
        '
        'dgv1
        '
        Me.dgv1.AllowUserToAddRows = False
        Me.dgv1.AllowUserToDeleteRows = False
        Me.dgv1.AllowUserToResizeRows = False
        Me.dgv1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgv1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3, Me.Column1, Me.Column2, Me.Column8, Me.Column10, Me.Column9, Me.Column11, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column12, Me.Column13})
        Me.dgv1.Location = New System.Drawing.Point(6, 6)
        Me.dgv1.Name = "dgv1"
        Me.dgv1.ReadOnly = True
        Me.dgv1.RowHeadersVisible = False
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        Me.dgv1.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv1.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv1.Size = New System.Drawing.Size(492, 267)
        Me.dgv1.TabIndex = 0
        '
        'Column3
        '
        Me.Column3.HeaderText = "Kanal"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 40
        '
        'Column1
        '
        Me.Column1.HeaderText = "Parameter"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 61
        '
        'Column2
        '
        Me.Column2.HeaderText = "Kurz"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 34
        '
        'Column8
        '
        Me.Column8.HeaderText = "Funktion"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 54
        '
        'Column10
        '
        Me.Column10.HeaderText = "Minimum"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 54
        '
        'Column9
        '
        Me.Column9.HeaderText = "Home"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 41
        '
        'Column11
        '
        Me.Column11.HeaderText = "Maximum"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column11.Width = 57
        '
        'Column4
        '
        Me.Column4.HeaderText = "Blackoutwert"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 75
        '
        'Column5
        '
        Me.Column5.HeaderText = "Flashwert"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 58
        '
        'Column6
        '
        Me.Column6.HeaderText = "Blackout"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 55
        '
        'Column7
        '
        Me.Column7.HeaderText = "Flash"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 38
        '
        'Column12
        '
        Me.Column12.HeaderText = "HTP"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.Width = 35
        '
        'Column13
        '
        Me.Column13.HeaderText = "Snap"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.Width = 38
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Maroon
        Me.TabPage3.Controls.Add(Me.cmbGetPar)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.dgv2)
        Me.TabPage3.Controls.Add(Me.bDelPreset)
        Me.TabPage3.Controls.Add(Me.bNewPreset)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(503, 300)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Presets"
        '
        'cmbGetPar
        '
        Me.cmbGetPar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbGetPar.BackColor = System.Drawing.Color.Black
        Me.cmbGetPar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGetPar.ForeColor = System.Drawing.Color.White
        Me.cmbGetPar.FormattingEnabled = True
        Me.cmbGetPar.Location = New System.Drawing.Point(95, 7)
        Me.cmbGetPar.Name = "cmbGetPar"
        Me.cmbGetPar.Size = New System.Drawing.Size(403, 21)
        Me.cmbGetPar.TabIndex = 0
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 10)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(86, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Für Parameter"
        '
        'dgv2
        '
        Me.dgv2.AllowUserToAddRows = False
        Me.dgv2.AllowUserToDeleteRows = False
        Me.dgv2.AllowUserToResizeRows = False
        Me.dgv2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgv2.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.dgv2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column14, Me.Column15, Me.Column16, Me.Column17})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgv2.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgv2.Location = New System.Drawing.Point(6, 34)
        Me.dgv2.Name = "dgv2"
        Me.dgv2.ReadOnly = True
        Me.dgv2.RowHeadersVisible = False
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        Me.dgv2.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgv2.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.Black
        Me.dgv2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgv2.Size = New System.Drawing.Size(492, 239)
        Me.dgv2.TabIndex = 1
        '
        'Column14
        '
        Me.Column14.HeaderText = "Schlüssel"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.Width = 77
        '
        'Column15
        '
        Me.Column15.HeaderText = "Minwert"
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 69
        '
        'Column16
        '
        Me.Column16.HeaderText = "Sendewert"
        Me.Column16.Name = "Column16"
        Me.Column16.ReadOnly = True
        Me.Column16.Width = 83
        '
        'Column17
        '
        Me.Column17.HeaderText = "Maxwert"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        Me.Column17.Width = 72
        '
        'ToolStrip1
        '
        Me.ToolStrip1.BackgroundImage = My.Resources.Resources.TopBar
        Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(530, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.NewDocumentHS
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Neues Gerät erstellen"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.openHS
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton2"
        Me.ToolStripButton2.ToolTipText = "Gerät öffnen"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.saveHS
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton3"
        Me.ToolStripButton3.ToolTipText = "Aktuelles Gerät speichern"
        '
        'pImage
        '
        Me.pImage.BackColor = System.Drawing.Color.Gray
        Me.pImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pImage.Location = New System.Drawing.Point(175, 196)
        Me.pImage.Name = "pImage"
        Me.pImage.Size = New System.Drawing.Size(43, 41)
        Me.pImage.TabIndex = 4
        Me.pImage.TabStop = False
        '
        'bDelPic
        '
        Me.bDelPic.BackColor = System.Drawing.Color.Gray
        Me.bDelPic.BackgroundImage = My.Resources.Resources.SwitchOffLarge
        Me.bDelPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bDelPic.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bDelPic.ForeColor = System.Drawing.Color.White
        Me.bDelPic.Location = New System.Drawing.Point(224, 216)
        Me.bDelPic.Name = "bDelPic"
        Me.bDelPic.Size = New System.Drawing.Size(61, 21)
        Me.bDelPic.TabIndex = 9
        Me.bDelPic.Text = "Entfernen"
        Me.bDelPic.UseVisualStyleBackColor = False
        '
        'bGetPic
        '
        Me.bGetPic.BackColor = System.Drawing.Color.Gray
        Me.bGetPic.BackgroundImage = My.Resources.Resources.SwitchOffLarge
        Me.bGetPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bGetPic.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bGetPic.ForeColor = System.Drawing.Color.White
        Me.bGetPic.Location = New System.Drawing.Point(224, 196)
        Me.bGetPic.Name = "bGetPic"
        Me.bGetPic.Size = New System.Drawing.Size(61, 21)
        Me.bGetPic.TabIndex = 8
        Me.bGetPic.Text = "Auswahl"
        Me.bGetPic.UseVisualStyleBackColor = False
        '
        'bNewEntry
        '
        Me.bNewEntry.BackColor = System.Drawing.Color.Gray
        Me.bNewEntry.BackgroundImage = My.Resources.Resources.SwitchOffLarge
        Me.bNewEntry.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bNewEntry.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bNewEntry.ForeColor = System.Drawing.Color.White
        Me.bNewEntry.Location = New System.Drawing.Point(332, 65)
        Me.bNewEntry.Name = "bNewEntry"
        Me.bNewEntry.Size = New System.Drawing.Size(51, 21)
        Me.bNewEntry.TabIndex = 3
        Me.bNewEntry.Text = "Neu"
        Me.bNewEntry.UseVisualStyleBackColor = False
        '
        'bParUp
        '
        Me.bParUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bParUp.BackColor = System.Drawing.Color.Gray
        Me.bParUp.BackgroundImage = CType(resources.GetObject("bParUp.BackgroundImage"), System.Drawing.Image)
        Me.bParUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bParUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bParUp.ForeColor = System.Drawing.Color.White
        Me.bParUp.Location = New System.Drawing.Point(335, 276)
        Me.bParUp.Name = "bParUp"
        Me.bParUp.Size = New System.Drawing.Size(80, 21)
        Me.bParUp.TabIndex = 3
        Me.bParUp.Text = "nach oben"
        Me.bParUp.UseVisualStyleBackColor = False
        '
        'bParDown
        '
        Me.bParDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bParDown.BackColor = System.Drawing.Color.Gray
        Me.bParDown.BackgroundImage = CType(resources.GetObject("bParDown.BackgroundImage"), System.Drawing.Image)
        Me.bParDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bParDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bParDown.ForeColor = System.Drawing.Color.White
        Me.bParDown.Location = New System.Drawing.Point(418, 276)
        Me.bParDown.Name = "bParDown"
        Me.bParDown.Size = New System.Drawing.Size(80, 21)
        Me.bParDown.TabIndex = 4
        Me.bParDown.Text = "nach unten"
        Me.bParDown.UseVisualStyleBackColor = False
        '
        'bDelPar
        '
        Me.bDelPar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bDelPar.BackColor = System.Drawing.Color.Gray
        Me.bDelPar.BackgroundImage = CType(resources.GetObject("bDelPar.BackgroundImage"), System.Drawing.Image)
        Me.bDelPar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bDelPar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bDelPar.ForeColor = System.Drawing.Color.White
        Me.bDelPar.Location = New System.Drawing.Point(116, 276)
        Me.bDelPar.Name = "bDelPar"
        Me.bDelPar.Size = New System.Drawing.Size(105, 21)
        Me.bDelPar.TabIndex = 2
        Me.bDelPar.Text = "Entfernen"
        Me.bDelPar.UseVisualStyleBackColor = False
        '
        'bNewPar
        '
        Me.bNewPar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bNewPar.BackColor = System.Drawing.Color.Gray
        Me.bNewPar.BackgroundImage = My.Resources.Resources.SwitchOffLarge
        Me.bNewPar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bNewPar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bNewPar.ForeColor = System.Drawing.Color.White
        Me.bNewPar.Location = New System.Drawing.Point(6, 276)
        Me.bNewPar.Name = "bNewPar"
        Me.bNewPar.Size = New System.Drawing.Size(105, 21)
        Me.bNewPar.TabIndex = 1
        Me.bNewPar.Text = "Neuer Parameter"
        Me.bNewPar.UseVisualStyleBackColor = False
        '
        'bDelPreset
        '
        Me.bDelPreset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bDelPreset.BackColor = System.Drawing.Color.Gray
        Me.bDelPreset.BackgroundImage = CType(resources.GetObject("bDelPreset.BackgroundImage"), System.Drawing.Image)
        Me.bDelPreset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bDelPreset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bDelPreset.ForeColor = System.Drawing.Color.White
        Me.bDelPreset.Location = New System.Drawing.Point(116, 276)
        Me.bDelPreset.Name = "bDelPreset"
        Me.bDelPreset.Size = New System.Drawing.Size(105, 21)
        Me.bDelPreset.TabIndex = 3
        Me.bDelPreset.Text = "Entfernen"
        Me.bDelPreset.UseVisualStyleBackColor = False
        '
        'bNewPreset
        '
        Me.bNewPreset.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.bNewPreset.BackColor = System.Drawing.Color.Gray
        Me.bNewPreset.BackgroundImage = My.Resources.Resources.SwitchOffLarge
        Me.bNewPreset.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.bNewPreset.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.bNewPreset.ForeColor = System.Drawing.Color.White
        Me.bNewPreset.Location = New System.Drawing.Point(6, 276)
        Me.bNewPreset.Name = "bNewPreset"
        Me.bNewPreset.Size = New System.Drawing.Size(105, 21)
        Me.bNewPreset.TabIndex = 2
        Me.bNewPreset.Text = "Neues Preset"
        Me.bNewPreset.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(530, 389)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.Color.White
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(435, 315)
        Me.Name = "frmMain"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GARVIREN workstation Geräteeditor"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.dgv1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.dgv2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.pImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EinNeuesGerätErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EinVorhandenesGerätÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DasAktuelleGerätSpeichernUnterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DasAktuelleGerätSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmbManuf As System.Windows.Forms.ComboBox
    Friend WithEvents txtRev As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bNewEntry As System.Windows.Forms.Button
    Friend WithEvents txtWinkmaxBeam As System.Windows.Forms.TextBox
    Friend WithEvents txtWinkMinBeam As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtWinkTilt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtWinkPan As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents dgv1 As System.Windows.Forms.DataGridView
    Friend WithEvents bParUp As System.Windows.Forms.Button
    Friend WithEvents bParDown As System.Windows.Forms.Button
    Friend WithEvents bDelPar As System.Windows.Forms.Button
    Friend WithEvents bNewPar As System.Windows.Forms.Button
    Friend WithEvents bDelPreset As System.Windows.Forms.Button
    Friend WithEvents bNewPreset As System.Windows.Forms.Button
    Friend WithEvents dgv2 As System.Windows.Forms.DataGridView
    Friend WithEvents cmbGetPar As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkShowShut As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowRGB As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowDim As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowPT As System.Windows.Forms.CheckBox
    Friend WithEvents pImage As System.Windows.Forms.PictureBox
    Friend WithEvents bDelPic As System.Windows.Forms.Button
    Friend WithEvents bGetPic As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NeuesGerätVonKopieErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton

End Class
