<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Verwaltung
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Anwender = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Zusatz = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.KopfAnwender = New System.Windows.Forms.CheckBox
        Me.KopfDokument = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Kopf1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Kopf2 = New System.Windows.Forms.TextBox
        Me.ExtraÜberschrift = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.FußDokument = New System.Windows.Forms.CheckBox
        Me.FußAnwender = New System.Windows.Forms.CheckBox
        Me.FußZusatz = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Fuß = New System.Windows.Forms.TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.combo4 = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Zins = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Combo2 = New System.Windows.Forms.ComboBox
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.fgV = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.Speichern = New System.Windows.Forms.Button
        Me.Abbrechen = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.fgV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Anwender)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Zusatz)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(580, 78)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Anwender"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Anwender / Firma"
        '
        'Anwender
        '
        Me.Anwender.Location = New System.Drawing.Point(150, 19)
        Me.Anwender.Name = "Anwender"
        Me.Anwender.Size = New System.Drawing.Size(420, 20)
        Me.Anwender.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Zusatzzeile"
        '
        'Zusatz
        '
        Me.Zusatz.Location = New System.Drawing.Point(150, 47)
        Me.Zusatz.Name = "Zusatz"
        Me.Zusatz.Size = New System.Drawing.Size(420, 20)
        Me.Zusatz.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.KopfAnwender)
        Me.GroupBox2.Controls.Add(Me.KopfDokument)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Kopf1)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Kopf2)
        Me.GroupBox2.Controls.Add(Me.ExtraÜberschrift)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(580, 130)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kopfzeile"
        '
        'KopfAnwender
        '
        Me.KopfAnwender.AutoSize = True
        Me.KopfAnwender.Location = New System.Drawing.Point(10, 20)
        Me.KopfAnwender.Name = "KopfAnwender"
        Me.KopfAnwender.TabIndex = 0
        Me.KopfAnwender.Text = "Anwender / Firma"
        Me.KopfAnwender.UseVisualStyleBackColor = True
        '
        'KopfDokument
        '
        Me.KopfDokument.AutoSize = True
        Me.KopfDokument.Location = New System.Drawing.Point(200, 20)
        Me.KopfDokument.Name = "KopfDokument"
        Me.KopfDokument.TabIndex = 1
        Me.KopfDokument.Text = "Dokumentname"
        Me.KopfDokument.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Zeile 1"
        '
        'Kopf1
        '
        Me.Kopf1.Location = New System.Drawing.Point(150, 45)
        Me.Kopf1.Name = "Kopf1"
        Me.Kopf1.Size = New System.Drawing.Size(420, 20)
        Me.Kopf1.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Zeile 2"
        '
        'Kopf2
        '
        Me.Kopf2.Location = New System.Drawing.Point(150, 73)
        Me.Kopf2.Name = "Kopf2"
        Me.Kopf2.Size = New System.Drawing.Size(420, 20)
        Me.Kopf2.TabIndex = 3
        '
        'ExtraÜberschrift
        '
        Me.ExtraÜberschrift.AutoSize = True
        Me.ExtraÜberschrift.Location = New System.Drawing.Point(10, 102)
        Me.ExtraÜberschrift.Name = "ExtraÜberschrift"
        Me.ExtraÜberschrift.TabIndex = 4
        Me.ExtraÜberschrift.Text = "Vor jedem Drucken und Exportieren nach einer zusätzlichen Überschrift fragen"
        Me.ExtraÜberschrift.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.FußDokument)
        Me.GroupBox3.Controls.Add(Me.FußAnwender)
        Me.GroupBox3.Controls.Add(Me.FußZusatz)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Fuß)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 224)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(580, 78)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fußzeile"
        '
        'FußDokument
        '
        Me.FußDokument.AutoSize = True
        Me.FußDokument.Location = New System.Drawing.Point(10, 20)
        Me.FußDokument.Name = "FußDokument"
        Me.FußDokument.TabIndex = 0
        Me.FußDokument.Text = "Dokumentname"
        Me.FußDokument.UseVisualStyleBackColor = True
        '
        'FußAnwender
        '
        Me.FußAnwender.AutoSize = True
        Me.FußAnwender.Location = New System.Drawing.Point(200, 20)
        Me.FußAnwender.Name = "FußAnwender"
        Me.FußAnwender.TabIndex = 1
        Me.FußAnwender.Text = "Anwender / Firma"
        Me.FußAnwender.UseVisualStyleBackColor = True
        '
        'FußZusatz
        '
        Me.FußZusatz.AutoSize = True
        Me.FußZusatz.Location = New System.Drawing.Point(390, 20)
        Me.FußZusatz.Name = "FußZusatz"
        Me.FußZusatz.TabIndex = 2
        Me.FußZusatz.Text = "Zusatzzeile"
        Me.FußZusatz.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Fußtext"
        '
        'Fuß
        '
        Me.Fuß.Location = New System.Drawing.Point(150, 45)
        Me.Fuß.Name = "Fuß"
        Me.Fuß.Size = New System.Drawing.Size(420, 20)
        Me.Fuß.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Combo1)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.combo4)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.Zins)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.Combo2)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 306)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(580, 134)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Voreinstellungen"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Effektivzinsmethode"
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Items.AddRange(New Object() {"PangV(alt)", "AIDB (360)", "AIDB (ISMA)", "PangV(2000)"})
        Me.Combo1.Location = New System.Drawing.Point(150, 19)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(180, 21)
        Me.Combo1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 50)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Barwertmethode"
        '
        'combo4
        '
        Me.combo4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo4.Items.AddRange(New Object() {"PAngV - alt", "AIDB 360", "AIDB ISMA", "PAngV 2000", "Barwert-Klassik"})
        Me.combo4.Location = New System.Drawing.Point(150, 47)
        Me.combo4.Name = "combo4"
        Me.combo4.Size = New System.Drawing.Size(180, 21)
        Me.combo4.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 78)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Zins %"
        '
        'Zins
        '
        Me.Zins.Location = New System.Drawing.Point(150, 75)
        Me.Zins.Name = "Zins"
        Me.Zins.Size = New System.Drawing.Size(80, 20)
        Me.Zins.TabIndex = 2
        Me.Zins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Tooltips"
        '
        'Combo2
        '
        Me.Combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo2.Items.AddRange(New Object() {"ausführlich", "kurz", "aus"})
        Me.Combo2.Location = New System.Drawing.Point(150, 103)
        Me.Combo2.Name = "Combo2"
        Me.Combo2.Size = New System.Drawing.Size(180, 21)
        Me.Combo2.TabIndex = 3
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.fgV)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 444)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(580, 170)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Steuern"
        '
        'fgV
        '
        Me.fgV.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.fgV.ColumnInfo = "6,1,0,0,0,90,Columns:1{Width:60;Caption:""Ab Jahr"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "2{Width:140;Caption:""Freibetrag Einzelveranl."";}" & Global.Microsoft.VisualBasic.ChrW(9) & "3{Width:120;Caption:""Grundtarif/Splitting"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "4{Width:110;Caption:""Verbr. Freibetrag"";}" & Global.Microsoft.VisualBasic.ChrW(9) & "5{Width:80;Caption:""Steuersatz %"";}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.fgV.KeyActionEnter = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.fgV.KeyActionTab = C1.Win.C1FlexGrid.KeyActionEnum.MoveAcross
        Me.fgV.Location = New System.Drawing.Point(8, 18)
        Me.fgV.Name = "fgV"
        Me.fgV.Rows.Count = 11
        Me.fgV.Rows.DefaultSize = 17
        Me.fgV.Size = New System.Drawing.Size(564, 144)
        Me.fgV.TabIndex = 0
        '
        'Speichern
        '
        Me.Speichern.Location = New System.Drawing.Point(416, 622)
        Me.Speichern.Name = "Speichern"
        Me.Speichern.Size = New System.Drawing.Size(84, 29)
        Me.Speichern.TabIndex = 5
        Me.Speichern.Text = "Speichern"
        Me.Speichern.UseVisualStyleBackColor = True
        '
        'Abbrechen
        '
        Me.Abbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Abbrechen.Location = New System.Drawing.Point(506, 622)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(84, 29)
        Me.Abbrechen.TabIndex = 6
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = True
        '
        'Verwaltung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Abbrechen
        Me.ClientSize = New System.Drawing.Size(600, 660)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.Speichern)
        Me.Controls.Add(Me.Abbrechen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Verwaltung"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Verwaltung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.fgV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Anwender As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Zusatz As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents KopfAnwender As System.Windows.Forms.CheckBox
    Friend WithEvents KopfDokument As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Kopf1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Kopf2 As System.Windows.Forms.TextBox
    Friend WithEvents ExtraÜberschrift As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents FußDokument As System.Windows.Forms.CheckBox
    Friend WithEvents FußAnwender As System.Windows.Forms.CheckBox
    Friend WithEvents FußZusatz As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Fuß As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents combo4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Zins As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents fgV As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Speichern As System.Windows.Forms.Button
    Friend WithEvents Abbrechen As System.Windows.Forms.Button
End Class
