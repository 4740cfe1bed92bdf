<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ratensparrechner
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ZeileAnfangskapital = New System.Windows.Forms.Panel()
        Me.LabelAnfangskapital = New System.Windows.Forms.Label()
        Me.Anfangskapital = New C1.Win.C1Input.C1TextBox()
        Me.EinheitAnfangskapital = New System.Windows.Forms.Label()
        Me.ZeileRate = New System.Windows.Forms.Panel()
        Me.LabelRate = New System.Windows.Forms.Label()
        Me.Rate = New C1.Win.C1Input.C1TextBox()
        Me.EinheitRate = New System.Windows.Forms.Label()
        Me.ZeileZahlungsweise = New System.Windows.Forms.Panel()
        Me.LabelZahlungsweise = New System.Windows.Forms.Label()
        Me.Zahlungsweise = New System.Windows.Forms.ComboBox()
        Me.ZeileZinssatz = New System.Windows.Forms.Panel()
        Me.LabelZinssatz = New System.Windows.Forms.Label()
        Me.Zinssatz = New C1.Win.C1Input.C1TextBox()
        Me.EinheitZinssatz = New System.Windows.Forms.Label()
        Me.ZeileAnspardauer = New System.Windows.Forms.Panel()
        Me.LabelAnspardauer = New System.Windows.Forms.Label()
        Me.Anspardauer = New C1.Win.C1Input.C1TextBox()
        Me.EinheitAnspardauer = New System.Windows.Forms.Label()
        Me.ZeileEndkapital = New System.Windows.Forms.Panel()
        Me.LabelEndkapital = New System.Windows.Forms.Label()
        Me.Endkapital = New C1.Win.C1Input.C1TextBox()
        Me.EinheitEndkapital = New System.Windows.Forms.Label()
        Me.Berechnen = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelErgebnis = New System.Windows.Forms.Label()
        Me.Ergebnis = New C1.Win.C1Input.C1TextBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.GroupBox1.SuspendLayout()
        Me.ZeileAnfangskapital.SuspendLayout()
        Me.ZeileRate.SuspendLayout()
        Me.ZeileZahlungsweise.SuspendLayout()
        Me.ZeileZinssatz.SuspendLayout()
        Me.ZeileAnspardauer.SuspendLayout()
        Me.ZeileEndkapital.SuspendLayout()
        CType(Me.Anfangskapital, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Zinssatz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Anspardauer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Endkapital, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ergebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ZeileAnfangskapital)
        Me.GroupBox1.Controls.Add(Me.ZeileRate)
        Me.GroupBox1.Controls.Add(Me.ZeileZahlungsweise)
        Me.GroupBox1.Controls.Add(Me.ZeileZinssatz)
        Me.GroupBox1.Controls.Add(Me.ZeileAnspardauer)
        Me.GroupBox1.Controls.Add(Me.ZeileEndkapital)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 186)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingaben"
        '
        'ZeileAnfangskapital
        '
        Me.ZeileAnfangskapital.Controls.Add(Me.LabelAnfangskapital)
        Me.ZeileAnfangskapital.Controls.Add(Me.Anfangskapital)
        Me.ZeileAnfangskapital.Controls.Add(Me.EinheitAnfangskapital)
        Me.ZeileAnfangskapital.Location = New System.Drawing.Point(3, 17)
        Me.ZeileAnfangskapital.Name = "ZeileAnfangskapital"
        Me.ZeileAnfangskapital.Size = New System.Drawing.Size(344, 27)
        Me.ZeileAnfangskapital.TabIndex = 0
        '
        'LabelAnfangskapital
        '
        Me.LabelAnfangskapital.AutoSize = True
        Me.LabelAnfangskapital.Location = New System.Drawing.Point(3, 6)
        Me.LabelAnfangskapital.Name = "LabelAnfangskapital"
        Me.LabelAnfangskapital.Size = New System.Drawing.Size(86, 13)
        Me.LabelAnfangskapital.TabIndex = 0
        Me.LabelAnfangskapital.Text = "Anfangskapital"
        '
        'Anfangskapital
        '
        Me.Anfangskapital.DataType = GetType(Double)
        Me.Anfangskapital.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Anfangskapital.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Anfangskapital.EmptyAsNull = True
        Me.Anfangskapital.ErrorInfo.ShowErrorMessage = False
        Me.Anfangskapital.Location = New System.Drawing.Point(167, 3)
        Me.Anfangskapital.MaxLength = 14
        Me.Anfangskapital.Name = "Anfangskapital"
        Me.Anfangskapital.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Anfangskapital.Size = New System.Drawing.Size(110, 21)
        Me.Anfangskapital.TabIndex = 1
        Me.Anfangskapital.Tag = Nothing
        Me.Anfangskapital.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EinheitAnfangskapital
        '
        Me.EinheitAnfangskapital.AutoSize = True
        Me.EinheitAnfangskapital.Location = New System.Drawing.Point(283, 6)
        Me.EinheitAnfangskapital.Name = "EinheitAnfangskapital"
        Me.EinheitAnfangskapital.Size = New System.Drawing.Size(8, 13)
        Me.EinheitAnfangskapital.TabIndex = 2
        Me.EinheitAnfangskapital.Text = "€"
        '
        'ZeileRate
        '
        Me.ZeileRate.Controls.Add(Me.LabelRate)
        Me.ZeileRate.Controls.Add(Me.Rate)
        Me.ZeileRate.Controls.Add(Me.EinheitRate)
        Me.ZeileRate.Location = New System.Drawing.Point(3, 44)
        Me.ZeileRate.Name = "ZeileRate"
        Me.ZeileRate.Size = New System.Drawing.Size(344, 27)
        Me.ZeileRate.TabIndex = 1
        '
        'LabelRate
        '
        Me.LabelRate.AutoSize = True
        Me.LabelRate.Location = New System.Drawing.Point(3, 6)
        Me.LabelRate.Name = "LabelRate"
        Me.LabelRate.Size = New System.Drawing.Size(50, 13)
        Me.LabelRate.TabIndex = 0
        Me.LabelRate.Text = "Sparrate"
        '
        'Rate
        '
        Me.Rate.DataType = GetType(Double)
        Me.Rate.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Rate.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Rate.EmptyAsNull = True
        Me.Rate.ErrorInfo.ShowErrorMessage = False
        Me.Rate.Location = New System.Drawing.Point(167, 3)
        Me.Rate.MaxLength = 14
        Me.Rate.Name = "Rate"
        Me.Rate.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Rate.Size = New System.Drawing.Size(110, 21)
        Me.Rate.TabIndex = 1
        Me.Rate.Tag = Nothing
        Me.Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EinheitRate
        '
        Me.EinheitRate.AutoSize = True
        Me.EinheitRate.Location = New System.Drawing.Point(283, 6)
        Me.EinheitRate.Name = "EinheitRate"
        Me.EinheitRate.Size = New System.Drawing.Size(8, 13)
        Me.EinheitRate.TabIndex = 2
        Me.EinheitRate.Text = "€"
        '
        'ZeileZahlungsweise
        '
        Me.ZeileZahlungsweise.Controls.Add(Me.LabelZahlungsweise)
        Me.ZeileZahlungsweise.Controls.Add(Me.Zahlungsweise)
        Me.ZeileZahlungsweise.Location = New System.Drawing.Point(3, 71)
        Me.ZeileZahlungsweise.Name = "ZeileZahlungsweise"
        Me.ZeileZahlungsweise.Size = New System.Drawing.Size(344, 27)
        Me.ZeileZahlungsweise.TabIndex = 2
        '
        'LabelZahlungsweise
        '
        Me.LabelZahlungsweise.AutoSize = True
        Me.LabelZahlungsweise.Location = New System.Drawing.Point(3, 6)
        Me.LabelZahlungsweise.Name = "LabelZahlungsweise"
        Me.LabelZahlungsweise.Size = New System.Drawing.Size(80, 13)
        Me.LabelZahlungsweise.TabIndex = 0
        Me.LabelZahlungsweise.Text = "Zahlungsweise"
        '
        'Zahlungsweise
        '
        Me.Zahlungsweise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Zahlungsweise.FormattingEnabled = True
        Me.Zahlungsweise.Items.AddRange(New Object() {"monatlich", "vierteljährlich", "halbjährlich", "jährlich"})
        Me.Zahlungsweise.Location = New System.Drawing.Point(167, 3)
        Me.Zahlungsweise.Name = "Zahlungsweise"
        Me.Zahlungsweise.Size = New System.Drawing.Size(110, 21)
        Me.Zahlungsweise.TabIndex = 1
        '
        'ZeileZinssatz
        '
        Me.ZeileZinssatz.Controls.Add(Me.LabelZinssatz)
        Me.ZeileZinssatz.Controls.Add(Me.Zinssatz)
        Me.ZeileZinssatz.Controls.Add(Me.EinheitZinssatz)
        Me.ZeileZinssatz.Location = New System.Drawing.Point(3, 98)
        Me.ZeileZinssatz.Name = "ZeileZinssatz"
        Me.ZeileZinssatz.Size = New System.Drawing.Size(344, 27)
        Me.ZeileZinssatz.TabIndex = 3
        '
        'LabelZinssatz
        '
        Me.LabelZinssatz.AutoSize = True
        Me.LabelZinssatz.Location = New System.Drawing.Point(3, 6)
        Me.LabelZinssatz.Name = "LabelZinssatz"
        Me.LabelZinssatz.Size = New System.Drawing.Size(146, 13)
        Me.LabelZinssatz.TabIndex = 0
        Me.LabelZinssatz.Text = "Zinssatz p.a. (effektiv)"
        '
        'Zinssatz
        '
        Me.Zinssatz.DataType = GetType(Double)
        Me.Zinssatz.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Zinssatz.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Zinssatz.EmptyAsNull = True
        Me.Zinssatz.ErrorInfo.ShowErrorMessage = False
        Me.Zinssatz.Location = New System.Drawing.Point(167, 3)
        Me.Zinssatz.MaxLength = 14
        Me.Zinssatz.Name = "Zinssatz"
        Me.Zinssatz.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Zinssatz.Size = New System.Drawing.Size(110, 21)
        Me.Zinssatz.TabIndex = 1
        Me.Zinssatz.Tag = Nothing
        Me.Zinssatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EinheitZinssatz
        '
        Me.EinheitZinssatz.AutoSize = True
        Me.EinheitZinssatz.Location = New System.Drawing.Point(283, 6)
        Me.EinheitZinssatz.Name = "EinheitZinssatz"
        Me.EinheitZinssatz.Size = New System.Drawing.Size(8, 13)
        Me.EinheitZinssatz.TabIndex = 2
        Me.EinheitZinssatz.Text = "%"
        '
        'ZeileAnspardauer
        '
        Me.ZeileAnspardauer.Controls.Add(Me.LabelAnspardauer)
        Me.ZeileAnspardauer.Controls.Add(Me.Anspardauer)
        Me.ZeileAnspardauer.Controls.Add(Me.EinheitAnspardauer)
        Me.ZeileAnspardauer.Location = New System.Drawing.Point(3, 125)
        Me.ZeileAnspardauer.Name = "ZeileAnspardauer"
        Me.ZeileAnspardauer.Size = New System.Drawing.Size(344, 27)
        Me.ZeileAnspardauer.TabIndex = 4
        '
        'LabelAnspardauer
        '
        Me.LabelAnspardauer.AutoSize = True
        Me.LabelAnspardauer.Location = New System.Drawing.Point(3, 6)
        Me.LabelAnspardauer.Name = "LabelAnspardauer"
        Me.LabelAnspardauer.Size = New System.Drawing.Size(68, 13)
        Me.LabelAnspardauer.TabIndex = 0
        Me.LabelAnspardauer.Text = "Anspardauer"
        '
        'Anspardauer
        '
        Me.Anspardauer.DataType = GetType(Double)
        Me.Anspardauer.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Anspardauer.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Anspardauer.EmptyAsNull = True
        Me.Anspardauer.ErrorInfo.ShowErrorMessage = False
        Me.Anspardauer.Location = New System.Drawing.Point(167, 3)
        Me.Anspardauer.MaxLength = 14
        Me.Anspardauer.Name = "Anspardauer"
        Me.Anspardauer.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Anspardauer.Size = New System.Drawing.Size(110, 21)
        Me.Anspardauer.TabIndex = 1
        Me.Anspardauer.Tag = Nothing
        Me.Anspardauer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EinheitAnspardauer
        '
        Me.EinheitAnspardauer.AutoSize = True
        Me.EinheitAnspardauer.Location = New System.Drawing.Point(283, 6)
        Me.EinheitAnspardauer.Name = "EinheitAnspardauer"
        Me.EinheitAnspardauer.Size = New System.Drawing.Size(32, 13)
        Me.EinheitAnspardauer.TabIndex = 2
        Me.EinheitAnspardauer.Text = "Jahre"
        '
        'ZeileEndkapital
        '
        Me.ZeileEndkapital.Controls.Add(Me.LabelEndkapital)
        Me.ZeileEndkapital.Controls.Add(Me.Endkapital)
        Me.ZeileEndkapital.Controls.Add(Me.EinheitEndkapital)
        Me.ZeileEndkapital.Location = New System.Drawing.Point(3, 152)
        Me.ZeileEndkapital.Name = "ZeileEndkapital"
        Me.ZeileEndkapital.Size = New System.Drawing.Size(344, 27)
        Me.ZeileEndkapital.TabIndex = 5
        '
        'LabelEndkapital
        '
        Me.LabelEndkapital.AutoSize = True
        Me.LabelEndkapital.Location = New System.Drawing.Point(3, 6)
        Me.LabelEndkapital.Name = "LabelEndkapital"
        Me.LabelEndkapital.Size = New System.Drawing.Size(62, 13)
        Me.LabelEndkapital.TabIndex = 0
        Me.LabelEndkapital.Text = "Endkapital"
        '
        'Endkapital
        '
        Me.Endkapital.DataType = GetType(Double)
        Me.Endkapital.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Endkapital.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Endkapital.EmptyAsNull = True
        Me.Endkapital.ErrorInfo.ShowErrorMessage = False
        Me.Endkapital.Location = New System.Drawing.Point(167, 3)
        Me.Endkapital.MaxLength = 14
        Me.Endkapital.Name = "Endkapital"
        Me.Endkapital.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Endkapital.Size = New System.Drawing.Size(110, 21)
        Me.Endkapital.TabIndex = 1
        Me.Endkapital.Tag = Nothing
        Me.Endkapital.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EinheitEndkapital
        '
        Me.EinheitEndkapital.AutoSize = True
        Me.EinheitEndkapital.Location = New System.Drawing.Point(283, 6)
        Me.EinheitEndkapital.Name = "EinheitEndkapital"
        Me.EinheitEndkapital.Size = New System.Drawing.Size(8, 13)
        Me.EinheitEndkapital.TabIndex = 2
        Me.EinheitEndkapital.Text = "€"
        '
        'Berechnen
        '
        Me.Berechnen.Location = New System.Drawing.Point(12, 206)
        Me.Berechnen.Name = "Berechnen"
        Me.Berechnen.Size = New System.Drawing.Size(100, 27)
        Me.Berechnen.TabIndex = 1
        Me.Berechnen.Text = "Berechnen"
        Me.Berechnen.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LabelErgebnis)
        Me.GroupBox2.Controls.Add(Me.Ergebnis)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 241)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(350, 55)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Ergebnis"
        '
        'LabelErgebnis
        '
        Me.LabelErgebnis.AutoSize = True
        Me.LabelErgebnis.Location = New System.Drawing.Point(6, 25)
        Me.LabelErgebnis.Name = "LabelErgebnis"
        Me.LabelErgebnis.Size = New System.Drawing.Size(50, 13)
        Me.LabelErgebnis.TabIndex = 0
        Me.LabelErgebnis.Text = "Ergebnis"
        '
        'Ergebnis
        '
        Me.Ergebnis.ErrorInfo.ShowErrorMessage = False
        Me.Ergebnis.Location = New System.Drawing.Point(170, 22)
        Me.Ergebnis.Name = "Ergebnis"
        Me.Ergebnis.ReadOnly = True
        Me.Ergebnis.Size = New System.Drawing.Size(170, 21)
        Me.Ergebnis.TabIndex = 1
        Me.Ergebnis.TabStop = False
        Me.Ergebnis.Tag = Nothing
        Me.Ergebnis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Ratensparrechner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 308)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Berechnen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpProvider1.SetHelpKeyword(Me, "Ratensparen")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.KeywordIndex)
        Me.HelpProvider1.SetHelpString(Me, "Ratensparen")
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Ratensparrechner"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ratensparrechner"
        Me.GroupBox1.ResumeLayout(False)
        Me.ZeileAnfangskapital.ResumeLayout(False)
        Me.ZeileAnfangskapital.PerformLayout()
        Me.ZeileRate.ResumeLayout(False)
        Me.ZeileRate.PerformLayout()
        Me.ZeileZahlungsweise.ResumeLayout(False)
        Me.ZeileZahlungsweise.PerformLayout()
        Me.ZeileZinssatz.ResumeLayout(False)
        Me.ZeileZinssatz.PerformLayout()
        Me.ZeileAnspardauer.ResumeLayout(False)
        Me.ZeileAnspardauer.PerformLayout()
        Me.ZeileEndkapital.ResumeLayout(False)
        Me.ZeileEndkapital.PerformLayout()
        CType(Me.Anfangskapital, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Zinssatz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Anspardauer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Endkapital, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Ergebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ZeileAnfangskapital As System.Windows.Forms.Panel
    Friend WithEvents LabelAnfangskapital As System.Windows.Forms.Label
    Friend WithEvents Anfangskapital As C1.Win.C1Input.C1TextBox
    Friend WithEvents EinheitAnfangskapital As System.Windows.Forms.Label
    Friend WithEvents ZeileRate As System.Windows.Forms.Panel
    Friend WithEvents LabelRate As System.Windows.Forms.Label
    Friend WithEvents Rate As C1.Win.C1Input.C1TextBox
    Friend WithEvents EinheitRate As System.Windows.Forms.Label
    Friend WithEvents ZeileZahlungsweise As System.Windows.Forms.Panel
    Friend WithEvents LabelZahlungsweise As System.Windows.Forms.Label
    Friend WithEvents Zahlungsweise As System.Windows.Forms.ComboBox
    Friend WithEvents ZeileZinssatz As System.Windows.Forms.Panel
    Friend WithEvents LabelZinssatz As System.Windows.Forms.Label
    Friend WithEvents Zinssatz As C1.Win.C1Input.C1TextBox
    Friend WithEvents EinheitZinssatz As System.Windows.Forms.Label
    Friend WithEvents ZeileAnspardauer As System.Windows.Forms.Panel
    Friend WithEvents LabelAnspardauer As System.Windows.Forms.Label
    Friend WithEvents Anspardauer As C1.Win.C1Input.C1TextBox
    Friend WithEvents EinheitAnspardauer As System.Windows.Forms.Label
    Friend WithEvents ZeileEndkapital As System.Windows.Forms.Panel
    Friend WithEvents LabelEndkapital As System.Windows.Forms.Label
    Friend WithEvents Endkapital As C1.Win.C1Input.C1TextBox
    Friend WithEvents EinheitEndkapital As System.Windows.Forms.Label
    Friend WithEvents Berechnen As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelErgebnis As System.Windows.Forms.Label
    Friend WithEvents Ergebnis As C1.Win.C1Input.C1TextBox
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
End Class
