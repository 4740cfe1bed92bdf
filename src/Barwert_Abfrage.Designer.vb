<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Barwert_Abfrage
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Barwert_Abfrage))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.combo4 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Barwertdatum = New C1.Win.C1Input.C1DateEdit
        Me.Barzins = New C1.Win.C1Input.C1TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.sst = New System.Windows.Forms.StatusStrip
        Me.TTs = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.Abbrechen = New System.Windows.Forms.Button
        Me.OK = New System.Windows.Forms.Button
        Me.GroupBox2.SuspendLayout()
        CType(Me.Barwertdatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Barzins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sst.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.combo4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Barwertdatum)
        Me.GroupBox2.Controls.Add(Me.Barzins)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(247, 99)
        Me.GroupBox2.TabIndex = 98
        Me.GroupBox2.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 71)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(111, 13)
        Me.Label9.TabIndex = 117
        Me.Label9.Text = "Berechnungsmethode"
        '
        'combo4
        '
        Me.combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo4.FormattingEnabled = True
        Me.combo4.Items.AddRange(New Object() {"PAngV - alt", "AIDB 360", "AIDB ISMA", "PAngV 2000", "Barwert-Klassik"})
        Me.combo4.Location = New System.Drawing.Point(127, 68)
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(102, 21)
        Me.combo4.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 13)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Abzinsdatum"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(26, 13)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Zins"
        '
        'Barwertdatum
        '
        Me.Barwertdatum.Calendar.AccessibleName = ""
        Me.Barwertdatum.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
        CType(Me.Barwertdatum, C1.Win.C1Input.C1TextBox).DisplayFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        CType(Me.Barwertdatum, C1.Win.C1Input.C1TextBox).DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        CType(Me.Barwertdatum, C1.Win.C1Input.C1TextBox).EditFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        CType(Me.Barwertdatum, C1.Win.C1Input.C1TextBox).EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Barwertdatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.Barwertdatum, C1.Win.C1Input.C1TextBox).ForeColor = System.Drawing.SystemColors.ControlText
        Me.Barwertdatum.Location = New System.Drawing.Point(127, 41)
        Me.Barwertdatum.Name = "Barwertdatum"
        Me.Barwertdatum.Size = New System.Drawing.Size(102, 21)
        Me.Barwertdatum.TabIndex = 7
        CType(Me.Barwertdatum, C1.Win.C1Input.C1TextBox).Tag = Nothing
        '
        'Barzins
        '
        Me.Barzins.DataType = GetType(Double)
        Me.Barzins.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Barzins.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Barzins.EmptyAsNull = True
        Me.Barzins.ErrorInfo.ShowErrorMessage = False
        Me.Barzins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barzins.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Barzins.Location = New System.Drawing.Point(127, 14)
        Me.Barzins.MaxLength = 8
        Me.Barzins.Name = "Barzins"
        Me.Barzins.Size = New System.Drawing.Size(60, 21)
        Me.Barzins.TabIndex = 6
        Me.Barzins.Tag = Nothing
        Me.Barzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(193, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(18, 13)
        Me.Label8.TabIndex = 111
        Me.Label8.Text = "%"
        '
        'sst
        '
        Me.sst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTs, Me.ToolStripStatusLabel1})
        Me.sst.Location = New System.Drawing.Point(0, 161)
        Me.sst.Name = "sst"
        Me.sst.Size = New System.Drawing.Size(268, 22)
        Me.sst.TabIndex = 99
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
        'Abbrechen
        '
        Me.Abbrechen.Location = New System.Drawing.Point(96, 117)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(78, 29)
        Me.Abbrechen.TabIndex = 101
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(12, 117)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(78, 29)
        Me.OK.TabIndex = 100
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Barwert_Abfrage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(268, 183)
        Me.Controls.Add(Me.Abbrechen)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.sst)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Barwert_Abfrage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Berechnen"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Barwertdatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Barzins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sst.ResumeLayout(False)
        Me.sst.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents combo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Barwertdatum As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Barzins As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents sst As System.Windows.Forms.StatusStrip
    Friend WithEvents TTs As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Abbrechen As System.Windows.Forms.Button
    Friend WithEvents OK As System.Windows.Forms.Button
End Class
