Partial Class FormOperation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOperation))
        Me.RadioButtonFO_mgeb1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButtonFO_mgeb1.Name = "RadioButtonFO_mgeb1"
        Me.RadioButtonFO_mgeb1.Size = New System.Drawing.Size(381, 29)
        Me.RadioButtonFO_mgeb1.TabIndex = 8
        Me.RadioButtonFO_mgeb1.TabStop = True
        Me.RadioButtonFO_mgeb1.Text = "Prompt me everytime where to save files"
        Me.RadioButtonFO_mgeb1.UseVisualStyleBackColor = True
        '
        'Button_mgeb
        '
        Me.Button_mgeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_mgeb.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button_mgeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Button_mgeb.ForeColor = System.Drawing.Color.White
        Me.Button_mgeb.Location = New System.Drawing.Point(840, 146)
        Me.Button_mgeb.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_mgeb.Name = "Button_mgeb"
        Me.Button_mgeb.Size = New System.Drawing.Size(164, 37)
        Me.Button_mgeb.TabIndex = 11
        Me.Button_mgeb.Text = "Browse"
        Me.Button_mgeb.UseVisualStyleBackColor = False
        '
        'RadioButtonFO_mgeb2
        '
        Me.RadioButtonFO_mgeb2.AutoSize = True
        Me.RadioButtonFO_mgeb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFO_mgeb2.Location = New System.Drawing.Point(76, 111)
        Me.RadioButtonFO_mgeb2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButtonFO_mgeb2.Name = "RadioButtonFO_mgeb2"
        Me.RadioButtonFO_mgeb2.Size = New System.Drawing.Size(168, 29)
        Me.RadioButtonFO_mgeb2.TabIndex = 9
        Me.RadioButtonFO_mgeb2.TabStop = True
        Me.RadioButtonFO_mgeb2.Text = "Save all files to "
        Me.RadioButtonFO_mgeb2.UseVisualStyleBackColor = True
        '
        'TextBox_mgeb
        '
        Me.TextBox_mgeb.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_mgeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_mgeb.Enabled = False
        Me.TextBox_mgeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBox_mgeb.Location = New System.Drawing.Point(97, 148)
        Me.TextBox_mgeb.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_mgeb.Name = "TextBox_mgeb"
        Me.TextBox_mgeb.ReadOnly = True
        Me.TextBox_mgeb.Size = New System.Drawing.Size(733, 32)
        Me.TextBox_mgeb.TabIndex = 10
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label42)
        Me.Panel3.Controls.Add(Me.RadioButtonFO_jompay1)
        Me.Panel3.Controls.Add(Me.Button_jompay)
        Me.Panel3.Controls.Add(Me.RadioButtonFO_jompay2)
        Me.Panel3.Controls.Add(Me.TextBox_jompay)
        Me.Panel3.Location = New System.Drawing.Point(24, 226)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1025, 206)
        Me.Panel3.TabIndex = 13
        '
        'Label42
        '
        Me.Label42.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(13, 20)
        Me.Label42.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(428, 31)
        Me.Label42.TabIndex = 7
        Me.Label42.Text = "When I generated a JomPAY file..."
        '
        'RadioButtonFO_jompay1
        '
        Me.RadioButtonFO_jompay1.AutoSize = True
        Me.RadioButtonFO_jompay1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFO_jompay1.Location = New System.Drawing.Point(76, 74)
        Me.RadioButtonFO_jompay1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButtonFO_jompay1.Name = "RadioButtonFO_jompay1"
        Me.RadioButtonFO_jompay1.Size = New System.Drawing.Size(381, 29)
        Me.RadioButtonFO_jompay1.TabIndex = 8
        Me.RadioButtonFO_jompay1.TabStop = True
        Me.RadioButtonFO_jompay1.Text = "Prompt me everytime where to save files"
        Me.RadioButtonFO_jompay1.UseVisualStyleBackColor = True
        '
        'Button_jompay
        '
        Me.Button_jompay.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_jompay.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button_jompay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Button_jompay.ForeColor = System.Drawing.Color.White
        Me.Button_jompay.Location = New System.Drawing.Point(840, 146)
        Me.Button_jompay.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_jompay.Name = "Button_jompay"
        Me.Button_jompay.Size = New System.Drawing.Size(164, 37)
        Me.Button_jompay.TabIndex = 11
        Me.Button_jompay.Text = "Browse"
        Me.Button_jompay.UseVisualStyleBackColor = False
        '
        'RadioButtonFO_jompay2
        '
        Me.RadioButtonFO_jompay2.AutoSize = True
        Me.RadioButtonFO_jompay2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFO_jompay2.Location = New System.Drawing.Point(76, 111)
        Me.RadioButtonFO_jompay2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButtonFO_jompay2.Name = "RadioButtonFO_jompay2"
        Me.RadioButtonFO_jompay2.Size = New System.Drawing.Size(168, 29)
        Me.RadioButtonFO_jompay2.TabIndex = 9
        Me.RadioButtonFO_jompay2.TabStop = True
        Me.RadioButtonFO_jompay2.Text = "Save all files to "
        Me.RadioButtonFO_jompay2.UseVisualStyleBackColor = True
        '
        'TextBox_jompay
        '
        Me.TextBox_jompay.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_jompay.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_jompay.Enabled = False
        Me.TextBox_jompay.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBox_jompay.Location = New System.Drawing.Point(97, 148)
        Me.TextBox_jompay.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_jompay.Name = "TextBox_jompay"
        Me.TextBox_jompay.ReadOnly = True
        Me.TextBox_jompay.Size = New System.Drawing.Size(733, 32)
        Me.TextBox_jompay.TabIndex = 10
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.RadioButtonFO_giro1)
        Me.Panel2.Controls.Add(Me.RadioButtonFO_giro2)
        Me.Panel2.Controls.Add(Me.TextBox_giro)
        Me.Panel2.Controls.Add(Me.Button_giro)
        Me.Panel2.Location = New System.Drawing.Point(24, 18)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1025, 190)
        Me.Panel2.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 12)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(393, 31)
        Me.Label15.TabIndex = 2
        Me.Label15.Text = "When I generated a GIRO file..."
        '
        'RadioButtonFO_giro1
        '
        Me.RadioButtonFO_giro1.AutoSize = True
        Me.RadioButtonFO_giro1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFO_giro1.Location = New System.Drawing.Point(76, 62)
        Me.RadioButtonFO_giro1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButtonFO_giro1.Name = "RadioButtonFO_giro1"
        Me.RadioButtonFO_giro1.Size = New System.Drawing.Size(381, 29)
        Me.RadioButtonFO_giro1.TabIndex = 3
        Me.RadioButtonFO_giro1.TabStop = True
        Me.RadioButtonFO_giro1.Text = "Prompt me everytime where to save files"
        Me.RadioButtonFO_giro1.UseVisualStyleBackColor = True
        '
        'RadioButtonFO_giro2
        '
        Me.RadioButtonFO_giro2.AutoSize = True
        Me.RadioButtonFO_giro2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFO_giro2.Location = New System.Drawing.Point(76, 98)
        Me.RadioButtonFO_giro2.Margin = New System.Windows.Forms.Padding(4)
        Me.RadioButtonFO_giro2.Name = "RadioButtonFO_giro2"
        Me.RadioButtonFO_giro2.Size = New System.Drawing.Size(168, 29)
        Me.RadioButtonFO_giro2.TabIndex = 4
        Me.RadioButtonFO_giro2.TabStop = True
        Me.RadioButtonFO_giro2.Text = "Save all files to "
        Me.RadioButtonFO_giro2.UseVisualStyleBackColor = True
        '
        'TextBox_giro
        '
        Me.TextBox_giro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox_giro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox_giro.Enabled = False
        Me.TextBox_giro.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBox_giro.Location = New System.Drawing.Point(97, 135)
        Me.TextBox_giro.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox_giro.Name = "TextBox_giro"
        Me.TextBox_giro.ReadOnly = True
        Me.TextBox_giro.Size = New System.Drawing.Size(733, 32)
        Me.TextBox_giro.TabIndex = 5
        '
        'Button_giro
        '
        Me.Button_giro.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_giro.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button_giro.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Button_giro.ForeColor = System.Drawing.Color.White
        Me.Button_giro.Location = New System.Drawing.Point(840, 134)
        Me.Button_giro.Margin = New System.Windows.Forms.Padding(4)
        Me.Button_giro.Name = "Button_giro"
        Me.Button_giro.Size = New System.Drawing.Size(164, 37)
        Me.Button_giro.TabIndex = 6
        Me.Button_giro.Text = "Browse"
        Me.Button_giro.UseVisualStyleBackColor = False
        '
        'PanelMGEBF
        '
        Me.PanelMGEBF.Controls.Add(Me.ComboBoxMGEBFPaymentType)
        Me.PanelMGEBF.Controls.Add(Me.Label103)
        Me.PanelMGEBF.Controls.Add(Me.TextBoxMGEBFbn)
        Me.PanelMGEBF.Controls.Add(Me.Label87)
        Me.PanelMGEBF.Controls.Add(Me.TextBoxMGEBFrc)
        Me.PanelMGEBF.Controls.Add(Me.Label88)
        Me.PanelMGEBF.Controls.Add(Me.TextBoxMGEBFdan)
        Me.PanelMGEBF.Controls.Add(Me.Label90)
        Me.PanelMGEBF.Controls.Add(Me.ButtonMGEBFFilter)
        Me.PanelMGEBF.Controls.Add(Me.TextBoxMGEBFba)
        Me.PanelMGEBF.Controls.Add(Me.Label91)
        Me.PanelMGEBF.Controls.Add(Me.ButtonMgebFprint)
        Me.PanelMGEBF.Controls.Add(Me.ButtonMgebFpdf)
        Me.PanelMGEBF.Controls.Add(Me.ButtonMgebFexcel)
        Me.PanelMGEBF.Controls.Add(Me.WebBrowserMGEBF)
        Me.PanelMGEBF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMGEBF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMGEBF.Location = New System.Drawing.Point(0, 0)
        Me.PanelMGEBF.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelMGEBF.Name = "PanelMGEBF"
        Me.PanelMGEBF.Size = New System.Drawing.Size(1195, 685)
        Me.PanelMGEBF.TabIndex = 70
        '
        'ComboBoxMGEBFPaymentType
        '
        Me.ComboBoxMGEBFPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMGEBFPaymentType.FormattingEnabled = True
        Me.ComboBoxMGEBFPaymentType.Items.AddRange(New Object() {"Telegraphic Transfer (TT)", "INHOUSE", "Rentas", "GIRO"})
        Me.ComboBoxMGEBFPaymentType.Location = New System.Drawing.Point(263, 22)
        Me.ComboBoxMGEBFPaymentType.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxMGEBFPaymentType.Name = "ComboBoxMGEBFPaymentType"
        Me.ComboBoxMGEBFPaymentType.Size = New System.Drawing.Size(345, 38)
        Me.ComboBoxMGEBFPaymentType.TabIndex = 64
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label103.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label103.ForeColor = System.Drawing.Color.White
        Me.Label103.Location = New System.Drawing.Point(617, 65)
        Me.Label103.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label103.Name = "Label103"
        Me.Label103.Padding = New System.Windows.Forms.Padding(4)
        Me.Label103.Size = New System.Drawing.Size(223, 34)
        Me.Label103.TabIndex = 57
        Me.Label103.Text = "Beneficiary Account"
        '
        'TextBoxMGEBFbn
        '
        Me.TextBoxMGEBFbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMGEBFbn.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMGEBFbn.Location = New System.Drawing.Point(263, 68)
        Me.TextBoxMGEBFbn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMGEBFbn.Name = "TextBoxMGEBFbn"
        Me.TextBoxMGEBFbn.Size = New System.Drawing.Size(346, 32)
        Me.TextBoxMGEBFbn.TabIndex = 56
        Me.TextBoxMGEBFbn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label87.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label87.ForeColor = System.Drawing.Color.White
        Me.Label87.Location = New System.Drawing.Point(32, 69)
        Me.Label87.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label87.Name = "Label87"
        Me.Label87.Padding = New System.Windows.Forms.Padding(4)
        Me.Label87.Size = New System.Drawing.Size(223, 34)
        Me.Label87.TabIndex = 55
        Me.Label87.Text = "Beneficiary Name"
        '
        'TextBoxMGEBFrc
        '
        Me.TextBoxMGEBFrc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMGEBFrc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMGEBFrc.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMGEBFrc.Location = New System.Drawing.Point(263, 114)
        Me.TextBoxMGEBFrc.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMGEBFrc.Name = "TextBoxMGEBFrc"
        Me.TextBoxMGEBFrc.Size = New System.Drawing.Size(145, 32)
        Me.TextBoxMGEBFrc.TabIndex = 54
        Me.TextBoxMGEBFrc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label88.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label88.ForeColor = System.Drawing.Color.White
        Me.Label88.Location = New System.Drawing.Point(32, 114)
        Me.Label88.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label88.Name = "Label88"
        Me.Label88.Padding = New System.Windows.Forms.Padding(4)
        Me.Label88.Size = New System.Drawing.Size(223, 34)
        Me.Label88.TabIndex = 53
        Me.Label88.Text = "Remittance Currency"
        '
        'TextBoxMGEBFdan
        '
        Me.TextBoxMGEBFdan.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMGEBFdan.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMGEBFdan.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMGEBFdan.Location = New System.Drawing.Point(848, 22)
        Me.TextBoxMGEBFdan.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMGEBFdan.Name = "TextBoxMGEBFdan"
        Me.TextBoxMGEBFdan.Size = New System.Drawing.Size(302, 32)
        Me.TextBoxMGEBFdan.TabIndex = 52
        Me.TextBoxMGEBFdan.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label90.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label90.ForeColor = System.Drawing.Color.White
        Me.Label90.Location = New System.Drawing.Point(617, 21)
        Me.Label90.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label90.Name = "Label90"
        Me.Label90.Padding = New System.Windows.Forms.Padding(4)
        Me.Label90.Size = New System.Drawing.Size(223, 34)
        Me.Label90.TabIndex = 51
        Me.Label90.Text = "Debit Account No."
        '
        'ButtonMGEBFFilter
        '
        Me.ButtonMGEBFFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMGEBFFilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonMGEBFFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonMGEBFFilter.ForeColor = System.Drawing.Color.White
        Me.ButtonMGEBFFilter.Location = New System.Drawing.Point(989, 112)
        Me.ButtonMGEBFFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMGEBFFilter.Name = "ButtonMGEBFFilter"
        Me.ButtonMGEBFFilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonMGEBFFilter.TabIndex = 50
        Me.ButtonMGEBFFilter.Text = "Filter"
        Me.ButtonMGEBFFilter.UseVisualStyleBackColor = False
        '
        'TextBoxMGEBFba
        '
        Me.TextBoxMGEBFba.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMGEBFba.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMGEBFba.Location = New System.Drawing.Point(848, 65)
        Me.TextBoxMGEBFba.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMGEBFba.Name = "TextBoxMGEBFba"
        Me.TextBoxMGEBFba.Size = New System.Drawing.Size(254, 32)
        Me.TextBoxMGEBFba.TabIndex = 49
        Me.TextBoxMGEBFba.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label91.ForeColor = System.Drawing.Color.White
        Me.Label91.Location = New System.Drawing.Point(32, 23)
        Me.Label91.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label91.Name = "Label91"
        Me.Label91.Padding = New System.Windows.Forms.Padding(4)
        Me.Label91.Size = New System.Drawing.Size(223, 34)
        Me.Label91.TabIndex = 48
        Me.Label91.Text = "Payment Type"
        '
        'ButtonMgebFprint
        '
        Me.ButtonMgebFprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMgebFprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMgebFprint.ForeColor = System.Drawing.Color.White
        Me.ButtonMgebFprint.Location = New System.Drawing.Point(1011, 619)
        Me.ButtonMgebFprint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMgebFprint.Name = "ButtonMgebFprint"
        Me.ButtonMgebFprint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonMgebFprint.TabIndex = 47
        Me.ButtonMgebFprint.Text = "Print"
        Me.ButtonMgebFprint.UseVisualStyleBackColor = False
        '
        'ButtonMgebFpdf
        '
        Me.ButtonMgebFpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonMgebFpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMgebFpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonMgebFpdf.Location = New System.Drawing.Point(229, 616)
        Me.ButtonMgebFpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMgebFpdf.Name = "ButtonMgebFpdf"
        Me.ButtonMgebFpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonMgebFpdf.TabIndex = 46
        Me.ButtonMgebFpdf.Text = "PDF"
        Me.ButtonMgebFpdf.UseVisualStyleBackColor = False
        '
        'ButtonMgebFexcel
        '
        Me.ButtonMgebFexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonMgebFexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMgebFexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonMgebFexcel.Location = New System.Drawing.Point(57, 616)
        Me.ButtonMgebFexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMgebFexcel.Name = "ButtonMgebFexcel"
        Me.ButtonMgebFexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonMgebFexcel.TabIndex = 45
        Me.ButtonMgebFexcel.Text = "Excel"
        Me.ButtonMgebFexcel.UseVisualStyleBackColor = False
        '
        'WebBrowserMGEBF
        '
        Me.WebBrowserMGEBF.AllowNavigation = False
        Me.WebBrowserMGEBF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserMGEBF.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserMGEBF.Location = New System.Drawing.Point(17, 167)
        Me.WebBrowserMGEBF.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserMGEBF.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserMGEBF.Name = "WebBrowserMGEBF"
        Me.WebBrowserMGEBF.ScriptErrorsSuppressed = True
        Me.WebBrowserMGEBF.Size = New System.Drawing.Size(1160, 435)
        Me.WebBrowserMGEBF.TabIndex = 44
        Me.WebBrowserMGEBF.WebBrowserShortcutsEnabled = False
        '
        'PanelJF
        '
        Me.PanelJF.Controls.Add(Me.TextBoxJFrrn)
        Me.PanelJF.Controls.Add(Me.Label65)
        Me.PanelJF.Controls.Add(Me.TextBoxJFarn)
        Me.PanelJF.Controls.Add(Me.Label66)
        Me.PanelJF.Controls.Add(Me.TextBoxJFbc)
        Me.PanelJF.Controls.Add(Me.Label67)
        Me.PanelJF.Controls.Add(Me.ButtonJFfilter)
        Me.PanelJF.Controls.Add(Me.TextBoxJFbn)
        Me.PanelJF.Controls.Add(Me.Label68)
        Me.PanelJF.Controls.Add(Me.ButtonJFprint)
        Me.PanelJF.Controls.Add(Me.ButtonJFpdf)
        Me.PanelJF.Controls.Add(Me.ButtonJFexcel)
        Me.PanelJF.Controls.Add(Me.WebBrowserJF)
        Me.PanelJF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelJF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelJF.Location = New System.Drawing.Point(0, 0)
        Me.PanelJF.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelJF.Name = "PanelJF"
        Me.PanelJF.Size = New System.Drawing.Size(1195, 685)
        Me.PanelJF.TabIndex = 47
        '
        'TextBoxJFrrn
        '
        Me.TextBoxJFrrn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJFrrn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJFrrn.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxJFrrn.Location = New System.Drawing.Point(328, 71)
        Me.TextBoxJFrrn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJFrrn.Name = "TextBoxJFrrn"
        Me.TextBoxJFrrn.Size = New System.Drawing.Size(653, 32)
        Me.TextBoxJFrrn.TabIndex = 56
        Me.TextBoxJFrrn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label65.ForeColor = System.Drawing.Color.White
        Me.Label65.Location = New System.Drawing.Point(32, 69)
        Me.Label65.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.Padding = New System.Windows.Forms.Padding(4)
        Me.Label65.Size = New System.Drawing.Size(293, 34)
        Me.Label65.TabIndex = 55
        Me.Label65.Text = "Ref-1 "
        '
        'TextBoxJFarn
        '
        Me.TextBoxJFarn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJFarn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJFarn.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxJFarn.Location = New System.Drawing.Point(328, 116)
        Me.TextBoxJFarn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJFarn.Name = "TextBoxJFarn"
        Me.TextBoxJFarn.Size = New System.Drawing.Size(653, 32)
        Me.TextBoxJFarn.TabIndex = 54
        Me.TextBoxJFarn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Location = New System.Drawing.Point(32, 114)
        Me.Label66.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.Padding = New System.Windows.Forms.Padding(4)
        Me.Label66.Size = New System.Drawing.Size(293, 34)
        Me.Label66.TabIndex = 53
        Me.Label66.Text = "Ref-2"
        '
        'TextBoxJFbc
        '
        Me.TextBoxJFbc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJFbc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJFbc.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxJFbc.Location = New System.Drawing.Point(679, 25)
        Me.TextBoxJFbc.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJFbc.Name = "TextBoxJFbc"
        Me.TextBoxJFbc.Size = New System.Drawing.Size(302, 32)
        Me.TextBoxJFbc.TabIndex = 52
        Me.TextBoxJFbc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Location = New System.Drawing.Point(516, 23)
        Me.Label67.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.Padding = New System.Windows.Forms.Padding(4)
        Me.Label67.Size = New System.Drawing.Size(160, 34)
        Me.Label67.TabIndex = 51
        Me.Label67.Text = "Biller Code"
        '
        'ButtonJFfilter
        '
        Me.ButtonJFfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJFfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonJFfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonJFfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonJFfilter.Location = New System.Drawing.Point(989, 112)
        Me.ButtonJFfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJFfilter.Name = "ButtonJFfilter"
        Me.ButtonJFfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonJFfilter.TabIndex = 50
        Me.ButtonJFfilter.Text = "Filter"
        Me.ButtonJFfilter.UseVisualStyleBackColor = False
        '
        'TextBoxJFbn
        '
        Me.TextBoxJFbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJFbn.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxJFbn.Location = New System.Drawing.Point(328, 25)
        Me.TextBoxJFbn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJFbn.Name = "TextBoxJFbn"
        Me.TextBoxJFbn.Size = New System.Drawing.Size(179, 32)
        Me.TextBoxJFbn.TabIndex = 49
        Me.TextBoxJFbn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label68.ForeColor = System.Drawing.Color.White
        Me.Label68.Location = New System.Drawing.Point(32, 23)
        Me.Label68.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.Padding = New System.Windows.Forms.Padding(4)
        Me.Label68.Size = New System.Drawing.Size(293, 34)
        Me.Label68.TabIndex = 48
        Me.Label68.Text = "Biller Code Name"
        '
        'ButtonJFprint
        '
        Me.ButtonJFprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJFprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonJFprint.ForeColor = System.Drawing.Color.White
        Me.ButtonJFprint.Location = New System.Drawing.Point(1011, 619)
        Me.ButtonJFprint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJFprint.Name = "ButtonJFprint"
        Me.ButtonJFprint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonJFprint.TabIndex = 47
        Me.ButtonJFprint.Text = "Print"
        Me.ButtonJFprint.UseVisualStyleBackColor = False
        '
        'ButtonJFpdf
        '
        Me.ButtonJFpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonJFpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonJFpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonJFpdf.Location = New System.Drawing.Point(229, 616)
        Me.ButtonJFpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJFpdf.Name = "ButtonJFpdf"
        Me.ButtonJFpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonJFpdf.TabIndex = 46
        Me.ButtonJFpdf.Text = "PDF"
        Me.ButtonJFpdf.UseVisualStyleBackColor = False
        '
        'ButtonJFexcel
        '
        Me.ButtonJFexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonJFexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonJFexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonJFexcel.Location = New System.Drawing.Point(57, 616)
        Me.ButtonJFexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJFexcel.Name = "ButtonJFexcel"
        Me.ButtonJFexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonJFexcel.TabIndex = 45
        Me.ButtonJFexcel.Text = "Excel"
        Me.ButtonJFexcel.UseVisualStyleBackColor = False
        '
        'WebBrowserJF
        '
        Me.WebBrowserJF.AllowNavigation = False
        Me.WebBrowserJF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserJF.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserJF.Location = New System.Drawing.Point(17, 167)
        Me.WebBrowserJF.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserJF.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserJF.Name = "WebBrowserJF"
        Me.WebBrowserJF.ScriptErrorsSuppressed = True
        Me.WebBrowserJF.Size = New System.Drawing.Size(1160, 435)
        Me.WebBrowserJF.TabIndex = 44
        Me.WebBrowserJF.WebBrowserShortcutsEnabled = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'OpenFileDialogPFV
        '
        Me.OpenFileDialogPFV.FileName = "yyyyMMddHHmmss.mzh"
        Me.OpenFileDialogPFV.Filter = "dormeria files (*.mzh)|*.mzh"
        '
        'SaveFileDialogExcel
        '
        Me.SaveFileDialogExcel.Filter = "Excel (*.xls) | *.xls"
        '
        'SaveFileDialogPdf
        '
        Me.SaveFileDialogPdf.Filter = "PDF (*.pdf) | *.pdf"
        '
        'OpenFileDialogEPF
        '
        Me.OpenFileDialogEPF.FileName = "OpenFileDialog1"
        Me.OpenFileDialogEPF.Filter = "GIRO text file|*.txt"
        '
        'SaveFileDialogDormeria
        '
        Me.SaveFileDialogDormeria.Filter = "Dormeria Paysett (*.mzh) | *.mzh"
        '
        'TimerPid
        '
        Me.TimerPid.Enabled = True
        Me.TimerPid.Interval = 50000
        '
        'OpenFileDialogBR
        '
        Me.OpenFileDialogBR.FileName = "restore.bk"
        Me.OpenFileDialogBR.Filter = "BK File (*.bk) | *.bk"
        '
        'SaveFileDialogBR
        '
        Me.SaveFileDialogBR.FileName = "backup.bk"
        Me.SaveFileDialogBR.Filter = "BK File (*.bk) | *.bk"
        '
        'OpenFileDialogMGEB
        '
        Me.OpenFileDialogMGEB.Filter = "MGeB text file|*.csv"
        Me.OpenFileDialogMGEB.Title = "Copy MGeB records from Archive"
        '
        'DataTableBindingSource
        '
        Me.DataTableBindingSource.DataSource = GetType(System.Data.DataTable)
        '
        'FormOperation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Lavender
        Me.ClientSize = New System.Drawing.Size(1344, 766)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormOperation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MMPCT v3.0.1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanelMGEBFV.ResumeLayout(False)
        Me.PanelMGEBFV.PerformLayout()
        Me.PanelJFV.ResumeLayout(False)
        Me.PanelJFV.PerformLayout()
        Me.PanelEJF.ResumeLayout(False)
        Me.PanelEJF.PerformLayout()
        Me.PanelMGEBDM.ResumeLayout(False)
        Me.PanelMGEBDM.PerformLayout()
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        CType(Me.DataGridViewMDM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelJDMCP.ResumeLayout(False)
        Me.PanelJDMCP.PerformLayout()
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.DataGridViewJDMCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelJDM.ResumeLayout(False)
        Me.PanelJDM.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.DataGridViewJDM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.PanelMD.ResumeLayout(False)
        Me.PanelMDPaymentMethod.ResumeLayout(False)
        Me.PanelMDPaymentMethod.PerformLayout()
        Me.PanelBR.ResumeLayout(False)
        Me.PanelPFV.ResumeLayout(False)
        Me.PanelPFV.PerformLayout()
        Me.PanelAS.ResumeLayout(False)
        Me.PanelASUser.ResumeLayout(False)
        Me.PanelASUser.PerformLayout()
        Me.PanelASRole.ResumeLayout(False)
        Me.PanelASRole.PerformLayout()
        Me.PanelEPF.ResumeLayout(False)
        Me.PanelEPF.PerformLayout()
        Me.PanelSEL.ResumeLayout(False)
        Me.PanelSEL.PerformLayout()
        Me.PanelUAL.ResumeLayout(False)
        Me.PanelUAL.PerformLayout()
        Me.PanelPDM.ResumeLayout(False)
        Me.PanelPDM.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridViewPDM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.PanelPDMCP.ResumeLayout(False)
        Me.PanelPDMCP.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DataGridViewPDMCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelR.ResumeLayout(False)
        Me.TabControlR.ResumeLayout(False)
        Me.TabPageRG.ResumeLayout(False)
        Me.TabPageRG.PerformLayout()
        Me.TabPageRJ.ResumeLayout(False)
        Me.TabPageRJ.PerformLayout()
        Me.TabPageRM.ResumeLayout(False)
        Me.TabPageRM.PerformLayout()
        Me.PanelMF.ResumeLayout(False)
        Me.PanelMF.PerformLayout()
        Me.PanelTC.ResumeLayout(False)
        Me.PanelFO.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.PanelMGEBF.ResumeLayout(False)
        Me.PanelMGEBF.PerformLayout()
        Me.PanelJF.ResumeLayout(False)
        Me.PanelJF.PerformLayout()
        CType(Me.DataTableBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
