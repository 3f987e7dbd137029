Partial Public Class COMPILERBASICFORM
    Inherits System.Windows.Forms.Form
#Region "Vom Windows Form Designer generierter Code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(COMPILERBASICFORM))
        Me.MYTAP = New System.Windows.Forms.TabControl
        Me.ViewportTap = New System.Windows.Forms.TabPage
        Me.TheFrame = New System.Windows.Forms.GroupBox
        Me.AMALDUALPLAYFIELDCHECK = New System.Windows.Forms.CheckBox
        Me.AMALSHOWPIC = New System.Windows.Forms.PictureBox
        Me.AMALWAHLTEXT = New System.Windows.Forms.TextBox
        Me.AMALWAHLSCROLL = New System.Windows.Forms.HScrollBar
        Me.Label27 = New System.Windows.Forms.Label
        Me.AMALCLEARBUTTON = New System.Windows.Forms.Button
        Me.AMALSAVEBUTTON = New System.Windows.Forms.Button
        Me.AMALLOADBUTTON = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.IMPORTAMALICONBUTTON = New System.Windows.Forms.Button
        Me.IMPORTAMALMAPBUTTON = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.AMALIMPORTSPRITEBUTTON = New System.Windows.Forms.Button
        Me.Label24 = New System.Windows.Forms.Label
        Me.AMALSCROLLY = New System.Windows.Forms.VScrollBar
        Me.AMALSCROLLX = New System.Windows.Forms.HScrollBar
        Me.AMALEDITPIC = New System.Windows.Forms.PictureBox
        Me.KartenTap = New System.Windows.Forms.TabPage
        Me.KartenFrame = New System.Windows.Forms.GroupBox
        Me.MAPCHECKER = New System.Windows.Forms.CheckBox
        Me.MAPCLEARBUTTON = New System.Windows.Forms.Button
        Me.MAPSAVEBUTTON = New System.Windows.Forms.Button
        Me.MAPLOADBUTTON = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.BAUTEILMAPTEXT = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.MAPEDITSHOWPIC = New System.Windows.Forms.PictureBox
        Me.MAPBAUTEILSCROLL = New System.Windows.Forms.HScrollBar
        Me.ICONLOADEDITMAPBUTTON = New System.Windows.Forms.Button
        Me.XSCROLLPIC = New System.Windows.Forms.HScrollBar
        Me.YSCROLLPIC = New System.Windows.Forms.VScrollBar
        Me.MAPEDITPIC = New System.Windows.Forms.PictureBox
        Me.FontTap = New System.Windows.Forms.TabPage
        Me.FONTPASTEBUTTON = New System.Windows.Forms.Button
        Me.FONTCOPYBUTTON = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.EDITFONTPIC = New System.Windows.Forms.PictureBox
        Me.VIEWFONTPIC = New System.Windows.Forms.PictureBox
        Me.FontFrame = New System.Windows.Forms.GroupBox
        Me.FONTCOLORWAHL = New System.Windows.Forms.PictureBox
        Me.FONTCOLORPIC = New System.Windows.Forms.PictureBox
        Me.FONTSCROLLER = New System.Windows.Forms.HScrollBar
        Me.FONTNUBERTEXT = New System.Windows.Forms.TextBox
        Me.FLOODFONTBUTTON = New System.Windows.Forms.Button
        Me.CLEARFONTBUTTON = New System.Windows.Forms.Button
        Me.FONTLOADBUTTON = New System.Windows.Forms.Button
        Me.SAVEFONTBUTTON = New System.Windows.Forms.Button
        Me.IconTap = New System.Windows.Forms.TabPage
        Me.ICONPUTBUTTON = New System.Windows.Forms.Button
        Me.ICONGETBUTTON = New System.Windows.Forms.Button
        Me.ICONCOLWAHLPIC = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ICONKILLBUTTON = New System.Windows.Forms.Button
        Me.ICONCLEARBUTTON = New System.Windows.Forms.Button
        Me.ICONSAVEBUTTON = New System.Windows.Forms.Button
        Me.ICONLOADBUTTON = New System.Windows.Forms.Button
        Me.ICONSCROLLER = New System.Windows.Forms.HScrollBar
        Me.ICONSCROLLTEXT = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ICONCOLORPIC = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.ICONSHOWPIC = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.VORSCHAUICONPIC = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.SpriteTap = New System.Windows.Forms.TabPage
        Me.SPRITEPUTBUTTON = New System.Windows.Forms.Button
        Me.SPRITEGETBUTTON = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.SPRITECLEARBUTTON = New System.Windows.Forms.Button
        Me.SPRITEFILLBUTTON = New System.Windows.Forms.Button
        Me.SPRITESAVEBUTTON = New System.Windows.Forms.Button
        Me.LOADSPRITEBUTTON = New System.Windows.Forms.Button
        Me.SPRITESCROLLER = New System.Windows.Forms.HScrollBar
        Me.SPRITECOLORWAHLPIC = New System.Windows.Forms.PictureBox
        Me.SPRITEDITCOLORPIC = New System.Windows.Forms.PictureBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.SPRITEDITNUMTEXT = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.SPRITEEDITSHOWPIC = New System.Windows.Forms.PictureBox
        Me.SPRITEEDITPIC = New System.Windows.Forms.PictureBox
        Me.SkriptTap = New System.Windows.Forms.TabPage
        Me.TheFrameB = New System.Windows.Forms.GroupBox
        Me.SKRIPTVORLAGEBUTTON = New System.Windows.Forms.Button
        Me.SKRIPTCLERBUTTON = New System.Windows.Forms.Button
        Me.SKRIPTSAVERBUTTON = New System.Windows.Forms.Button
        Me.SKRIPTLOADERBUTTON = New System.Windows.Forms.Button
        Me.MYCHECKERSKRIPT = New System.Windows.Forms.CheckBox
        Me.MYFILELIST = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SKRIPTLINETEXT = New System.Windows.Forms.TextBox
        Me.SKRIPTEINGABETEXT = New System.Windows.Forms.TextBox
        Me.ControlTap = New System.Windows.Forms.TabPage
        Me.MYINFOBUTTON = New System.Windows.Forms.Button
        Me.MYLOADBUTTON = New System.Windows.Forms.Button
        Me.MYRUNBUTTON = New System.Windows.Forms.Button
        Me.MYCLEARBUTTON = New System.Windows.Forms.Button
        Me.TheFrameA = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.COMPILELINETEXT = New System.Windows.Forms.TextBox
        Me.MYQUELLCODETEXT = New System.Windows.Forms.TextBox
        Me.MYCOMPILEBUTTON = New System.Windows.Forms.Button
        Me.MYTIP = New System.Windows.Forms.ToolTip(Me.components)
        Me.MYTIMER = New System.Windows.Forms.Timer(Me.components)
        Me.MYOPENDIALOG = New System.Windows.Forms.OpenFileDialog
        Me.MYSAVEDIALOG = New System.Windows.Forms.SaveFileDialog
        Me.MYTIMERSKRIPTINFO = New System.Windows.Forms.Timer(Me.components)
        Me.MYTAP.SuspendLayout()
        Me.ViewportTap.SuspendLayout()
        Me.TheFrame.SuspendLayout()
        Me.KartenTap.SuspendLayout()
        Me.KartenFrame.SuspendLayout()
        Me.FontTap.SuspendLayout()
        Me.FontFrame.SuspendLayout()
        Me.IconTap.SuspendLayout()
        Me.SpriteTap.SuspendLayout()
        Me.SkriptTap.SuspendLayout()
        Me.TheFrameB.SuspendLayout()
        Me.ControlTap.SuspendLayout()
        Me.TheFrameA.SuspendLayout()
        Me.SuspendLayout()
        '
        'MYTAP
        '
        Me.MYTAP.Controls.Add(Me.ViewportTap)
        Me.MYTAP.Controls.Add(Me.KartenTap)
        Me.MYTAP.Controls.Add(Me.FontTap)
        Me.MYTAP.Controls.Add(Me.IconTap)
        Me.MYTAP.Controls.Add(Me.SpriteTap)
        Me.MYTAP.Controls.Add(Me.SkriptTap)
        Me.MYTAP.Controls.Add(Me.ControlTap)
        Me.MYTAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MYTAP.Location = New System.Drawing.Point(8, 8)
        Me.MYTAP.Name = "MYTAP"
        Me.MYTAP.SelectedIndex = 0
        Me.MYTAP.Size = New System.Drawing.Size(392, 472)
        Me.MYTAP.TabIndex = 6
        '
        'ViewportTap
        '
        Me.ViewportTap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ViewportTap.Controls.Add(Me.TheFrame)
        Me.ViewportTap.Location = New System.Drawing.Point(4, 22)
        Me.ViewportTap.Name = "ViewportTap"
        Me.ViewportTap.Size = New System.Drawing.Size(384, 446)
        Me.ViewportTap.TabIndex = 0
        Me.ViewportTap.Text = "Amal"
        Me.ViewportTap.ToolTipText = "Viewport-Kontrolle"
        '
        'TheFrame
        '
        Me.TheFrame.Controls.Add(Me.AMALDUALPLAYFIELDCHECK)
        Me.TheFrame.Controls.Add(Me.AMALSHOWPIC)
        Me.TheFrame.Controls.Add(Me.AMALWAHLTEXT)
        Me.TheFrame.Controls.Add(Me.AMALWAHLSCROLL)
        Me.TheFrame.Controls.Add(Me.Label27)
        Me.TheFrame.Controls.Add(Me.AMALCLEARBUTTON)
        Me.TheFrame.Controls.Add(Me.AMALSAVEBUTTON)
        Me.TheFrame.Controls.Add(Me.AMALLOADBUTTON)
        Me.TheFrame.Controls.Add(Me.Label26)
        Me.TheFrame.Controls.Add(Me.IMPORTAMALICONBUTTON)
        Me.TheFrame.Controls.Add(Me.IMPORTAMALMAPBUTTON)
        Me.TheFrame.Controls.Add(Me.Label25)
        Me.TheFrame.Controls.Add(Me.AMALIMPORTSPRITEBUTTON)
        Me.TheFrame.Controls.Add(Me.Label24)
        Me.TheFrame.Controls.Add(Me.AMALSCROLLY)
        Me.TheFrame.Controls.Add(Me.AMALSCROLLX)
        Me.TheFrame.Controls.Add(Me.AMALEDITPIC)
        Me.TheFrame.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TheFrame.Location = New System.Drawing.Point(8, 8)
        Me.TheFrame.Name = "TheFrame"
        Me.TheFrame.Size = New System.Drawing.Size(360, 424)
        Me.TheFrame.TabIndex = 1
        Me.TheFrame.TabStop = False
        '
        'AMALDUALPLAYFIELDCHECK
        '
        Me.AMALDUALPLAYFIELDCHECK.Checked = True
        Me.AMALDUALPLAYFIELDCHECK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AMALDUALPLAYFIELDCHECK.Location = New System.Drawing.Point(256, 392)
        Me.AMALDUALPLAYFIELDCHECK.Name = "AMALDUALPLAYFIELDCHECK"
        Me.AMALDUALPLAYFIELDCHECK.Size = New System.Drawing.Size(96, 16)
        Me.AMALDUALPLAYFIELDCHECK.TabIndex = 7
        Me.AMALDUALPLAYFIELDCHECK.Text = "DualPlayfield"
        Me.MYTIP.SetToolTip(Me.AMALDUALPLAYFIELDCHECK, "Schaltet um zwischen Dual-Playfield ... ( An / Aus )")
        '
        'AMALSHOWPIC
        '
        Me.AMALSHOWPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AMALSHOWPIC.Location = New System.Drawing.Point(216, 384)
        Me.AMALSHOWPIC.Name = "AMALSHOWPIC"
        Me.AMALSHOWPIC.Size = New System.Drawing.Size(32, 32)
        Me.AMALSHOWPIC.TabIndex = 16
        Me.AMALSHOWPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.AMALSHOWPIC, "Zeigt das gewählte Amal an ...")
        '
        'AMALWAHLTEXT
        '
        Me.AMALWAHLTEXT.Location = New System.Drawing.Point(80, 392)
        Me.AMALWAHLTEXT.MaxLength = 2
        Me.AMALWAHLTEXT.Name = "AMALWAHLTEXT"
        Me.AMALWAHLTEXT.ReadOnly = True
        Me.AMALWAHLTEXT.Size = New System.Drawing.Size(24, 20)
        Me.AMALWAHLTEXT.TabIndex = 0
        Me.AMALWAHLTEXT.Text = "0"
        Me.MYTIP.SetToolTip(Me.AMALWAHLTEXT, "Zeigt die Nummer des gewählte Amal an ...")
        '
        'AMALWAHLSCROLL
        '
        Me.AMALWAHLSCROLL.LargeChange = 1
        Me.AMALWAHLSCROLL.Location = New System.Drawing.Point(112, 392)
        Me.AMALWAHLSCROLL.Maximum = 59
        Me.AMALWAHLSCROLL.Name = "AMALWAHLSCROLL"
        Me.AMALWAHLSCROLL.Size = New System.Drawing.Size(96, 16)
        Me.AMALWAHLSCROLL.TabIndex = 8
        Me.AMALWAHLSCROLL.TabStop = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 392)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 16)
        Me.Label27.TabIndex = 13
        Me.Label27.Text = "Amal Wahl:"
        '
        'AMALCLEARBUTTON
        '
        Me.AMALCLEARBUTTON.Location = New System.Drawing.Point(280, 360)
        Me.AMALCLEARBUTTON.Name = "AMALCLEARBUTTON"
        Me.AMALCLEARBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.AMALCLEARBUTTON.TabIndex = 6
        Me.AMALCLEARBUTTON.Text = "Clear"
        Me.MYTIP.SetToolTip(Me.AMALCLEARBUTTON, "Hier wird die Amal gelöscht ...")
        '
        'AMALSAVEBUTTON
        '
        Me.AMALSAVEBUTTON.Location = New System.Drawing.Point(280, 328)
        Me.AMALSAVEBUTTON.Name = "AMALSAVEBUTTON"
        Me.AMALSAVEBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.AMALSAVEBUTTON.TabIndex = 5
        Me.AMALSAVEBUTTON.Text = "Save"
        Me.MYTIP.SetToolTip(Me.AMALSAVEBUTTON, "Hier wird die Amal gespeichert ... ( *.AMA )")
        '
        'AMALLOADBUTTON
        '
        Me.AMALLOADBUTTON.Location = New System.Drawing.Point(280, 296)
        Me.AMALLOADBUTTON.Name = "AMALLOADBUTTON"
        Me.AMALLOADBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.AMALLOADBUTTON.TabIndex = 4
        Me.AMALLOADBUTTON.Text = "Load"
        Me.MYTIP.SetToolTip(Me.AMALLOADBUTTON, "Hier wird die Amal geladen ... ( *.AMA )")
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(280, 272)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 9
        Me.Label26.Text = "Controll:"
        '
        'IMPORTAMALICONBUTTON
        '
        Me.IMPORTAMALICONBUTTON.Location = New System.Drawing.Point(16, 296)
        Me.IMPORTAMALICONBUTTON.Name = "IMPORTAMALICONBUTTON"
        Me.IMPORTAMALICONBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.IMPORTAMALICONBUTTON.TabIndex = 1
        Me.IMPORTAMALICONBUTTON.Text = "Icon"
        Me.MYTIP.SetToolTip(Me.IMPORTAMALICONBUTTON, "Hier wird der Icon-Satz geladen ( *.BMP )")
        '
        'IMPORTAMALMAPBUTTON
        '
        Me.IMPORTAMALMAPBUTTON.Location = New System.Drawing.Point(16, 360)
        Me.IMPORTAMALMAPBUTTON.Name = "IMPORTAMALMAPBUTTON"
        Me.IMPORTAMALMAPBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.IMPORTAMALMAPBUTTON.TabIndex = 3
        Me.IMPORTAMALMAPBUTTON.Text = "Karte"
        Me.MYTIP.SetToolTip(Me.IMPORTAMALMAPBUTTON, "Hier wird die Karte geladen ... ( *.MAP )")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(16, 272)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 16)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Import Objekte:"
        '
        'AMALIMPORTSPRITEBUTTON
        '
        Me.AMALIMPORTSPRITEBUTTON.Location = New System.Drawing.Point(16, 328)
        Me.AMALIMPORTSPRITEBUTTON.Name = "AMALIMPORTSPRITEBUTTON"
        Me.AMALIMPORTSPRITEBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.AMALIMPORTSPRITEBUTTON.TabIndex = 2
        Me.AMALIMPORTSPRITEBUTTON.Text = "Sprite"
        Me.MYTIP.SetToolTip(Me.AMALIMPORTSPRITEBUTTON, "Hier wird der Sprite-Satz geladen ... ( *.BMP )")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(16, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 16)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Edit Amal:"
        '
        'AMALSCROLLY
        '
        Me.AMALSCROLLY.LargeChange = 1
        Me.AMALSCROLLY.Location = New System.Drawing.Point(328, 48)
        Me.AMALSCROLLY.Maximum = 6
        Me.AMALSCROLLY.Name = "AMALSCROLLY"
        Me.AMALSCROLLY.Size = New System.Drawing.Size(16, 192)
        Me.AMALSCROLLY.TabIndex = 10
        Me.AMALSCROLLY.TabStop = True
        '
        'AMALSCROLLX
        '
        Me.AMALSCROLLX.LargeChange = 1
        Me.AMALSCROLLX.Location = New System.Drawing.Point(8, 240)
        Me.AMALSCROLLX.Maximum = 10
        Me.AMALSCROLLX.Name = "AMALSCROLLX"
        Me.AMALSCROLLX.Size = New System.Drawing.Size(320, 16)
        Me.AMALSCROLLX.TabIndex = 9
        Me.AMALSCROLLX.TabStop = True
        '
        'AMALEDITPIC
        '
        Me.AMALEDITPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.AMALEDITPIC.Location = New System.Drawing.Point(8, 48)
        Me.AMALEDITPIC.Name = "AMALEDITPIC"
        Me.AMALEDITPIC.Size = New System.Drawing.Size(320, 192)
        Me.AMALEDITPIC.TabIndex = 0
        Me.AMALEDITPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.AMALEDITPIC, "Hier werden die Objekte gesetzt ...")
        '
        'KartenTap
        '
        Me.KartenTap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.KartenTap.Controls.Add(Me.KartenFrame)
        Me.KartenTap.Location = New System.Drawing.Point(4, 22)
        Me.KartenTap.Name = "KartenTap"
        Me.KartenTap.Size = New System.Drawing.Size(384, 446)
        Me.KartenTap.TabIndex = 1
        Me.KartenTap.Text = "Karte"
        Me.KartenTap.ToolTipText = "Karten-Editor"
        '
        'KartenFrame
        '
        Me.KartenFrame.Controls.Add(Me.MAPCHECKER)
        Me.KartenFrame.Controls.Add(Me.MAPCLEARBUTTON)
        Me.KartenFrame.Controls.Add(Me.MAPSAVEBUTTON)
        Me.KartenFrame.Controls.Add(Me.MAPLOADBUTTON)
        Me.KartenFrame.Controls.Add(Me.Label18)
        Me.KartenFrame.Controls.Add(Me.BAUTEILMAPTEXT)
        Me.KartenFrame.Controls.Add(Me.Label17)
        Me.KartenFrame.Controls.Add(Me.Label16)
        Me.KartenFrame.Controls.Add(Me.Label15)
        Me.KartenFrame.Controls.Add(Me.MAPEDITSHOWPIC)
        Me.KartenFrame.Controls.Add(Me.MAPBAUTEILSCROLL)
        Me.KartenFrame.Controls.Add(Me.ICONLOADEDITMAPBUTTON)
        Me.KartenFrame.Controls.Add(Me.XSCROLLPIC)
        Me.KartenFrame.Controls.Add(Me.YSCROLLPIC)
        Me.KartenFrame.Controls.Add(Me.MAPEDITPIC)
        Me.KartenFrame.Location = New System.Drawing.Point(8, 8)
        Me.KartenFrame.Name = "KartenFrame"
        Me.KartenFrame.Size = New System.Drawing.Size(360, 432)
        Me.KartenFrame.TabIndex = 0
        Me.KartenFrame.TabStop = False
        '
        'MAPCHECKER
        '
        Me.MAPCHECKER.Checked = True
        Me.MAPCHECKER.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MAPCHECKER.Location = New System.Drawing.Point(248, 360)
        Me.MAPCHECKER.Name = "MAPCHECKER"
        Me.MAPCHECKER.Size = New System.Drawing.Size(96, 16)
        Me.MAPCHECKER.TabIndex = 5
        Me.MAPCHECKER.Text = "Dual Playfield"
        Me.MYTIP.SetToolTip(Me.MAPCHECKER, "Schaltet um zwischen Dual-Playfield ... ( An / Aus )")
        '
        'MAPCLEARBUTTON
        '
        Me.MAPCLEARBUTTON.Location = New System.Drawing.Point(16, 360)
        Me.MAPCLEARBUTTON.Name = "MAPCLEARBUTTON"
        Me.MAPCLEARBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.MAPCLEARBUTTON.TabIndex = 2
        Me.MAPCLEARBUTTON.Text = "Flood"
        Me.MYTIP.SetToolTip(Me.MAPCLEARBUTTON, "Hier wird die Karte gelöscht ...")
        '
        'MAPSAVEBUTTON
        '
        Me.MAPSAVEBUTTON.Location = New System.Drawing.Point(160, 360)
        Me.MAPSAVEBUTTON.Name = "MAPSAVEBUTTON"
        Me.MAPSAVEBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.MAPSAVEBUTTON.TabIndex = 4
        Me.MAPSAVEBUTTON.Text = "Save"
        Me.MYTIP.SetToolTip(Me.MAPSAVEBUTTON, "Hier wird die Karte gesichert ... ( *.MAP )")
        '
        'MAPLOADBUTTON
        '
        Me.MAPLOADBUTTON.Location = New System.Drawing.Point(88, 360)
        Me.MAPLOADBUTTON.Name = "MAPLOADBUTTON"
        Me.MAPLOADBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.MAPLOADBUTTON.TabIndex = 3
        Me.MAPLOADBUTTON.Text = "Load"
        Me.MYTIP.SetToolTip(Me.MAPLOADBUTTON, "Hier wird die Karte geladen ... ( *.MAP )")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 336)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 16)
        Me.Label18.TabIndex = 11
        Me.Label18.Text = "Bauteil Controll:"
        '
        'BAUTEILMAPTEXT
        '
        Me.BAUTEILMAPTEXT.Location = New System.Drawing.Point(96, 296)
        Me.BAUTEILMAPTEXT.MaxLength = 2
        Me.BAUTEILMAPTEXT.Name = "BAUTEILMAPTEXT"
        Me.BAUTEILMAPTEXT.ReadOnly = True
        Me.BAUTEILMAPTEXT.Size = New System.Drawing.Size(24, 20)
        Me.BAUTEILMAPTEXT.TabIndex = 0
        Me.BAUTEILMAPTEXT.Text = "0"
        Me.MYTIP.SetToolTip(Me.BAUTEILMAPTEXT, "Zeigt die Nummer des gewählte Bauteil an ...")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(16, 272)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(87, 16)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Bauteile Import:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(128, 272)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 16)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Bauteil Wahl:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(16, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 16)
        Me.Label15.TabIndex = 7
        Me.Label15.Text = "Edit Karte:"
        '
        'MAPEDITSHOWPIC
        '
        Me.MAPEDITSHOWPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MAPEDITSHOWPIC.Location = New System.Drawing.Point(312, 288)
        Me.MAPEDITSHOWPIC.Name = "MAPEDITSHOWPIC"
        Me.MAPEDITSHOWPIC.Size = New System.Drawing.Size(32, 32)
        Me.MAPEDITSHOWPIC.TabIndex = 6
        Me.MAPEDITSHOWPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.MAPEDITSHOWPIC, "Zeigt das gewählte Bauteil an ...")
        '
        'MAPBAUTEILSCROLL
        '
        Me.MAPBAUTEILSCROLL.LargeChange = 1
        Me.MAPBAUTEILSCROLL.Location = New System.Drawing.Point(128, 296)
        Me.MAPBAUTEILSCROLL.Maximum = 39
        Me.MAPBAUTEILSCROLL.Name = "MAPBAUTEILSCROLL"
        Me.MAPBAUTEILSCROLL.Size = New System.Drawing.Size(176, 16)
        Me.MAPBAUTEILSCROLL.TabIndex = 6
        Me.MAPBAUTEILSCROLL.TabStop = True
        '
        'ICONLOADEDITMAPBUTTON
        '
        Me.ICONLOADEDITMAPBUTTON.Location = New System.Drawing.Point(16, 296)
        Me.ICONLOADEDITMAPBUTTON.Name = "ICONLOADEDITMAPBUTTON"
        Me.ICONLOADEDITMAPBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.ICONLOADEDITMAPBUTTON.TabIndex = 1
        Me.ICONLOADEDITMAPBUTTON.Text = "Import"
        Me.MYTIP.SetToolTip(Me.ICONLOADEDITMAPBUTTON, "Hier wird der Icon-Satz geladen ... ( *.BMP )")
        '
        'XSCROLLPIC
        '
        Me.XSCROLLPIC.LargeChange = 1
        Me.XSCROLLPIC.Location = New System.Drawing.Point(24, 240)
        Me.XSCROLLPIC.Maximum = 10
        Me.XSCROLLPIC.Name = "XSCROLLPIC"
        Me.XSCROLLPIC.Size = New System.Drawing.Size(320, 16)
        Me.XSCROLLPIC.TabIndex = 8
        Me.XSCROLLPIC.TabStop = True
        '
        'YSCROLLPIC
        '
        Me.YSCROLLPIC.LargeChange = 1
        Me.YSCROLLPIC.Location = New System.Drawing.Point(8, 48)
        Me.YSCROLLPIC.Maximum = 6
        Me.YSCROLLPIC.Name = "YSCROLLPIC"
        Me.YSCROLLPIC.Size = New System.Drawing.Size(16, 192)
        Me.YSCROLLPIC.TabIndex = 7
        Me.YSCROLLPIC.TabStop = True
        '
        'MAPEDITPIC
        '
        Me.MAPEDITPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MAPEDITPIC.Location = New System.Drawing.Point(24, 48)
        Me.MAPEDITPIC.Name = "MAPEDITPIC"
        Me.MAPEDITPIC.Size = New System.Drawing.Size(320, 192)
        Me.MAPEDITPIC.TabIndex = 0
        Me.MAPEDITPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.MAPEDITPIC, "Hier wird die Karte bearbeited ...")
        '
        'FontTap
        '
        Me.FontTap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FontTap.Controls.Add(Me.FONTPASTEBUTTON)
        Me.FontTap.Controls.Add(Me.FONTCOPYBUTTON)
        Me.FontTap.Controls.Add(Me.Label8)
        Me.FontTap.Controls.Add(Me.Label7)
        Me.FontTap.Controls.Add(Me.Label6)
        Me.FontTap.Controls.Add(Me.Label5)
        Me.FontTap.Controls.Add(Me.Label4)
        Me.FontTap.Controls.Add(Me.EDITFONTPIC)
        Me.FontTap.Controls.Add(Me.VIEWFONTPIC)
        Me.FontTap.Controls.Add(Me.FontFrame)
        Me.FontTap.Location = New System.Drawing.Point(4, 22)
        Me.FontTap.Name = "FontTap"
        Me.FontTap.Size = New System.Drawing.Size(384, 446)
        Me.FontTap.TabIndex = 4
        Me.FontTap.Text = "Font"
        Me.FontTap.ToolTipText = "Font-Editor"
        '
        'FONTPASTEBUTTON
        '
        Me.FONTPASTEBUTTON.Location = New System.Drawing.Point(280, 376)
        Me.FONTPASTEBUTTON.Name = "FONTPASTEBUTTON"
        Me.FONTPASTEBUTTON.Size = New System.Drawing.Size(72, 24)
        Me.FONTPASTEBUTTON.TabIndex = 6
        Me.FONTPASTEBUTTON.Text = "Paste"
        Me.MYTIP.SetToolTip(Me.FONTPASTEBUTTON, "Zeichen schreiben")
        '
        'FONTCOPYBUTTON
        '
        Me.FONTCOPYBUTTON.Location = New System.Drawing.Point(200, 376)
        Me.FONTCOPYBUTTON.Name = "FONTCOPYBUTTON"
        Me.FONTCOPYBUTTON.Size = New System.Drawing.Size(72, 24)
        Me.FONTCOPYBUTTON.TabIndex = 3
        Me.FONTCOPYBUTTON.Text = "Copy"
        Me.MYTIP.SetToolTip(Me.FONTCOPYBUTTON, "Zeichen kopieren")
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(16, 384)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 16)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Color Wahl:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 336)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(63, 16)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Font Color:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(16, 280)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Font Scroll:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 16)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Edit Font:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 16)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Vorschau Font:"
        '
        'EDITFONTPIC
        '
        Me.EDITFONTPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.EDITFONTPIC.Location = New System.Drawing.Point(16, 104)
        Me.EDITFONTPIC.Name = "EDITFONTPIC"
        Me.EDITFONTPIC.Size = New System.Drawing.Size(165, 165)
        Me.EDITFONTPIC.TabIndex = 1
        Me.EDITFONTPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.EDITFONTPIC, "Zeigt Vergrößerung des Zeichen")
        '
        'VIEWFONTPIC
        '
        Me.VIEWFONTPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VIEWFONTPIC.Location = New System.Drawing.Point(16, 48)
        Me.VIEWFONTPIC.Name = "VIEWFONTPIC"
        Me.VIEWFONTPIC.Size = New System.Drawing.Size(20, 20)
        Me.VIEWFONTPIC.TabIndex = 0
        Me.VIEWFONTPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.VIEWFONTPIC, "Zeigt Fontzeichen-Vorschau an")
        '
        'FontFrame
        '
        Me.FontFrame.Controls.Add(Me.FONTCOLORWAHL)
        Me.FontFrame.Controls.Add(Me.FONTCOLORPIC)
        Me.FontFrame.Controls.Add(Me.FONTSCROLLER)
        Me.FontFrame.Controls.Add(Me.FONTNUBERTEXT)
        Me.FontFrame.Controls.Add(Me.FLOODFONTBUTTON)
        Me.FontFrame.Controls.Add(Me.CLEARFONTBUTTON)
        Me.FontFrame.Controls.Add(Me.FONTLOADBUTTON)
        Me.FontFrame.Controls.Add(Me.SAVEFONTBUTTON)
        Me.FontFrame.Location = New System.Drawing.Point(8, 8)
        Me.FontFrame.Name = "FontFrame"
        Me.FontFrame.Size = New System.Drawing.Size(360, 432)
        Me.FontFrame.TabIndex = 11
        Me.FontFrame.TabStop = False
        '
        'FONTCOLORWAHL
        '
        Me.FONTCOLORWAHL.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FONTCOLORWAHL.Location = New System.Drawing.Point(160, 376)
        Me.FONTCOLORWAHL.Name = "FONTCOLORWAHL"
        Me.FONTCOLORWAHL.Size = New System.Drawing.Size(16, 16)
        Me.FONTCOLORWAHL.TabIndex = 9
        Me.FONTCOLORWAHL.TabStop = False
        Me.MYTIP.SetToolTip(Me.FONTCOLORWAHL, "Gewählte Farbe")
        '
        'FONTCOLORPIC
        '
        Me.FONTCOLORPIC.BackColor = System.Drawing.Color.Black
        Me.FONTCOLORPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FONTCOLORPIC.Location = New System.Drawing.Point(8, 352)
        Me.FONTCOLORPIC.Name = "FONTCOLORPIC"
        Me.FONTCOLORPIC.Size = New System.Drawing.Size(164, 16)
        Me.FONTCOLORPIC.TabIndex = 7
        Me.FONTCOLORPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.FONTCOLORPIC, "Farb-Auswahl")
        '
        'FONTSCROLLER
        '
        Me.FONTSCROLLER.LargeChange = 1
        Me.FONTSCROLLER.Location = New System.Drawing.Point(8, 296)
        Me.FONTSCROLLER.Maximum = 39
        Me.FONTSCROLLER.Name = "FONTSCROLLER"
        Me.FONTSCROLLER.Size = New System.Drawing.Size(136, 16)
        Me.FONTSCROLLER.TabIndex = 7
        Me.FONTSCROLLER.TabStop = True
        '
        'FONTNUBERTEXT
        '
        Me.FONTNUBERTEXT.Location = New System.Drawing.Point(152, 296)
        Me.FONTNUBERTEXT.MaxLength = 2
        Me.FONTNUBERTEXT.Name = "FONTNUBERTEXT"
        Me.FONTNUBERTEXT.ReadOnly = True
        Me.FONTNUBERTEXT.Size = New System.Drawing.Size(24, 20)
        Me.FONTNUBERTEXT.TabIndex = 0
        Me.FONTNUBERTEXT.Text = "0"
        Me.MYTIP.SetToolTip(Me.FONTNUBERTEXT, "Font-Zeichen Auswahl-Anzeige")
        '
        'FLOODFONTBUTTON
        '
        Me.FLOODFONTBUTTON.Location = New System.Drawing.Point(192, 328)
        Me.FLOODFONTBUTTON.Name = "FLOODFONTBUTTON"
        Me.FLOODFONTBUTTON.Size = New System.Drawing.Size(72, 24)
        Me.FLOODFONTBUTTON.TabIndex = 2
        Me.FLOODFONTBUTTON.Text = "Flood"
        Me.MYTIP.SetToolTip(Me.FLOODFONTBUTTON, "Zeichen löschen")
        '
        'CLEARFONTBUTTON
        '
        Me.CLEARFONTBUTTON.Location = New System.Drawing.Point(272, 328)
        Me.CLEARFONTBUTTON.Name = "CLEARFONTBUTTON"
        Me.CLEARFONTBUTTON.Size = New System.Drawing.Size(72, 24)
        Me.CLEARFONTBUTTON.TabIndex = 5
        Me.CLEARFONTBUTTON.Text = "Clear"
        Me.MYTIP.SetToolTip(Me.CLEARFONTBUTTON, "Zeichen-Satz löschen")
        '
        'FONTLOADBUTTON
        '
        Me.FONTLOADBUTTON.Location = New System.Drawing.Point(192, 288)
        Me.FONTLOADBUTTON.Name = "FONTLOADBUTTON"
        Me.FONTLOADBUTTON.Size = New System.Drawing.Size(72, 24)
        Me.FONTLOADBUTTON.TabIndex = 1
        Me.FONTLOADBUTTON.Text = "Load"
        Me.MYTIP.SetToolTip(Me.FONTLOADBUTTON, "Zeichensatz laden ... ( *.BMP )")
        '
        'SAVEFONTBUTTON
        '
        Me.SAVEFONTBUTTON.Location = New System.Drawing.Point(272, 288)
        Me.SAVEFONTBUTTON.Name = "SAVEFONTBUTTON"
        Me.SAVEFONTBUTTON.Size = New System.Drawing.Size(72, 24)
        Me.SAVEFONTBUTTON.TabIndex = 4
        Me.SAVEFONTBUTTON.Text = "Save"
        Me.MYTIP.SetToolTip(Me.SAVEFONTBUTTON, "Zeichen-Satz speichern ... ( *.BMP )")
        '
        'IconTap
        '
        Me.IconTap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.IconTap.Controls.Add(Me.ICONPUTBUTTON)
        Me.IconTap.Controls.Add(Me.ICONGETBUTTON)
        Me.IconTap.Controls.Add(Me.ICONCOLWAHLPIC)
        Me.IconTap.Controls.Add(Me.Label14)
        Me.IconTap.Controls.Add(Me.ICONKILLBUTTON)
        Me.IconTap.Controls.Add(Me.ICONCLEARBUTTON)
        Me.IconTap.Controls.Add(Me.ICONSAVEBUTTON)
        Me.IconTap.Controls.Add(Me.ICONLOADBUTTON)
        Me.IconTap.Controls.Add(Me.ICONSCROLLER)
        Me.IconTap.Controls.Add(Me.ICONSCROLLTEXT)
        Me.IconTap.Controls.Add(Me.Label13)
        Me.IconTap.Controls.Add(Me.ICONCOLORPIC)
        Me.IconTap.Controls.Add(Me.Label12)
        Me.IconTap.Controls.Add(Me.ICONSHOWPIC)
        Me.IconTap.Controls.Add(Me.Label11)
        Me.IconTap.Controls.Add(Me.VORSCHAUICONPIC)
        Me.IconTap.Controls.Add(Me.Label10)
        Me.IconTap.Location = New System.Drawing.Point(4, 22)
        Me.IconTap.Name = "IconTap"
        Me.IconTap.Size = New System.Drawing.Size(384, 446)
        Me.IconTap.TabIndex = 2
        Me.IconTap.Text = "Icon"
        Me.IconTap.ToolTipText = "Icon-Editor"
        '
        'ICONPUTBUTTON
        '
        Me.ICONPUTBUTTON.Location = New System.Drawing.Point(336, 112)
        Me.ICONPUTBUTTON.Name = "ICONPUTBUTTON"
        Me.ICONPUTBUTTON.Size = New System.Drawing.Size(40, 24)
        Me.ICONPUTBUTTON.TabIndex = 6
        Me.ICONPUTBUTTON.Text = "Put"
        Me.MYTIP.SetToolTip(Me.ICONPUTBUTTON, "Hier wird das Icon aus dem Buffer kopiert ...")
        '
        'ICONGETBUTTON
        '
        Me.ICONGETBUTTON.Location = New System.Drawing.Point(336, 80)
        Me.ICONGETBUTTON.Name = "ICONGETBUTTON"
        Me.ICONGETBUTTON.Size = New System.Drawing.Size(40, 24)
        Me.ICONGETBUTTON.TabIndex = 5
        Me.ICONGETBUTTON.Text = "Get"
        Me.MYTIP.SetToolTip(Me.ICONGETBUTTON, "Hier wird das Icon in den Buffer kopiert ...")
        '
        'ICONCOLWAHLPIC
        '
        Me.ICONCOLWAHLPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ICONCOLWAHLPIC.Location = New System.Drawing.Point(360, 392)
        Me.ICONCOLWAHLPIC.Name = "ICONCOLWAHLPIC"
        Me.ICONCOLWAHLPIC.Size = New System.Drawing.Size(16, 16)
        Me.ICONCOLWAHLPIC.TabIndex = 15
        Me.ICONCOLWAHLPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.ICONCOLWAHLPIC, "Zeigt die gewählte Farbe an ...")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(336, 56)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 16)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Tool:"
        '
        'ICONKILLBUTTON
        '
        Me.ICONKILLBUTTON.Location = New System.Drawing.Point(320, 416)
        Me.ICONKILLBUTTON.Name = "ICONKILLBUTTON"
        Me.ICONKILLBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.ICONKILLBUTTON.TabIndex = 4
        Me.ICONKILLBUTTON.Text = "Clear"
        Me.MYTIP.SetToolTip(Me.ICONKILLBUTTON, "Hier wird der Icon-Satz gelöscht ...")
        '
        'ICONCLEARBUTTON
        '
        Me.ICONCLEARBUTTON.Location = New System.Drawing.Point(256, 416)
        Me.ICONCLEARBUTTON.Name = "ICONCLEARBUTTON"
        Me.ICONCLEARBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.ICONCLEARBUTTON.TabIndex = 3
        Me.ICONCLEARBUTTON.Text = "Flood"
        Me.MYTIP.SetToolTip(Me.ICONCLEARBUTTON, "Hier wird das Icon gelöscht ...")
        '
        'ICONSAVEBUTTON
        '
        Me.ICONSAVEBUTTON.Location = New System.Drawing.Point(184, 416)
        Me.ICONSAVEBUTTON.Name = "ICONSAVEBUTTON"
        Me.ICONSAVEBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.ICONSAVEBUTTON.TabIndex = 2
        Me.ICONSAVEBUTTON.Text = "Save"
        Me.MYTIP.SetToolTip(Me.ICONSAVEBUTTON, "Hier wird der Icon-Satz gesichert ... ( *.BMP )")
        '
        'ICONLOADBUTTON
        '
        Me.ICONLOADBUTTON.Location = New System.Drawing.Point(120, 416)
        Me.ICONLOADBUTTON.Name = "ICONLOADBUTTON"
        Me.ICONLOADBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.ICONLOADBUTTON.TabIndex = 1
        Me.ICONLOADBUTTON.Text = "Load"
        Me.MYTIP.SetToolTip(Me.ICONLOADBUTTON, "Hier wird der Icon-Satz geladen ... ( *.BMP )")
        '
        'ICONSCROLLER
        '
        Me.ICONSCROLLER.LargeChange = 1
        Me.ICONSCROLLER.Location = New System.Drawing.Point(8, 416)
        Me.ICONSCROLLER.Maximum = 39
        Me.ICONSCROLLER.Name = "ICONSCROLLER"
        Me.ICONSCROLLER.Size = New System.Drawing.Size(96, 16)
        Me.ICONSCROLLER.TabIndex = 7
        Me.ICONSCROLLER.TabStop = True
        '
        'ICONSCROLLTEXT
        '
        Me.ICONSCROLLTEXT.Location = New System.Drawing.Point(80, 392)
        Me.ICONSCROLLTEXT.MaxLength = 2
        Me.ICONSCROLLTEXT.Name = "ICONSCROLLTEXT"
        Me.ICONSCROLLTEXT.ReadOnly = True
        Me.ICONSCROLLTEXT.Size = New System.Drawing.Size(24, 20)
        Me.ICONSCROLLTEXT.TabIndex = 0
        Me.ICONSCROLLTEXT.Text = "0"
        Me.MYTIP.SetToolTip(Me.ICONSCROLLTEXT, "Gibt die gwählte Icon-Nummer an ...")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 392)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(63, 16)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Icon Scroll:"
        '
        'ICONCOLORPIC
        '
        Me.ICONCOLORPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ICONCOLORPIC.Location = New System.Drawing.Point(184, 392)
        Me.ICONCOLORPIC.Name = "ICONCOLORPIC"
        Me.ICONCOLORPIC.Size = New System.Drawing.Size(164, 16)
        Me.ICONCOLORPIC.TabIndex = 5
        Me.ICONCOLORPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.ICONCOLORPIC, "Hier wird die Icon-Farbe ausgewählt ...")
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(112, 392)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 16)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Icon Color:"
        '
        'ICONSHOWPIC
        '
        Me.ICONSHOWPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ICONSHOWPIC.Location = New System.Drawing.Point(8, 48)
        Me.ICONSHOWPIC.Name = "ICONSHOWPIC"
        Me.ICONSHOWPIC.Size = New System.Drawing.Size(325, 325)
        Me.ICONSHOWPIC.TabIndex = 3
        Me.ICONSHOWPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.ICONSHOWPIC, "Hier wird das Ichon erstellt ...")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(8, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(54, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Edit Icon:"
        '
        'VORSCHAUICONPIC
        '
        Me.VORSCHAUICONPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.VORSCHAUICONPIC.Location = New System.Drawing.Point(336, 8)
        Me.VORSCHAUICONPIC.Name = "VORSCHAUICONPIC"
        Me.VORSCHAUICONPIC.Size = New System.Drawing.Size(36, 36)
        Me.VORSCHAUICONPIC.TabIndex = 1
        Me.VORSCHAUICONPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.VORSCHAUICONPIC, "Hier wird die Vorschau des Icons angezeigt ...")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(240, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Vorschau Icon:"
        '
        'SpriteTap
        '
        Me.SpriteTap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SpriteTap.Controls.Add(Me.SPRITEPUTBUTTON)
        Me.SpriteTap.Controls.Add(Me.SPRITEGETBUTTON)
        Me.SpriteTap.Controls.Add(Me.Label23)
        Me.SpriteTap.Controls.Add(Me.SPRITECLEARBUTTON)
        Me.SpriteTap.Controls.Add(Me.SPRITEFILLBUTTON)
        Me.SpriteTap.Controls.Add(Me.SPRITESAVEBUTTON)
        Me.SpriteTap.Controls.Add(Me.LOADSPRITEBUTTON)
        Me.SpriteTap.Controls.Add(Me.SPRITESCROLLER)
        Me.SpriteTap.Controls.Add(Me.SPRITECOLORWAHLPIC)
        Me.SpriteTap.Controls.Add(Me.SPRITEDITCOLORPIC)
        Me.SpriteTap.Controls.Add(Me.Label22)
        Me.SpriteTap.Controls.Add(Me.SPRITEDITNUMTEXT)
        Me.SpriteTap.Controls.Add(Me.Label21)
        Me.SpriteTap.Controls.Add(Me.Label20)
        Me.SpriteTap.Controls.Add(Me.Label19)
        Me.SpriteTap.Controls.Add(Me.SPRITEEDITSHOWPIC)
        Me.SpriteTap.Controls.Add(Me.SPRITEEDITPIC)
        Me.SpriteTap.Location = New System.Drawing.Point(4, 22)
        Me.SpriteTap.Name = "SpriteTap"
        Me.SpriteTap.Size = New System.Drawing.Size(384, 446)
        Me.SpriteTap.TabIndex = 3
        Me.SpriteTap.Text = "Sprite"
        Me.SpriteTap.ToolTipText = "Sprite-Editor"
        '
        'SPRITEPUTBUTTON
        '
        Me.SPRITEPUTBUTTON.Location = New System.Drawing.Point(336, 112)
        Me.SPRITEPUTBUTTON.Name = "SPRITEPUTBUTTON"
        Me.SPRITEPUTBUTTON.Size = New System.Drawing.Size(40, 24)
        Me.SPRITEPUTBUTTON.TabIndex = 6
        Me.SPRITEPUTBUTTON.Text = "Put"
        Me.MYTIP.SetToolTip(Me.SPRITEPUTBUTTON, "Hier wird der Sprite, aus dem Buffer kopiert ...")
        '
        'SPRITEGETBUTTON
        '
        Me.SPRITEGETBUTTON.Location = New System.Drawing.Point(336, 80)
        Me.SPRITEGETBUTTON.Name = "SPRITEGETBUTTON"
        Me.SPRITEGETBUTTON.Size = New System.Drawing.Size(40, 24)
        Me.SPRITEGETBUTTON.TabIndex = 5
        Me.SPRITEGETBUTTON.Text = "Get"
        Me.MYTIP.SetToolTip(Me.SPRITEGETBUTTON, "Hier wird der Sprite, in den Buffer kopiert ...")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(336, 56)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(31, 16)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Tool:"
        '
        'SPRITECLEARBUTTON
        '
        Me.SPRITECLEARBUTTON.Location = New System.Drawing.Point(320, 416)
        Me.SPRITECLEARBUTTON.Name = "SPRITECLEARBUTTON"
        Me.SPRITECLEARBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.SPRITECLEARBUTTON.TabIndex = 4
        Me.SPRITECLEARBUTTON.Text = "Clear"
        Me.MYTIP.SetToolTip(Me.SPRITECLEARBUTTON, "Hier wird der Sprite-Satz gelöscht ...")
        '
        'SPRITEFILLBUTTON
        '
        Me.SPRITEFILLBUTTON.Location = New System.Drawing.Point(256, 416)
        Me.SPRITEFILLBUTTON.Name = "SPRITEFILLBUTTON"
        Me.SPRITEFILLBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.SPRITEFILLBUTTON.TabIndex = 3
        Me.SPRITEFILLBUTTON.Text = "Flood"
        Me.MYTIP.SetToolTip(Me.SPRITEFILLBUTTON, "Hier wird der Sprite gelöscht ...")
        '
        'SPRITESAVEBUTTON
        '
        Me.SPRITESAVEBUTTON.Location = New System.Drawing.Point(184, 416)
        Me.SPRITESAVEBUTTON.Name = "SPRITESAVEBUTTON"
        Me.SPRITESAVEBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.SPRITESAVEBUTTON.TabIndex = 2
        Me.SPRITESAVEBUTTON.Text = "Save"
        Me.MYTIP.SetToolTip(Me.SPRITESAVEBUTTON, "Hier wird der Sprite-Satz gespeichert ... ( *.BMP )")
        '
        'LOADSPRITEBUTTON
        '
        Me.LOADSPRITEBUTTON.Location = New System.Drawing.Point(120, 416)
        Me.LOADSPRITEBUTTON.Name = "LOADSPRITEBUTTON"
        Me.LOADSPRITEBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.LOADSPRITEBUTTON.TabIndex = 1
        Me.LOADSPRITEBUTTON.Text = "Load"
        Me.MYTIP.SetToolTip(Me.LOADSPRITEBUTTON, "Hier wird der Sprite-Satz geladen ... ( *.BMP )")
        '
        'SPRITESCROLLER
        '
        Me.SPRITESCROLLER.LargeChange = 1
        Me.SPRITESCROLLER.Location = New System.Drawing.Point(8, 416)
        Me.SPRITESCROLLER.Maximum = 59
        Me.SPRITESCROLLER.Name = "SPRITESCROLLER"
        Me.SPRITESCROLLER.Size = New System.Drawing.Size(96, 16)
        Me.SPRITESCROLLER.TabIndex = 7
        Me.SPRITESCROLLER.TabStop = True
        '
        'SPRITECOLORWAHLPIC
        '
        Me.SPRITECOLORWAHLPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SPRITECOLORWAHLPIC.Location = New System.Drawing.Point(360, 392)
        Me.SPRITECOLORWAHLPIC.Name = "SPRITECOLORWAHLPIC"
        Me.SPRITECOLORWAHLPIC.Size = New System.Drawing.Size(16, 16)
        Me.SPRITECOLORWAHLPIC.TabIndex = 8
        Me.SPRITECOLORWAHLPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.SPRITECOLORWAHLPIC, "Hier wird die gewählte Sprite-Farbe ausgegeben ...")
        '
        'SPRITEDITCOLORPIC
        '
        Me.SPRITEDITCOLORPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SPRITEDITCOLORPIC.Location = New System.Drawing.Point(184, 392)
        Me.SPRITEDITCOLORPIC.Name = "SPRITEDITCOLORPIC"
        Me.SPRITEDITCOLORPIC.Size = New System.Drawing.Size(164, 16)
        Me.SPRITEDITCOLORPIC.TabIndex = 7
        Me.SPRITEDITCOLORPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.SPRITEDITCOLORPIC, "Hier wird die Sprite-Farbe ausgewählt ...")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(112, 392)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(70, 16)
        Me.Label22.TabIndex = 6
        Me.Label22.Text = "Sprite Color:"
        '
        'SPRITEDITNUMTEXT
        '
        Me.SPRITEDITNUMTEXT.Location = New System.Drawing.Point(80, 392)
        Me.SPRITEDITNUMTEXT.MaxLength = 2
        Me.SPRITEDITNUMTEXT.Name = "SPRITEDITNUMTEXT"
        Me.SPRITEDITNUMTEXT.ReadOnly = True
        Me.SPRITEDITNUMTEXT.Size = New System.Drawing.Size(24, 20)
        Me.SPRITEDITNUMTEXT.TabIndex = 0
        Me.SPRITEDITNUMTEXT.Text = "0"
        Me.MYTIP.SetToolTip(Me.SPRITEDITNUMTEXT, "Hier wird die gewählte Sprite-Nummer ausgegeben ...")
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 392)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 16)
        Me.Label21.TabIndex = 4
        Me.Label21.Text = "Sprite Scroll:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(240, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(87, 16)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Voschau Sprite:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 16)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Edit Sprite:"
        '
        'SPRITEEDITSHOWPIC
        '
        Me.SPRITEEDITSHOWPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SPRITEEDITSHOWPIC.Location = New System.Drawing.Point(336, 8)
        Me.SPRITEEDITSHOWPIC.Name = "SPRITEEDITSHOWPIC"
        Me.SPRITEEDITSHOWPIC.Size = New System.Drawing.Size(36, 36)
        Me.SPRITEEDITSHOWPIC.TabIndex = 1
        Me.SPRITEEDITSHOWPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.SPRITEEDITSHOWPIC, "Hier wird die Vorschau des Sprites angezeigt ...")
        '
        'SPRITEEDITPIC
        '
        Me.SPRITEEDITPIC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SPRITEEDITPIC.Location = New System.Drawing.Point(8, 48)
        Me.SPRITEEDITPIC.Name = "SPRITEEDITPIC"
        Me.SPRITEEDITPIC.Size = New System.Drawing.Size(325, 325)
        Me.SPRITEEDITPIC.TabIndex = 0
        Me.SPRITEEDITPIC.TabStop = False
        Me.MYTIP.SetToolTip(Me.SPRITEEDITPIC, "Hier wird der Sprite erstellt ...")
        '
        'SkriptTap
        '
        Me.SkriptTap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SkriptTap.Controls.Add(Me.TheFrameB)
        Me.SkriptTap.Location = New System.Drawing.Point(4, 22)
        Me.SkriptTap.Name = "SkriptTap"
        Me.SkriptTap.Size = New System.Drawing.Size(384, 446)
        Me.SkriptTap.TabIndex = 5
        Me.SkriptTap.Text = "Skript"
        Me.SkriptTap.ToolTipText = "Skrip-Editor"
        '
        'TheFrameB
        '
        Me.TheFrameB.Controls.Add(Me.SKRIPTVORLAGEBUTTON)
        Me.TheFrameB.Controls.Add(Me.SKRIPTCLERBUTTON)
        Me.TheFrameB.Controls.Add(Me.SKRIPTSAVERBUTTON)
        Me.TheFrameB.Controls.Add(Me.SKRIPTLOADERBUTTON)
        Me.TheFrameB.Controls.Add(Me.MYCHECKERSKRIPT)
        Me.TheFrameB.Controls.Add(Me.MYFILELIST)
        Me.TheFrameB.Controls.Add(Me.Label2)
        Me.TheFrameB.Controls.Add(Me.Label3)
        Me.TheFrameB.Controls.Add(Me.Label1)
        Me.TheFrameB.Controls.Add(Me.SKRIPTLINETEXT)
        Me.TheFrameB.Controls.Add(Me.SKRIPTEINGABETEXT)
        Me.TheFrameB.Location = New System.Drawing.Point(8, 8)
        Me.TheFrameB.Name = "TheFrameB"
        Me.TheFrameB.Size = New System.Drawing.Size(360, 432)
        Me.TheFrameB.TabIndex = 0
        Me.TheFrameB.TabStop = False
        Me.TheFrameB.Text = "Skript-Editor:"
        '
        'SKRIPTVORLAGEBUTTON
        '
        Me.SKRIPTVORLAGEBUTTON.Location = New System.Drawing.Point(272, 392)
        Me.SKRIPTVORLAGEBUTTON.Name = "SKRIPTVORLAGEBUTTON"
        Me.SKRIPTVORLAGEBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.SKRIPTVORLAGEBUTTON.TabIndex = 7
        Me.SKRIPTVORLAGEBUTTON.Text = "Temp"
        Me.MYTIP.SetToolTip(Me.SKRIPTVORLAGEBUTTON, " Hier wird die Vorlage geladen, kopiert, oder bearbeited ... ( *.TMP ) ")
        '
        'SKRIPTCLERBUTTON
        '
        Me.SKRIPTCLERBUTTON.Location = New System.Drawing.Point(24, 392)
        Me.SKRIPTCLERBUTTON.Name = "SKRIPTCLERBUTTON"
        Me.SKRIPTCLERBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.SKRIPTCLERBUTTON.TabIndex = 4
        Me.SKRIPTCLERBUTTON.Text = "Clear"
        Me.MYTIP.SetToolTip(Me.SKRIPTCLERBUTTON, "Quellcode löschen ...")
        '
        'SKRIPTSAVERBUTTON
        '
        Me.SKRIPTSAVERBUTTON.Location = New System.Drawing.Point(184, 392)
        Me.SKRIPTSAVERBUTTON.Name = "SKRIPTSAVERBUTTON"
        Me.SKRIPTSAVERBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.SKRIPTSAVERBUTTON.TabIndex = 6
        Me.SKRIPTSAVERBUTTON.Text = "Save"
        Me.MYTIP.SetToolTip(Me.SKRIPTSAVERBUTTON, " Hier wird der Quellcode gespeichert ... ( *.TXT ) ")
        '
        'SKRIPTLOADERBUTTON
        '
        Me.SKRIPTLOADERBUTTON.Location = New System.Drawing.Point(104, 392)
        Me.SKRIPTLOADERBUTTON.Name = "SKRIPTLOADERBUTTON"
        Me.SKRIPTLOADERBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.SKRIPTLOADERBUTTON.TabIndex = 5
        Me.SKRIPTLOADERBUTTON.Text = "Load"
        Me.MYTIP.SetToolTip(Me.SKRIPTLOADERBUTTON, "Hier wird der Quellcode geladen ... ( *.TXT ) ")
        '
        'MYCHECKERSKRIPT
        '
        Me.MYCHECKERSKRIPT.Location = New System.Drawing.Point(256, 320)
        Me.MYCHECKERSKRIPT.Name = "MYCHECKERSKRIPT"
        Me.MYCHECKERSKRIPT.Size = New System.Drawing.Size(88, 16)
        Me.MYCHECKERSKRIPT.TabIndex = 3
        Me.MYCHECKERSKRIPT.Text = "Text-Editor"
        Me.MYTIP.SetToolTip(Me.MYCHECKERSKRIPT, "Buch / Vorlage über Texteditor anschauen bzw. bearbeiten ... ( Ja / Nein )")
        '
        'MYFILELIST
        '
        Me.MYFILELIST.BackColor = System.Drawing.Color.MediumBlue
        Me.MYFILELIST.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.MYFILELIST.Location = New System.Drawing.Point(16, 240)
        Me.MYFILELIST.Name = "MYFILELIST"
        Me.MYFILELIST.Pattern = "*.BOK"
        Me.MYFILELIST.Size = New System.Drawing.Size(328, 69)
        Me.MYFILELIST.TabIndex = 2
        Me.MYTIP.SetToolTip(Me.MYFILELIST, "Zeigt die Liste der verfügbaren Bücher an ...")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Skript-Code:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 216)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 16)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Skript-Book:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 328)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Skript-Line:"
        '
        'SKRIPTLINETEXT
        '
        Me.SKRIPTLINETEXT.Location = New System.Drawing.Point(16, 352)
        Me.SKRIPTLINETEXT.MaxLength = 80
        Me.SKRIPTLINETEXT.Name = "SKRIPTLINETEXT"
        Me.SKRIPTLINETEXT.ReadOnly = True
        Me.SKRIPTLINETEXT.Size = New System.Drawing.Size(328, 20)
        Me.SKRIPTLINETEXT.TabIndex = 0
        Me.SKRIPTLINETEXT.Text = ""
        Me.MYTIP.SetToolTip(Me.SKRIPTLINETEXT, "Gibt Info aus ...")
        '
        'SKRIPTEINGABETEXT
        '
        Me.SKRIPTEINGABETEXT.Location = New System.Drawing.Point(16, 48)
        Me.SKRIPTEINGABETEXT.MaxLength = 65536
        Me.SKRIPTEINGABETEXT.Multiline = True
        Me.SKRIPTEINGABETEXT.Name = "SKRIPTEINGABETEXT"
        Me.SKRIPTEINGABETEXT.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.SKRIPTEINGABETEXT.Size = New System.Drawing.Size(328, 152)
        Me.SKRIPTEINGABETEXT.TabIndex = 1
        Me.SKRIPTEINGABETEXT.Text = ""
        Me.MYTIP.SetToolTip(Me.SKRIPTEINGABETEXT, "Hier wird der Skript eingegeben, oder verändert ... ( Max 65536 Byte )")
        Me.SKRIPTEINGABETEXT.WordWrap = False
        '
        'ControlTap
        '
        Me.ControlTap.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ControlTap.Controls.Add(Me.MYINFOBUTTON)
        Me.ControlTap.Controls.Add(Me.MYLOADBUTTON)
        Me.ControlTap.Controls.Add(Me.MYRUNBUTTON)
        Me.ControlTap.Controls.Add(Me.MYCLEARBUTTON)
        Me.ControlTap.Controls.Add(Me.TheFrameA)
        Me.ControlTap.Controls.Add(Me.MYCOMPILEBUTTON)
        Me.ControlTap.Location = New System.Drawing.Point(4, 22)
        Me.ControlTap.Name = "ControlTap"
        Me.ControlTap.Size = New System.Drawing.Size(384, 446)
        Me.ControlTap.TabIndex = 6
        Me.ControlTap.Text = "Control"
        Me.ControlTap.ToolTipText = "Control-Editor"
        '
        'MYINFOBUTTON
        '
        Me.MYINFOBUTTON.Location = New System.Drawing.Point(328, 416)
        Me.MYINFOBUTTON.Name = "MYINFOBUTTON"
        Me.MYINFOBUTTON.Size = New System.Drawing.Size(48, 24)
        Me.MYINFOBUTTON.TabIndex = 6
        Me.MYINFOBUTTON.Text = "Info"
        Me.MYTIP.SetToolTip(Me.MYINFOBUTTON, "Information")
        '
        'MYLOADBUTTON
        '
        Me.MYLOADBUTTON.Location = New System.Drawing.Point(8, 416)
        Me.MYLOADBUTTON.Name = "MYLOADBUTTON"
        Me.MYLOADBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.MYLOADBUTTON.TabIndex = 2
        Me.MYLOADBUTTON.Text = "Load"
        Me.MYTIP.SetToolTip(Me.MYLOADBUTTON, "Hier wird der Compiler-Code geladen ... ( *.TXT )")
        '
        'MYRUNBUTTON
        '
        Me.MYRUNBUTTON.Location = New System.Drawing.Point(248, 416)
        Me.MYRUNBUTTON.Name = "MYRUNBUTTON"
        Me.MYRUNBUTTON.Size = New System.Drawing.Size(48, 24)
        Me.MYRUNBUTTON.TabIndex = 5
        Me.MYRUNBUTTON.Text = "Run"
        Me.MYTIP.SetToolTip(Me.MYRUNBUTTON, "Hier kann das Programm getested werden ... ( *.EXE )")
        '
        'MYCLEARBUTTON
        '
        Me.MYCLEARBUTTON.Location = New System.Drawing.Point(80, 416)
        Me.MYCLEARBUTTON.Name = "MYCLEARBUTTON"
        Me.MYCLEARBUTTON.Size = New System.Drawing.Size(56, 24)
        Me.MYCLEARBUTTON.TabIndex = 3
        Me.MYCLEARBUTTON.Text = "Clear"
        Me.MYTIP.SetToolTip(Me.MYCLEARBUTTON, "Hier wird der Compiler-Code gelöscht ...")
        '
        'TheFrameA
        '
        Me.TheFrameA.Controls.Add(Me.Label9)
        Me.TheFrameA.Controls.Add(Me.COMPILELINETEXT)
        Me.TheFrameA.Controls.Add(Me.MYQUELLCODETEXT)
        Me.TheFrameA.Location = New System.Drawing.Point(8, 16)
        Me.TheFrameA.Name = "TheFrameA"
        Me.TheFrameA.Size = New System.Drawing.Size(360, 384)
        Me.TheFrameA.TabIndex = 0
        Me.TheFrameA.TabStop = False
        Me.TheFrameA.Text = "Control-Editor:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(16, 328)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Skript-Line:"
        '
        'COMPILELINETEXT
        '
        Me.COMPILELINETEXT.Location = New System.Drawing.Point(16, 352)
        Me.COMPILELINETEXT.MaxLength = 80
        Me.COMPILELINETEXT.Name = "COMPILELINETEXT"
        Me.COMPILELINETEXT.ReadOnly = True
        Me.COMPILELINETEXT.Size = New System.Drawing.Size(328, 20)
        Me.COMPILELINETEXT.TabIndex = 0
        Me.COMPILELINETEXT.Text = ""
        Me.MYTIP.SetToolTip(Me.COMPILELINETEXT, "Gibt Info aus ...")
        '
        'MYQUELLCODETEXT
        '
        Me.MYQUELLCODETEXT.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.MYQUELLCODETEXT.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MYQUELLCODETEXT.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.MYQUELLCODETEXT.Location = New System.Drawing.Point(16, 24)
        Me.MYQUELLCODETEXT.MaxLength = 131072
        Me.MYQUELLCODETEXT.Multiline = True
        Me.MYQUELLCODETEXT.Name = "MYQUELLCODETEXT"
        Me.MYQUELLCODETEXT.ReadOnly = True
        Me.MYQUELLCODETEXT.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.MYQUELLCODETEXT.Size = New System.Drawing.Size(328, 288)
        Me.MYQUELLCODETEXT.TabIndex = 1
        Me.MYQUELLCODETEXT.Text = ""
        Me.MYTIP.SetToolTip(Me.MYQUELLCODETEXT, "Hier wird der komplette Quellcode angezeigt ... ( Max 131072 Byte )")
        Me.MYQUELLCODETEXT.WordWrap = False
        '
        'MYCOMPILEBUTTON
        '
        Me.MYCOMPILEBUTTON.Location = New System.Drawing.Point(168, 416)
        Me.MYCOMPILEBUTTON.Name = "MYCOMPILEBUTTON"
        Me.MYCOMPILEBUTTON.Size = New System.Drawing.Size(64, 24)
        Me.MYCOMPILEBUTTON.TabIndex = 4
        Me.MYCOMPILEBUTTON.Text = "Compile"
        Me.MYTIP.SetToolTip(Me.MYCOMPILEBUTTON, "Hier wird das Programm erstellt ... ( *.EXE )")
        '
        'MYTIMER
        '
        Me.MYTIMER.Enabled = True
        Me.MYTIMER.Interval = 40
        '
        'MYOPENDIALOG
        '
        Me.MYOPENDIALOG.Filter = "Alle Dateien (*.*)|*.*"
        Me.MYOPENDIALOG.Title = "Bitte die Datei NUR auswählen"
        '
        'MYSAVEDIALOG
        '
        Me.MYSAVEDIALOG.Filter = "Alle Dateien (*.*)|*.*"
        Me.MYSAVEDIALOG.Title = "Bitte selber, die RICHTIGE ENDUNG angegeben"
        '
        'MYTIMERSKRIPTINFO
        '
        Me.MYTIMERSKRIPTINFO.Enabled = True
        '
        'COMPILERBASICFORM
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(410, 495)
        Me.Controls.Add(Me.MYTAP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "COMPILERBASICFORM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Compiler-Basic V.0.26 Beta"
        Me.MYTAP.ResumeLayout(False)
        Me.ViewportTap.ResumeLayout(False)
        Me.TheFrame.ResumeLayout(False)
        Me.KartenTap.ResumeLayout(False)
        Me.KartenFrame.ResumeLayout(False)
        Me.FontTap.ResumeLayout(False)
        Me.FontFrame.ResumeLayout(False)
        Me.IconTap.ResumeLayout(False)
        Me.SpriteTap.ResumeLayout(False)
        Me.SkriptTap.ResumeLayout(False)
        Me.TheFrameB.ResumeLayout(False)
        Me.ControlTap.ResumeLayout(False)
        Me.TheFrameA.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
