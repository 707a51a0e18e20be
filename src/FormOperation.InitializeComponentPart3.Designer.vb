Partial Class FormOperation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOperation))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonJDMaddfavourite.Name = "ButtonJDMaddfavourite"
        Me.ButtonJDMaddfavourite.Size = New System.Drawing.Size(140, 55)
        Me.ButtonJDMaddfavourite.TabIndex = 49
        Me.ButtonJDMaddfavourite.Text = "Add to Favourite"
        Me.ButtonJDMaddfavourite.UseVisualStyleBackColor = False
        '
        'ButtonJDMcopy
        '
        Me.ButtonJDMcopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMcopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonJDMcopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMcopy.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMcopy.Location = New System.Drawing.Point(1011, 12)
        Me.ButtonJDMcopy.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJDMcopy.Name = "ButtonJDMcopy"
        Me.ButtonJDMcopy.Size = New System.Drawing.Size(168, 55)
        Me.ButtonJDMcopy.TabIndex = 48
        Me.ButtonJDMcopy.Text = "Copy Records from Archive"
        Me.ButtonJDMcopy.UseVisualStyleBackColor = False
        '
        'TextBoxJDMtotal
        '
        Me.TextBoxJDMtotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMtotal.Location = New System.Drawing.Point(805, 124)
        Me.TextBoxJDMtotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMtotal.Name = "TextBoxJDMtotal"
        Me.TextBoxJDMtotal.ReadOnly = True
        Me.TextBoxJDMtotal.Size = New System.Drawing.Size(249, 29)
        Me.TextBoxJDMtotal.TabIndex = 47
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label48.ForeColor = System.Drawing.Color.White
        Me.Label48.Location = New System.Drawing.Point(703, 123)
        Me.Label48.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label48.Name = "Label48"
        Me.Label48.Padding = New System.Windows.Forms.Padding(4)
        Me.Label48.Size = New System.Drawing.Size(100, 31)
        Me.Label48.TabIndex = 46
        Me.Label48.Text = "Total RM"
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(15, 169)
        Me.TabControl2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(1160, 458)
        Me.TabControl2.TabIndex = 45
        '
        'TabPage3
        '
        Me.TabPage3.AutoScroll = True
        Me.TabPage3.Controls.Add(Me.DataGridViewJDM)
        Me.TabPage3.Location = New System.Drawing.Point(4, 33)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage3.Size = New System.Drawing.Size(1152, 421)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Grid"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'DataGridViewJDM
        '
        Me.DataGridViewJDM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewJDM.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewJDM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewJDM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewJDM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.jcheckbox, Me.jno, Me.jfavourite, Me.jbc, Me.jbn, Me.jamount, Me.jrrn, Me.jarn})
        Me.DataGridViewJDM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewJDM.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewJDM.Location = New System.Drawing.Point(4, 4)
        Me.DataGridViewJDM.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridViewJDM.MultiSelect = False
        Me.DataGridViewJDM.Name = "DataGridViewJDM"
        Me.DataGridViewJDM.RowHeadersWidth = 62
        Me.DataGridViewJDM.Size = New System.Drawing.Size(1144, 413)
        Me.DataGridViewJDM.TabIndex = 0
        '
        'jcheckbox
        '
        Me.jcheckbox.FalseValue = "0"
        Me.jcheckbox.FillWeight = 30.0!
        Me.jcheckbox.HeaderText = ""
        Me.jcheckbox.MinimumWidth = 8
        Me.jcheckbox.Name = "jcheckbox"
        Me.jcheckbox.TrueValue = "1"
        '
        'jno
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        Me.jno.DefaultCellStyle = DataGridViewCellStyle5
        Me.jno.FillWeight = 50.0!
        Me.jno.HeaderText = "No."
        Me.jno.MinimumWidth = 8
        Me.jno.Name = "jno"
        Me.jno.ReadOnly = True
        '
        'jfavourite
        '
        Me.jfavourite.HeaderText = "Choose Favourite"
        Me.jfavourite.MinimumWidth = 8
        Me.jfavourite.Name = "jfavourite"
        Me.jfavourite.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.jfavourite.ToolTipText = "Retrieve details from Favourites"
        '
        'jbc
        '
        Me.jbc.HeaderText = "Biller Code *"
        Me.jbc.MaxInputLength = 8
        Me.jbc.MinimumWidth = 8
        Me.jbc.Name = "jbc"
        '
        'jbn
        '
        Me.jbn.HeaderText = "Biller Code Name"
        Me.jbn.MaxInputLength = 50
        Me.jbn.MinimumWidth = 8
        Me.jbn.Name = "jbn"
        '
        'jamount
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N2"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.jamount.DefaultCellStyle = DataGridViewCellStyle6
        Me.jamount.HeaderText = "Amount RM *"
        Me.jamount.MaxInputLength = 11
        Me.jamount.MinimumWidth = 8
        Me.jamount.Name = "jamount"
        '
        'jrrn
        '
        Me.jrrn.HeaderText = "Ref-1 *"
        Me.jrrn.MaxInputLength = 20
        Me.jrrn.MinimumWidth = 8
        Me.jrrn.Name = "jrrn"
        '
        'jarn
        '
        Me.jarn.HeaderText = "Ref-2"
        Me.jarn.MaxInputLength = 30
        Me.jarn.MinimumWidth = 8
        Me.jarn.Name = "jarn"
        '
        'TabPage4
        '
        Me.TabPage4.AutoScroll = True
        Me.TabPage4.Controls.Add(Me.ComboBoxJDMFavourite)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.TextBoxJDMarn)
        Me.TabPage4.Controls.Add(Me.TextBoxJDMrrn)
        Me.TabPage4.Controls.Add(Me.TextBoxJDMamount)
        Me.TabPage4.Controls.Add(Me.TextBoxJDMbn)
        Me.TabPage4.Controls.Add(Me.TextBoxJDMbc)
        Me.TabPage4.Controls.Add(Me.Label54)
        Me.TabPage4.Controls.Add(Me.Label55)
        Me.TabPage4.Controls.Add(Me.Label57)
        Me.TabPage4.Controls.Add(Me.Label58)
        Me.TabPage4.Controls.Add(Me.Label59)
        Me.TabPage4.Controls.Add(Me.TextBoxJDMrecord)
        Me.TabPage4.Controls.Add(Me.ButtonJDMnext)
        Me.TabPage4.Controls.Add(Me.ButtonJDMprev)
        Me.TabPage4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage4.Location = New System.Drawing.Point(4, 33)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage4.Size = New System.Drawing.Size(1152, 421)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Form"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'ComboBoxJDMFavourite
        '
        Me.ComboBoxJDMFavourite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxJDMFavourite.FormattingEnabled = True
        Me.ComboBoxJDMFavourite.Location = New System.Drawing.Point(344, 53)
        Me.ComboBoxJDMFavourite.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxJDMFavourite.Name = "ComboBoxJDMFavourite"
        Me.ComboBoxJDMFavourite.Size = New System.Drawing.Size(608, 33)
        Me.ComboBoxJDMFavourite.TabIndex = 65
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(8, 63)
        Me.Label49.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(167, 25)
        Me.Label49.TabIndex = 64
        Me.Label49.Text = "Choose Favourite"
        '
        'TextBoxJDMarn
        '
        Me.TextBoxJDMarn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJDMarn.Location = New System.Drawing.Point(344, 230)
        Me.TextBoxJDMarn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMarn.MaxLength = 30
        Me.TextBoxJDMarn.Name = "TextBoxJDMarn"
        Me.TextBoxJDMarn.Size = New System.Drawing.Size(435, 30)
        Me.TextBoxJDMarn.TabIndex = 59
        '
        'TextBoxJDMrrn
        '
        Me.TextBoxJDMrrn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJDMrrn.Location = New System.Drawing.Point(344, 196)
        Me.TextBoxJDMrrn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMrrn.MaxLength = 20
        Me.TextBoxJDMrrn.Name = "TextBoxJDMrrn"
        Me.TextBoxJDMrrn.Size = New System.Drawing.Size(435, 30)
        Me.TextBoxJDMrrn.TabIndex = 58
        '
        'TextBoxJDMamount
        '
        Me.TextBoxJDMamount.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJDMamount.Location = New System.Drawing.Point(344, 160)
        Me.TextBoxJDMamount.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMamount.MaxLength = 11
        Me.TextBoxJDMamount.Name = "TextBoxJDMamount"
        Me.TextBoxJDMamount.Size = New System.Drawing.Size(435, 30)
        Me.TextBoxJDMamount.TabIndex = 56
        '
        'TextBoxJDMbn
        '
        Me.TextBoxJDMbn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJDMbn.Location = New System.Drawing.Point(344, 126)
        Me.TextBoxJDMbn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMbn.MaxLength = 50
        Me.TextBoxJDMbn.Name = "TextBoxJDMbn"
        Me.TextBoxJDMbn.Size = New System.Drawing.Size(435, 30)
        Me.TextBoxJDMbn.TabIndex = 55
        '
        'TextBoxJDMbc
        '
        Me.TextBoxJDMbc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJDMbc.Location = New System.Drawing.Point(344, 91)
        Me.TextBoxJDMbc.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMbc.MaxLength = 8
        Me.TextBoxJDMbc.Name = "TextBoxJDMbc"
        Me.TextBoxJDMbc.Size = New System.Drawing.Size(435, 30)
        Me.TextBoxJDMbc.TabIndex = 54
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(8, 233)
        Me.Label54.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(59, 25)
        Me.Label54.TabIndex = 49
        Me.Label54.Text = "Ref-2"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(8, 198)
        Me.Label55.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(72, 25)
        Me.Label55.TabIndex = 48
        Me.Label55.Text = "Ref-1 *"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(8, 164)
        Me.Label57.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(128, 25)
        Me.Label57.TabIndex = 46
        Me.Label57.Text = "Amount RM *"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(8, 129)
        Me.Label58.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(164, 25)
        Me.Label58.TabIndex = 45
        Me.Label58.Text = "Biller Code Name"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(8, 95)
        Me.Label59.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(120, 25)
        Me.Label59.TabIndex = 44
        Me.Label59.Text = "Biller Code *"
        '
        'TextBoxJDMrecord
        '
        Me.TextBoxJDMrecord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMrecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMrecord.Location = New System.Drawing.Point(117, 10)
        Me.TextBoxJDMrecord.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMrecord.Name = "TextBoxJDMrecord"
        Me.TextBoxJDMrecord.ReadOnly = True
        Me.TextBoxJDMrecord.Size = New System.Drawing.Size(143, 30)
        Me.TextBoxJDMrecord.TabIndex = 43
        Me.TextBoxJDMrecord.Text = "Record N"
        Me.TextBoxJDMrecord.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonJDMnext
        '
        Me.ButtonJDMnext.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonJDMnext.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMnext.Location = New System.Drawing.Point(269, 9)
        Me.ButtonJDMnext.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJDMnext.Name = "ButtonJDMnext"
        Me.ButtonJDMnext.Size = New System.Drawing.Size(100, 34)
        Me.ButtonJDMnext.TabIndex = 1
        Me.ButtonJDMnext.Text = ">"
        Me.ButtonJDMnext.UseVisualStyleBackColor = False
        '
        'ButtonJDMprev
        '
        Me.ButtonJDMprev.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonJDMprev.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMprev.Location = New System.Drawing.Point(9, 9)
        Me.ButtonJDMprev.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJDMprev.Name = "ButtonJDMprev"
        Me.ButtonJDMprev.Size = New System.Drawing.Size(100, 34)
        Me.ButtonJDMprev.TabIndex = 0
        Me.ButtonJDMprev.Text = "<"
        Me.ButtonJDMprev.UseVisualStyleBackColor = False
        '
        'DateTimePickerJDMvaluedate
        '
        Me.DateTimePickerJDMvaluedate.CustomFormat = "yyMMdd"
        Me.DateTimePickerJDMvaluedate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.DateTimePickerJDMvaluedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerJDMvaluedate.Location = New System.Drawing.Point(301, 20)
        Me.DateTimePickerJDMvaluedate.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerJDMvaluedate.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerJDMvaluedate.Name = "DateTimePickerJDMvaluedate"
        Me.DateTimePickerJDMvaluedate.Size = New System.Drawing.Size(116, 28)
        Me.DateTimePickerJDMvaluedate.TabIndex = 44
        '
        'TextBoxJDMaccountname
        '
        Me.TextBoxJDMaccountname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJDMaccountname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMaccountname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMaccountname.Location = New System.Drawing.Point(477, 91)
        Me.TextBoxJDMaccountname.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMaccountname.Name = "TextBoxJDMaccountname"
        Me.TextBoxJDMaccountname.ReadOnly = True
        Me.TextBoxJDMaccountname.Size = New System.Drawing.Size(697, 29)
        Me.TextBoxJDMaccountname.TabIndex = 43
        '
        'TextBoxJDMdebitaccount
        '
        Me.TextBoxJDMdebitaccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMdebitaccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMdebitaccount.Location = New System.Drawing.Point(477, 57)
        Me.TextBoxJDMdebitaccount.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMdebitaccount.Name = "TextBoxJDMdebitaccount"
        Me.TextBoxJDMdebitaccount.ReadOnly = True
        Me.TextBoxJDMdebitaccount.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxJDMdebitaccount.TabIndex = 42
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Location = New System.Drawing.Point(171, 90)
        Me.Label60.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label60.Name = "Label60"
        Me.Label60.Padding = New System.Windows.Forms.Padding(4)
        Me.Label60.Size = New System.Drawing.Size(303, 31)
        Me.Label60.TabIndex = 41
        Me.Label60.Text = "Payer Name"
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(171, 55)
        Me.Label61.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label61.Name = "Label61"
        Me.Label61.Padding = New System.Windows.Forms.Padding(4)
        Me.Label61.Size = New System.Drawing.Size(303, 31)
        Me.Label61.TabIndex = 40
        Me.Label61.Text = "Payer Account"
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label62.ForeColor = System.Drawing.Color.White
        Me.Label62.Location = New System.Drawing.Point(171, 18)
        Me.Label62.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label62.Name = "Label62"
        Me.Label62.Padding = New System.Windows.Forms.Padding(4)
        Me.Label62.Size = New System.Drawing.Size(128, 31)
        Me.Label62.TabIndex = 39
        Me.Label62.Text = "Value Date"
        '
        'LabelJDMamend
        '
        Me.LabelJDMamend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelJDMamend.BackColor = System.Drawing.Color.MidnightBlue
        Me.LabelJDMamend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelJDMamend.ForeColor = System.Drawing.Color.White
        Me.LabelJDMamend.Location = New System.Drawing.Point(689, 630)
        Me.LabelJDMamend.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelJDMamend.Name = "LabelJDMamend"
        Me.LabelJDMamend.Padding = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.LabelJDMamend.Size = New System.Drawing.Size(485, 31)
        Me.LabelJDMamend.TabIndex = 38
        Me.LabelJDMamend.Text = "Last Amend by Username yyyy-MM-dd HH:mm:ss"
        Me.LabelJDMamend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelJDMmake
        '
        Me.LabelJDMmake.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelJDMmake.BackColor = System.Drawing.Color.MidnightBlue
        Me.LabelJDMmake.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelJDMmake.ForeColor = System.Drawing.Color.White
        Me.LabelJDMmake.Location = New System.Drawing.Point(16, 630)
        Me.LabelJDMmake.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelJDMmake.Name = "LabelJDMmake"
        Me.LabelJDMmake.Padding = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.LabelJDMmake.Size = New System.Drawing.Size(496, 31)
        Me.LabelJDMmake.TabIndex = 37
        Me.LabelJDMmake.Text = "Last Make by Username yyyy-MM-dd HH:mm:ss"
        Me.LabelJDMmake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonJDMgenerate
        '
        Me.ButtonJDMgenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMgenerate.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonJDMgenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMgenerate.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMgenerate.Location = New System.Drawing.Point(688, 12)
        Me.ButtonJDMgenerate.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJDMgenerate.Name = "ButtonJDMgenerate"
        Me.ButtonJDMgenerate.Size = New System.Drawing.Size(185, 55)
        Me.ButtonJDMgenerate.TabIndex = 32
        Me.ButtonJDMgenerate.Text = "Generate JomPAY File"
        Me.ButtonJDMgenerate.UseVisualStyleBackColor = False
        '
        'PanelMD
        '
        Me.PanelMD.Controls.Add(Me.PanelMDPaymentMethod)
        Me.PanelMD.Controls.Add(Me.WebBrowserMD)
        Me.PanelMD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMD.Location = New System.Drawing.Point(0, 0)
        Me.PanelMD.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelMD.Name = "PanelMD"
        Me.PanelMD.Size = New System.Drawing.Size(1195, 685)
        Me.PanelMD.TabIndex = 0
        '
        'PanelMDPaymentMethod
        '
        Me.PanelMDPaymentMethod.Controls.Add(Me.ButtonMDJompay)
        Me.PanelMDPaymentMethod.Controls.Add(Me.ButtonMDmgeb)
        Me.PanelMDPaymentMethod.Controls.Add(Me.ButtonMDGiro)
        Me.PanelMDPaymentMethod.Controls.Add(Me.LabelCompany)
        Me.PanelMDPaymentMethod.Controls.Add(Me.Label52)
        Me.PanelMDPaymentMethod.Location = New System.Drawing.Point(27, 25)
        Me.PanelMDPaymentMethod.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelMDPaymentMethod.Name = "PanelMDPaymentMethod"
        Me.PanelMDPaymentMethod.Size = New System.Drawing.Size(1027, 624)
        Me.PanelMDPaymentMethod.TabIndex = 38
        '
        'ButtonMDJompay
        '
        Me.ButtonMDJompay.Image = CType(resources.GetObject("ButtonMDJompay.Image"), System.Drawing.Image)
        Me.ButtonMDJompay.Location = New System.Drawing.Point(572, 244)
        Me.ButtonMDJompay.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMDJompay.Name = "ButtonMDJompay"
        Me.ButtonMDJompay.Size = New System.Drawing.Size(160, 148)
        Me.ButtonMDJompay.TabIndex = 58
        Me.ButtonMDJompay.UseVisualStyleBackColor = True
        '
        'ButtonMDmgeb
        '
        Me.ButtonMDmgeb.Image = CType(resources.GetObject("ButtonMDmgeb.Image"), System.Drawing.Image)
        Me.ButtonMDmgeb.Location = New System.Drawing.Point(400, 404)
        Me.ButtonMDmgeb.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMDmgeb.Name = "ButtonMDmgeb"
        Me.ButtonMDmgeb.Size = New System.Drawing.Size(195, 148)
        Me.ButtonMDmgeb.TabIndex = 60
        Me.ButtonMDmgeb.UseVisualStyleBackColor = False
        '
        'ButtonMDGiro
        '
        Me.ButtonMDGiro.BackColor = System.Drawing.Color.Transparent
        Me.ButtonMDGiro.Image = CType(resources.GetObject("ButtonMDGiro.Image"), System.Drawing.Image)
        Me.ButtonMDGiro.Location = New System.Drawing.Point(245, 244)
        Me.ButtonMDGiro.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMDGiro.Name = "ButtonMDGiro"
        Me.ButtonMDGiro.Size = New System.Drawing.Size(160, 148)
        Me.ButtonMDGiro.TabIndex = 57
        Me.ButtonMDGiro.UseVisualStyleBackColor = False
        '
        'LabelCompany
        '
        Me.LabelCompany.AutoSize = True
        Me.LabelCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCompany.Location = New System.Drawing.Point(16, 18)
        Me.LabelCompany.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(129, 36)
        Me.LabelCompany.TabIndex = 59
        Me.LabelCompany.Text = "Label53"
        '
        'Label52
        '
        Me.Label52.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(279, 187)
        Me.Label52.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(417, 31)
        Me.Label52.TabIndex = 3
        Me.Label52.Text = "Please select a Payment Method:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'WebBrowserMD
        '
        Me.WebBrowserMD.AllowNavigation = False
        Me.WebBrowserMD.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserMD.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserMD.Location = New System.Drawing.Point(17, 23)
        Me.WebBrowserMD.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserMD.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserMD.Name = "WebBrowserMD"
        Me.WebBrowserMD.ScriptErrorsSuppressed = True
        Me.WebBrowserMD.Size = New System.Drawing.Size(1160, 637)
        Me.WebBrowserMD.TabIndex = 36
        Me.WebBrowserMD.WebBrowserShortcutsEnabled = False
        '
        'PanelBR
        '
        Me.PanelBR.Controls.Add(Me.ButtonBRprint)
        Me.PanelBR.Controls.Add(Me.ButtonBRpdf)
        Me.PanelBR.Controls.Add(Me.ButtonBRexcel)
        Me.PanelBR.Controls.Add(Me.WebBrowserBR)
        Me.PanelBR.Controls.Add(Me.ButtonBRfilter)
        Me.PanelBR.Controls.Add(Me.DateTimePickerBRto)
        Me.PanelBR.Controls.Add(Me.Label40)
        Me.PanelBR.Controls.Add(Me.DateTimePickerBRfrom)
        Me.PanelBR.Controls.Add(Me.Label41)
        Me.PanelBR.Controls.Add(Me.ButtonBRrestore)
        Me.PanelBR.Controls.Add(Me.ButtonBRbackup)
        Me.PanelBR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelBR.Location = New System.Drawing.Point(0, 0)
        Me.PanelBR.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelBR.Name = "PanelBR"
        Me.PanelBR.Size = New System.Drawing.Size(1195, 685)
        Me.PanelBR.TabIndex = 40
        '
        'ButtonBRprint
        '
        Me.ButtonBRprint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBRprint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonBRprint.ForeColor = System.Drawing.Color.White
        Me.ButtonBRprint.Location = New System.Drawing.Point(1011, 607)
        Me.ButtonBRprint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonBRprint.Name = "ButtonBRprint"
        Me.ButtonBRprint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonBRprint.TabIndex = 36
        Me.ButtonBRprint.Text = "Print"
        Me.ButtonBRprint.UseVisualStyleBackColor = False
        '
        'ButtonBRpdf
        '
        Me.ButtonBRpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonBRpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonBRpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonBRpdf.Location = New System.Drawing.Point(229, 607)
        Me.ButtonBRpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonBRpdf.Name = "ButtonBRpdf"
        Me.ButtonBRpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonBRpdf.TabIndex = 35
        Me.ButtonBRpdf.Text = "PDF"
        Me.ButtonBRpdf.UseVisualStyleBackColor = False
        '
        'ButtonBRexcel
        '
        Me.ButtonBRexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonBRexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonBRexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonBRexcel.Location = New System.Drawing.Point(57, 607)
        Me.ButtonBRexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonBRexcel.Name = "ButtonBRexcel"
        Me.ButtonBRexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonBRexcel.TabIndex = 34
        Me.ButtonBRexcel.Text = "Excel"
        Me.ButtonBRexcel.UseVisualStyleBackColor = False
        '
        'WebBrowserBR
        '
        Me.WebBrowserBR.AllowNavigation = False
        Me.WebBrowserBR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserBR.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserBR.Location = New System.Drawing.Point(17, 133)
        Me.WebBrowserBR.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserBR.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserBR.Name = "WebBrowserBR"
        Me.WebBrowserBR.ScriptErrorsSuppressed = True
        Me.WebBrowserBR.Size = New System.Drawing.Size(1160, 470)
        Me.WebBrowserBR.TabIndex = 33
        Me.WebBrowserBR.WebBrowserShortcutsEnabled = False
        '
        'ButtonBRfilter
        '
        Me.ButtonBRfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBRfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonBRfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonBRfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonBRfilter.Location = New System.Drawing.Point(851, 75)
        Me.ButtonBRfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonBRfilter.Name = "ButtonBRfilter"
        Me.ButtonBRfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonBRfilter.TabIndex = 32
        Me.ButtonBRfilter.Text = "Filter"
        Me.ButtonBRfilter.UseVisualStyleBackColor = False
        '
        'DateTimePickerBRto
        '
        Me.DateTimePickerBRto.CustomFormat = "yyMMdd"
        Me.DateTimePickerBRto.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerBRto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerBRto.Location = New System.Drawing.Point(569, 76)
        Me.DateTimePickerBRto.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerBRto.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerBRto.Name = "DateTimePickerBRto"
        Me.DateTimePickerBRto.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerBRto.TabIndex = 31
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label40.ForeColor = System.Drawing.Color.White
        Me.Label40.Location = New System.Drawing.Point(400, 76)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Padding = New System.Windows.Forms.Padding(4)
        Me.Label40.Size = New System.Drawing.Size(165, 34)
        Me.Label40.TabIndex = 30
        Me.Label40.Text = "To Date"
        '
        'DateTimePickerBRfrom
        '
        Me.DateTimePickerBRfrom.CustomFormat = "yyMMdd"
        Me.DateTimePickerBRfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerBRfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerBRfrom.Location = New System.Drawing.Point(221, 79)
        Me.DateTimePickerBRfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerBRfrom.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerBRfrom.Name = "DateTimePickerBRfrom"
        Me.DateTimePickerBRfrom.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerBRfrom.TabIndex = 29
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label41.ForeColor = System.Drawing.Color.White
        Me.Label41.Location = New System.Drawing.Point(37, 76)
        Me.Label41.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.Padding = New System.Windows.Forms.Padding(4)
        Me.Label41.Size = New System.Drawing.Size(181, 34)
        Me.Label41.TabIndex = 28
        Me.Label41.Text = "From Date"
        '
        'ButtonBRrestore
        '
        Me.ButtonBRrestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBRrestore.BackColor = System.Drawing.Color.Maroon
        Me.ButtonBRrestore.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonBRrestore.ForeColor = System.Drawing.Color.White
        Me.ButtonBRrestore.Location = New System.Drawing.Point(333, 20)
        Me.ButtonBRrestore.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonBRrestore.Name = "ButtonBRrestore"
        Me.ButtonBRrestore.Size = New System.Drawing.Size(164, 37)
        Me.ButtonBRrestore.TabIndex = 6
        Me.ButtonBRrestore.Text = "Restore"
        Me.ButtonBRrestore.UseVisualStyleBackColor = False
        '
        'ButtonBRbackup
        '
        Me.ButtonBRbackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBRbackup.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonBRbackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonBRbackup.ForeColor = System.Drawing.Color.White
        Me.ButtonBRbackup.Location = New System.Drawing.Point(153, 20)
        Me.ButtonBRbackup.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonBRbackup.Name = "ButtonBRbackup"
        Me.ButtonBRbackup.Size = New System.Drawing.Size(164, 37)
        Me.ButtonBRbackup.TabIndex = 5
        Me.ButtonBRbackup.Text = "Backup"
        Me.ButtonBRbackup.UseVisualStyleBackColor = False
        '
        'PanelPFV
        '
        Me.PanelPFV.Controls.Add(Me.ButtonPFVPrint)
        Me.PanelPFV.Controls.Add(Me.WebBrowserPFV)
        Me.PanelPFV.Controls.Add(Me.ButtonPFVBrowse)
        Me.PanelPFV.Controls.Add(Me.TextBoxPFVBrowse)
        Me.PanelPFV.Controls.Add(Me.Label3)
        Me.PanelPFV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelPFV.Location = New System.Drawing.Point(0, 0)
        Me.PanelPFV.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelPFV.Name = "PanelPFV"
        Me.PanelPFV.Size = New System.Drawing.Size(1195, 685)
        Me.PanelPFV.TabIndex = 6
        '
        'ButtonPFVPrint
        '
        Me.ButtonPFVPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPFVPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonPFVPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonPFVPrint.Location = New System.Drawing.Point(1019, 616)
        Me.ButtonPFVPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPFVPrint.Name = "ButtonPFVPrint"
        Me.ButtonPFVPrint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonPFVPrint.TabIndex = 48
        Me.ButtonPFVPrint.Text = "Print"
        Me.ButtonPFVPrint.UseVisualStyleBackColor = False
        '
        'WebBrowserPFV
        '
        Me.WebBrowserPFV.AllowNavigation = False
        Me.WebBrowserPFV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserPFV.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserPFV.Location = New System.Drawing.Point(20, 119)
        Me.WebBrowserPFV.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserPFV.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserPFV.Name = "WebBrowserPFV"
        Me.WebBrowserPFV.ScriptErrorsSuppressed = True
        Me.WebBrowserPFV.Size = New System.Drawing.Size(1160, 480)
        Me.WebBrowserPFV.TabIndex = 6
        Me.WebBrowserPFV.WebBrowserShortcutsEnabled = False
        '
        'ButtonPFVBrowse
        '
        Me.ButtonPFVBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPFVBrowse.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonPFVBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonPFVBrowse.ForeColor = System.Drawing.Color.White
        Me.ButtonPFVBrowse.Location = New System.Drawing.Point(860, 46)
        Me.ButtonPFVBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPFVBrowse.Name = "ButtonPFVBrowse"
        Me.ButtonPFVBrowse.Size = New System.Drawing.Size(164, 37)
        Me.ButtonPFVBrowse.TabIndex = 5
        Me.ButtonPFVBrowse.Text = "Browse"
        Me.ButtonPFVBrowse.UseVisualStyleBackColor = False
        '
        'TextBoxPFVBrowse
        '
        Me.TextBoxPFVBrowse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPFVBrowse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPFVBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxPFVBrowse.Location = New System.Drawing.Point(243, 48)
        Me.TextBoxPFVBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPFVBrowse.Name = "TextBoxPFVBrowse"
        Me.TextBoxPFVBrowse.ReadOnly = True
        Me.TextBoxPFVBrowse.Size = New System.Drawing.Size(615, 32)
        Me.TextBoxPFVBrowse.TabIndex = 3
        Me.TextBoxPFVBrowse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(97, 48)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(4)
        Me.Label3.Size = New System.Drawing.Size(144, 34)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "GIRO File"
        '
        'PanelAS
        '
        Me.PanelAS.Controls.Add(Me.ButtonASRole)
        Me.PanelAS.Controls.Add(Me.ButtonASPrint)
        Me.PanelAS.Controls.Add(Me.ButtonASpdf)
        Me.PanelAS.Controls.Add(Me.ButtonASexcel)
        Me.PanelAS.Controls.Add(Me.WebBrowserAS)
        Me.PanelAS.Controls.Add(Me.ButtonASUser)
        Me.PanelAS.Controls.Add(Me.PanelASUser)
        Me.PanelAS.Controls.Add(Me.PanelASRole)
        Me.PanelAS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelAS.Location = New System.Drawing.Point(0, 0)
        Me.PanelAS.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelAS.Name = "PanelAS"
        Me.PanelAS.Size = New System.Drawing.Size(1195, 685)
        Me.PanelAS.TabIndex = 5
        '
        'ButtonASRole
        '
        Me.ButtonASRole.BackColor = System.Drawing.Color.LightSteelBlue
        Me.ButtonASRole.ForeColor = System.Drawing.Color.White
        Me.ButtonASRole.Location = New System.Drawing.Point(212, 16)
        Me.ButtonASRole.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonASRole.Name = "ButtonASRole"
        Me.ButtonASRole.Size = New System.Drawing.Size(164, 46)
        Me.ButtonASRole.TabIndex = 48
        Me.ButtonASRole.Text = "Role"
        Me.ButtonASRole.UseVisualStyleBackColor = False
        '
        'ButtonASPrint
        '
        Me.ButtonASPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonASPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonASPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonASPrint.Location = New System.Drawing.Point(1011, 619)
        Me.ButtonASPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonASPrint.Name = "ButtonASPrint"
        Me.ButtonASPrint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonASPrint.TabIndex = 47
        Me.ButtonASPrint.Text = "Print"
        Me.ButtonASPrint.UseVisualStyleBackColor = False
        '
        'ButtonASpdf
        '
        Me.ButtonASpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonASpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonASpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonASpdf.Location = New System.Drawing.Point(229, 616)
        Me.ButtonASpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonASpdf.Name = "ButtonASpdf"
        Me.ButtonASpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonASpdf.TabIndex = 46
        Me.ButtonASpdf.Text = "PDF"
        Me.ButtonASpdf.UseVisualStyleBackColor = False
        '
        'ButtonASexcel
        '
        Me.ButtonASexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonASexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonASexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonASexcel.Location = New System.Drawing.Point(57, 616)
        Me.ButtonASexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonASexcel.Name = "ButtonASexcel"
        Me.ButtonASexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonASexcel.TabIndex = 45
        Me.ButtonASexcel.Text = "Excel"
        Me.ButtonASexcel.UseVisualStyleBackColor = False
        '
        'WebBrowserAS
        '
        Me.WebBrowserAS.AllowNavigation = False
        Me.WebBrowserAS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserAS.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserAS.Location = New System.Drawing.Point(17, 217)
        Me.WebBrowserAS.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserAS.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserAS.Name = "WebBrowserAS"
        Me.WebBrowserAS.ScriptErrorsSuppressed = True
        Me.WebBrowserAS.Size = New System.Drawing.Size(1160, 385)
        Me.WebBrowserAS.TabIndex = 44
        Me.WebBrowserAS.WebBrowserShortcutsEnabled = False
        '
        'ButtonASUser
        '
        Me.ButtonASUser.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonASUser.ForeColor = System.Drawing.Color.White
        Me.ButtonASUser.Location = New System.Drawing.Point(33, 17)
        Me.ButtonASUser.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonASUser.Name = "ButtonASUser"
        Me.ButtonASUser.Size = New System.Drawing.Size(164, 46)
        Me.ButtonASUser.TabIndex = 43
        Me.ButtonASUser.Text = "User"
        Me.ButtonASUser.UseVisualStyleBackColor = False
        '
        'PanelASUser
        '
        Me.PanelASUser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelASUser.Controls.Add(Me.ComboBoxASUser_active)
        Me.PanelASUser.Controls.Add(Me.ComboBoxASUser_special)
        Me.PanelASUser.Controls.Add(Me.Button1)
        Me.PanelASUser.Controls.Add(Me.TextBoxASUser_role)
        Me.PanelASUser.Controls.Add(Me.Label37)
        Me.PanelASUser.Controls.Add(Me.TextBoxASUser_username)
        Me.PanelASUser.Controls.Add(Me.Label36)
        Me.PanelASUser.Location = New System.Drawing.Point(33, 73)
        Me.PanelASUser.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelASUser.Name = "PanelASUser"
        Me.PanelASUser.Size = New System.Drawing.Size(1136, 124)
        Me.PanelASUser.TabIndex = 49
        '
        'ComboBoxASUser_active
        '
        Me.ComboBoxASUser_active.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxASUser_active.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.ComboBoxASUser_active.FormattingEnabled = True
        Me.ComboBoxASUser_active.Items.AddRange(New Object() {"All", "Active", "Inactive"})
        Me.ComboBoxASUser_active.Location = New System.Drawing.Point(485, 62)
        Me.ComboBoxASUser_active.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxASUser_active.Name = "ComboBoxASUser_active"
        Me.ComboBoxASUser_active.Size = New System.Drawing.Size(227, 34)
        Me.ComboBoxASUser_active.TabIndex = 73
        '
        'ComboBoxASUser_special
        '
        Me.ComboBoxASUser_special.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxASUser_special.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.ComboBoxASUser_special.FormattingEnabled = True
        Me.ComboBoxASUser_special.Items.AddRange(New Object() {"All", "Special", "Non-Special"})
        Me.ComboBoxASUser_special.Location = New System.Drawing.Point(485, 14)
        Me.ComboBoxASUser_special.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxASUser_special.Name = "ComboBoxASUser_special"
        Me.ComboBoxASUser_special.Size = New System.Drawing.Size(227, 34)
        Me.ComboBoxASUser_special.TabIndex = 72
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(721, 60)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(164, 37)
        Me.Button1.TabIndex = 59
        Me.Button1.Text = "Filter"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TextBoxASUser_role
        '
        Me.TextBoxASUser_role.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxASUser_role.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxASUser_role.Location = New System.Drawing.Point(189, 63)
        Me.TextBoxASUser_role.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxASUser_role.Name = "TextBoxASUser_role"
        Me.TextBoxASUser_role.Size = New System.Drawing.Size(287, 32)
        Me.TextBoxASUser_role.TabIndex = 34
        Me.TextBoxASUser_role.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label37.ForeColor = System.Drawing.Color.White
        Me.Label37.Location = New System.Drawing.Point(3, 62)
        Me.Label37.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label37.Name = "Label37"
        Me.Label37.Padding = New System.Windows.Forms.Padding(4)
        Me.Label37.Size = New System.Drawing.Size(184, 34)
        Me.Label37.TabIndex = 33
        Me.Label37.Text = "User Role"
        '
        'TextBoxASUser_username
        '
        Me.TextBoxASUser_username.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxASUser_username.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxASUser_username.Location = New System.Drawing.Point(189, 15)
        Me.TextBoxASUser_username.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxASUser_username.Name = "TextBoxASUser_username"
        Me.TextBoxASUser_username.Size = New System.Drawing.Size(287, 32)
        Me.TextBoxASUser_username.TabIndex = 32
        Me.TextBoxASUser_username.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label36.ForeColor = System.Drawing.Color.White
        Me.Label36.Location = New System.Drawing.Point(3, 14)
        Me.Label36.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.Padding = New System.Windows.Forms.Padding(4)
        Me.Label36.Size = New System.Drawing.Size(184, 34)
        Me.Label36.TabIndex = 31
        Me.Label36.Text = "Username"
        '
        'PanelASRole
        '
        Me.PanelASRole.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelASRole.Controls.Add(Me.Button2)
        Me.PanelASRole.Controls.Add(Me.TextBoxASRole_rolename)
        Me.PanelASRole.Controls.Add(Me.Label38)
        Me.PanelASRole.Location = New System.Drawing.Point(33, 73)
        Me.PanelASRole.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelASRole.Name = "PanelASRole"
        Me.PanelASRole.Size = New System.Drawing.Size(1136, 124)
        Me.PanelASRole.TabIndex = 50
        Me.PanelASRole.Visible = False
        '
        'Button2
        '
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.MidnightBlue
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(600, 14)
        Me.Button2.Margin = New System.Windows.Forms.Padding(4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(164, 37)
        Me.Button2.TabIndex = 60
        Me.Button2.Text = "Filter"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TextBoxASRole_rolename
        '
        Me.TextBoxASRole_rolename.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxASRole_rolename.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxASRole_rolename.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxASRole_rolename.Location = New System.Drawing.Point(187, 16)
        Me.TextBoxASRole_rolename.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxASRole_rolename.Name = "TextBoxASRole_rolename"
        Me.TextBoxASRole_rolename.Size = New System.Drawing.Size(407, 32)
        Me.TextBoxASRole_rolename.TabIndex = 36
        Me.TextBoxASRole_rolename.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label38.ForeColor = System.Drawing.Color.White
        Me.Label38.Location = New System.Drawing.Point(0, 15)
        Me.Label38.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label38.Name = "Label38"
        Me.Label38.Padding = New System.Windows.Forms.Padding(4)
        Me.Label38.Size = New System.Drawing.Size(184, 34)
        Me.Label38.TabIndex = 35
        Me.Label38.Text = "Role Name"
        '
        'PanelEPF
        '
        Me.PanelEPF.Controls.Add(Me.ButtonEPFencrypt)
        Me.PanelEPF.Controls.Add(Me.ButtonEPFPrint)
        Me.PanelEPF.Controls.Add(Me.ButtonEPFpdf)
        Me.PanelEPF.Controls.Add(Me.ButtonEPFexcel)
        Me.PanelEPF.Controls.Add(Me.WebBrowserEPF)
        Me.PanelEPF.Controls.Add(Me.ButtonEPFfilter)
        Me.PanelEPF.Controls.Add(Me.TextBoxEPFlog)
        Me.PanelEPF.Controls.Add(Me.Label9)
        Me.PanelEPF.Controls.Add(Me.DateTimePickerEPFto)
        Me.PanelEPF.Controls.Add(Me.Label10)
        Me.PanelEPF.Controls.Add(Me.DateTimePickerEPFfrom)
        Me.PanelEPF.Controls.Add(Me.Label11)
        Me.PanelEPF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEPF.Location = New System.Drawing.Point(0, 0)
        Me.PanelEPF.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelEPF.Name = "PanelEPF"
        Me.PanelEPF.Size = New System.Drawing.Size(1195, 685)
        Me.PanelEPF.TabIndex = 4
        '
        'ButtonEPFencrypt
        '
        Me.ButtonEPFencrypt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEPFencrypt.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonEPFencrypt.ForeColor = System.Drawing.Color.White
        Me.ButtonEPFencrypt.Location = New System.Drawing.Point(896, 603)
        Me.ButtonEPFencrypt.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEPFencrypt.Name = "ButtonEPFencrypt"
        Me.ButtonEPFencrypt.Size = New System.Drawing.Size(287, 46)
        Me.ButtonEPFencrypt.TabIndex = 36
        Me.ButtonEPFencrypt.Text = "Encrypt a File Now"
        Me.ButtonEPFencrypt.UseVisualStyleBackColor = False
        '
        'ButtonEPFPrint
        '
        Me.ButtonEPFPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEPFPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonEPFPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonEPFPrint.Location = New System.Drawing.Point(724, 604)
        Me.ButtonEPFPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEPFPrint.Name = "ButtonEPFPrint"
        Me.ButtonEPFPrint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonEPFPrint.TabIndex = 35
        Me.ButtonEPFPrint.Text = "Print"
        Me.ButtonEPFPrint.UseVisualStyleBackColor = False
        '
        'ButtonEPFpdf
        '
        Me.ButtonEPFpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEPFpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonEPFpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonEPFpdf.Location = New System.Drawing.Point(232, 604)
        Me.ButtonEPFpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEPFpdf.Name = "ButtonEPFpdf"
        Me.ButtonEPFpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonEPFpdf.TabIndex = 34
        Me.ButtonEPFpdf.Text = "PDF"
        Me.ButtonEPFpdf.UseVisualStyleBackColor = False
        '
        'ButtonEPFexcel
        '
        Me.ButtonEPFexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEPFexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonEPFexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonEPFexcel.Location = New System.Drawing.Point(60, 604)
        Me.ButtonEPFexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEPFexcel.Name = "ButtonEPFexcel"
        Me.ButtonEPFexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonEPFexcel.TabIndex = 33
        Me.ButtonEPFexcel.Text = "Excel"
        Me.ButtonEPFexcel.UseVisualStyleBackColor = False
        '
        'WebBrowserEPF
        '
        Me.WebBrowserEPF.AllowNavigation = False
        Me.WebBrowserEPF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserEPF.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserEPF.Location = New System.Drawing.Point(20, 129)
        Me.WebBrowserEPF.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserEPF.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserEPF.Name = "WebBrowserEPF"
        Me.WebBrowserEPF.ScriptErrorsSuppressed = True
        Me.WebBrowserEPF.Size = New System.Drawing.Size(1160, 470)
        Me.WebBrowserEPF.TabIndex = 32
        Me.WebBrowserEPF.WebBrowserShortcutsEnabled = False
        '
        'ButtonEPFfilter
        '
        Me.ButtonEPFfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    End Sub

End Class
