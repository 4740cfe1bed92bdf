<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Inflation
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Inflation))
		Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
		Me.ToolStripButtonNeu = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripButtonSpeichern = New System.Windows.Forms.ToolStripButton()
		Me.Berechnen = New System.Windows.Forms.ToolStripButton()
		Me.p = New System.Windows.Forms.ToolStripButton()
		Me.ToolStripExcel = New System.Windows.Forms.ToolStripButton()
		Me.PDF_Export = New System.Windows.Forms.ToolStripButton()
		Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
		Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.NeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.SpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.SpeichernUnterToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RückgängigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
		Me.AusschneidenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
		Me.EinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
		Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.sst = New System.Windows.Forms.StatusStrip()
		Me.TTs = New System.Windows.Forms.ToolStripStatusLabel()
		Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.EG = New C1.Win.C1FlexGrid.C1FlexGrid()
		Me.BookA = New C1.C1Excel.C1XLBook()
		Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
		Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
		Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
		Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
		Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.effzins = New C1.Win.C1Input.C1TextBox()
		Me.Gesamtzahlungssumme = New C1.Win.C1Input.C1TextBox()
		Me.Gesamtzinsen = New C1.Win.C1Input.C1TextBox()
		Me.Endvermögen = New C1.Win.C1Input.C1TextBox()
		Me.Tax = New C1.Win.C1Input.C1TextBox()
		Me.TabPage3 = New System.Windows.Forms.TabPage()
		Me.Notiz = New C1.Win.C1Input.C1TextBox()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.Ergbox = New System.Windows.Forms.GroupBox()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.E3 = New System.Windows.Forms.Label()
		Me.E2 = New System.Windows.Forms.Label()
		Me.E1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.EV = New C1.Win.C1Input.C1TextBox()
		Me.Divisor = New C1.Win.C1Input.C1TextBox()
		Me.Zeitraum = New C1.Win.C1Input.C1TextBox()
		Me.E6 = New System.Windows.Forms.Label()
		Me.E5 = New System.Windows.Forms.Label()
		Me.E4 = New System.Windows.Forms.Label()
		Me.fgG = New C1.Win.C1FlexGrid.C1FlexGrid()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.Enddatum = New C1.Win.C1Input.C1DateEdit()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.Zins = New C1.Win.C1Input.C1TextBox()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Anfdatum = New C1.Win.C1Input.C1DateEdit()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.Anfvermögen = New C1.Win.C1Input.C1TextBox()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.TabA = New System.Windows.Forms.TabControl()
		Me.ToolStrip1.SuspendLayout()
		Me.MenuStrip1.SuspendLayout()
		Me.sst.SuspendLayout()
		CType(Me.EG, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.effzins, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Gesamtzahlungssumme, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Gesamtzinsen, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Endvermögen, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Tax, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage3.SuspendLayout()
		CType(Me.Notiz, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabPage1.SuspendLayout()
		Me.Ergbox.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		CType(Me.EV, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Divisor, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Zeitraum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fgG, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.GroupBox1.SuspendLayout()
		CType(Me.Enddatum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Zins, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Anfdatum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Anfvermögen, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.TabA.SuspendLayout()
		Me.SuspendLayout()
		'
		'ToolStrip1
		'
		Me.ToolStrip1.BackgroundImage = CType(resources.GetObject("ToolStrip1.BackgroundImage"), System.Drawing.Image)
		Me.ToolStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
		Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonNeu, Me.ToolStripButtonSpeichern, Me.Berechnen, Me.p, Me.ToolStripExcel, Me.PDF_Export})
		Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
		Me.ToolStrip1.Name = "ToolStrip1"
		Me.ToolStrip1.Size = New System.Drawing.Size(658, 27)
		Me.ToolStrip1.Stretch = True
		Me.ToolStrip1.TabIndex = 96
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
		'MenuStrip1
		'
		Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(226, Byte), Integer))
		Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.BearbeitenToolStripMenuItem, Me.ToolStripMenuItem2})
		Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
		Me.MenuStrip1.Name = "MenuStrip1"
		Me.MenuStrip1.Size = New System.Drawing.Size(658, 24)
		Me.MenuStrip1.TabIndex = 95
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
		'sst
		'
		Me.sst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTs, Me.ToolStripStatusLabel1})
		Me.sst.Location = New System.Drawing.Point(0, 333)
		Me.sst.Name = "sst"
		Me.sst.Size = New System.Drawing.Size(658, 22)
		Me.sst.TabIndex = 97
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
		Me.EG.TabIndex = 98
		'
		'ImageList1
		'
		Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
		Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
		Me.ImageList1.Images.SetKeyName(0, "ARW02DN.ico")
		'
		'effzins
		'
		Me.effzins.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.effzins.EmptyAsNull = True
		Me.effzins.ErrorInfo.ShowErrorMessage = False
		Me.effzins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.effzins.ForeColor = System.Drawing.SystemColors.ControlText
		Me.effzins.Location = New System.Drawing.Point(874, 40)
		Me.effzins.MaxLength = 7
		Me.effzins.Name = "effzins"
		Me.effzins.ReadOnly = True
		Me.effzins.Size = New System.Drawing.Size(88, 21)
		Me.effzins.TabIndex = 102
		Me.effzins.TabStop = False
		Me.effzins.Tag = Nothing
		Me.effzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Gesamtzahlungssumme
		'
		Me.Gesamtzahlungssumme.DataType = GetType(Double)
		Me.Gesamtzahlungssumme.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
		Me.Gesamtzahlungssumme.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Gesamtzahlungssumme.EmptyAsNull = True
		Me.Gesamtzahlungssumme.ErrorInfo.ShowErrorMessage = False
		Me.Gesamtzahlungssumme.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Gesamtzahlungssumme.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Gesamtzahlungssumme.Location = New System.Drawing.Point(874, 94)
		Me.Gesamtzahlungssumme.MaxLength = 7
		Me.Gesamtzahlungssumme.Name = "Gesamtzahlungssumme"
		Me.Gesamtzahlungssumme.ReadOnly = True
		Me.Gesamtzahlungssumme.Size = New System.Drawing.Size(88, 21)
		Me.Gesamtzahlungssumme.TabIndex = 106
		Me.Gesamtzahlungssumme.TabStop = False
		Me.Gesamtzahlungssumme.Tag = Nothing
		Me.Gesamtzahlungssumme.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Gesamtzinsen
		'
		Me.Gesamtzinsen.DataType = GetType(Double)
		Me.Gesamtzinsen.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
		Me.Gesamtzinsen.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Gesamtzinsen.EmptyAsNull = True
		Me.Gesamtzinsen.ErrorInfo.ShowErrorMessage = False
		Me.Gesamtzinsen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Gesamtzinsen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Gesamtzinsen.Location = New System.Drawing.Point(874, 121)
		Me.Gesamtzinsen.MaxLength = 7
		Me.Gesamtzinsen.Name = "Gesamtzinsen"
		Me.Gesamtzinsen.ReadOnly = True
		Me.Gesamtzinsen.Size = New System.Drawing.Size(88, 21)
		Me.Gesamtzinsen.TabIndex = 108
		Me.Gesamtzinsen.TabStop = False
		Me.Gesamtzinsen.Tag = Nothing
		Me.Gesamtzinsen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Endvermögen
		'
		Me.Endvermögen.DataType = GetType(Double)
		Me.Endvermögen.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
		Me.Endvermögen.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Endvermögen.EmptyAsNull = True
		Me.Endvermögen.ErrorInfo.ShowErrorMessage = False
		Me.Endvermögen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Endvermögen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Endvermögen.Location = New System.Drawing.Point(874, 175)
		Me.Endvermögen.MaxLength = 7
		Me.Endvermögen.Name = "Endvermögen"
		Me.Endvermögen.ReadOnly = True
		Me.Endvermögen.Size = New System.Drawing.Size(88, 21)
		Me.Endvermögen.TabIndex = 110
		Me.Endvermögen.TabStop = False
		Me.Endvermögen.Tag = Nothing
		Me.Endvermögen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Tax
		'
		Me.Tax.DataType = GetType(Double)
		Me.Tax.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
		Me.Tax.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Tax.EmptyAsNull = True
		Me.Tax.ErrorInfo.ShowErrorMessage = False
		Me.Tax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Tax.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Tax.Location = New System.Drawing.Point(874, 148)
		Me.Tax.MaxLength = 7
		Me.Tax.Name = "Tax"
		Me.Tax.ReadOnly = True
		Me.Tax.Size = New System.Drawing.Size(88, 21)
		Me.Tax.TabIndex = 114
		Me.Tax.TabStop = False
		Me.Tax.Tag = Nothing
		Me.Tax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.Notiz)
		Me.TabPage3.Location = New System.Drawing.Point(4, 23)
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.Size = New System.Drawing.Size(633, 248)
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
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.Ergbox)
		Me.TabPage1.Controls.Add(Me.fgG)
		Me.TabPage1.Controls.Add(Me.GroupBox1)
		Me.TabPage1.Location = New System.Drawing.Point(4, 23)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(633, 248)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Grunddaten"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'Ergbox
		'
		Me.Ergbox.Controls.Add(Me.GroupBox2)
		Me.Ergbox.Controls.Add(Me.Label2)
		Me.Ergbox.Controls.Add(Me.Label1)
		Me.Ergbox.Controls.Add(Me.EV)
		Me.Ergbox.Controls.Add(Me.Divisor)
		Me.Ergbox.Controls.Add(Me.Zeitraum)
		Me.Ergbox.Controls.Add(Me.E6)
		Me.Ergbox.Controls.Add(Me.E5)
		Me.Ergbox.Controls.Add(Me.E4)
		Me.Ergbox.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Ergbox.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
		Me.Ergbox.Location = New System.Drawing.Point(298, 6)
		Me.Ergbox.Name = "Ergbox"
		Me.Ergbox.Size = New System.Drawing.Size(319, 232)
		Me.Ergbox.TabIndex = 114
		Me.Ergbox.TabStop = False
		Me.Ergbox.Text = "Ergebnis"
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.E3)
		Me.GroupBox2.Controls.Add(Me.E2)
		Me.GroupBox2.Controls.Add(Me.E1)
		Me.GroupBox2.Location = New System.Drawing.Point(9, 105)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(299, 109)
		Me.GroupBox2.TabIndex = 121
		Me.GroupBox2.TabStop = False
		'
		'E3
		'
		Me.E3.AutoSize = True
		Me.E3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.E3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.E3.Location = New System.Drawing.Point(6, 82)
		Me.E3.Name = "E3"
		Me.E3.Size = New System.Drawing.Size(39, 13)
		Me.E3.TabIndex = 126
		Me.E3.Text = "Kapital"
		'
		'E2
		'
		Me.E2.AutoSize = True
		Me.E2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.E2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.E2.Location = New System.Drawing.Point(6, 55)
		Me.E2.Name = "E2"
		Me.E2.Size = New System.Drawing.Size(39, 13)
		Me.E2.TabIndex = 125
		Me.E2.Text = "Kapital"
		'
		'E1
		'
		Me.E1.AutoSize = True
		Me.E1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.E1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.E1.Location = New System.Drawing.Point(6, 28)
		Me.E1.Name = "E1"
		Me.E1.Size = New System.Drawing.Size(39, 13)
		Me.E1.TabIndex = 124
		Me.E1.Text = "Kapital"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(276, 81)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(13, 13)
		Me.Label2.TabIndex = 120
		Me.Label2.Text = "€"
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(276, 27)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(31, 13)
		Me.Label1.TabIndex = 119
		Me.Label1.Text = "Tage"
		'
		'EV
		'
		Me.EV.DataType = GetType(Double)
		Me.EV.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
		Me.EV.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.EV.EmptyAsNull = True
		Me.EV.ErrorInfo.ShowErrorMessage = False
		Me.EV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.EV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.EV.Location = New System.Drawing.Point(182, 78)
		Me.EV.MaxLength = 7
		Me.EV.Name = "EV"
		Me.EV.ReadOnly = True
		Me.EV.Size = New System.Drawing.Size(88, 21)
		Me.EV.TabIndex = 118
		Me.EV.TabStop = False
		Me.EV.Tag = Nothing
		Me.EV.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Divisor
		'
		Me.Divisor.DataType = GetType(Double)
		Me.Divisor.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Divisor.EmptyAsNull = True
		Me.Divisor.ErrorInfo.ShowErrorMessage = False
		Me.Divisor.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Divisor.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Divisor.Location = New System.Drawing.Point(182, 51)
		Me.Divisor.MaxLength = 7
		Me.Divisor.Name = "Divisor"
		Me.Divisor.ReadOnly = True
		Me.Divisor.Size = New System.Drawing.Size(88, 21)
		Me.Divisor.TabIndex = 117
		Me.Divisor.TabStop = False
		Me.Divisor.Tag = Nothing
		Me.Divisor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Zeitraum
		'
		Me.Zeitraum.DataType = GetType(Integer)
		Me.Zeitraum.DisplayFormat.FormatType = CType(10, C1.Win.C1Input.FormatTypeEnum)
		Me.Zeitraum.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Zeitraum.EmptyAsNull = True
		Me.Zeitraum.ErrorInfo.ShowErrorMessage = False
		Me.Zeitraum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Zeitraum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Zeitraum.Location = New System.Drawing.Point(182, 24)
		Me.Zeitraum.MaxLength = 7
		Me.Zeitraum.Name = "Zeitraum"
		Me.Zeitraum.ReadOnly = True
		Me.Zeitraum.Size = New System.Drawing.Size(88, 21)
		Me.Zeitraum.TabIndex = 116
		Me.Zeitraum.TabStop = False
		Me.Zeitraum.Tag = Nothing
		Me.Zeitraum.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'E6
		'
		Me.E6.AutoSize = True
		Me.E6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.E6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.E6.Location = New System.Drawing.Point(6, 81)
		Me.E6.Name = "E6"
		Me.E6.Size = New System.Drawing.Size(77, 13)
		Me.E6.TabIndex = 43
		Me.E6.Text = "Vergleichswert"
		'
		'E5
		'
		Me.E5.AutoSize = True
		Me.E5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.E5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.E5.Location = New System.Drawing.Point(6, 54)
		Me.E5.Name = "E5"
		Me.E5.Size = New System.Drawing.Size(39, 13)
		Me.E5.TabIndex = 42
		Me.E5.Text = "Divisor"
		'
		'E4
		'
		Me.E4.AutoSize = True
		Me.E4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.E4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.E4.Location = New System.Drawing.Point(6, 27)
		Me.E4.Name = "E4"
		Me.E4.Size = New System.Drawing.Size(49, 13)
		Me.E4.TabIndex = 41
		Me.E4.Text = "Zeitraum"
		'
		'fgG
		'
		Me.fgG.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.Free
		Me.fgG.ColumnInfo = "10,1,0,0,0,85,Columns:"
		Me.fgG.Location = New System.Drawing.Point(10000, 10000)
		Me.fgG.Name = "fgG"
		Me.fgG.Rows.Count = 100
		Me.fgG.Rows.DefaultSize = 17
		Me.fgG.Rows.Fixed = 0
		Me.fgG.Size = New System.Drawing.Size(574, 100)
		Me.fgG.StyleInfo = resources.GetString("fgG.StyleInfo")
		Me.fgG.TabIndex = 113
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.Enddatum)
		Me.GroupBox1.Controls.Add(Me.Label17)
		Me.GroupBox1.Controls.Add(Me.Zins)
		Me.GroupBox1.Controls.Add(Me.Label14)
		Me.GroupBox1.Controls.Add(Me.Label15)
		Me.GroupBox1.Controls.Add(Me.Anfdatum)
		Me.GroupBox1.Controls.Add(Me.Label11)
		Me.GroupBox1.Controls.Add(Me.Anfvermögen)
		Me.GroupBox1.Controls.Add(Me.Label12)
		Me.GroupBox1.Controls.Add(Me.Label13)
		Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
		Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(286, 232)
		Me.GroupBox1.TabIndex = 1
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Grunddaten"
		'
		'Enddatum
		'
		Me.Enddatum.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
		Me.Enddatum.DisplayFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
		Me.Enddatum.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Enddatum.EditFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
		Me.Enddatum.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Enddatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Enddatum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Enddatum.Location = New System.Drawing.Point(156, 105)
		Me.Enddatum.Name = "Enddatum"
		Me.Enddatum.Size = New System.Drawing.Size(102, 21)
		Me.Enddatum.TabIndex = 10
		Me.Enddatum.Tag = Nothing
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(6, 108)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(85, 13)
		Me.Label17.TabIndex = 57
		Me.Label17.Text = "Vergleichsdatum"
		'
		'Zins
		'
		Me.Zins.DataType = GetType(Double)
		Me.Zins.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Zins.EmptyAsNull = True
		Me.Zins.ErrorInfo.ShowErrorMessage = False
		Me.Zins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Zins.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Zins.Location = New System.Drawing.Point(156, 78)
		Me.Zins.MaxLength = 8
		Me.Zins.Name = "Zins"
		Me.Zins.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Zins.Size = New System.Drawing.Size(42, 21)
		Me.Zins.TabIndex = 7
		Me.Zins.Tag = Nothing
		Me.Zins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(204, 81)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(18, 13)
		Me.Label14.TabIndex = 52
		Me.Label14.Text = "%"
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(6, 81)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(72, 13)
		Me.Label15.TabIndex = 51
		Me.Label15.Text = "Inflationsrate"
		'
		'Anfdatum
		'
		Me.Anfdatum.Calendar.AccessibleName = ""
		Me.Anfdatum.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
		Me.Anfdatum.DisplayFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
		Me.Anfdatum.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Anfdatum.EditFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
		Me.Anfdatum.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Anfdatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Anfdatum.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Anfdatum.Location = New System.Drawing.Point(156, 51)
		Me.Anfdatum.Name = "Anfdatum"
		Me.Anfdatum.Size = New System.Drawing.Size(102, 21)
		Me.Anfdatum.TabIndex = 2
		Me.Anfdatum.Tag = Nothing
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(6, 54)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(38, 13)
		Me.Label11.TabIndex = 42
		Me.Label11.Text = "Datum"
		'
		'Anfvermögen
		'
		Me.Anfvermögen.DataType = GetType(Double)
		Me.Anfvermögen.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
		Me.Anfvermögen.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
		Me.Anfvermögen.EmptyAsNull = True
		Me.Anfvermögen.ErrorInfo.ShowErrorMessage = False
		Me.Anfvermögen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Anfvermögen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Anfvermögen.Location = New System.Drawing.Point(156, 24)
		Me.Anfvermögen.MaxLength = 8
		Me.Anfvermögen.Name = "Anfvermögen"
		Me.Anfvermögen.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
		Me.Anfvermögen.Size = New System.Drawing.Size(102, 21)
		Me.Anfvermögen.TabIndex = 1
		Me.Anfvermögen.Tag = Nothing
		Me.Anfvermögen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(264, 27)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(13, 13)
		Me.Label12.TabIndex = 38
		Me.Label12.Text = "€"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(6, 27)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(39, 13)
		Me.Label13.TabIndex = 37
		Me.Label13.Text = "Kapital"
		'
		'TabA
		'
		Me.TabA.Controls.Add(Me.TabPage1)
		Me.TabA.Controls.Add(Me.TabPage3)
		Me.TabA.ImageList = Me.ImageList1
		Me.TabA.Location = New System.Drawing.Point(12, 54)
		Me.TabA.Name = "TabA"
		Me.TabA.SelectedIndex = 0
		Me.TabA.Size = New System.Drawing.Size(641, 275)
		Me.TabA.TabIndex = 93
		'
		'Inflation
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(658, 355)
		Me.Controls.Add(Me.EG)
		Me.Controls.Add(Me.sst)
		Me.Controls.Add(Me.ToolStrip1)
		Me.Controls.Add(Me.MenuStrip1)
		Me.Controls.Add(Me.TabA)
		Me.HelpProvider1.SetHelpKeyword(Me, "Inflationsentwertung")
		Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
		Me.HelpProvider1.SetHelpString(Me, "Inflationsentwertung")
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "Inflation"
		Me.HelpProvider1.SetShowHelp(Me, True)
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Inflationsentwertung"
		Me.ToolStrip1.ResumeLayout(False)
		Me.ToolStrip1.PerformLayout()
		Me.MenuStrip1.ResumeLayout(False)
		Me.MenuStrip1.PerformLayout()
		Me.sst.ResumeLayout(False)
		Me.sst.PerformLayout()
		CType(Me.EG, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.effzins, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Gesamtzahlungssumme, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Gesamtzinsen, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Endvermögen, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Tax, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage3.ResumeLayout(False)
		CType(Me.Notiz, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabPage1.ResumeLayout(False)
		Me.Ergbox.ResumeLayout(False)
		Me.Ergbox.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		CType(Me.EV, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Divisor, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Zeitraum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fgG, System.ComponentModel.ISupportInitialize).EndInit()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		CType(Me.Enddatum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Zins, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Anfdatum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Anfvermögen, System.ComponentModel.ISupportInitialize).EndInit()
		Me.TabA.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
	Friend WithEvents ToolStripButtonNeu As System.Windows.Forms.ToolStripButton
	Friend WithEvents ToolStripButtonSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents Berechnen As System.Windows.Forms.ToolStripButton
    Friend WithEvents p As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExcel As System.Windows.Forms.ToolStripButton
	Friend WithEvents PDF_Export As System.Windows.Forms.ToolStripButton
	Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
	Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents NeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents SpeichernUnterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents SpeichernUnterToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents RückgängigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents AusschneidenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents EinfügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents sst As System.Windows.Forms.StatusStrip
	Friend WithEvents TTs As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents EG As C1.Win.C1FlexGrid.C1FlexGrid
	Friend WithEvents BookA As C1.C1Excel.C1XLBook
	Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
	Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
	Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents effzins As C1.Win.C1Input.C1TextBox
	Friend WithEvents Gesamtzahlungssumme As C1.Win.C1Input.C1TextBox
	Friend WithEvents Gesamtzinsen As C1.Win.C1Input.C1TextBox
	Friend WithEvents Endvermögen As C1.Win.C1Input.C1TextBox
    Friend WithEvents Tax As C1.Win.C1Input.C1TextBox
	Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Notiz As C1.Win.C1Input.C1TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Ergbox As System.Windows.Forms.GroupBox
	Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
	Friend WithEvents E3 As System.Windows.Forms.Label
	Friend WithEvents E2 As System.Windows.Forms.Label
	Friend WithEvents E1 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents EV As C1.Win.C1Input.C1TextBox
    Friend WithEvents Divisor As C1.Win.C1Input.C1TextBox
    Friend WithEvents Zeitraum As C1.Win.C1Input.C1TextBox
    Friend WithEvents E6 As System.Windows.Forms.Label
    Friend WithEvents E5 As System.Windows.Forms.Label
    Friend WithEvents E4 As System.Windows.Forms.Label
    Friend WithEvents fgG As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Enddatum As C1.Win.C1Input.C1DateEdit
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Zins As C1.Win.C1Input.C1TextBox
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	Friend WithEvents Anfdatum As C1.Win.C1Input.C1DateEdit
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Anfvermögen As C1.Win.C1Input.C1TextBox
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents TabA As System.Windows.Forms.TabControl

End Class
