Partial Class FormOperation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOperation))
        Me.LabelPDMamend.TabIndex = 38
        Me.LabelPDMamend.Text = "Last Amend by Username yyyy-MM-dd HH:mm:ss"
        Me.LabelPDMamend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPDMmake
        '
        Me.LabelPDMmake.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelPDMmake.BackColor = System.Drawing.Color.MidnightBlue
        Me.LabelPDMmake.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPDMmake.ForeColor = System.Drawing.Color.White
        Me.LabelPDMmake.Location = New System.Drawing.Point(16, 630)
        Me.LabelPDMmake.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelPDMmake.Name = "LabelPDMmake"
        Me.LabelPDMmake.Padding = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.LabelPDMmake.Size = New System.Drawing.Size(496, 31)
        Me.LabelPDMmake.TabIndex = 37
        Me.LabelPDMmake.Text = "Last Make by Username yyyy-MM-dd HH:mm:ss"
        Me.LabelPDMmake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ButtonPDMgenerate
        '
        Me.ButtonPDMgenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMgenerate.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonPDMgenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMgenerate.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMgenerate.Location = New System.Drawing.Point(688, 12)
        Me.ButtonPDMgenerate.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPDMgenerate.Name = "ButtonPDMgenerate"
        Me.ButtonPDMgenerate.Size = New System.Drawing.Size(167, 55)
        Me.ButtonPDMgenerate.TabIndex = 32
        Me.ButtonPDMgenerate.Text = "Generate GIRO File"
        Me.ButtonPDMgenerate.UseVisualStyleBackColor = False
        '
        'PanelPDMCP
        '
        Me.PanelPDMCP.Controls.Add(Me.TextBoxPDMCPopd)
        Me.PanelPDMCP.Controls.Add(Me.Label77)
        Me.PanelPDMCP.Controls.Add(Me.TextBoxPDMCPrrp)
        Me.PanelPDMCP.Controls.Add(Me.Label78)
        Me.PanelPDMCP.Controls.Add(Me.TextBoxPDMCPtotal)
        Me.PanelPDMCP.Controls.Add(Me.Label81)
        Me.PanelPDMCP.Controls.Add(Me.Label79)
        Me.PanelPDMCP.Controls.Add(Me.TextBoxPDMCPtitle)
        Me.PanelPDMCP.Controls.Add(Me.Label80)
        Me.PanelPDMCP.Controls.Add(Me.ButtonPDMCPgrbi)
        Me.PanelPDMCP.Controls.Add(Me.TabControl3)
        Me.PanelPDMCP.Controls.Add(Me.DateTimePickerPDMCPvaluedate)
        Me.PanelPDMCP.Controls.Add(Me.TextBoxPDMCPaccountname)
        Me.PanelPDMCP.Controls.Add(Me.TextBoxPDMCPdebitaccount)
        Me.PanelPDMCP.Controls.Add(Me.Label93)
        Me.PanelPDMCP.Controls.Add(Me.Label94)
        Me.PanelPDMCP.Controls.Add(Me.Label95)
        Me.PanelPDMCP.Controls.Add(Me.ButtonPDMCPpgf)
        Me.PanelPDMCP.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelPDMCP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPDMCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelPDMCP.Location = New System.Drawing.Point(0, 0)
        Me.PanelPDMCP.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelPDMCP.Name = "PanelPDMCP"
        Me.PanelPDMCP.Size = New System.Drawing.Size(1195, 685)
        Me.PanelPDMCP.TabIndex = 67
        '
        'TextBoxPDMCPopd
        '
        Me.TextBoxPDMCPopd.AcceptsReturn = True
        Me.TextBoxPDMCPopd.BackColor = System.Drawing.Color.White
        Me.TextBoxPDMCPopd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPopd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPopd.Location = New System.Drawing.Point(476, 161)
        Me.TextBoxPDMCPopd.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMCPopd.MaxLength = 20
        Me.TextBoxPDMCPopd.Name = "TextBoxPDMCPopd"
        Me.TextBoxPDMCPopd.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxPDMCPopd.TabIndex = 71
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label77.ForeColor = System.Drawing.Color.White
        Me.Label77.Location = New System.Drawing.Point(169, 160)
        Me.Label77.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label77.Name = "Label77"
        Me.Label77.Padding = New System.Windows.Forms.Padding(4)
        Me.Label77.Size = New System.Drawing.Size(303, 31)
        Me.Label77.TabIndex = 70
        Me.Label77.Text = "Payer Other Payment Details"
        '
        'TextBoxPDMCPrrp
        '
        Me.TextBoxPDMCPrrp.BackColor = System.Drawing.Color.White
        Me.TextBoxPDMCPrrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPrrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPrrp.Location = New System.Drawing.Point(476, 127)
        Me.TextBoxPDMCPrrp.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMCPrrp.MaxLength = 20
        Me.TextBoxPDMCPrrp.Name = "TextBoxPDMCPrrp"
        Me.TextBoxPDMCPrrp.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxPDMCPrrp.TabIndex = 69
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label78.ForeColor = System.Drawing.Color.White
        Me.Label78.Location = New System.Drawing.Point(169, 126)
        Me.Label78.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label78.Name = "Label78"
        Me.Label78.Padding = New System.Windows.Forms.Padding(4)
        Me.Label78.Size = New System.Drawing.Size(303, 31)
        Me.Label78.TabIndex = 68
        Me.Label78.Text = "Payer Reference *"
        '
        'TextBoxPDMCPtotal
        '
        Me.TextBoxPDMCPtotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMCPtotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPtotal.Location = New System.Drawing.Point(804, 126)
        Me.TextBoxPDMCPtotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMCPtotal.Name = "TextBoxPDMCPtotal"
        Me.TextBoxPDMCPtotal.ReadOnly = True
        Me.TextBoxPDMCPtotal.Size = New System.Drawing.Size(369, 29)
        Me.TextBoxPDMCPtotal.TabIndex = 67
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.White
        Me.Label81.Location = New System.Drawing.Point(701, 124)
        Me.Label81.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label81.Name = "Label81"
        Me.Label81.Padding = New System.Windows.Forms.Padding(4)
        Me.Label81.Size = New System.Drawing.Size(100, 31)
        Me.Label81.TabIndex = 66
        Me.Label81.Text = "Total RM"
        '
        'Label79
        '
        Me.Label79.Image = CType(resources.GetObject("Label79.Image"), System.Drawing.Image)
        Me.Label79.Location = New System.Drawing.Point(15, 50)
        Me.Label79.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(129, 53)
        Me.Label79.TabIndex = 53
        '
        'TextBoxPDMCPtitle
        '
        Me.TextBoxPDMCPtitle.BackColor = System.Drawing.Color.White
        Me.TextBoxPDMCPtitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPtitle.Location = New System.Drawing.Point(805, 57)
        Me.TextBoxPDMCPtitle.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMCPtitle.Name = "TextBoxPDMCPtitle"
        Me.TextBoxPDMCPtitle.Size = New System.Drawing.Size(249, 29)
        Me.TextBoxPDMCPtitle.TabIndex = 51
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.White
        Me.Label80.Location = New System.Drawing.Point(703, 55)
        Me.Label80.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label80.Name = "Label80"
        Me.Label80.Padding = New System.Windows.Forms.Padding(4)
        Me.Label80.Size = New System.Drawing.Size(100, 31)
        Me.Label80.TabIndex = 50
        Me.Label80.Text = "Title"
        '
        'ButtonPDMCPgrbi
        '
        Me.ButtonPDMCPgrbi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMCPgrbi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonPDMCPgrbi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMCPgrbi.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMCPgrbi.Location = New System.Drawing.Point(959, 12)
        Me.ButtonPDMCPgrbi.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPDMCPgrbi.Name = "ButtonPDMCPgrbi"
        Me.ButtonPDMCPgrbi.Size = New System.Drawing.Size(219, 41)
        Me.ButtonPDMCPgrbi.TabIndex = 48
        Me.ButtonPDMCPgrbi.Text = "GIRO Receiving Bank ID"
        Me.ButtonPDMCPgrbi.UseVisualStyleBackColor = False
        '
        'TabControl3
        '
        Me.TabControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.Location = New System.Drawing.Point(15, 206)
        Me.TabControl3.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(1160, 422)
        Me.TabControl3.TabIndex = 45
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.DataGridViewPDMCP)
        Me.TabPage5.Location = New System.Drawing.Point(4, 33)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage5.Size = New System.Drawing.Size(1152, 385)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Grid"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DataGridViewPDMCP
        '
        Me.DataGridViewPDMCP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPDMCP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cpbn, Me.cpba, Me.cpamount, Me.cprbi, Me.cppd, Me.cprr, Me.cpnic, Me.cpoic, Me.cpbrn, Me.cppn})
        Me.DataGridViewPDMCP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewPDMCP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewPDMCP.Location = New System.Drawing.Point(4, 4)
        Me.DataGridViewPDMCP.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridViewPDMCP.Name = "DataGridViewPDMCP"
        Me.DataGridViewPDMCP.RowHeadersWidth = 62
        Me.DataGridViewPDMCP.Size = New System.Drawing.Size(1144, 377)
        Me.DataGridViewPDMCP.TabIndex = 0
        '
        'cpbn
        '
        Me.cpbn.HeaderText = "Beneficiary Name *"
        Me.cpbn.MinimumWidth = 8
        Me.cpbn.Name = "cpbn"
        Me.cpbn.Width = 182
        '
        'cpba
        '
        Me.cpba.HeaderText = "Beneficiary Account *"
        Me.cpba.MinimumWidth = 8
        Me.cpba.Name = "cpba"
        Me.cpba.Width = 199
        '
        'cpamount
        '
        Me.cpamount.HeaderText = "Amount RM *"
        Me.cpamount.MinimumWidth = 8
        Me.cpamount.Name = "cpamount"
        Me.cpamount.Width = 138
        '
        'cprbi
        '
        Me.cprbi.HeaderText = "Receiving Bank ID *"
        Me.cprbi.MinimumWidth = 8
        Me.cprbi.Name = "cprbi"
        Me.cprbi.Width = 160
        '
        'cppd
        '
        Me.cppd.HeaderText = "Recipient Other Payment Details *"
        Me.cppd.MinimumWidth = 8
        Me.cppd.Name = "cppd"
        Me.cppd.Width = 203
        '
        'cprr
        '
        Me.cprr.HeaderText = "Recipient Reference *"
        Me.cprr.MinimumWidth = 8
        Me.cprr.Name = "cprr"
        Me.cprr.Width = 203
        '
        'cpnic
        '
        Me.cpnic.HeaderText = "New IC"
        Me.cpnic.MinimumWidth = 8
        Me.cpnic.Name = "cpnic"
        Me.cpnic.Width = 92
        '
        'cpoic
        '
        Me.cpoic.HeaderText = "Old IC"
        Me.cpoic.MinimumWidth = 8
        Me.cpoic.Name = "cpoic"
        Me.cpoic.Width = 69
        '
        'cpbrn
        '
        Me.cpbrn.HeaderText = "Business Reg No."
        Me.cpbrn.MinimumWidth = 8
        Me.cpbrn.Name = "cpbrn"
        Me.cpbrn.Width = 146
        '
        'cppn
        '
        Me.cppn.HeaderText = "Police ID / Army ID / Passport No."
        Me.cppn.MinimumWidth = 8
        Me.cppn.Name = "cppn"
        Me.cppn.Width = 191
        '
        'DateTimePickerPDMCPvaluedate
        '
        Me.DateTimePickerPDMCPvaluedate.CustomFormat = "yyMMdd"
        Me.DateTimePickerPDMCPvaluedate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.DateTimePickerPDMCPvaluedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerPDMCPvaluedate.Location = New System.Drawing.Point(301, 20)
        Me.DateTimePickerPDMCPvaluedate.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerPDMCPvaluedate.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerPDMCPvaluedate.Name = "DateTimePickerPDMCPvaluedate"
        Me.DateTimePickerPDMCPvaluedate.Size = New System.Drawing.Size(116, 28)
        Me.DateTimePickerPDMCPvaluedate.TabIndex = 44
        '
        'TextBoxPDMCPaccountname
        '
        Me.TextBoxPDMCPaccountname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMCPaccountname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPaccountname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPaccountname.Location = New System.Drawing.Point(477, 91)
        Me.TextBoxPDMCPaccountname.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMCPaccountname.Name = "TextBoxPDMCPaccountname"
        Me.TextBoxPDMCPaccountname.ReadOnly = True
        Me.TextBoxPDMCPaccountname.Size = New System.Drawing.Size(697, 29)
        Me.TextBoxPDMCPaccountname.TabIndex = 43
        '
        'TextBoxPDMCPdebitaccount
        '
        Me.TextBoxPDMCPdebitaccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPdebitaccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPdebitaccount.Location = New System.Drawing.Point(477, 57)
        Me.TextBoxPDMCPdebitaccount.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMCPdebitaccount.Name = "TextBoxPDMCPdebitaccount"
        Me.TextBoxPDMCPdebitaccount.ReadOnly = True
        Me.TextBoxPDMCPdebitaccount.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxPDMCPdebitaccount.TabIndex = 42
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Location = New System.Drawing.Point(171, 90)
        Me.Label93.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label93.Name = "Label93"
        Me.Label93.Padding = New System.Windows.Forms.Padding(4)
        Me.Label93.Size = New System.Drawing.Size(303, 31)
        Me.Label93.TabIndex = 41
        Me.Label93.Text = "Account Name"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.White
        Me.Label94.Location = New System.Drawing.Point(171, 55)
        Me.Label94.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label94.Name = "Label94"
        Me.Label94.Padding = New System.Windows.Forms.Padding(4)
        Me.Label94.Size = New System.Drawing.Size(303, 31)
        Me.Label94.TabIndex = 40
        Me.Label94.Text = "Debit Account"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.White
        Me.Label95.Location = New System.Drawing.Point(171, 18)
        Me.Label95.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label95.Name = "Label95"
        Me.Label95.Padding = New System.Windows.Forms.Padding(4)
        Me.Label95.Size = New System.Drawing.Size(128, 31)
        Me.Label95.TabIndex = 39
        Me.Label95.Text = "Value Date"
        '
        'ButtonPDMCPpgf
        '
        Me.ButtonPDMCPpgf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMCPpgf.BackColor = System.Drawing.Color.Gray
        Me.ButtonPDMCPpgf.Enabled = False
        Me.ButtonPDMCPpgf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMCPpgf.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMCPpgf.Location = New System.Drawing.Point(783, 12)
        Me.ButtonPDMCPpgf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPDMCPpgf.Name = "ButtonPDMCPpgf"
        Me.ButtonPDMCPpgf.Size = New System.Drawing.Size(167, 41)
        Me.ButtonPDMCPpgf.TabIndex = 32
        Me.ButtonPDMCPpgf.Text = "Preview GIRO File"
        Me.ButtonPDMCPpgf.UseVisualStyleBackColor = False
        '
        'PanelR
        '
        Me.PanelR.Controls.Add(Me.ButtonRPrint)
        Me.PanelR.Controls.Add(Me.ButtonRpdf)
        Me.PanelR.Controls.Add(Me.ButtonRexcel)
        Me.PanelR.Controls.Add(Me.WebBrowserR)
        Me.PanelR.Controls.Add(Me.TabControlR)
        Me.PanelR.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelR.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelR.Location = New System.Drawing.Point(0, 0)
        Me.PanelR.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelR.Name = "PanelR"
        Me.PanelR.Size = New System.Drawing.Size(1195, 685)
        Me.PanelR.TabIndex = 1
        '
        'ButtonRPrint
        '
        Me.ButtonRPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonRPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonRPrint.Location = New System.Drawing.Point(1011, 603)
        Me.ButtonRPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonRPrint.Name = "ButtonRPrint"
        Me.ButtonRPrint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonRPrint.TabIndex = 38
        Me.ButtonRPrint.Text = "Print"
        Me.ButtonRPrint.UseVisualStyleBackColor = False
        '
        'ButtonRpdf
        '
        Me.ButtonRpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonRpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonRpdf.Location = New System.Drawing.Point(229, 603)
        Me.ButtonRpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonRpdf.Name = "ButtonRpdf"
        Me.ButtonRpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonRpdf.TabIndex = 37
        Me.ButtonRpdf.Text = "PDF"
        Me.ButtonRpdf.UseVisualStyleBackColor = False
        '
        'ButtonRexcel
        '
        Me.ButtonRexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonRexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonRexcel.Location = New System.Drawing.Point(57, 603)
        Me.ButtonRexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonRexcel.Name = "ButtonRexcel"
        Me.ButtonRexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonRexcel.TabIndex = 36
        Me.ButtonRexcel.Text = "Excel"
        Me.ButtonRexcel.UseVisualStyleBackColor = False
        '
        'WebBrowserR
        '
        Me.WebBrowserR.AllowNavigation = False
        Me.WebBrowserR.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserR.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserR.Location = New System.Drawing.Point(17, 185)
        Me.WebBrowserR.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserR.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserR.Name = "WebBrowserR"
        Me.WebBrowserR.ScriptErrorsSuppressed = True
        Me.WebBrowserR.Size = New System.Drawing.Size(1160, 415)
        Me.WebBrowserR.TabIndex = 35
        Me.WebBrowserR.WebBrowserShortcutsEnabled = False
        '
        'TabControlR
        '
        Me.TabControlR.Controls.Add(Me.TabPageRG)
        Me.TabControlR.Controls.Add(Me.TabPageRJ)
        Me.TabControlR.Controls.Add(Me.TabPageRM)
        Me.TabControlR.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlR.Location = New System.Drawing.Point(24, 17)
        Me.TabControlR.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControlR.Name = "TabControlR"
        Me.TabControlR.SelectedIndex = 0
        Me.TabControlR.Size = New System.Drawing.Size(1033, 159)
        Me.TabControlR.TabIndex = 43
        '
        'TabPageRG
        '
        Me.TabPageRG.Controls.Add(Me.Label14)
        Me.TabPageRG.Controls.Add(Me.TextBoxRtitle)
        Me.TabPageRG.Controls.Add(Me.DateTimePickerRfrom)
        Me.TabPageRG.Controls.Add(Me.TextBoxRgiro)
        Me.TabPageRG.Controls.Add(Me.Label13)
        Me.TabPageRG.Controls.Add(Me.Label35)
        Me.TabPageRG.Controls.Add(Me.DateTimePickerRto)
        Me.TabPageRG.Controls.Add(Me.Label34)
        Me.TabPageRG.Controls.Add(Me.ButtonRfilter)
        Me.TabPageRG.Location = New System.Drawing.Point(4, 33)
        Me.TabPageRG.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPageRG.Name = "TabPageRG"
        Me.TabPageRG.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageRG.Size = New System.Drawing.Size(1025, 122)
        Me.TabPageRG.TabIndex = 0
        Me.TabPageRG.Text = "GIRO"
        Me.TabPageRG.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(20, 22)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Padding = New System.Windows.Forms.Padding(4)
        Me.Label14.Size = New System.Drawing.Size(148, 34)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "From Date"
        '
        'TextBoxRtitle
        '
        Me.TextBoxRtitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxRtitle.Location = New System.Drawing.Point(496, 73)
        Me.TextBoxRtitle.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRtitle.Name = "TextBoxRtitle"
        Me.TextBoxRtitle.Size = New System.Drawing.Size(233, 32)
        Me.TextBoxRtitle.TabIndex = 42
        '
        'DateTimePickerRfrom
        '
        Me.DateTimePickerRfrom.CustomFormat = "yyMMdd"
        Me.DateTimePickerRfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerRfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerRfrom.Location = New System.Drawing.Point(172, 23)
        Me.DateTimePickerRfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerRfrom.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerRfrom.Name = "DateTimePickerRfrom"
        Me.DateTimePickerRfrom.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerRfrom.TabIndex = 29
        '
        'TextBoxRgiro
        '
        Me.TextBoxRgiro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRgiro.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxRgiro.Location = New System.Drawing.Point(171, 73)
        Me.TextBoxRgiro.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRgiro.Name = "TextBoxRgiro"
        Me.TextBoxRgiro.Size = New System.Drawing.Size(205, 32)
        Me.TextBoxRgiro.TabIndex = 41
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(377, 22)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(4)
        Me.Label13.Size = New System.Drawing.Size(113, 34)
        Me.Label13.TabIndex = 30
        Me.Label13.Text = "To Date"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(380, 71)
        Me.Label35.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Padding = New System.Windows.Forms.Padding(4)
        Me.Label35.Size = New System.Drawing.Size(113, 34)
        Me.Label35.TabIndex = 40
        Me.Label35.Text = "Title"
        '
        'DateTimePickerRto
        '
        Me.DateTimePickerRto.CustomFormat = "yyMMdd"
        Me.DateTimePickerRto.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerRto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerRto.Location = New System.Drawing.Point(495, 23)
        Me.DateTimePickerRto.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerRto.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerRto.Name = "DateTimePickerRto"
        Me.DateTimePickerRto.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerRto.TabIndex = 31
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label34.ForeColor = System.Drawing.Color.White
        Me.Label34.Location = New System.Drawing.Point(20, 71)
        Me.Label34.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.Padding = New System.Windows.Forms.Padding(4)
        Me.Label34.Size = New System.Drawing.Size(148, 34)
        Me.Label34.TabIndex = 39
        Me.Label34.Text = "GIRO Batch"
        '
        'ButtonRfilter
        '
        Me.ButtonRfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonRfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonRfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonRfilter.Location = New System.Drawing.Point(737, 69)
        Me.ButtonRfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonRfilter.Name = "ButtonRfilter"
        Me.ButtonRfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonRfilter.TabIndex = 34
        Me.ButtonRfilter.Text = "Filter"
        Me.ButtonRfilter.UseVisualStyleBackColor = False
        '
        'TabPageRJ
        '
        Me.TabPageRJ.Controls.Add(Me.ButtonRJfilter)
        Me.TabPageRJ.Controls.Add(Me.Label69)
        Me.TabPageRJ.Controls.Add(Me.TextBoxRJtitle)
        Me.TabPageRJ.Controls.Add(Me.DateTimePickerRJfrom)
        Me.TabPageRJ.Controls.Add(Me.TextBoxRJOM)
        Me.TabPageRJ.Controls.Add(Me.Label70)
        Me.TabPageRJ.Controls.Add(Me.Label71)
        Me.TabPageRJ.Controls.Add(Me.DateTimePickerRJto)
        Me.TabPageRJ.Controls.Add(Me.Label72)
        Me.TabPageRJ.Location = New System.Drawing.Point(4, 33)
        Me.TabPageRJ.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPageRJ.Name = "TabPageRJ"
        Me.TabPageRJ.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageRJ.Size = New System.Drawing.Size(1025, 122)
        Me.TabPageRJ.TabIndex = 1
        Me.TabPageRJ.Text = "JomPAY"
        Me.TabPageRJ.UseVisualStyleBackColor = True
        '
        'ButtonRJfilter
        '
        Me.ButtonRJfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRJfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonRJfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonRJfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonRJfilter.Location = New System.Drawing.Point(737, 68)
        Me.ButtonRJfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonRJfilter.Name = "ButtonRJfilter"
        Me.ButtonRJfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonRJfilter.TabIndex = 60
        Me.ButtonRJfilter.Text = "Filter"
        Me.ButtonRJfilter.UseVisualStyleBackColor = False
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label69.ForeColor = System.Drawing.Color.White
        Me.Label69.Location = New System.Drawing.Point(20, 18)
        Me.Label69.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Padding = New System.Windows.Forms.Padding(4)
        Me.Label69.Size = New System.Drawing.Size(161, 34)
        Me.Label69.TabIndex = 52
        Me.Label69.Text = "From Date"
        '
        'TextBoxRJtitle
        '
        Me.TextBoxRJtitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRJtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxRJtitle.Location = New System.Drawing.Point(517, 69)
        Me.TextBoxRJtitle.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRJtitle.Name = "TextBoxRJtitle"
        Me.TextBoxRJtitle.Size = New System.Drawing.Size(211, 32)
        Me.TextBoxRJtitle.TabIndex = 59
        '
        'DateTimePickerRJfrom
        '
        Me.DateTimePickerRJfrom.CustomFormat = "yyMMdd"
        Me.DateTimePickerRJfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerRJfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerRJfrom.Location = New System.Drawing.Point(184, 20)
        Me.DateTimePickerRJfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerRJfrom.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerRJfrom.Name = "DateTimePickerRJfrom"
        Me.DateTimePickerRJfrom.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerRJfrom.TabIndex = 53
        '
        'TextBoxRJOM
        '
        Me.TextBoxRJOM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRJOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxRJOM.Location = New System.Drawing.Point(183, 69)
        Me.TextBoxRJOM.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRJOM.Name = "TextBoxRJOM"
        Me.TextBoxRJOM.Size = New System.Drawing.Size(182, 32)
        Me.TextBoxRJOM.TabIndex = 58
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Location = New System.Drawing.Point(379, 18)
        Me.Label70.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.Padding = New System.Windows.Forms.Padding(4)
        Me.Label70.Size = New System.Drawing.Size(136, 34)
        Me.Label70.TabIndex = 54
        Me.Label70.Text = "To Date"
        '
        'Label71
        '
        Me.Label71.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label71.ForeColor = System.Drawing.Color.White
        Me.Label71.Location = New System.Drawing.Point(380, 68)
        Me.Label71.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Padding = New System.Windows.Forms.Padding(4)
        Me.Label71.Size = New System.Drawing.Size(136, 34)
        Me.Label71.TabIndex = 57
        Me.Label71.Text = "Title"
        '
        'DateTimePickerRJto
        '
        Me.DateTimePickerRJto.CustomFormat = "yyMMdd"
        Me.DateTimePickerRJto.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerRJto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerRJto.Location = New System.Drawing.Point(517, 20)
        Me.DateTimePickerRJto.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerRJto.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerRJto.Name = "DateTimePickerRJto"
        Me.DateTimePickerRJto.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerRJto.TabIndex = 55
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label72.ForeColor = System.Drawing.Color.White
        Me.Label72.Location = New System.Drawing.Point(20, 68)
        Me.Label72.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Padding = New System.Windows.Forms.Padding(4)
        Me.Label72.Size = New System.Drawing.Size(161, 34)
        Me.Label72.TabIndex = 56
        Me.Label72.Text = "JomPAY Batch"
        '
        'TabPageRM
        '
        Me.TabPageRM.Controls.Add(Me.ButtonRMfilter)
        Me.TabPageRM.Controls.Add(Me.Label73)
        Me.TabPageRM.Controls.Add(Me.TextBoxRMtitle)
        Me.TabPageRM.Controls.Add(Me.DateTimePickerRMfrom)
        Me.TabPageRM.Controls.Add(Me.TextBoxRMGEB)
        Me.TabPageRM.Controls.Add(Me.Label74)
        Me.TabPageRM.Controls.Add(Me.Label75)
        Me.TabPageRM.Controls.Add(Me.DateTimePickerRMto)
        Me.TabPageRM.Controls.Add(Me.Label76)
        Me.TabPageRM.Location = New System.Drawing.Point(4, 33)
        Me.TabPageRM.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPageRM.Name = "TabPageRM"
        Me.TabPageRM.Size = New System.Drawing.Size(1025, 122)
        Me.TabPageRM.TabIndex = 2
        Me.TabPageRM.Text = "MGeB"
        Me.TabPageRM.UseVisualStyleBackColor = True
        '
        'ButtonRMfilter
        '
        Me.ButtonRMfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRMfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonRMfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonRMfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonRMfilter.Location = New System.Drawing.Point(741, 66)
        Me.ButtonRMfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonRMfilter.Name = "ButtonRMfilter"
        Me.ButtonRMfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonRMfilter.TabIndex = 69
        Me.ButtonRMfilter.Text = "Filter"
        Me.ButtonRMfilter.UseVisualStyleBackColor = False
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label73.ForeColor = System.Drawing.Color.White
        Me.Label73.Location = New System.Drawing.Point(24, 17)
        Me.Label73.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Padding = New System.Windows.Forms.Padding(4)
        Me.Label73.Size = New System.Drawing.Size(161, 34)
        Me.Label73.TabIndex = 61
        Me.Label73.Text = "From Date"
        '
        'TextBoxRMtitle
        '
        Me.TextBoxRMtitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRMtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxRMtitle.Location = New System.Drawing.Point(521, 68)
        Me.TextBoxRMtitle.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRMtitle.Name = "TextBoxRMtitle"
        Me.TextBoxRMtitle.Size = New System.Drawing.Size(211, 32)
        Me.TextBoxRMtitle.TabIndex = 68
        '
        'DateTimePickerRMfrom
        '
        Me.DateTimePickerRMfrom.CustomFormat = "yyMMdd"
        Me.DateTimePickerRMfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerRMfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerRMfrom.Location = New System.Drawing.Point(188, 18)
        Me.DateTimePickerRMfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerRMfrom.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerRMfrom.Name = "DateTimePickerRMfrom"
        Me.DateTimePickerRMfrom.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerRMfrom.TabIndex = 62
        '
        'TextBoxRMGEB
        '
        Me.TextBoxRMGEB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRMGEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxRMGEB.Location = New System.Drawing.Point(187, 68)
        Me.TextBoxRMGEB.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxRMGEB.Name = "TextBoxRMGEB"
        Me.TextBoxRMGEB.Size = New System.Drawing.Size(182, 32)
        Me.TextBoxRMGEB.TabIndex = 67
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label74.ForeColor = System.Drawing.Color.White
        Me.Label74.Location = New System.Drawing.Point(383, 17)
        Me.Label74.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.Padding = New System.Windows.Forms.Padding(4)
        Me.Label74.Size = New System.Drawing.Size(136, 34)
        Me.Label74.TabIndex = 63
        Me.Label74.Text = "To Date"
        '
        'Label75
        '
        Me.Label75.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label75.ForeColor = System.Drawing.Color.White
        Me.Label75.Location = New System.Drawing.Point(384, 66)
        Me.Label75.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Padding = New System.Windows.Forms.Padding(4)
        Me.Label75.Size = New System.Drawing.Size(136, 34)
        Me.Label75.TabIndex = 66
        Me.Label75.Text = "Payment"
        '
        'DateTimePickerRMto
        '
        Me.DateTimePickerRMto.CustomFormat = "yyMMdd"
        Me.DateTimePickerRMto.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerRMto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerRMto.Location = New System.Drawing.Point(521, 18)
        Me.DateTimePickerRMto.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerRMto.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerRMto.Name = "DateTimePickerRMto"
        Me.DateTimePickerRMto.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerRMto.TabIndex = 64
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label76.ForeColor = System.Drawing.Color.White
        Me.Label76.Location = New System.Drawing.Point(24, 66)
        Me.Label76.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label76.Name = "Label76"
        Me.Label76.Padding = New System.Windows.Forms.Padding(4)
        Me.Label76.Size = New System.Drawing.Size(161, 34)
        Me.Label76.TabIndex = 65
        Me.Label76.Text = "MGeB Batch"
        '
        'PanelMF
        '
        Me.PanelMF.Controls.Add(Me.ComboBoxMFrbi)
        Me.PanelMF.Controls.Add(Me.Label32)
        Me.PanelMF.Controls.Add(Me.TextBoxMFpd)
        Me.PanelMF.Controls.Add(Me.Label31)
        Me.PanelMF.Controls.Add(Me.TextBoxMFba)
        Me.PanelMF.Controls.Add(Me.Label30)
        Me.PanelMF.Controls.Add(Me.ButtonMFfilter)
        Me.PanelMF.Controls.Add(Me.TextBoxMFbn)
        Me.PanelMF.Controls.Add(Me.Label29)
        Me.PanelMF.Controls.Add(Me.ButtonMFPrint)
        Me.PanelMF.Controls.Add(Me.ButtonMFpdf)
        Me.PanelMF.Controls.Add(Me.ButtonMFexcel)
        Me.PanelMF.Controls.Add(Me.WebBrowserMF)
        Me.PanelMF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMF.Location = New System.Drawing.Point(0, 0)
        Me.PanelMF.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelMF.Name = "PanelMF"
        Me.PanelMF.Size = New System.Drawing.Size(1195, 685)
        Me.PanelMF.TabIndex = 39
        '
        'ComboBoxMFrbi
        '
        Me.ComboBoxMFrbi.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxMFrbi.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.ComboBoxMFrbi.FormattingEnabled = True
        Me.ComboBoxMFrbi.Location = New System.Drawing.Point(364, 70)
        Me.ComboBoxMFrbi.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxMFrbi.Name = "ComboBoxMFrbi"
        Me.ComboBoxMFrbi.Size = New System.Drawing.Size(616, 34)
        Me.ComboBoxMFrbi.TabIndex = 71
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.Location = New System.Drawing.Point(32, 69)
        Me.Label32.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(4)
        Me.Label32.Size = New System.Drawing.Size(328, 34)
        Me.Label32.TabIndex = 55
        Me.Label32.Text = "Receiving Bank ID"
        '
        'TextBoxMFpd
        '
        Me.TextBoxMFpd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFpd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFpd.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMFpd.Location = New System.Drawing.Point(364, 116)
        Me.TextBoxMFpd.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMFpd.Name = "TextBoxMFpd"
        Me.TextBoxMFpd.Size = New System.Drawing.Size(617, 32)
        Me.TextBoxMFpd.TabIndex = 54
        Me.TextBoxMFpd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(32, 114)
        Me.Label31.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.Padding = New System.Windows.Forms.Padding(4)
        Me.Label31.Size = New System.Drawing.Size(328, 34)
        Me.Label31.TabIndex = 53
        Me.Label31.Text = "Recipient Other Payment Details"
        '
        'TextBoxMFba
        '
        Me.TextBoxMFba.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFba.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFba.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMFba.Location = New System.Drawing.Point(707, 25)
        Me.TextBoxMFba.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMFba.Name = "TextBoxMFba"
        Me.TextBoxMFba.Size = New System.Drawing.Size(274, 32)
        Me.TextBoxMFba.TabIndex = 52
        Me.TextBoxMFba.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label30.ForeColor = System.Drawing.Color.White
        Me.Label30.Location = New System.Drawing.Point(491, 23)
        Me.Label30.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.Padding = New System.Windows.Forms.Padding(4)
        Me.Label30.Size = New System.Drawing.Size(213, 34)
        Me.Label30.TabIndex = 51
        Me.Label30.Text = "Beneficiary Account"
        '
        'ButtonMFfilter
        '
        Me.ButtonMFfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMFfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonMFfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonMFfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonMFfilter.Location = New System.Drawing.Point(992, 114)
        Me.ButtonMFfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMFfilter.Name = "ButtonMFfilter"
        Me.ButtonMFfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonMFfilter.TabIndex = 50
        Me.ButtonMFfilter.Text = "Filter"
        Me.ButtonMFfilter.UseVisualStyleBackColor = False
        '
        'TextBoxMFbn
        '
        Me.TextBoxMFbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFbn.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMFbn.Location = New System.Drawing.Point(364, 25)
        Me.TextBoxMFbn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMFbn.Name = "TextBoxMFbn"
        Me.TextBoxMFbn.Size = New System.Drawing.Size(121, 32)
        Me.TextBoxMFbn.TabIndex = 49
        Me.TextBoxMFbn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label29.ForeColor = System.Drawing.Color.White
        Me.Label29.Location = New System.Drawing.Point(32, 23)
        Me.Label29.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Padding = New System.Windows.Forms.Padding(4)
        Me.Label29.Size = New System.Drawing.Size(328, 34)
        Me.Label29.TabIndex = 48
        Me.Label29.Text = "Beneficiary Name"
        '
        'ButtonMFPrint
        '
        Me.ButtonMFPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMFPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMFPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonMFPrint.Location = New System.Drawing.Point(1011, 619)
        Me.ButtonMFPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMFPrint.Name = "ButtonMFPrint"
        Me.ButtonMFPrint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonMFPrint.TabIndex = 47
        Me.ButtonMFPrint.Text = "Print"
        Me.ButtonMFPrint.UseVisualStyleBackColor = False
        '
        'ButtonMFpdf
        '
        Me.ButtonMFpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonMFpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMFpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonMFpdf.Location = New System.Drawing.Point(229, 616)
        Me.ButtonMFpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMFpdf.Name = "ButtonMFpdf"
        Me.ButtonMFpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonMFpdf.TabIndex = 46
        Me.ButtonMFpdf.Text = "PDF"
        Me.ButtonMFpdf.UseVisualStyleBackColor = False
        '
        'ButtonMFexcel
        '
        Me.ButtonMFexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonMFexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMFexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonMFexcel.Location = New System.Drawing.Point(57, 616)
        Me.ButtonMFexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMFexcel.Name = "ButtonMFexcel"
        Me.ButtonMFexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonMFexcel.TabIndex = 45
        Me.ButtonMFexcel.Text = "Excel"
        Me.ButtonMFexcel.UseVisualStyleBackColor = False
        '
        'WebBrowserMF
        '
        Me.WebBrowserMF.AllowNavigation = False
        Me.WebBrowserMF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserMF.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserMF.Location = New System.Drawing.Point(17, 167)
        Me.WebBrowserMF.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserMF.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserMF.Name = "WebBrowserMF"
        Me.WebBrowserMF.ScriptErrorsSuppressed = True
        Me.WebBrowserMF.Size = New System.Drawing.Size(1160, 435)
        Me.WebBrowserMF.TabIndex = 44
        Me.WebBrowserMF.WebBrowserShortcutsEnabled = False
        '
        'PanelTC
        '
        Me.PanelTC.Controls.Add(Me.ButtonTCMGEB)
        Me.PanelTC.Controls.Add(Me.ButtonTCJOMPAY)
        Me.PanelTC.Controls.Add(Me.ButtonTCGIRO)
        Me.PanelTC.Controls.Add(Me.ButtonTCMMPC)
        Me.PanelTC.Controls.Add(Me.WebBrowserTC)
        Me.PanelTC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTC.Location = New System.Drawing.Point(0, 0)
        Me.PanelTC.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelTC.Name = "PanelTC"
        Me.PanelTC.Size = New System.Drawing.Size(1195, 685)
        Me.PanelTC.TabIndex = 48
        '
        'ButtonTCMGEB
        '
        Me.ButtonTCMGEB.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonTCMGEB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTCMGEB.ForeColor = System.Drawing.Color.White
        Me.ButtonTCMGEB.Location = New System.Drawing.Point(719, 14)
        Me.ButtonTCMGEB.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonTCMGEB.Name = "ButtonTCMGEB"
        Me.ButtonTCMGEB.Size = New System.Drawing.Size(164, 46)
        Me.ButtonTCMGEB.TabIndex = 75
        Me.ButtonTCMGEB.Text = "MGeB"
        Me.ButtonTCMGEB.UseVisualStyleBackColor = False
        Me.ButtonTCMGEB.Visible = False
        '
        'ButtonTCJOMPAY
        '
        Me.ButtonTCJOMPAY.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonTCJOMPAY.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTCJOMPAY.ForeColor = System.Drawing.Color.White
        Me.ButtonTCJOMPAY.Location = New System.Drawing.Point(547, 14)
        Me.ButtonTCJOMPAY.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonTCJOMPAY.Name = "ButtonTCJOMPAY"
        Me.ButtonTCJOMPAY.Size = New System.Drawing.Size(164, 46)
        Me.ButtonTCJOMPAY.TabIndex = 74
        Me.ButtonTCJOMPAY.Text = "JomPAY"
        Me.ButtonTCJOMPAY.UseVisualStyleBackColor = False
        '
        'ButtonTCGIRO
        '
        Me.ButtonTCGIRO.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonTCGIRO.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTCGIRO.ForeColor = System.Drawing.Color.White
        Me.ButtonTCGIRO.Location = New System.Drawing.Point(375, 14)
        Me.ButtonTCGIRO.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonTCGIRO.Name = "ButtonTCGIRO"
        Me.ButtonTCGIRO.Size = New System.Drawing.Size(164, 46)
        Me.ButtonTCGIRO.TabIndex = 73
        Me.ButtonTCGIRO.Text = "GIRO"
        Me.ButtonTCGIRO.UseVisualStyleBackColor = False
        '
        'ButtonTCMMPC
        '
        Me.ButtonTCMMPC.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonTCMMPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonTCMMPC.ForeColor = System.Drawing.Color.White
        Me.ButtonTCMMPC.Location = New System.Drawing.Point(203, 14)
        Me.ButtonTCMMPC.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonTCMMPC.Name = "ButtonTCMMPC"
        Me.ButtonTCMMPC.Size = New System.Drawing.Size(164, 46)
        Me.ButtonTCMMPC.TabIndex = 72
        Me.ButtonTCMMPC.Text = "MMPCT"
        Me.ButtonTCMMPC.UseVisualStyleBackColor = False
        '
        'WebBrowserTC
        '
        Me.WebBrowserTC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserTC.Location = New System.Drawing.Point(19, 68)
        Me.WebBrowserTC.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserTC.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserTC.Name = "WebBrowserTC"
        Me.WebBrowserTC.Size = New System.Drawing.Size(1159, 602)
        Me.WebBrowserTC.TabIndex = 1
        '
        'PanelFO
        '
        Me.PanelFO.Controls.Add(Me.Panel4)
        Me.PanelFO.Controls.Add(Me.Panel3)
        Me.PanelFO.Controls.Add(Me.Panel2)
        Me.PanelFO.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFO.Location = New System.Drawing.Point(0, 0)
        Me.PanelFO.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelFO.Name = "PanelFO"
        Me.PanelFO.Size = New System.Drawing.Size(1195, 685)
        Me.PanelFO.TabIndex = 38
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.Label104)
        Me.Panel4.Controls.Add(Me.RadioButtonFO_mgeb1)
        Me.Panel4.Controls.Add(Me.Button_mgeb)
        Me.Panel4.Controls.Add(Me.RadioButtonFO_mgeb2)
        Me.Panel4.Controls.Add(Me.TextBox_mgeb)
        Me.Panel4.Location = New System.Drawing.Point(24, 453)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1025, 206)
        Me.Panel4.TabIndex = 14
        '
        'Label104
        '
        Me.Label104.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label104.AutoSize = True
        Me.Label104.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.Location = New System.Drawing.Point(13, 20)
        Me.Label104.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(399, 31)
        Me.Label104.TabIndex = 7
        Me.Label104.Text = "When I generated a MGeB file..."
        '
        'RadioButtonFO_mgeb1
        '
        Me.RadioButtonFO_mgeb1.AutoSize = True
        Me.RadioButtonFO_mgeb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonFO_mgeb1.Location = New System.Drawing.Point(76, 74)
    End Sub

End Class
