<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ÜbrigeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinsstaffelrechnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AllroundToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BarwertAbzinsungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InflationsentwertungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SkontoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RatensparenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndkapitalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnfangskapitalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinssatzToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnspardauerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EinmalGeldanlageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndkapitalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnfangsvermögenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinssatzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnspardauerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZeitrentenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntnahmedauerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnfangskapitalToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntnahmedauerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EwigeRenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RentenbetragToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnfangskapitalToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinssatzToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerwaltungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HilfeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.WwwdalberacomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EndeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.ButtonA1 = New System.Windows.Forms.Button()
        Me.ButtonA2 = New System.Windows.Forms.Button()
        Me.ButtonA3 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.sst = New System.Windows.Forms.StatusStrip()
        Me.TTs = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.sst.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(223, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÜbrigeToolStripMenuItem, Me.RatensparenToolStripMenuItem, Me.EinmalGeldanlageToolStripMenuItem, Me.ZeitrentenToolStripMenuItem, Me.EwigeRenteToolStripMenuItem, Me.OptionenToolStripMenuItem, Me.HilfeToolStripMenuItem, Me.EndeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(944, 24)
        Me.MenuStrip1.TabIndex = 54
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ÜbrigeToolStripMenuItem
        '
        Me.ÜbrigeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZinsstaffelrechnerToolStripMenuItem, Me.AllroundToolStripMenuItem, Me.BarwertAbzinsungToolStripMenuItem, Me.InflationsentwertungToolStripMenuItem, Me.SkontoToolStripMenuItem})
        Me.ÜbrigeToolStripMenuItem.Name = "ÜbrigeToolStripMenuItem"
        Me.ÜbrigeToolStripMenuItem.Size = New System.Drawing.Size(121, 20)
        Me.ÜbrigeToolStripMenuItem.Text = "übrige Kapitalrechner"
        '
        'ZinsstaffelrechnerToolStripMenuItem
        '
        Me.ZinsstaffelrechnerToolStripMenuItem.Name = "ZinsstaffelrechnerToolStripMenuItem"
        Me.ZinsstaffelrechnerToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.ZinsstaffelrechnerToolStripMenuItem.Text = "Zinsstaffelrechner"
        '
        'AllroundToolStripMenuItem
        '
        Me.AllroundToolStripMenuItem.Name = "AllroundToolStripMenuItem"
        Me.AllroundToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.AllroundToolStripMenuItem.Text = "Allround - Effektivzins-/ Kapitalrechner"
        '
        'BarwertAbzinsungToolStripMenuItem
        '
        Me.BarwertAbzinsungToolStripMenuItem.Name = "BarwertAbzinsungToolStripMenuItem"
        Me.BarwertAbzinsungToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.BarwertAbzinsungToolStripMenuItem.Text = "Barwert - Abzinsung"
        Me.BarwertAbzinsungToolStripMenuItem.ToolTipText = "Errechnet den Barwert und den Effektivzins einer beliebigen Zahlungsreihe"
        '
        'InflationsentwertungToolStripMenuItem
        '
        Me.InflationsentwertungToolStripMenuItem.Name = "InflationsentwertungToolStripMenuItem"
        Me.InflationsentwertungToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.InflationsentwertungToolStripMenuItem.Text = "Inflationsentwertung"
        Me.InflationsentwertungToolStripMenuItem.ToolTipText = "Berechnet den inflationsbereinigten Geldbetrag"
        '
        'SkontoToolStripMenuItem
        '
        Me.SkontoToolStripMenuItem.Name = "SkontoToolStripMenuItem"
        Me.SkontoToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SkontoToolStripMenuItem.Text = "Skonto"
        Me.SkontoToolStripMenuItem.ToolTipText = "Berechnet den Vor- oder Nachteil von Skontoziehung."
        '
        'RatensparenToolStripMenuItem
        '
        Me.RatensparenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EndkapitalToolStripMenuItem1, Me.AnfangskapitalToolStripMenuItem, Me.RateToolStripMenuItem, Me.ZinssatzToolStripMenuItem1, Me.AnspardauerToolStripMenuItem})
        Me.RatensparenToolStripMenuItem.Name = "RatensparenToolStripMenuItem"
        Me.RatensparenToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.RatensparenToolStripMenuItem.Text = "Ratensparen"
        '
        'EndkapitalToolStripMenuItem1
        '
        Me.EndkapitalToolStripMenuItem1.Name = "EndkapitalToolStripMenuItem1"
        Me.EndkapitalToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.EndkapitalToolStripMenuItem1.Text = "Endkapital"
        Me.EndkapitalToolStripMenuItem1.ToolTipText = "Berechnet das Endkapital zu einem vorgegebenen Zeitpunkt"
        '
        'AnfangskapitalToolStripMenuItem
        '
        Me.AnfangskapitalToolStripMenuItem.Name = "AnfangskapitalToolStripMenuItem"
        Me.AnfangskapitalToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AnfangskapitalToolStripMenuItem.Text = "Anfangskapital"
        Me.AnfangskapitalToolStripMenuItem.ToolTipText = "Berechnet das Startkapital, das benötigt wird, um das vorgegebene Endvermögen zu " &
    "einem vorgegebenen Zeitpunkt bei vorgegebenen Sparraten zu erreichen."
        '
        'RateToolStripMenuItem
        '
        Me.RateToolStripMenuItem.Name = "RateToolStripMenuItem"
        Me.RateToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RateToolStripMenuItem.Text = "Rate"
        Me.RateToolStripMenuItem.ToolTipText = "Errechnet die regelmäßige Sparrate, die erforderlich ist, um das gewünschte Endk" &
    "apital zu erreichen."
        '
        'ZinssatzToolStripMenuItem1
        '
        Me.ZinssatzToolStripMenuItem1.Name = "ZinssatzToolStripMenuItem1"
        Me.ZinssatzToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.ZinssatzToolStripMenuItem1.Text = "Zinssatz"
        Me.ZinssatzToolStripMenuItem1.ToolTipText = "Errechnet den Nominalzinssatz und Effektivzinssatz, die für den Sparplan erzielt " &
    "werden müssen, um das Sparziel zu erreichen."
        '
        'AnspardauerToolStripMenuItem
        '
        Me.AnspardauerToolStripMenuItem.Name = "AnspardauerToolStripMenuItem"
        Me.AnspardauerToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AnspardauerToolStripMenuItem.Text = "Anspardauer"
        Me.AnspardauerToolStripMenuItem.ToolTipText = "Errechnet, wie lange es dauert, um das Sparziel zu erreichen."
        '
        'EinmalGeldanlageToolStripMenuItem
        '
        Me.EinmalGeldanlageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EndkapitalToolStripMenuItem, Me.AnfangsvermögenToolStripMenuItem, Me.ZinssatzToolStripMenuItem, Me.AnspardauerToolStripMenuItem1})
        Me.EinmalGeldanlageToolStripMenuItem.Name = "EinmalGeldanlageToolStripMenuItem"
        Me.EinmalGeldanlageToolStripMenuItem.Size = New System.Drawing.Size(112, 20)
        Me.EinmalGeldanlageToolStripMenuItem.Text = "Einmal - Geldanlage"
        '
        'EndkapitalToolStripMenuItem
        '
        Me.EndkapitalToolStripMenuItem.Name = "EndkapitalToolStripMenuItem"
        Me.EndkapitalToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.EndkapitalToolStripMenuItem.Text = "Endkapital"
        Me.EndkapitalToolStripMenuItem.ToolTipText = "Errechnet das Endkapital, das bei vorgegebener Laufzeit aus einem Einmalgeldbetra" &
    "g erzielt wird."
        '
        'AnfangsvermögenToolStripMenuItem
        '
        Me.AnfangsvermögenToolStripMenuItem.Name = "AnfangsvermögenToolStripMenuItem"
        Me.AnfangsvermögenToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.AnfangsvermögenToolStripMenuItem.Text = "Anfangskapital"
        Me.AnfangsvermögenToolStripMenuItem.ToolTipText = "Errechnet das Startkapital, das notwendig ist, um das vorgegebene Endvermögen zu " &
    "erreichen."
        '
        'ZinssatzToolStripMenuItem
        '
        Me.ZinssatzToolStripMenuItem.Name = "ZinssatzToolStripMenuItem"
        Me.ZinssatzToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ZinssatzToolStripMenuItem.Text = "Zinssatz"
        Me.ZinssatzToolStripMenuItem.ToolTipText = "Errechnet den Nominal- und Effektivzinssatz, die erforderlich sind, um für eine E" &
    "inmalgeldanlage das vorgegebene Endvermögen zu erzielen."
        '
        'AnspardauerToolStripMenuItem1
        '
        Me.AnspardauerToolStripMenuItem1.Name = "AnspardauerToolStripMenuItem1"
        Me.AnspardauerToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.AnspardauerToolStripMenuItem1.Text = "Anspardauer"
        Me.AnspardauerToolStripMenuItem1.ToolTipText = "Errechnet die Dauer, die erforderlich ist, um das Endvermögen zu erreichen."
        '
        'ZeitrentenToolStripMenuItem
        '
        Me.ZeitrentenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntnahmedauerToolStripMenuItem, Me.AnfangskapitalToolStripMenuItem1, Me.EntnahmedauerToolStripMenuItem1})
        Me.ZeitrentenToolStripMenuItem.Name = "ZeitrentenToolStripMenuItem"
        Me.ZeitrentenToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.ZeitrentenToolStripMenuItem.Text = "Zeitrenten"
        '
        'EntnahmedauerToolStripMenuItem
        '
        Me.EntnahmedauerToolStripMenuItem.Name = "EntnahmedauerToolStripMenuItem"
        Me.EntnahmedauerToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.EntnahmedauerToolStripMenuItem.Text = "Rentenbetrag"
        Me.EntnahmedauerToolStripMenuItem.ToolTipText = "Errechnet den laufenden Rentenbetrag, der aus einem zu verrentenden Anfangskapita" &
    "l bei vorgegebener Laufzeit entnommen werden kann."
        '
        'AnfangskapitalToolStripMenuItem1
        '
        Me.AnfangskapitalToolStripMenuItem1.Name = "AnfangskapitalToolStripMenuItem1"
        Me.AnfangskapitalToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.AnfangskapitalToolStripMenuItem1.Text = "Anfangskapital"
        Me.AnfangskapitalToolStripMenuItem1.ToolTipText = "Errechnet das Anfangskapital, das notwendig ist, um eine Rente für eine vorgegeb" &
    "ene Laufzeit zu ermöglichen."
        '
        'EntnahmedauerToolStripMenuItem1
        '
        Me.EntnahmedauerToolStripMenuItem1.Name = "EntnahmedauerToolStripMenuItem1"
        Me.EntnahmedauerToolStripMenuItem1.Size = New System.Drawing.Size(161, 22)
        Me.EntnahmedauerToolStripMenuItem1.Text = "Entnahmedauer"
        Me.EntnahmedauerToolStripMenuItem1.ToolTipText = "Errechnet die Dauer, für die laufende Rentenzahlungen in vorgegebener Höhe und vo" &
    "rgegebenem Anfangskapital finanziert werden können"
        '
        'EwigeRenteToolStripMenuItem
        '
        Me.EwigeRenteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RentenbetragToolStripMenuItem, Me.AnfangskapitalToolStripMenuItem2, Me.ZinssatzToolStripMenuItem2})
        Me.EwigeRenteToolStripMenuItem.Name = "EwigeRenteToolStripMenuItem"
        Me.EwigeRenteToolStripMenuItem.Size = New System.Drawing.Size(79, 20)
        Me.EwigeRenteToolStripMenuItem.Text = "ewige Rente"
        '
        'RentenbetragToolStripMenuItem
        '
        Me.RentenbetragToolStripMenuItem.Name = "RentenbetragToolStripMenuItem"
        Me.RentenbetragToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.RentenbetragToolStripMenuItem.Text = "Rentenbetrag"
        Me.RentenbetragToolStripMenuItem.ToolTipText = "Berechnet wird der Betrag der ewig laufenden Rente, so daß das Guthaben, daß am D" &
    "atum der 1.Rentenzahlung incl. Zinsen vorhanden ist, niemals aufgebraucht wird."
        '
        'AnfangskapitalToolStripMenuItem2
        '
        Me.AnfangskapitalToolStripMenuItem2.Name = "AnfangskapitalToolStripMenuItem2"
        Me.AnfangskapitalToolStripMenuItem2.Size = New System.Drawing.Size(156, 22)
        Me.AnfangskapitalToolStripMenuItem2.Text = "Anfangskapital"
        Me.AnfangskapitalToolStripMenuItem2.ToolTipText = "Berechnet wird das Kapital, das zu Beginn vorhanden sein muss, so daß das Vermögen" &
    " incl. Zinsen zum Datum der 1.Rentenzahlung für eine unendlich lange Rente ausre" &
    "icht. "
        '
        'ZinssatzToolStripMenuItem2
        '
        Me.ZinssatzToolStripMenuItem2.Name = "ZinssatzToolStripMenuItem2"
        Me.ZinssatzToolStripMenuItem2.Size = New System.Drawing.Size(156, 22)
        Me.ZinssatzToolStripMenuItem2.Text = "Zinssatz"
        Me.ZinssatzToolStripMenuItem2.ToolTipText = "Berechnet wird der Zinssatz, der dazu führt, daß das Vermögen, daß zum Datum der " &
    "1. Rentenzahlung vorhanden ist, niemals aufgebraucht wird."
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerwaltungToolStripMenuItem})
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(63, 20)
        Me.OptionenToolStripMenuItem.Text = "Optionen"
        '
        'VerwaltungToolStripMenuItem
        '
        Me.VerwaltungToolStripMenuItem.Name = "VerwaltungToolStripMenuItem"
        Me.VerwaltungToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.VerwaltungToolStripMenuItem.Text = "Verwaltung"
        '
        'HilfeToolStripMenuItem
        '
        Me.HilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HilfeToolStripMenuItem1, Me.WwwdalberacomToolStripMenuItem})
        Me.HilfeToolStripMenuItem.Name = "HilfeToolStripMenuItem"
        Me.HilfeToolStripMenuItem.Size = New System.Drawing.Size(24, 20)
        Me.HilfeToolStripMenuItem.Text = "?"
        '
        'HilfeToolStripMenuItem1
        '
        Me.HilfeToolStripMenuItem1.Name = "HilfeToolStripMenuItem1"
        Me.HilfeToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.HilfeToolStripMenuItem1.Size = New System.Drawing.Size(183, 22)
        Me.HilfeToolStripMenuItem1.Text = "Hilfe"
        '
        'WwwdalberacomToolStripMenuItem
        '
        Me.WwwdalberacomToolStripMenuItem.Name = "WwwdalberacomToolStripMenuItem"
        Me.WwwdalberacomToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.WwwdalberacomToolStripMenuItem.Text = "www.geba-soft.com"
        '
        'EndeToolStripMenuItem
        '
        Me.EndeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeendenToolStripMenuItem1})
        Me.EndeToolStripMenuItem.Name = "EndeToolStripMenuItem"
        Me.EndeToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.EndeToolStripMenuItem.Text = "Beenden"
        '
        'BeendenToolStripMenuItem1
        '
        Me.BeendenToolStripMenuItem1.Name = "BeendenToolStripMenuItem1"
        Me.BeendenToolStripMenuItem1.Size = New System.Drawing.Size(127, 22)
        Me.BeendenToolStripMenuItem1.Text = "Beenden"
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button15.Location = New System.Drawing.Point(6, 223)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(115, 45)
        Me.Button15.TabIndex = 113
        Me.Button15.Text = "Anspardauer"
        Me.ToolTip1.SetToolTip(Me.Button15, "Errechnet, wie lange es dauert, um das Sparziel zu erreichen.")
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button14.Location = New System.Drawing.Point(6, 172)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(115, 45)
        Me.Button14.TabIndex = 112
        Me.Button14.Text = "Zinssatz"
        Me.ToolTip1.SetToolTip(Me.Button14, "Errechnet den Nominalzinssatz und Effektivzinssatz, die für den Sparplan erzielt" &
        " werden müssen, um das Sparziel zu erreichen.")
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button13.Location = New System.Drawing.Point(6, 121)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(115, 45)
        Me.Button13.TabIndex = 111
        Me.Button13.Text = "Rate"
        Me.ToolTip1.SetToolTip(Me.Button13, "Errechnet die regelmäßige Sparrate, die erforderlich ist, um das gewünschte Endk" &
        "apital zu erreichen.")
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button12.Location = New System.Drawing.Point(6, 70)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(115, 45)
        Me.Button12.TabIndex = 110
        Me.Button12.Text = "Anfangskapital"
        Me.ToolTip1.SetToolTip(Me.Button12, "Berechnet das Startkapital, das benötigt wird, um das vorgegebene Endvermögen zu" &
        " einem vorgegebenen Zeitpunkt bei vorgegebenen Sparraten zu erreichen.")
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button11.Location = New System.Drawing.Point(6, 19)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(115, 45)
        Me.Button11.TabIndex = 109
        Me.Button11.Text = "Endkapital"
        Me.ToolTip1.SetToolTip(Me.Button11, "Berechnet das Endkapital zu einem vorgegebenen Zeitpunkt")
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button24.Location = New System.Drawing.Point(6, 172)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(115, 45)
        Me.Button24.TabIndex = 118
        Me.Button24.Text = "Anspardauer"
        Me.ToolTip1.SetToolTip(Me.Button24, "Errechnet die Dauer, die erforderlich ist, um das Endvermögen zu erreichen.")
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button23.Location = New System.Drawing.Point(6, 121)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(115, 45)
        Me.Button23.TabIndex = 117
        Me.Button23.Text = "Zinssatz"
        Me.ToolTip1.SetToolTip(Me.Button23, "Errechnet den Nominal- und Effektivzinssatz, die erforderlich sind, um für eine E" &
        "inmalgeldanlage das vorgegebene Endvermögen zu erzielen.")
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button22.Location = New System.Drawing.Point(6, 70)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(115, 45)
        Me.Button22.TabIndex = 115
        Me.Button22.Text = "Anfangskapital"
        Me.ToolTip1.SetToolTip(Me.Button22, "Errechnet das Startkapital, das notwendig ist, um das vorgegebene Endvermögen zu" &
        " erreichen.")
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button21.Location = New System.Drawing.Point(6, 19)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(115, 45)
        Me.Button21.TabIndex = 114
        Me.Button21.Text = "Endkapital"
        Me.ToolTip1.SetToolTip(Me.Button21, "Errechnet das Endkapital, das bei vorgegebener Laufzeit aus einem Einmalgeldbetra" &
        "g erzielt wird.")
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button33.Location = New System.Drawing.Point(6, 121)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(115, 45)
        Me.Button33.TabIndex = 120
        Me.Button33.Text = "Entnahmedauer"
        Me.ToolTip1.SetToolTip(Me.Button33, "Errechnet die Dauer, für die laufende Rentenzahlungen in vorgegebener Höhe und vo" &
        "rgegebenem Anfangskapital finanziert werden können")
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button32.Location = New System.Drawing.Point(6, 70)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(115, 45)
        Me.Button32.TabIndex = 119
        Me.Button32.Text = "Anfangskapital"
        Me.ToolTip1.SetToolTip(Me.Button32, "Errechnet das Anfangskapital, das notwendig ist, um eine Rente für eine vorgegeb" &
        "ene Laufzeit zu ermöglichen.")
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button31.Location = New System.Drawing.Point(6, 19)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(115, 45)
        Me.Button31.TabIndex = 118
        Me.Button31.Text = "Rentenbetrag"
        Me.ToolTip1.SetToolTip(Me.Button31, "Errechnet den laufenden Rentenbetrag, der aus einem zu verrentenden Anfangskapita" &
        "l bei vorgegebener Laufzeit entnommen werden kann.")
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button43.Location = New System.Drawing.Point(6, 121)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(115, 45)
        Me.Button43.TabIndex = 123
        Me.Button43.Text = "Zinssatz"
        Me.ToolTip1.SetToolTip(Me.Button43, "Berechnet wird der Zinssatz, der dazu führt, daß das Vermögen, daß zum Datum der " &
        "1. Rentenzahlung vorhanden ist, niemals aufgebraucht wird.")
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button41.Location = New System.Drawing.Point(6, 19)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(115, 45)
        Me.Button41.TabIndex = 121
        Me.Button41.Text = "Rentenbetrag"
        Me.ToolTip1.SetToolTip(Me.Button41, "Berechnet wird der Betrag der ewig laufenden Rente, so daß das Guthaben, daß am D" &
        "atum der 1.Rentenzahlung incl. Zinsen vorhanden ist, niemals aufgebraucht wird.")
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button54.Location = New System.Drawing.Point(6, 223)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(199, 45)
        Me.Button54.TabIndex = 117
        Me.Button54.Text = "Skonto"
        Me.ToolTip1.SetToolTip(Me.Button54, "Berechnet den Vor- oder Nachteil von Skontoziehung.")
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button53.Location = New System.Drawing.Point(6, 172)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(199, 45)
        Me.Button53.TabIndex = 116
        Me.Button53.Text = "Inflationsentwertung"
        Me.ToolTip1.SetToolTip(Me.Button53, "Berechnet den inflationsbereinigten Geldbetrag")
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button52.Location = New System.Drawing.Point(6, 121)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(199, 45)
        Me.Button52.TabIndex = 115
        Me.Button52.Text = "Barwert - Abzinsung"
        Me.ToolTip1.SetToolTip(Me.Button52, "Errechnet den Barwert und den Effektivzins einer beliebigen Zahlungsreihe")
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button51.Location = New System.Drawing.Point(6, 70)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(199, 45)
        Me.Button51.TabIndex = 114
        Me.Button51.Text = "Allround- Effektivzins-/Kapitalrechner"
        Me.ToolTip1.SetToolTip(Me.Button51, "Berechnet das Endkapital zu einem vorgegebenen Zeitpunkt")
        Me.Button51.UseVisualStyleBackColor = True
        '
        'ButtonA1
        '
        Me.ButtonA1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonA1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonA1.Location = New System.Drawing.Point(6, 20)
        Me.ButtonA1.Name = "ButtonA1"
        Me.ButtonA1.Size = New System.Drawing.Size(115, 45)
        Me.ButtonA1.TabIndex = 110
        Me.ButtonA1.Text = "Verwaltung"
        Me.ToolTip1.SetToolTip(Me.ButtonA1, "Druckeinstellungen, Steuersätze etc. werden Rechnerübergreifend verwaltet.")
        Me.ButtonA1.UseVisualStyleBackColor = True
        '
        'ButtonA2
        '
        Me.ButtonA2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonA2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonA2.Location = New System.Drawing.Point(142, 20)
        Me.ButtonA2.Name = "ButtonA2"
        Me.ButtonA2.Size = New System.Drawing.Size(115, 45)
        Me.ButtonA2.TabIndex = 114
        Me.ButtonA2.Text = "Hilfe"
        Me.ToolTip1.SetToolTip(Me.ButtonA2, "Aufruf der Hilfe")
        Me.ButtonA2.UseVisualStyleBackColor = True
        '
        'ButtonA3
        '
        Me.ButtonA3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonA3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonA3.Location = New System.Drawing.Point(281, 20)
        Me.ButtonA3.Name = "ButtonA3"
        Me.ButtonA3.Size = New System.Drawing.Size(115, 45)
        Me.ButtonA3.TabIndex = 115
        Me.ButtonA3.Text = "Ende"
        Me.ToolTip1.SetToolTip(Me.ButtonA3, "Beendet das Programm")
        Me.ButtonA3.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button50.Location = New System.Drawing.Point(6, 19)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(199, 45)
        Me.Button50.TabIndex = 118
        Me.Button50.Text = "Zinsstaffelrechner"
        Me.ToolTip1.SetToolTip(Me.Button50, "Berechnet das Endkapital zu einem vorgegebenen Zeitpunkt")
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(6, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(133, 45)
        Me.Button2.TabIndex = 119
        Me.Button2.Text = "Fonds"
        Me.ToolTip1.SetToolTip(Me.Button2, "Berechnet das Endkapital zu einem vorgegebenen Zeitpunkt")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(6, 71)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 45)
        Me.Button1.TabIndex = 120
        Me.Button1.Text = "Fondspolicen"
        Me.ToolTip1.SetToolTip(Me.Button1, "Berechnet das Endkapital zu einem vorgegebenen Zeitpunkt")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button15)
        Me.GroupBox1.Controls.Add(Me.Button14)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(234, 92)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 282)
        Me.GroupBox1.TabIndex = 109
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ratensparen"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button24)
        Me.GroupBox2.Controls.Add(Me.Button23)
        Me.GroupBox2.Controls.Add(Me.Button22)
        Me.GroupBox2.Controls.Add(Me.Button21)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(370, 92)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(139, 282)
        Me.GroupBox2.TabIndex = 110
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Einmal-Geldanlage"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button33)
        Me.GroupBox3.Controls.Add(Me.Button32)
        Me.GroupBox3.Controls.Add(Me.Button31)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(515, 93)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(130, 281)
        Me.GroupBox3.TabIndex = 111
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Zeitrenten"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button43)
        Me.GroupBox4.Controls.Add(Me.Button42)
        Me.GroupBox4.Controls.Add(Me.Button41)
        Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(651, 93)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(130, 282)
        Me.GroupBox4.TabIndex = 112
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "ewige Rente"
        '
        'Button42
        '
        Me.Button42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button42.Location = New System.Drawing.Point(6, 70)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(115, 45)
        Me.Button42.TabIndex = 122
        Me.Button42.Text = "Anfangskapital"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Button50)
        Me.GroupBox5.Controls.Add(Me.Button54)
        Me.GroupBox5.Controls.Add(Me.Button53)
        Me.GroupBox5.Controls.Add(Me.Button52)
        Me.GroupBox5.Controls.Add(Me.Button51)
        Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(12, 92)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(216, 282)
        Me.GroupBox5.TabIndex = 113
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "übrige Kapitalrechner"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.ButtonA3)
        Me.GroupBox6.Controls.Add(Me.ButtonA2)
        Me.GroupBox6.Controls.Add(Me.ButtonA1)
        Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox6.Location = New System.Drawing.Point(12, 396)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(769, 85)
        Me.GroupBox6.TabIndex = 114
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Allgemein"
        '
        'sst
        '
        Me.sst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTs, Me.ToolStripStatusLabel1})
        Me.sst.Location = New System.Drawing.Point(0, 553)
        Me.sst.Name = "sst"
        Me.sst.Size = New System.Drawing.Size(944, 22)
        Me.sst.TabIndex = 115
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
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(872, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(66, 18)
        Me.PictureBox1.TabIndex = 116
        Me.PictureBox1.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button1)
        Me.GroupBox7.Controls.Add(Me.Button2)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(29, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(787, 93)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(145, 282)
        Me.GroupBox7.TabIndex = 119
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Wertpapiere"
        Me.GroupBox7.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 575)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.sst)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TableOfContents)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Geld- und Kapitalanlagen     www.geba-soft.com"
        Me.ToolTip1.SetToolTip(Me, "www.geba-soft.com")
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.sst.ResumeLayout(False)
        Me.sst.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents HilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HilfeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜbrigeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AllroundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerwaltungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarwertAbzinsungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EinmalGeldanlageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndkapitalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnfangsvermögenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZinssatzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnspardauerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RatensparenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndkapitalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnfangskapitalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZinssatzToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnspardauerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeitrentenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntnahmedauerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnfangskapitalToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EntnahmedauerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EwigeRenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RentenbetragToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AnfangskapitalToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZinssatzToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InflationsentwertungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SkontoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonA1 As System.Windows.Forms.Button
    Friend WithEvents ButtonA2 As System.Windows.Forms.Button
    Friend WithEvents ButtonA3 As System.Windows.Forms.Button
    Friend WithEvents ZinsstaffelrechnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents sst As System.Windows.Forms.StatusStrip
    Friend WithEvents TTs As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents WwwdalberacomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
