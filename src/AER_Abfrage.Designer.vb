<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AER_Abfrage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AER_Abfrage))
        Me.GroupBoxE = New System.Windows.Forms.GroupBox
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.BilanzStichtag = New C1.Win.C1Input.C1DateEdit
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.combo5 = New System.Windows.Forms.ComboBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Barzins_B = New C1.Win.C1Input.C1TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.rb6 = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Zinsschritt = New C1.Win.C1Input.C1TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Amzins = New C1.Win.C1Input.C1TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.rb5 = New System.Windows.Forms.RadioButton
        Me.rb1 = New System.Windows.Forms.RadioButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Combo1 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.combo4 = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Barwertdatum = New C1.Win.C1Input.C1DateEdit
        Me.Barzins = New C1.Win.C1Input.C1TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Vendwertdatum = New C1.Win.C1Input.C1DateEdit
        Me.Vendzins = New C1.Win.C1Input.C1TextBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.combo2 = New System.Windows.Forms.ComboBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Combo3 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.rb4 = New System.Windows.Forms.RadioButton
        Me.rb3 = New System.Windows.Forms.RadioButton
        Me.rb2 = New System.Windows.Forms.RadioButton
        Me.OK = New System.Windows.Forms.Button
        Me.Abbrechen = New System.Windows.Forms.Button
        Me.sst = New System.Windows.Forms.StatusStrip
        Me.TTs = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBoxE.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.BilanzStichtag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Barzins_B, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.Zinsschritt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Amzins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Barwertdatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Barzins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Vendwertdatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Vendzins, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.sst.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxE
        '
        Me.GroupBoxE.Controls.Add(Me.GroupBox6)
        Me.GroupBoxE.Controls.Add(Me.rb6)
        Me.GroupBoxE.Controls.Add(Me.GroupBox5)
        Me.GroupBoxE.Controls.Add(Me.rb5)
        Me.GroupBoxE.Controls.Add(Me.rb1)
        Me.GroupBoxE.Controls.Add(Me.GroupBox1)
        Me.GroupBoxE.Controls.Add(Me.GroupBox2)
        Me.GroupBoxE.Controls.Add(Me.GroupBox3)
        Me.GroupBoxE.Controls.Add(Me.GroupBox4)
        Me.GroupBoxE.Controls.Add(Me.rb4)
        Me.GroupBoxE.Controls.Add(Me.rb3)
        Me.GroupBoxE.Controls.Add(Me.rb2)
        Me.GroupBoxE.Location = New System.Drawing.Point(12, 2)
        Me.GroupBoxE.Name = "GroupBoxE"
        Me.GroupBoxE.Size = New System.Drawing.Size(488, 502)
        Me.GroupBoxE.TabIndex = 0
        Me.GroupBoxE.TabStop = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BilanzStichtag)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Controls.Add(Me.combo5)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Barzins_B)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Location = New System.Drawing.Point(156, 167)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(323, 97)
        Me.GroupBox6.TabIndex = 18
        Me.GroupBox6.TabStop = False
        '
        'BilanzStichtag
        '
        Me.BilanzStichtag.Calendar.AccessibleName = ""
        Me.BilanzStichtag.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
        Me.BilanzStichtag.DisplayFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.BilanzStichtag.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.BilanzStichtag.EditFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.BilanzStichtag.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.BilanzStichtag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BilanzStichtag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BilanzStichtag.Location = New System.Drawing.Point(127, 68)
        Me.BilanzStichtag.Name = "BilanzStichtag"
        Me.BilanzStichtag.Size = New System.Drawing.Size(102, 21)
        Me.BilanzStichtag.TabIndex = 120
        Me.BilanzStichtag.Tag = Nothing
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 71)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.TabIndex = 119
        Me.Label15.Text = "Erster Bilanzstichtag"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 117
        Me.Label11.Text = "Berechnungsmethode"
        '
        'combo5
        '
        Me.combo5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo5.FormattingEnabled = True
        Me.combo5.Items.AddRange(New Object() {"PAngV - alt", "AIDB 360", "AIDB ISMA", "PAngV 2000", "Barwert-Klassik"})
        Me.combo5.Location = New System.Drawing.Point(127, 41)
        Me.combo5.Name = "combo5"
        Me.combo5.Size = New System.Drawing.Size(102, 21)
        Me.combo5.TabIndex = 8
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 114
        Me.Label16.Text = "Zins"
        '
        'Barzins_B
        '
        Me.Barzins_B.DataType = GetType(Double)
        Me.Barzins_B.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Barzins_B.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Barzins_B.EmptyAsNull = True
        Me.Barzins_B.ErrorInfo.ShowErrorMessage = False
        Me.Barzins_B.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barzins_B.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Barzins_B.Location = New System.Drawing.Point(127, 14)
        Me.Barzins_B.MaxLength = 8
        Me.Barzins_B.Name = "Barzins_B"
        Me.Barzins_B.Size = New System.Drawing.Size(60, 21)
        Me.Barzins_B.TabIndex = 6
        Me.Barzins_B.Tag = Nothing
        Me.Barzins_B.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(193, 17)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(18, 13)
        Me.Label17.TabIndex = 111
        Me.Label17.Text = "%"
        '
        'rb6
        '
        Me.rb6.AutoSize = True
        Me.rb6.Location = New System.Drawing.Point(6, 206)
        Me.rb6.Name = "rb6"
        Me.rb6.Size = New System.Drawing.Size(141, 17)
        Me.rb6.TabIndex = 17
        Me.rb6.TabStop = True
        Me.rb6.Text = "Barwerte Bilanzstichtage"
        Me.rb6.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Zinsschritt)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Amzins)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Location = New System.Drawing.Point(156, 420)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(323, 71)
        Me.GroupBox5.TabIndex = 16
        Me.GroupBox5.TabStop = False
        '
        'Zinsschritt
        '
        Me.Zinsschritt.DataType = GetType(Double)
        Me.Zinsschritt.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Zinsschritt.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Zinsschritt.EmptyAsNull = True
        Me.Zinsschritt.ErrorInfo.ShowErrorMessage = False
        Me.Zinsschritt.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Zinsschritt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Zinsschritt.Location = New System.Drawing.Point(127, 41)
        Me.Zinsschritt.MaxLength = 8
        Me.Zinsschritt.Name = "Zinsschritt"
        Me.Zinsschritt.Size = New System.Drawing.Size(60, 21)
        Me.Zinsschritt.TabIndex = 120
        Me.Zinsschritt.Tag = Nothing
        Me.Zinsschritt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(193, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(18, 13)
        Me.Label14.TabIndex = 121
        Me.Label14.Text = "%"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 44)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 13)
        Me.Label10.TabIndex = 117
        Me.Label10.Text = "Zinschrittweite"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 114
        Me.Label12.Text = "Zins"
        '
        'Amzins
        '
        Me.Amzins.DataType = GetType(Double)
        Me.Amzins.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Amzins.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Amzins.EmptyAsNull = True
        Me.Amzins.ErrorInfo.ShowErrorMessage = False
        Me.Amzins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amzins.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Amzins.Location = New System.Drawing.Point(127, 14)
        Me.Amzins.MaxLength = 8
        Me.Amzins.Name = "Amzins"
        Me.Amzins.Size = New System.Drawing.Size(60, 21)
        Me.Amzins.TabIndex = 6
        Me.Amzins.Tag = Nothing
        Me.Amzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(193, 17)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 13)
        Me.Label13.TabIndex = 111
        Me.Label13.Text = "%"
        '
        'rb5
        '
        Me.rb5.AutoSize = True
        Me.rb5.Location = New System.Drawing.Point(6, 448)
        Me.rb5.Name = "rb5"
        Me.rb5.Size = New System.Drawing.Size(130, 17)
        Me.rb5.TabIndex = 15
        Me.rb5.TabStop = True
        Me.rb5.Text = "Amortisationszeitpunkt"
        Me.rb5.UseVisualStyleBackColor = True
        '
        'rb1
        '
        Me.rb1.AutoSize = True
        Me.rb1.Location = New System.Drawing.Point(6, 26)
        Me.rb1.Name = "rb1"
        Me.rb1.Size = New System.Drawing.Size(79, 17)
        Me.rb1.TabIndex = 1
        Me.rb1.TabStop = True
        Me.rb1.Text = "Effektivzins"
        Me.rb1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Combo1)
        Me.GroupBox1.Location = New System.Drawing.Point(156, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(323, 46)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(111, 13)
        Me.Label3.TabIndex = 115
        Me.Label3.Text = "Berechnungsmethode"
        '
        'Combo1
        '
        Me.Combo1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Combo1.FormattingEnabled = True
        Me.Combo1.Items.AddRange(New Object() {"PangV(alt)", "AIDB (360)", "AIDB (ISMA)", "PangV(2000)"})
        Me.Combo1.Location = New System.Drawing.Point(127, 16)
        Me.Combo1.Name = "Combo1"
        Me.Combo1.Size = New System.Drawing.Size(102, 21)
        Me.Combo1.TabIndex = 3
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
        Me.GroupBox2.Location = New System.Drawing.Point(156, 62)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(323, 99)
        Me.GroupBox2.TabIndex = 5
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
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 115
        Me.Label5.Text = "Abzinsdatum"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 17)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(27, 13)
        Me.Label4.TabIndex = 114
        Me.Label4.Text = "Zins"
        '
        'Barwertdatum
        '
        Me.Barwertdatum.Calendar.AccessibleName = ""
        Me.Barwertdatum.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
        Me.Barwertdatum.DisplayFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.Barwertdatum.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Barwertdatum.EditFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.Barwertdatum.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Barwertdatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Barwertdatum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Barwertdatum.Location = New System.Drawing.Point(127, 41)
        Me.Barwertdatum.Name = "Barwertdatum"
        Me.Barwertdatum.Size = New System.Drawing.Size(102, 21)
        Me.Barwertdatum.TabIndex = 7
        Me.Barwertdatum.Tag = Nothing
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
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Vendwertdatum)
        Me.GroupBox3.Controls.Add(Me.Vendzins)
        Me.GroupBox3.Location = New System.Drawing.Point(156, 270)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(323, 72)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 18)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 117
        Me.Label7.Text = "Zins"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 13)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "Aufzinsdatum"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(193, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 114
        Me.Label1.Text = "%"
        '
        'Vendwertdatum
        '
        Me.Vendwertdatum.Calendar.AccessibleName = ""
        Me.Vendwertdatum.Calendar.UIStrings.Content = New String() {"&Clear:&Leer", "&Today:&Heute"}
        Me.Vendwertdatum.DisplayFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.Vendwertdatum.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Vendwertdatum.EditFormat.FormatType = CType(18, C1.Win.C1Input.FormatTypeEnum)
        Me.Vendwertdatum.EditFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Vendwertdatum.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vendwertdatum.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vendwertdatum.Location = New System.Drawing.Point(127, 42)
        Me.Vendwertdatum.Name = "Vendwertdatum"
        Me.Vendwertdatum.Size = New System.Drawing.Size(102, 21)
        Me.Vendwertdatum.TabIndex = 12
        Me.Vendwertdatum.Tag = Nothing
        '
        'Vendzins
        '
        Me.Vendzins.DataType = GetType(Double)
        Me.Vendzins.DisplayFormat.FormatType = CType(6, C1.Win.C1Input.FormatTypeEnum)
        Me.Vendzins.DisplayFormat.Inherit = CType(220, C1.Win.C1Input.FormatInfoInheritFlags)
        Me.Vendzins.EmptyAsNull = True
        Me.Vendzins.ErrorInfo.ShowErrorMessage = False
        Me.Vendzins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Vendzins.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Vendzins.Location = New System.Drawing.Point(127, 15)
        Me.Vendzins.MaxLength = 8
        Me.Vendzins.Name = "Vendzins"
        Me.Vendzins.Size = New System.Drawing.Size(60, 21)
        Me.Vendzins.TabIndex = 11
        Me.Vendzins.Tag = Nothing
        Me.Vendzins.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.combo2)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.Combo3)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Location = New System.Drawing.Point(156, 348)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(323, 66)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        '
        'combo2
        '
        Me.combo2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.combo2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.combo2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.combo2.FormattingEnabled = True
        Me.combo2.Items.AddRange(New Object() {"30/360 (Standard)", "kal/kal", "kal/360", "30/365", "kal/365"})
        Me.combo2.Location = New System.Drawing.Point(127, 9)
        Me.combo2.Name = "combo2"
        Me.combo2.Size = New System.Drawing.Size(130, 21)
        Me.combo2.TabIndex = 15
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(6, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 13)
        Me.Label28.TabIndex = 62
        Me.Label28.Text = "Verzinsung"
        '
        'Combo3
        '
        Me.Combo3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Combo3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Combo3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Combo3.FormattingEnabled = True
        Me.Combo3.Items.AddRange(New Object() {"sofortige Zinsverrechnung", "Monatsende", "Alle 2 Monate", "Quartalsweise", "Alle 4 Monate", "Halbjährlich", "Jährlich"})
        Me.Combo3.Location = New System.Drawing.Point(127, 36)
        Me.Combo3.Name = "Combo3"
        Me.Combo3.Size = New System.Drawing.Size(179, 21)
        Me.Combo3.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(87, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Zinsverrechnung"
        '
        'rb4
        '
        Me.rb4.AutoSize = True
        Me.rb4.Location = New System.Drawing.Point(6, 372)
        Me.rb4.Name = "rb4"
        Me.rb4.Size = New System.Drawing.Size(108, 17)
        Me.rb4.TabIndex = 13
        Me.rb4.TabStop = True
        Me.rb4.Text = "Zins-Tilgungsplan"
        Me.rb4.UseVisualStyleBackColor = True
        '
        'rb3
        '
        Me.rb3.AutoSize = True
        Me.rb3.Location = New System.Drawing.Point(6, 300)
        Me.rb3.Name = "rb3"
        Me.rb3.Size = New System.Drawing.Size(116, 17)
        Me.rb3.TabIndex = 9
        Me.rb3.TabStop = True
        Me.rb3.Text = "Vermögensendwert"
        Me.rb3.UseVisualStyleBackColor = True
        '
        'rb2
        '
        Me.rb2.AutoSize = True
        Me.rb2.Location = New System.Drawing.Point(6, 101)
        Me.rb2.Name = "rb2"
        Me.rb2.Size = New System.Drawing.Size(61, 17)
        Me.rb2.TabIndex = 4
        Me.rb2.TabStop = True
        Me.rb2.Text = "Barwert"
        Me.rb2.UseVisualStyleBackColor = True
        '
        'OK
        '
        Me.OK.Location = New System.Drawing.Point(12, 510)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(78, 29)
        Me.OK.TabIndex = 17
        Me.OK.Text = "OK"
        Me.OK.UseVisualStyleBackColor = True
        '
        'Abbrechen
        '
        Me.Abbrechen.Location = New System.Drawing.Point(96, 510)
        Me.Abbrechen.Name = "Abbrechen"
        Me.Abbrechen.Size = New System.Drawing.Size(78, 29)
        Me.Abbrechen.TabIndex = 18
        Me.Abbrechen.Text = "Abbrechen"
        Me.Abbrechen.UseVisualStyleBackColor = True
        '
        'sst
        '
        Me.sst.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TTs, Me.ToolStripStatusLabel1})
        Me.sst.Location = New System.Drawing.Point(0, 543)
        Me.sst.Name = "sst"
        Me.sst.Size = New System.Drawing.Size(507, 22)
        Me.sst.TabIndex = 61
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
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 0
        Me.ToolTip1.AutoPopDelay = 32000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.IsBalloon = True
        Me.ToolTip1.ReshowDelay = 100
        '
        'AER_Abfrage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(507, 565)
        Me.Controls.Add(Me.sst)
        Me.Controls.Add(Me.Abbrechen)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.GroupBoxE)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AER_Abfrage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Berechnen"
        Me.GroupBoxE.ResumeLayout(False)
        Me.GroupBoxE.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.BilanzStichtag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Barzins_B, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.Zinsschritt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Amzins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Barwertdatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Barzins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Vendwertdatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Vendzins, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.sst.ResumeLayout(False)
        Me.sst.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxE As System.Windows.Forms.GroupBox
    Friend WithEvents rb4 As System.Windows.Forms.RadioButton
    Friend WithEvents rb3 As System.Windows.Forms.RadioButton
    Friend WithEvents rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Abbrechen As System.Windows.Forms.Button
    Friend WithEvents sst As System.Windows.Forms.StatusStrip
    Friend WithEvents TTs As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Combo3 As System.Windows.Forms.ComboBox
    Friend WithEvents combo2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Barwertdatum As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Barzins As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Vendwertdatum As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Vendzins As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Combo1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents combo4 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Amzins As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents rb5 As System.Windows.Forms.RadioButton
    Friend WithEvents Zinsschritt As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents combo5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Barzins_B As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents rb6 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents BilanzStichtag As C1.Win.C1Input.C1DateEdit
End Class
