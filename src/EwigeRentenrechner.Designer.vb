<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EwigeRentenrechner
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
        Me.ZeileRentenbetrag = New System.Windows.Forms.Panel()
        Me.LabelRentenbetrag = New System.Windows.Forms.Label()
        Me.Rentenbetrag = New C1.Win.C1Input.C1TextBox()
        Me.EinheitRentenbetrag = New System.Windows.Forms.Label()
        Me.ZeileZahlungsweise = New System.Windows.Forms.Panel()
        Me.LabelZahlungsweise = New System.Windows.Forms.Label()
        Me.Zahlungsweise = New System.Windows.Forms.ComboBox()
        Me.ZeileZinssatz = New System.Windows.Forms.Panel()
        Me.LabelZinssatz = New System.Windows.Forms.Label()
        Me.Zinssatz = New C1.Win.C1Input.C1TextBox()
        Me.EinheitZinssatz = New System.Windows.Forms.Label()
        Me.Berechnen = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LabelErgebnis = New System.Windows.Forms.Label()
        Me.Ergebnis = New C1.Win.C1Input.C1TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.ZeileAnfangskapital.SuspendLayout()
        Me.ZeileRentenbetrag.SuspendLayout()
        Me.ZeileZahlungsweise.SuspendLayout()
        Me.ZeileZinssatz.SuspendLayout()
        CType(Me.Anfangskapital, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Rentenbetrag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Zinssatz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Ergebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ZeileAnfangskapital)
        Me.GroupBox1.Controls.Add(Me.ZeileRentenbetrag)
        Me.GroupBox1.Controls.Add(Me.ZeileZahlungsweise)
        Me.GroupBox1.Controls.Add(Me.ZeileZinssatz)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 132)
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
        'ZeileRentenbetrag
        '
        Me.ZeileRentenbetrag.Controls.Add(Me.LabelRentenbetrag)
        Me.ZeileRentenbetrag.Controls.Add(Me.Rentenbetrag)
        Me.ZeileRentenbetrag.Controls.Add(Me.EinheitRentenbetrag)
        Me.ZeileRentenbetrag.Location = New System.Drawing.Point(3, 44)
        Me.ZeileRentenbetrag.Name = "ZeileRentenbetrag"
        Me.ZeileRentenbetrag.Size = New System.Drawing.Size(344, 27)
        Me.ZeileRentenbetrag.TabIndex = 1
        '
        'LabelRentenbetrag
        '
        Me.LabelRentenbetrag.AutoSize = True
        Me.LabelRentenbetrag.Location = New System.Drawing.Point(3, 6)
        Me.LabelRentenbetrag.Name = "LabelRentenbetrag"
        Me.LabelRentenbetrag.Size = New System.Drawing.Size(74, 13)
        Me.LabelRentenbetrag.TabIndex = 0
        Me.LabelRentenbetrag.Text = "Rentenbetrag"
        '
        'Rentenbetrag
        '
        Me.Rentenbetrag.DataType = GetType(Double)
        Me.Rentenbetrag.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Rentenbetrag.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Rentenbetrag.EmptyAsNull = True
        Me.Rentenbetrag.ErrorInfo.ShowErrorMessage = False
        Me.Rentenbetrag.Location = New System.Drawing.Point(167, 3)
        Me.Rentenbetrag.MaxLength = 14
        Me.Rentenbetrag.Name = "Rentenbetrag"
        Me.Rentenbetrag.NumericInputKeys = CType(232, C1.Win.C1Input.NumericInputKeyFlags)
        Me.Rentenbetrag.Size = New System.Drawing.Size(110, 21)
        Me.Rentenbetrag.TabIndex = 1
        Me.Rentenbetrag.Tag = Nothing
        Me.Rentenbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EinheitRentenbetrag
        '
        Me.EinheitRentenbetrag.AutoSize = True
        Me.EinheitRentenbetrag.Location = New System.Drawing.Point(283, 6)
        Me.EinheitRentenbetrag.Name = "EinheitRentenbetrag"
        Me.EinheitRentenbetrag.Size = New System.Drawing.Size(8, 13)
        Me.EinheitRentenbetrag.TabIndex = 2
        Me.EinheitRentenbetrag.Text = "€"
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
        'Berechnen
        '
        Me.Berechnen.Location = New System.Drawing.Point(12, 152)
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
        Me.GroupBox2.Location = New System.Drawing.Point(12, 187)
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
        'EwigeRentenrechner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(374, 254)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Berechnen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EwigeRentenrechner"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "EwigeRentenrechner"
        Me.GroupBox1.ResumeLayout(False)
        Me.ZeileAnfangskapital.ResumeLayout(False)
        Me.ZeileAnfangskapital.PerformLayout()
        Me.ZeileRentenbetrag.ResumeLayout(False)
        Me.ZeileRentenbetrag.PerformLayout()
        Me.ZeileZahlungsweise.ResumeLayout(False)
        Me.ZeileZahlungsweise.PerformLayout()
        Me.ZeileZinssatz.ResumeLayout(False)
        Me.ZeileZinssatz.PerformLayout()
        CType(Me.Anfangskapital, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Rentenbetrag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Zinssatz, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ZeileRentenbetrag As System.Windows.Forms.Panel
    Friend WithEvents LabelRentenbetrag As System.Windows.Forms.Label
    Friend WithEvents Rentenbetrag As C1.Win.C1Input.C1TextBox
    Friend WithEvents EinheitRentenbetrag As System.Windows.Forms.Label
    Friend WithEvents ZeileZahlungsweise As System.Windows.Forms.Panel
    Friend WithEvents LabelZahlungsweise As System.Windows.Forms.Label
    Friend WithEvents Zahlungsweise As System.Windows.Forms.ComboBox
    Friend WithEvents ZeileZinssatz As System.Windows.Forms.Panel
    Friend WithEvents LabelZinssatz As System.Windows.Forms.Label
    Friend WithEvents Zinssatz As C1.Win.C1Input.C1TextBox
    Friend WithEvents EinheitZinssatz As System.Windows.Forms.Label
    Friend WithEvents Berechnen As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents LabelErgebnis As System.Windows.Forms.Label
    Friend WithEvents Ergebnis As C1.Win.C1Input.C1TextBox
End Class
