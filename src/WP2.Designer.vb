Partial Class WP2
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WP2))
		Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.SpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.SpeichernUnterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.RückgängigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
		Me.AusschneidenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
		Me.EinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
		Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
		Me.ToolStripButtonNeu = New System.Windows.Forms.ToolStripButton
		Me.ToolStripButtonSpeichern = New System.Windows.Forms.ToolStripButton
		Me.Berechnen = New System.Windows.Forms.ToolStripButton
		Me.p = New System.Windows.Forms.ToolStripButton
		Me.ToolStripExcel = New System.Windows.Forms.ToolStripButton
		Me.PDF_Export = New System.Windows.Forms.ToolStripButton
		Me.TabA = New System.Windows.Forms.TabControl
		Me.TabPage1 = New System.Windows.Forms.TabPage
		Me.Groupbox_Grunddaten = New System.Windows.Forms.GroupBox
		Me.FondsJahre = New C1.Win.C1Input.C1TextBox
		Me.Check7 = New System.Windows.Forms.CheckBox
		Me.Label35 = New System.Windows.Forms.Label
		Me.Anlagerendite = New C1.Win.C1Input.C1TextBox
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.T_Satz = New C1.Win.C1Input.C1TextBox
		Me.Label31 = New System.Windows.Forms.Label
		Me.Agio = New C1.Win.C1Input.C1TextBox
		Me.Label34 = New System.Windows.Forms.Label
		Me.check6 = New System.Windows.Forms.CheckBox
		Me.Label33 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Verwaltungskosten = New C1.Win.C1Input.C1TextBox
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label32 = New System.Windows.Forms.Label
		Me.Zins = New C1.Win.C1Input.C1TextBox
		Me.Fixkosten = New C1.Win.C1Input.C1TextBox
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Enddatum = New C1.Win.C1Input.C1DateEdit
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label30 = New System.Windows.Forms.Label
		Me.Wert_Proz = New C1.Win.C1Input.C1TextBox
		Me.Label24 = New System.Windows.Forms.Label
		Me.ErgBox = New System.Windows.Forms.GroupBox
		Me.fgK = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.fgJ = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.fgG = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.fgEffzins = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.Combo5 = New System.Windows.Forms.ComboBox
		Me.Label18 = New System.Windows.Forms.Label
		Me.fg = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.GroupBox5 = New System.Windows.Forms.GroupBox
		Me.check2 = New System.Windows.Forms.CheckBox
		Me.GroupBox2 = New System.Windows.Forms.GroupBox
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Minsparrate = New C1.Win.C1Input.C1TextBox
		Me.Maxsparrate = New C1.Win.C1Input.C1TextBox
		Me.DynAnz = New C1.Win.C1Input.C1TextBox
		Me.check5 = New System.Windows.Forms.CheckBox
		Me.check4 = New System.Windows.Forms.CheckBox
		Me.check3 = New System.Windows.Forms.CheckBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.Delta2 = New C1.Win.C1Input.C1TextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.Delta = New C1.Win.C1Input.C1TextBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Anzahl = New C1.Win.C1Input.C1TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label21 = New System.Windows.Forms.Label
		Me.combo1 = New System.Windows.Forms.ComboBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.ratdatum1 = New C1.Win.C1Input.C1DateEdit
		Me.Betrag = New C1.Win.C1Input.C1TextBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.GroupBox4 = New System.Windows.Forms.GroupBox
		Me.Einmaldatum = New C1.Win.C1Input.C1DateEdit
		Me.Einmalzahlung = New C1.Win.C1Input.C1TextBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me.check1 = New System.Windows.Forms.CheckBox
		Me.GroupBox3 = New System.Windows.Forms.GroupBox
		Me.Kurswert = New C1.Win.C1Input.C1TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Kursdatum = New C1.Win.C1Input.C1DateEdit
		Me.AK = New C1.Win.C1Input.C1TextBox
		Me.Label37 = New System.Windows.Forms.Label
		Me.Label38 = New System.Windows.Forms.Label
		Me.Label36 = New System.Windows.Forms.Label
		Me.combo7 = New System.Windows.Forms.ComboBox
		Me.Combo4 = New System.Windows.Forms.ComboBox
		Me.TabPage2 = New System.Windows.Forms.TabPage
		Me.fgzins = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.TabPage4 = New System.Windows.Forms.TabPage
		Me.fgV = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.TabPage3 = New System.Windows.Forms.TabPage
		Me.Notiz = New C1.Win.C1Input.C1TextBox
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.sst = New System.Windows.Forms.StatusStrip
		Me.TTs = New System.Windows.Forms.ToolStripStatusLabel
		Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
		Me.BookA = New C1.C1Excel.C1XLBook
		Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.EG = New C1.Win.C1FlexGrid.C1FlexGrid
		Me.Button1 = New System.Windows.Forms.Button
		Me.Button2 = New System.Windows.Forms.Button
		Me.MenuStrip1.SuspendLayout()
		Me.ToolStrip1.SuspendLayout()
		Me.TabA.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.Groupbox_Grunddaten.SuspendLayout()
		CType(Me.FondsJahre, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Anlagerendite, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.T_Satz, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Agio, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Verwaltungskosten, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Zins, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Fixkosten, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Enddatum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Wert_Proz, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ErgBox.SuspendLayout()
		CType(Me.fgK, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fgJ, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fgG, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fgEffzins, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fg, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		CType(Me.Minsparrate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Maxsparrate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DynAnz, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Delta2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Delta, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Anzahl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ratdatum1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Betrag, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox4.SuspendLayout()
		CType(Me.Einmaldatum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Einmalzahlung, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox3.SuspendLayout()
		CType(Me.Kurswert, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Kursdatum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AK, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage2.SuspendLayout()
		CType(Me.fgzins, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage4.SuspendLayout()
		CType(Me.fgV, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage3.SuspendLayout()
		CType(Me.Notiz, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.sst.SuspendLayout()
		CType(Me.EG, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'MenuStrip1
		'
		Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.BearbeitenToolStripMenuItem, Me.ToolStripMenuItem2})
		Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip1.Name = "MenuStrip1"
		Me.MenuStrip1.Size = New System.Drawing.Size(1012, 24)
		Me.MenuStrip1.TabIndex = 89
		Me.MenuStrip1.Text = "MenuStrip1"
		'
		'ToolStripMenuItem1
		'
		Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NeuToolStripMenuItem, Me.ÖffnenToolStripMenuItem, Me.ToolStripSeparator1, Me.SpeichernUnterToolStripMenuItem, Me.SpeichernUnterToolStripMenuItem1, Me.ToolStripSeparator2, Me.DruckenToolStripMenuItem, Me.BeendenToolStripMenuItem})
		Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
		Me.ToolStripMenuItem1.Size = New System.Drawing.Size(44, 20)
		Me.ToolStripMenuItem1.Text = "Datei"
		'
		'NeuToolStripMenuItem
		'
		Me.NeuToolStripMenuItem.Name = "NeuToolStripMenuItem"
		Me.NeuToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
		Me.NeuToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
		Me.NeuToolStripMenuItem.Text = "Neu"
		'
		'ÖffnenToolStripMenuItem
		'
		Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
		Me.ÖffnenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
		Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
		Me.ÖffnenToolStripMenuItem.Text = "Öffnen"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(229, 6)
		'
		'SpeichernUnterToolStripMenuItem
		'
		Me.SpeichernUnterToolStripMenuItem.Name = "SpeichernUnterToolStripMenuItem"
		Me.SpeichernUnterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
		Me.SpeichernUnterToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
		Me.SpeichernUnterToolStripMenuItem.Text = "Speichern"
		'
		'SpeichernUnterToolStripMenuItem1
		'
		Me.SpeichernUnterToolStripMenuItem1.Name = "SpeichernUnterToolStripMenuItem1"
		Me.SpeichernUnterToolStripMenuItem1.ShortcutKeyDisplayString = "Strg+S+Shift"
		Me.SpeichernUnterToolStripMenuItem1.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
		            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
		Me.SpeichernUnterToolStripMenuItem1.Size = New System.Drawing.Size(232, 22)
		Me.SpeichernUnterToolStripMenuItem1.Text = "Speichern unter"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(229, 6)
		'
		'DruckenToolStripMenuItem
		'
		Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
		Me.DruckenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
		Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
		Me.DruckenToolStripMenuItem.Text = "Drucken"
		'
		'BeendenToolStripMenuItem
		'
		Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
		Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
		Me.BeendenToolStripMenuItem.Text = "Beenden"
		'
		'BearbeitenToolStripMenuItem
		'
		Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RückgängigToolStripMenuItem, Me.ToolStripSeparator3, Me.AusschneidenToolStripMenuItem, Me.ToolStripMenuItem4, Me.EinfügenToolStripMenuItem})
		Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
		Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
		Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
		'
		'RückgängigToolStripMenuItem
		'
		Me.RückgängigToolStripMenuItem.Name = "RückgängigToolStripMenuItem"
		Me.RückgängigToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
		Me.RückgängigToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
		Me.RückgängigToolStripMenuItem.Text = "Rückgängig"
		'
		'ToolStripSeparator3
		'
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(189, 6)
		'
		'AusschneidenToolStripMenuItem
		'
		Me.AusschneidenToolStripMenuItem.Name = "AusschneidenToolStripMenuItem"
		Me.AusschneidenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
		Me.AusschneidenToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
		Me.AusschneidenToolStripMenuItem.Text = "Ausschneiden"
		'
		'ToolStripMenuItem4
		'
		Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
		Me.ToolStripMenuItem4.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
		Me.ToolStripMenuItem4.Size = New System.Drawing.Size(192, 22)
		Me.ToolStripMenuItem4.Text = "Kopieren"
		'
		'EinfügenToolStripMenuItem
		'
		Me.EinfügenToolStripMenuItem.Name = "EinfügenToolStripMenuItem"
		Me.EinfügenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
		Me.EinfügenToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
		Me.EinfügenToolStripMenuItem.Text = "Einfügen"
		'
		'ToolStripMenuItem2
		'
		Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem})
		Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
		Me.ToolStripMenuItem2.Size = New System.Drawing.Size(24, 20)
		Me.ToolStripMenuItem2.Text = "?"
		'
		'HilfeToolStripMenuItem
		'
		Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
		Me.HilfeToolStripMenuItem.ShortcutKeyDisplayString = "F1"
		Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
		Me.HilfeToolStripMenuItem.Text = "Hilfe"
		'
		'ToolStrip1
		'
		Me.ToolStrip1.BackgroundImage = CType(resources.GetObject("ToolStrip1.BackgroundImage"), System.Drawing.Image)
		Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonNeu, Me.ToolStripButtonSpeichern, Me.Berechnen, Me.p, Me.ToolStripExcel, Me.PDF_Export})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(1012, 27)
		Me.ToolStrip1.Stretch = True
		Me.ToolStrip1.TabIndex = 90
		Me.ToolStrip1.Text = "ToolStrip1"
		'
		'ToolStripButtonNeu
		'
		Me.ToolStripButtonNeu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ToolStripButtonNeu.Image = CType(resources.GetObject("ToolStripButtonNeu.Image"), System.Drawing.Image)
		Me.ToolStripButtonNeu.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.ToolStripButtonNeu.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButtonNeu.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
		Me.ToolStripButtonNeu.Name = "ToolStripButtonNeu"
		Me.ToolStripButtonNeu.Size = New System.Drawing.Size(50, 24)
		Me.ToolStripButtonNeu.Text = "Neu"
		'
		'ToolStripButtonSpeichern
		'
		Me.ToolStripButtonSpeichern.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ToolStripButtonSpeichern.Image = CType(resources.GetObject("ToolStripButtonSpeichern.Image"), System.Drawing.Image)
		Me.ToolStripButtonSpeichern.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.ToolStripButtonSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripButtonSpeichern.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
		Me.ToolStripButtonSpeichern.Name = "ToolStripButtonSpeichern"
		Me.ToolStripButtonSpeichern.Size = New System.Drawing.Size(78, 24)
		Me.ToolStripButtonSpeichern.Text = "Speichern"
		'
		'Berechnen
		'
		Me.Berechnen.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.Berechnen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.Berechnen.Image = CType(resources.GetObject("Berechnen.Image"), System.Drawing.Image)
		Me.Berechnen.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.Berechnen.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.Berechnen.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
		Me.Berechnen.Name = "Berechnen"
		Me.Berechnen.Size = New System.Drawing.Size(82, 24)
		Me.Berechnen.Text = "Berechnen"
		'
		'p
		'
		Me.p.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.p.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.p.Image = CType(resources.GetObject("p.Image"), System.Drawing.Image)
		Me.p.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.p.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.p.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
		Me.p.Name = "p"
		Me.p.Size = New System.Drawing.Size(70, 24)
		Me.p.Text = "Drucken"
		'
		'ToolStripExcel
		'
		Me.ToolStripExcel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.ToolStripExcel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ToolStripExcel.Image = CType(resources.GetObject("ToolStripExcel.Image"), System.Drawing.Image)
		Me.ToolStripExcel.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.ToolStripExcel.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ToolStripExcel.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
		Me.ToolStripExcel.Name = "ToolStripExcel"
		Me.ToolStripExcel.Size = New System.Drawing.Size(88, 24)
		Me.ToolStripExcel.Text = "Excel-Export"
		'
		'PDF_Export
		'
		Me.PDF_Export.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
		Me.PDF_Export.Image = CType(resources.GetObject("PDF_Export.Image"), System.Drawing.Image)
		Me.PDF_Export.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
		Me.PDF_Export.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.PDF_Export.Margin = New System.Windows.Forms.Padding(10, 1, 0, 2)
		Me.PDF_Export.Name = "PDF_Export"
		Me.PDF_Export.Size = New System.Drawing.Size(83, 24)
		Me.PDF_Export.Text = "Pdf-Export"
		'
		'TabA
		'
		Me.TabA.Controls.Add(Me.TabPage1)
		Me.TabA.Controls.Add(Me.TabPage2)
		Me.TabA.Controls.Add(Me.TabPage4)
		Me.TabA.Controls.Add(Me.TabPage3)
		Me.TabA.ImageList = Me.ImageList1
		Me.TabA.Location = New System.Drawing.Point(12, 54)
		Me.TabA.Name = "TabA"
		Me.TabA.SelectedIndex = 0
		Me.TabA.Size = New System.Drawing.Size(988, 607)
		Me.TabA.TabIndex = 91
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.Groupbox_Grunddaten)
		Me.TabPage1.Controls.Add(Me.ErgBox)
		Me.TabPage1.Controls.Add(Me.GroupBox1)
		Me.TabPage1.Location = New System.Drawing.Point(4, 23)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(980, 580)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Grunddaten"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'Groupbox_Grunddaten
		'
		Me.Groupbox_Grunddaten.Controls.Add(Me.FondsJahre)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Check7)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label35)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Anlagerendite)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label11)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label10)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label7)
		Me.Groupbox_Grunddaten.Controls.Add(Me.T_Satz)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label31)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Agio)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label34)
		Me.Groupbox_Grunddaten.Controls.Add(Me.check6)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label33)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label15)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Verwaltungskosten)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label14)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label32)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Zins)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Fixkosten)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label17)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label16)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Enddatum)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label28)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label30)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Wert_Proz)
		Me.Groupbox_Grunddaten.Controls.Add(Me.Label24)
		Me.Groupbox_Grunddaten.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Groupbox_Grunddaten.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
		Me.Groupbox_Grunddaten.Location = New System.Drawing.Point(477, 6)
		Me.Groupbox_Grunddaten.Name = "Groupbox_Grunddaten"
		Me.Groupbox_Grunddaten.Size = New System.Drawing.Size(378, 311)
		Me.Groupbox_Grunddaten.TabIndex = 6
		Me.Groupbox_Grunddaten.TabStop = False
		Me.Groupbox_Grunddaten.Text = "Grunddaten"
		'
		'FondsJahre
		'
		Me.FondsJahre.DataType = GetType(Double)
		Me.FondsJahre.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.FondsJahre.EmptyAsNull = True
		Me.FondsJahre.ErrorInfo.ShowErrorMessage = False
		Me.FondsJahre.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FondsJahre.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FondsJahre.Location = New System.Drawing.Point(156, 207)
		Me.FondsJahre.MaxLength = 8
		Me.FondsJahre.Name = "FondsJahre"
		Me.FondsJahre.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.FondsJahre.Size = New System.Drawing.Size(42, 21)
		Me.FondsJahre.TabIndex = 20
		Me.FondsJahre.Tag = Nothing
		Me.FondsJahre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Check7
		'
		Me.Check7.AutoSize = True
		Me.Check7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Check7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Check7.Location = New System.Drawing.Point(9, 209)
		Me.Check7.Name = "Check7"
		Me.Check7.Size = New System.Drawing.Size(139, 17)
		Me.Check7.TabIndex = 125
		Me.Check7.TabStop = False
		Me.Check7.Text = "Fondsumschichtung alle"
		Me.Check7.UseVisualStyleBackColor = True
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(204, 210)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(34, 13)
		Me.Label35.TabIndex = 124
		Me.Label35.Text = "Jahre"
		'
		'Anlagerendite
		'
		Me.Anlagerendite.DataType = GetType(Double)
		Me.Anlagerendite.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Anlagerendite.EmptyAsNull = True
		Me.Anlagerendite.ErrorInfo.ShowErrorMessage = False
		Me.Anlagerendite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Anlagerendite.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Anlagerendite.Location = New System.Drawing.Point(156, 99)
		Me.Anlagerendite.MaxLength = 8
		Me.Anlagerendite.Name = "Anlagerendite"
		Me.Anlagerendite.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Anlagerendite.Size = New System.Drawing.Size(42, 21)
		Me.Anlagerendite.TabIndex = 16
		Me.Anlagerendite.TabStop = False
		Me.Anlagerendite.Tag = Nothing
		Me.Anlagerendite.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(153, 83)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(47, 13)
		Me.Label11.TabIndex = 121
		Me.Label11.Text = "====="
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(6, 102)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(85, 13)
		Me.Label10.TabIndex = 120
		Me.Label10.Text = "= Anlagerendite"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(283, 35)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(88, 13)
		Me.Label7.TabIndex = 119
		Me.Label7.Text = "% thesaurierend"
		'
		'T_Satz
		'
		Me.T_Satz.DataType = GetType(Double)
		Me.T_Satz.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.T_Satz.EmptyAsNull = True
		Me.T_Satz.ErrorInfo.ShowErrorMessage = False
		Me.T_Satz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.T_Satz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.T_Satz.Location = New System.Drawing.Point(235, 32)
		Me.T_Satz.MaxLength = 8
		Me.T_Satz.Name = "T_Satz"
		Me.T_Satz.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.T_Satz.Size = New System.Drawing.Size(42, 21)
		Me.T_Satz.TabIndex = 14
		Me.T_Satz.Tag = Nothing
		Me.T_Satz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label31.Location = New System.Drawing.Point(264, 129)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(18, 13)
		Me.Label31.TabIndex = 117
		Me.Label31.Text = "%"
		'
		'Agio
		'
		Me.Agio.DataType = GetType(Double)
		Me.Agio.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.Agio.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Agio.EmptyAsNull = True
		Me.Agio.ErrorInfo.ShowErrorMessage = False
		Me.Agio.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Agio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Agio.Location = New System.Drawing.Point(156, 126)
		Me.Agio.MaxLength = 8
		Me.Agio.Name = "Agio"
		Me.Agio.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Agio.Size = New System.Drawing.Size(102, 21)
		Me.Agio.TabIndex = 17
		Me.Agio.Tag = Nothing
		Me.Agio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(6, 129)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(95, 13)
		Me.Label34.TabIndex = 116
		Me.Label34.Text = "Ausgabeaufschlag"
		'
		'check6
		'
		Me.check6.AutoSize = True
		Me.check6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.check6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.check6.Location = New System.Drawing.Point(9, 232)
		Me.check6.Name = "check6"
		Me.check6.Size = New System.Drawing.Size(141, 17)
		Me.check6.TabIndex = 20
		Me.check6.TabStop = False
		Me.check6.Text = "Steuern berücksichtigen"
		Me.check6.UseVisualStyleBackColor = True
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(264, 183)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(18, 13)
		Me.Label33.TabIndex = 114
		Me.Label33.Text = "%"
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(6, 35)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(60, 13)
		Me.Label15.TabIndex = 103
		Me.Label15.Text = "Ertrag p.a."
		'
		'Verwaltungskosten
		'
		Me.Verwaltungskosten.DataType = GetType(Double)
		Me.Verwaltungskosten.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.Verwaltungskosten.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Verwaltungskosten.EmptyAsNull = True
		Me.Verwaltungskosten.ErrorInfo.ShowErrorMessage = False
		Me.Verwaltungskosten.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Verwaltungskosten.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Verwaltungskosten.Location = New System.Drawing.Point(156, 180)
		Me.Verwaltungskosten.MaxLength = 8
		Me.Verwaltungskosten.Name = "Verwaltungskosten"
		Me.Verwaltungskosten.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Verwaltungskosten.Size = New System.Drawing.Size(102, 21)
		Me.Verwaltungskosten.TabIndex = 19
		Me.Verwaltungskosten.Tag = Nothing
		Me.Verwaltungskosten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(204, 35)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(25, 13)
		Me.Label14.TabIndex = 104
		Me.Label14.Text = "% :"
		'
		'Label32
		'
		Me.Label32.AutoSize = True
		Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label32.Location = New System.Drawing.Point(6, 183)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(98, 13)
		Me.Label32.TabIndex = 113
		Me.Label32.Text = "Verwaltungskosten"
		'
		'Zins
		'
		Me.Zins.DataType = GetType(Double)
		Me.Zins.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Zins.EmptyAsNull = True
		Me.Zins.ErrorInfo.ShowErrorMessage = False
		Me.Zins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Zins.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Zins.Location = New System.Drawing.Point(156, 32)
		Me.Zins.MaxLength = 8
		Me.Zins.Name = "Zins"
		Me.Zins.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Zins.Size = New System.Drawing.Size(42, 21)
		Me.Zins.TabIndex = 13
		Me.Zins.Tag = Nothing
		Me.Zins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Fixkosten
		'
		Me.Fixkosten.DataType = GetType(Double)
		Me.Fixkosten.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.Fixkosten.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Fixkosten.EmptyAsNull = True
		Me.Fixkosten.ErrorInfo.ShowErrorMessage = False
		Me.Fixkosten.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Fixkosten.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Fixkosten.Location = New System.Drawing.Point(156, 153)
		Me.Fixkosten.MaxLength = 8
		Me.Fixkosten.Name = "Fixkosten"
		Me.Fixkosten.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Fixkosten.Size = New System.Drawing.Size(102, 21)
		Me.Fixkosten.TabIndex = 18
		Me.Fixkosten.Tag = Nothing
		Me.Fixkosten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(8, 259)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(74, 13)
		Me.Label17.TabIndex = 105
		Me.Label17.Text = "Berechnen bis"
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(264, 156)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(13, 13)
		Me.Label16.TabIndex = 111
		Me.Label16.Text = "€"
		'
		'Enddatum
		'
		Me.Enddatum.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
		Me.Enddatum.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
		Me.Enddatum.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Enddatum.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
		Me.Enddatum.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Enddatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Enddatum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Enddatum.Location = New System.Drawing.Point(156, 256)
		Me.Enddatum.Name = "Enddatum"
		Me.Enddatum.Size = New System.Drawing.Size(102, 21)
		Me.Enddatum.TabIndex = 21
		Me.Enddatum.Tag = Nothing
		'
		'Label28
		'
		Me.Label28.AutoSize = True
		Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(6, 156)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(76, 13)
		Me.Label28.TabIndex = 110
		Me.Label28.Text = "Fixkosten p.a."
		'
		'Label30
		'
		Me.Label30.AutoSize = True
		Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(6, 62)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(105, 13)
		Me.Label30.TabIndex = 107
		Me.Label30.Text = "Wertsteigerung p.a."
		'
		'Wert_Proz
		'
		Me.Wert_Proz.DataType = GetType(Double)
		Me.Wert_Proz.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Wert_Proz.EmptyAsNull = True
		Me.Wert_Proz.ErrorInfo.ShowErrorMessage = False
		Me.Wert_Proz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Wert_Proz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Wert_Proz.Location = New System.Drawing.Point(156, 59)
		Me.Wert_Proz.MaxLength = 8
		Me.Wert_Proz.Name = "Wert_Proz"
		Me.Wert_Proz.Size = New System.Drawing.Size(42, 21)
		Me.Wert_Proz.TabIndex = 15
		Me.Wert_Proz.Tag = Nothing
		Me.Wert_Proz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label24
		'
		Me.Label24.AutoSize = True
		Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(204, 62)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(18, 13)
		Me.Label24.TabIndex = 108
		Me.Label24.Text = "%"
		'
		'ErgBox
		'
		Me.ErgBox.Controls.Add(Me.fgK)
		Me.ErgBox.Controls.Add(Me.fgJ)
		Me.ErgBox.Controls.Add(Me.fgG)
		Me.ErgBox.Controls.Add(Me.fgEffzins)
		Me.ErgBox.Controls.Add(Me.Combo5)
		Me.ErgBox.Controls.Add(Me.Label18)
		Me.ErgBox.Controls.Add(Me.fg)
		Me.ErgBox.Location = New System.Drawing.Point(6, 323)
		Me.ErgBox.Name = "ErgBox"
		Me.ErgBox.Size = New System.Drawing.Size(968, 254)
		Me.ErgBox.TabIndex = 96
		Me.ErgBox.TabStop = False
		'
		'fgK
		'
		Me.fgK.AllowEditing = False
		Me.fgK.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.fgK.ColumnInfo = "10,1,0,0,0,85,Columns:"
		Me.fgK.Location = New System.Drawing.Point(131, 40)
		Me.fgK.Name = "fgK"
		Me.fgK.Rows.DefaultSize = 17
		Me.fgK.Size = New System.Drawing.Size(622, 208)
		Me.fgK.StyleInfo = resources.GetString("fgK.StyleInfo")
		Me.fgK.TabIndex = 116
		'
		'fgJ
		'
		Me.fgJ.AllowEditing = False
		Me.fgJ.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.fgJ.ColumnInfo = "11,1,0,0,0,85,Columns:"
		Me.fgJ.Location = New System.Drawing.Point(192, 40)
		Me.fgJ.Name = "fgJ"
		Me.fgJ.Rows.DefaultSize = 17
		Me.fgJ.Size = New System.Drawing.Size(578, 208)
		Me.fgJ.StyleInfo = resources.GetString("fgJ.StyleInfo")
		Me.fgJ.TabIndex = 115
		'
		'fgG
		'
		Me.fgG.ColumnInfo = "10,1,0,0,0,85,Columns:"
		Me.fgG.Location = New System.Drawing.Point(10000, 10000)
		Me.fgG.Name = "fgG"
		Me.fgG.Rows.Count = 100
		Me.fgG.Rows.DefaultSize = 17
		Me.fgG.Rows.Fixed = 0
		Me.fgG.Size = New System.Drawing.Size(72, 47)
		Me.fgG.StyleInfo = resources.GetString("fgG.StyleInfo")
		Me.fgG.TabIndex = 112
		'
		'fgEffzins
		'
		Me.fgEffzins.AllowEditing = False
		Me.fgEffzins.ColumnInfo = "10,1,0,0,0,85,Columns:"
		Me.fgEffzins.Location = New System.Drawing.Point(10000, 10000)
		Me.fgEffzins.Name = "fgEffzins"
		Me.fgEffzins.Rows.DefaultSize = 17
		Me.fgEffzins.Size = New System.Drawing.Size(56, 47)
		Me.fgEffzins.StyleInfo = resources.GetString("fgEffzins.StyleInfo")
		Me.fgEffzins.TabIndex = 111
		'
		'Combo5
		'
		Me.Combo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Combo5.FormattingEnabled = True
		Me.Combo5.Items.AddRange(New Object() {"Kurzform", "Detail", "Jahresweise", "Effektivzinssatzherleitung", "Eingaben + Ergebnis"})
		Me.Combo5.Location = New System.Drawing.Point(156, 13)
		Me.Combo5.Name = "Combo5"
		Me.Combo5.Size = New System.Drawing.Size(169, 21)
		Me.Combo5.TabIndex = 17
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(6, 16)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(85, 13)
		Me.Label18.TabIndex = 99
		Me.Label18.Text = "Ergebnisanzeige"
		'
		'fg
		'
		Me.fg.AllowEditing = False
		Me.fg.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.fg.ColumnInfo = "10,1,0,0,0,85,Columns:"
		Me.fg.Location = New System.Drawing.Point(9, 40)
		Me.fg.Name = "fg"
		Me.fg.Rows.DefaultSize = 17
		Me.fg.Size = New System.Drawing.Size(944, 208)
		Me.fg.StyleInfo = resources.GetString("fg.StyleInfo")
		Me.fg.TabIndex = 97
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.GroupBox5)
		Me.GroupBox1.Controls.Add(Me.GroupBox4)
		Me.GroupBox1.Controls.Add(Me.GroupBox3)
		Me.GroupBox1.Controls.Add(Me.combo7)
		Me.GroupBox1.Controls.Add(Me.Combo4)
		Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(465, 311)
		Me.GroupBox1.TabIndex = 1
		Me.GroupBox1.TabStop = False
		'
		'GroupBox5
		'
		Me.GroupBox5.Controls.Add(Me.check2)
		Me.GroupBox5.Controls.Add(Me.GroupBox2)
		Me.GroupBox5.Controls.Add(Me.Label21)
		Me.GroupBox5.Controls.Add(Me.combo1)
		Me.GroupBox5.Controls.Add(Me.Label4)
		Me.GroupBox5.Controls.Add(Me.ratdatum1)
		Me.GroupBox5.Controls.Add(Me.Betrag)
		Me.GroupBox5.Controls.Add(Me.Label2)
		Me.GroupBox5.Controls.Add(Me.Label3)
		Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
		Me.GroupBox5.Location = New System.Drawing.Point(6, 154)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(450, 147)
		Me.GroupBox5.TabIndex = 4
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Wertpapier - Sparen nach Planungsbeginn"
		'
		'check2
		'
		Me.check2.AutoSize = True
		Me.check2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.check2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.check2.Location = New System.Drawing.Point(16, 73)
		Me.check2.Name = "check2"
		Me.check2.Size = New System.Drawing.Size(168, 17)
		Me.check2.TabIndex = 9
		Me.check2.TabStop = False
		Me.check2.Text = "Dynamisierung der Zahlungen"
		Me.check2.UseVisualStyleBackColor = True
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.Label20)
		Me.GroupBox2.Controls.Add(Me.Label19)
		Me.GroupBox2.Controls.Add(Me.Minsparrate)
		Me.GroupBox2.Controls.Add(Me.Maxsparrate)
		Me.GroupBox2.Controls.Add(Me.DynAnz)
		Me.GroupBox2.Controls.Add(Me.check5)
		Me.GroupBox2.Controls.Add(Me.check4)
		Me.GroupBox2.Controls.Add(Me.check3)
		Me.GroupBox2.Controls.Add(Me.Label9)
		Me.GroupBox2.Controls.Add(Me.Delta2)
		Me.GroupBox2.Controls.Add(Me.Label8)
		Me.GroupBox2.Controls.Add(Me.Delta)
		Me.GroupBox2.Controls.Add(Me.Label6)
		Me.GroupBox2.Controls.Add(Me.Anzahl)
		Me.GroupBox2.Controls.Add(Me.Label5)
		Me.GroupBox2.Location = New System.Drawing.Point(1, 88)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(449, 50)
		Me.GroupBox2.TabIndex = 4
		Me.GroupBox2.TabStop = False
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(10000, 10000)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(13, 13)
		Me.Label20.TabIndex = 54
		Me.Label20.Text = "€"
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(10000, 10000)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(13, 13)
		Me.Label19.TabIndex = 53
		Me.Label19.Text = "€"
		'
		'Minsparrate
		'
		Me.Minsparrate.DataType = GetType(Double)
		Me.Minsparrate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.Minsparrate.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Minsparrate.EmptyAsNull = True
		Me.Minsparrate.ErrorInfo.ShowErrorMessage = False
		Me.Minsparrate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Minsparrate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Minsparrate.Location = New System.Drawing.Point(10000, 10000)
		Me.Minsparrate.MaxLength = 8
		Me.Minsparrate.Name = "Minsparrate"
		Me.Minsparrate.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Minsparrate.Size = New System.Drawing.Size(92, 21)
		Me.Minsparrate.TabIndex = 22
		Me.Minsparrate.TabStop = False
		Me.Minsparrate.Tag = Nothing
		Me.Minsparrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Maxsparrate
		'
		Me.Maxsparrate.DataType = GetType(Double)
		Me.Maxsparrate.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.Maxsparrate.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Maxsparrate.EmptyAsNull = True
		Me.Maxsparrate.ErrorInfo.ShowErrorMessage = False
		Me.Maxsparrate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Maxsparrate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Maxsparrate.Location = New System.Drawing.Point(10000, 10000)
		Me.Maxsparrate.MaxLength = 8
		Me.Maxsparrate.Name = "Maxsparrate"
		Me.Maxsparrate.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Maxsparrate.Size = New System.Drawing.Size(92, 21)
		Me.Maxsparrate.TabIndex = 20
		Me.Maxsparrate.TabStop = False
		Me.Maxsparrate.Tag = Nothing
		Me.Maxsparrate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'DynAnz
		'
		Me.DynAnz.DataType = GetType(Short)
		Me.DynAnz.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.[Integer]
		Me.DynAnz.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.DynAnz.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.[Integer]
		Me.DynAnz.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.DynAnz.EmptyAsNull = True
		Me.DynAnz.ErrorInfo.ShowErrorMessage = False
		Me.DynAnz.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.DynAnz.ForeColor = System.Drawing.SystemColors.ControlText
		Me.DynAnz.Location = New System.Drawing.Point(10000, 10000)
		Me.DynAnz.MaxLength = 2
		Me.DynAnz.Name = "DynAnz"
		Me.DynAnz.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.DynAnz.Size = New System.Drawing.Size(42, 21)
		Me.DynAnz.TabIndex = 18
		Me.DynAnz.TabStop = False
		Me.DynAnz.Tag = Nothing
		Me.DynAnz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'check5
		'
		Me.check5.AutoSize = True
		Me.check5.Location = New System.Drawing.Point(10000, 10000)
		Me.check5.Name = "check5"
		Me.check5.Size = New System.Drawing.Size(151, 17)
		Me.check5.TabIndex = 21
		Me.check5.TabStop = False
		Me.check5.Text = "Minimale Sparrate >="
		Me.check5.UseVisualStyleBackColor = True
		'
		'check4
		'
		Me.check4.AutoSize = True
		Me.check4.Location = New System.Drawing.Point(10000, 10000)
		Me.check4.Name = "check4"
		Me.check4.Size = New System.Drawing.Size(155, 17)
		Me.check4.TabIndex = 19
		Me.check4.TabStop = False
		Me.check4.Text = "Maximale Sparrate <="
		Me.check4.UseVisualStyleBackColor = True
		'
		'check3
		'
		Me.check3.AutoSize = True
		Me.check3.Location = New System.Drawing.Point(10000, 10000)
		Me.check3.Name = "check3"
		Me.check3.Size = New System.Drawing.Size(194, 17)
		Me.check3.TabIndex = 17
		Me.check3.TabStop = False
		Me.check3.Text = "Anzahl Dynamisierungsstufen"
		Me.check3.UseVisualStyleBackColor = True
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(430, 17)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(13, 13)
		Me.Label9.TabIndex = 49
		Me.Label9.Text = "€"
		'
		'Delta2
		'
		Me.Delta2.DataType = GetType(Double)
		Me.Delta2.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.Delta2.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Delta2.EmptyAsNull = True
		Me.Delta2.ErrorInfo.ShowErrorMessage = False
		Me.Delta2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Delta2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Delta2.Location = New System.Drawing.Point(382, 14)
		Me.Delta2.MaxLength = 8
		Me.Delta2.Name = "Delta2"
		Me.Delta2.Size = New System.Drawing.Size(42, 21)
		Me.Delta2.TabIndex = 7
		Me.Delta2.Tag = Nothing
		Me.Delta2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(358, 17)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(18, 13)
		Me.Label8.TabIndex = 46
		Me.Label8.Text = "%"
		'
		'Delta
		'
		Me.Delta.DataType = GetType(Double)
		Me.Delta.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Delta.EmptyAsNull = True
		Me.Delta.ErrorInfo.ShowErrorMessage = False
		Me.Delta.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Delta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Delta.Location = New System.Drawing.Point(310, 14)
		Me.Delta.MaxLength = 8
		Me.Delta.Name = "Delta"
		Me.Delta.Size = New System.Drawing.Size(42, 21)
		Me.Delta.TabIndex = 6
		Me.Delta.Tag = Nothing
		Me.Delta.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(210, 17)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(64, 13)
		Me.Label6.TabIndex = 43
		Me.Label6.Text = "Zahlungen :"
		'
		'Anzahl
		'
		Me.Anzahl.DataType = GetType(Short)
		Me.Anzahl.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.[Integer]
		Me.Anzahl.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Anzahl.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.[Integer]
		Me.Anzahl.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Anzahl.EmptyAsNull = True
		Me.Anzahl.ErrorInfo.ShowErrorMessage = False
		Me.Anzahl.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Anzahl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Anzahl.Location = New System.Drawing.Point(162, 14)
		Me.Anzahl.MaxLength = 3
		Me.Anzahl.Name = "Anzahl"
		Me.Anzahl.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Anzahl.Size = New System.Drawing.Size(42, 21)
		Me.Anzahl.TabIndex = 5
		Me.Anzahl.Tag = Nothing
		Me.Anzahl.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(12, 17)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(138, 13)
		Me.Label5.TabIndex = 41
		Me.Label5.Text = "Dynamisierung jeweils nach"
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(222, 49)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(43, 13)
		Me.Label21.TabIndex = 61
		Me.Label21.Text = "Monate"
		'
		'combo1
		'
		Me.combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.combo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.combo1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.combo1.FormattingEnabled = True
		Me.combo1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
		Me.combo1.Location = New System.Drawing.Point(163, 46)
		Me.combo1.Name = "combo1"
		Me.combo1.Size = New System.Drawing.Size(53, 21)
		Me.combo1.TabIndex = 3
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(13, 49)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(117, 13)
		Me.Label4.TabIndex = 60
		Me.Label4.Text = "Abstand der Sparraten"
		'
		'ratdatum1
		'
		Me.ratdatum1.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
		Me.ratdatum1.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
		Me.ratdatum1.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.ratdatum1.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
		Me.ratdatum1.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.ratdatum1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.ratdatum1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.ratdatum1.Location = New System.Drawing.Point(311, 19)
		Me.ratdatum1.Name = "ratdatum1"
		Me.ratdatum1.Size = New System.Drawing.Size(102, 21)
		Me.ratdatum1.TabIndex = 2
		Me.ratdatum1.Tag = Nothing
		'
		'Betrag
		'
		Me.Betrag.DataType = GetType(Double)
		Me.Betrag.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.Betrag.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Betrag.EmptyAsNull = True
		Me.Betrag.ErrorInfo.ShowErrorMessage = False
		Me.Betrag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Betrag.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Betrag.Location = New System.Drawing.Point(163, 19)
		Me.Betrag.MaxLength = 8
		Me.Betrag.Name = "Betrag"
		Me.Betrag.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Betrag.Size = New System.Drawing.Size(102, 21)
		Me.Betrag.TabIndex = 1
		Me.Betrag.Tag = Nothing
		Me.Betrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(271, 22)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(35, 13)
		Me.Label2.TabIndex = 49
		Me.Label2.Text = "€ / ab"
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(13, 22)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(107, 13)
		Me.Label3.TabIndex = 48
		Me.Label3.Text = "Wertpapier-Sparrate"
		'
		'GroupBox4
		'
		Me.GroupBox4.Controls.Add(Me.Einmaldatum)
		Me.GroupBox4.Controls.Add(Me.Einmalzahlung)
		Me.GroupBox4.Controls.Add(Me.Label12)
		Me.GroupBox4.Controls.Add(Me.Label13)
		Me.GroupBox4.Controls.Add(Me.check1)
		Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
		Me.GroupBox4.Location = New System.Drawing.Point(6, 97)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(450, 51)
		Me.GroupBox4.TabIndex = 3
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Einmal-Anlage nach Planungsbeginn"
		'
		'Einmaldatum
		'
		Me.Einmaldatum.Calendar.AccessibleName = ""
		Me.Einmaldatum.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
		Me.Einmaldatum.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
		Me.Einmaldatum.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Einmaldatum.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
		Me.Einmaldatum.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Einmaldatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Einmaldatum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Einmaldatum.Location = New System.Drawing.Point(311, 20)
		Me.Einmaldatum.Name = "Einmaldatum"
		Me.Einmaldatum.Size = New System.Drawing.Size(102, 21)
		Me.Einmaldatum.TabIndex = 5
		Me.Einmaldatum.Tag = Nothing
		'
		'Einmalzahlung
		'
		Me.Einmalzahlung.DataType = GetType(Double)
		Me.Einmalzahlung.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.Einmalzahlung.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Einmalzahlung.EmptyAsNull = True
		Me.Einmalzahlung.ErrorInfo.ShowErrorMessage = False
		Me.Einmalzahlung.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Einmalzahlung.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Einmalzahlung.Location = New System.Drawing.Point(163, 20)
		Me.Einmalzahlung.MaxLength = 8
		Me.Einmalzahlung.Name = "Einmalzahlung"
		Me.Einmalzahlung.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Einmalzahlung.Size = New System.Drawing.Size(102, 21)
		Me.Einmalzahlung.TabIndex = 4
		Me.Einmalzahlung.Tag = Nothing
		Me.Einmalzahlung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(268, 23)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(37, 13)
		Me.Label12.TabIndex = 46
		Me.Label12.Text = "€ / am"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(13, 23)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(74, 13)
		Me.Label13.TabIndex = 45
		Me.Label13.Text = "Einmal-Anlage"
		'
		'check1
		'
		Me.check1.AutoSize = True
		Me.check1.Location = New System.Drawing.Point(10000, 10000)
		Me.check1.Name = "check1"
		Me.check1.Size = New System.Drawing.Size(276, 17)
		Me.check1.TabIndex = 4
		Me.check1.Text = "Nachfolgende Zahlungen zum Monatsletzten"
		Me.check1.UseVisualStyleBackColor = True
		'
		'GroupBox3
		'
		Me.GroupBox3.Controls.Add(Me.Kurswert)
		Me.GroupBox3.Controls.Add(Me.Label1)
		Me.GroupBox3.Controls.Add(Me.Kursdatum)
		Me.GroupBox3.Controls.Add(Me.AK)
		Me.GroupBox3.Controls.Add(Me.Label37)
		Me.GroupBox3.Controls.Add(Me.Label38)
		Me.GroupBox3.Controls.Add(Me.Label36)
		Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
		Me.GroupBox3.Location = New System.Drawing.Point(6, 16)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(450, 75)
		Me.GroupBox3.TabIndex = 2
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "vorhandene Wertpapiere zu Planungsbeginn"
		'
		'Kurswert
		'
		Me.Kurswert.DataType = GetType(Double)
		Me.Kurswert.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.Kurswert.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Kurswert.EmptyAsNull = True
		Me.Kurswert.ErrorInfo.ShowErrorMessage = False
		Me.Kurswert.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Kurswert.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Kurswert.Location = New System.Drawing.Point(163, 16)
		Me.Kurswert.MaxLength = 8
		Me.Kurswert.Name = "Kurswert"
		Me.Kurswert.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Kurswert.Size = New System.Drawing.Size(102, 21)
		Me.Kurswert.TabIndex = 1
		Me.Kurswert.Tag = Nothing
		Me.Kurswert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(271, 19)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(37, 13)
		Me.Label1.TabIndex = 88
		Me.Label1.Text = "€ / am"
		'
		'Kursdatum
		'
		Me.Kursdatum.Calendar.AccessibleName = ""
		Me.Kursdatum.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
		Me.Kursdatum.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
		Me.Kursdatum.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Kursdatum.EditFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.ShortDate
		Me.Kursdatum.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Kursdatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Kursdatum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Kursdatum.Location = New System.Drawing.Point(311, 16)
		Me.Kursdatum.Name = "Kursdatum"
		Me.Kursdatum.Size = New System.Drawing.Size(102, 21)
		Me.Kursdatum.TabIndex = 2
		Me.Kursdatum.Tag = Nothing
		'
		'AK
		'
		Me.AK.DataType = GetType(Double)
		Me.AK.DisplayFormat.FormatType = C1.Win.C1Input.FormatTypeEnum.StandardNumber
		Me.AK.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.AK.EmptyAsNull = True
		Me.AK.ErrorInfo.ShowErrorMessage = False
		Me.AK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.AK.ForeColor = System.Drawing.SystemColors.ControlText
		Me.AK.Location = New System.Drawing.Point(163, 43)
		Me.AK.MaxLength = 8
		Me.AK.Name = "AK"
		Me.AK.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.AK.Size = New System.Drawing.Size(102, 21)
		Me.AK.TabIndex = 3
		Me.AK.Tag = Nothing
		Me.AK.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label37.Location = New System.Drawing.Point(271, 46)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(13, 13)
		Me.Label37.TabIndex = 86
		Me.Label37.Text = "€"
		'
		'Label38
		'
		Me.Label38.AutoSize = True
		Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label38.Location = New System.Drawing.Point(13, 46)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(105, 13)
		Me.Label38.TabIndex = 85
		Me.Label38.Text = "Anschaffungskosten"
		'
		'Label36
		'
		Me.Label36.AutoSize = True
		Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label36.Location = New System.Drawing.Point(13, 19)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(50, 13)
		Me.Label36.TabIndex = 82
		Me.Label36.Text = "Kurswert"
		'
		'combo7
		'
		Me.combo7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.combo7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.combo7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.combo7.FormattingEnabled = True
		Me.combo7.Items.AddRange(New Object() {"30/360 (Standard)", "kal/kal", "kal/360", "30/365", "kal/365"})
		Me.combo7.Location = New System.Drawing.Point(10000, 10000)
		Me.combo7.Name = "combo7"
		Me.combo7.Size = New System.Drawing.Size(130, 21)
		Me.combo7.TabIndex = 9
		'
		'Combo4
		'
		Me.Combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.Combo4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Combo4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Combo4.FormattingEnabled = True
		Me.Combo4.Items.AddRange(New Object() {"Monatsende", "Alle 2 Monate", "Quartalsweise", "Alle 4 Monate", "Halbjährlich", "Jährlich"})
		Me.Combo4.Location = New System.Drawing.Point(10000, 10000)
		Me.Combo4.Name = "Combo4"
		Me.Combo4.Size = New System.Drawing.Size(130, 21)
		Me.Combo4.TabIndex = 8
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.fgzins)
		Me.TabPage2.Location = New System.Drawing.Point(4, 23)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(980, 580)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Ertrag / Wertsteigerung"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'fgzins
		'
		Me.fgzins.ColumnInfo = resources.GetString("fgzins.ColumnInfo")
		Me.fgzins.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
		Me.fgzins.Location = New System.Drawing.Point(6, 6)
		Me.fgzins.Name = "fgzins"
		Me.fgzins.Rows.Count = 5
		Me.fgzins.Rows.DefaultSize = 17
		Me.fgzins.Size = New System.Drawing.Size(327, 385)
		Me.fgzins.StyleInfo = resources.GetString("fgzins.StyleInfo")
		Me.fgzins.TabIndex = 1
		'
		'TabPage4
		'
		Me.TabPage4.Controls.Add(Me.fgV)
		Me.TabPage4.Location = New System.Drawing.Point(4, 23)
		Me.TabPage4.Name = "TabPage4"
		Me.TabPage4.Size = New System.Drawing.Size(980, 580)
		Me.TabPage4.TabIndex = 3
		Me.TabPage4.Text = "Steuern"
		Me.TabPage4.UseVisualStyleBackColor = True
		'
		'fgV
		'
		Me.fgV.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
		Me.fgV.ColumnInfo = resources.GetString("fgV.ColumnInfo")
		Me.fgV.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
		Me.fgV.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
		Me.fgV.Location = New System.Drawing.Point(3, 16)
		Me.fgV.Name = "fgV"
		Me.fgV.Rows.Count = 11
		Me.fgV.Rows.DefaultSize = 17
		Me.fgV.Size = New System.Drawing.Size(555, 213)
		Me.fgV.StyleInfo = resources.GetString("fgV.StyleInfo")
		Me.fgV.TabIndex = 0
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.Notiz)
		Me.TabPage3.Location = New System.Drawing.Point(4, 23)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(980, 580)
		Me.TabPage3.TabIndex = 2
		Me.TabPage3.Text = "Notizen"
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'Notiz
		'
		Me.Notiz.Location = New System.Drawing.Point(3, 3)
		Me.Notiz.Multiline = True
		Me.Notiz.Name = "Notiz"
		Me.Notiz.Size = New System.Drawing.Size(492, 292)
		Me.Notiz.TabIndex = 0
		Me.Notiz.Tag = Nothing
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageList1.Images.SetKeyName(0, "ARW02DN.ico")
		'
		'sst
		'
		Me.sst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTs, Me.ToolStripStatusLabel1})
		Me.sst.Location = New System.Drawing.Point(0, 664)
		Me.sst.Name = "sst"
		Me.sst.Size = New System.Drawing.Size(1012, 22)
		Me.sst.TabIndex = 92
		Me.sst.Text = "StatusStrip1"
		'
		'TTs
		'
		Me.TTs.Name = "TTs"
		Me.TTs.Size = New System.Drawing.Size(0, 17)
		'
		'ToolStripStatusLabel1
		'
		Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
		Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
		'
		'EG
		'
		Me.EG.ColumnInfo = "10,1,0,0,0,85,Columns:"
		Me.EG.Location = New System.Drawing.Point(10000, 10000)
		Me.EG.Name = "EG"
		Me.EG.Rows.DefaultSize = 17
		Me.EG.Size = New System.Drawing.Size(65, 48)
		Me.EG.TabIndex = 93
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(394, 0)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(84, 35)
		Me.Button1.TabIndex = 94
		Me.Button1.TabStop = False
		Me.Button1.Text = "fg"
		Me.Button1.UseVisualStyleBackColor = True
		Me.Button1.Visible = False
		'
		'Button2
		'
		Me.Button2.Location = New System.Drawing.Point(489, 0)
		Me.Button2.Name = "Button2"
		Me.Button2.Size = New System.Drawing.Size(84, 35)
		Me.Button2.TabIndex = 95
		Me.Button2.TabStop = False
		Me.Button2.Text = "fgEff"
		Me.Button2.UseVisualStyleBackColor = True
		Me.Button2.Visible = False
		'
		'WP2
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1012, 686)
		Me.Controls.Add(Me.Button2)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.EG)
		Me.Controls.Add(Me.sst)
		Me.Controls.Add(Me.TabA)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Controls.Add(Me.MenuStrip1)
		Me.HelpProvider1.SetHelpKeyword(Me, "Ratensparen")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
		Me.HelpProvider1.SetHelpString(Me, "Ratensparen")
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(10000, 0)
		Me.Name = "WP2"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "WP2"
		Me.MenuStrip1.ResumeLayout(False)
		Me.MenuStrip1.PerformLayout()
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.TabA.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.Groupbox_Grunddaten.ResumeLayout(False)
		Me.Groupbox_Grunddaten.PerformLayout()
		CType(Me.FondsJahre, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Anlagerendite, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.T_Satz, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Agio, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Verwaltungskosten, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Zins, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Fixkosten, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Enddatum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Wert_Proz, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ErgBox.ResumeLayout(False)
		Me.ErgBox.PerformLayout()
		CType(Me.fgK, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgJ, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgG, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgEffzins, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fg, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		CType(Me.Minsparrate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Maxsparrate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DynAnz, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Delta2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Delta, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Anzahl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ratdatum1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Betrag, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		CType(Me.Einmaldatum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Einmalzahlung, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		CType(Me.Kurswert, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Kursdatum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AK, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage2.ResumeLayout(False)
		CType(Me.fgzins, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage4.ResumeLayout(False)
		CType(Me.fgV, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage3.ResumeLayout(False)
		CType(Me.Notiz, System.ComponentModel.ISupportInitialize).EndInit()
		Me.sst.ResumeLayout(False)
		Me.sst.PerformLayout()
		CType(Me.EG, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
