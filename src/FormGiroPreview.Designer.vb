<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGiroPreview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelPDMCP = New System.Windows.Forms.Panel()
        Me.TextBoxError = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonPDMCPgenerateNE = New System.Windows.Forms.Button()
        Me.ButtonPDMCPCancel = New System.Windows.Forms.Button()
        Me.ButtonPDMCPgenerate = New System.Windows.Forms.Button()
        Me.TextBoxPDMCPtitle = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridViewPDMCP = New System.Windows.Forms.DataGridView()
        Me.cpbn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpamount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cprbi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cppd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cprr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpnic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpoic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpbrn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cppn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TextBoxPDMCPaccountname = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMCPdebitaccount = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DateTimePickerPDMCPvaluedate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxPDMCPopd = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBoxPDMCPrrp = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBoxPDMCPtotal = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.SaveFileDialogMizuho = New System.Windows.Forms.SaveFileDialog()
        Me.PanelPDMCP.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridViewPDMCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelPDMCP
        '
        Me.PanelPDMCP.BackColor = System.Drawing.Color.SteelBlue
        Me.PanelPDMCP.Controls.Add(Me.TextBoxError)
        Me.PanelPDMCP.Controls.Add(Me.Label2)
        Me.PanelPDMCP.Controls.Add(Me.Label1)
        Me.PanelPDMCP.Controls.Add(Me.ButtonPDMCPgenerateNE)
        Me.PanelPDMCP.Controls.Add(Me.ButtonPDMCPCancel)
        Me.PanelPDMCP.Controls.Add(Me.ButtonPDMCPgenerate)
        Me.PanelPDMCP.Controls.Add(Me.TextBoxPDMCPtitle)
        Me.PanelPDMCP.Controls.Add(Me.Label80)
        Me.PanelPDMCP.Controls.Add(Me.TabControl3)
        Me.PanelPDMCP.Controls.Add(Me.TextBoxPDMCPaccountname)
        Me.PanelPDMCP.Controls.Add(Me.TextBoxPDMCPdebitaccount)
        Me.PanelPDMCP.Controls.Add(Me.Label93)
        Me.PanelPDMCP.Controls.Add(Me.Label94)
        Me.PanelPDMCP.Controls.Add(Me.Label95)
        Me.PanelPDMCP.Controls.Add(Me.Panel1)
        Me.PanelPDMCP.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelPDMCP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPDMCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelPDMCP.Location = New System.Drawing.Point(5, 5)
        Me.PanelPDMCP.Name = "PanelPDMCP"
        Me.PanelPDMCP.Size = New System.Drawing.Size(974, 521)
        Me.PanelPDMCP.TabIndex = 68
        '
        'TextBoxError
        '
        Me.TextBoxError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxError.Location = New System.Drawing.Point(11, 424)
        Me.TextBoxError.Multiline = True
        Me.TextBoxError.Name = "TextBoxError"
        Me.TextBoxError.ReadOnly = True
        Me.TextBoxError.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxError.Size = New System.Drawing.Size(948, 97)
        Me.TextBoxError.TabIndex = 71
        Me.TextBoxError.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(15, 426)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(428, 18)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "Please ensure Beneficiary Account No. and ID No. are accurate."
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(2)
        Me.Label1.Size = New System.Drawing.Size(974, 31)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "GIRO Validation PASSED"
        '
        'ButtonPDMCPgenerateNE
        '
        Me.ButtonPDMCPgenerateNE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMCPgenerateNE.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonPDMCPgenerateNE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMCPgenerateNE.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMCPgenerateNE.Location = New System.Drawing.Point(14, 480)
        Me.ButtonPDMCPgenerateNE.Name = "ButtonPDMCPgenerateNE"
        Me.ButtonPDMCPgenerateNE.Size = New System.Drawing.Size(244, 33)
        Me.ButtonPDMCPgenerateNE.TabIndex = 67
        Me.ButtonPDMCPgenerateNE.Text = "Generate Non-encrypted GIRO File"
        Me.ButtonPDMCPgenerateNE.UseVisualStyleBackColor = False
        '
        'ButtonPDMCPCancel
        '
        Me.ButtonPDMCPCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMCPCancel.BackColor = System.Drawing.Color.DarkGray
        Me.ButtonPDMCPCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMCPCancel.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMCPCancel.Location = New System.Drawing.Point(795, 480)
        Me.ButtonPDMCPCancel.Name = "ButtonPDMCPCancel"
        Me.ButtonPDMCPCancel.Size = New System.Drawing.Size(164, 33)
        Me.ButtonPDMCPCancel.TabIndex = 48
        Me.ButtonPDMCPCancel.Text = "Cancel"
        Me.ButtonPDMCPCancel.UseVisualStyleBackColor = False
        '
        'ButtonPDMCPgenerate
        '
        Me.ButtonPDMCPgenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMCPgenerate.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonPDMCPgenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMCPgenerate.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMCPgenerate.Location = New System.Drawing.Point(276, 480)
        Me.ButtonPDMCPgenerate.Name = "ButtonPDMCPgenerate"
        Me.ButtonPDMCPgenerate.Size = New System.Drawing.Size(197, 33)
        Me.ButtonPDMCPgenerate.TabIndex = 32
        Me.ButtonPDMCPgenerate.Text = "Generate Encrypted GIRO File"
        Me.ButtonPDMCPgenerate.UseVisualStyleBackColor = False
        '
        'TextBoxPDMCPtitle
        '
        Me.TextBoxPDMCPtitle.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxPDMCPtitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPtitle.Enabled = False
        Me.TextBoxPDMCPtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPtitle.Location = New System.Drawing.Point(491, 89)
        Me.TextBoxPDMCPtitle.Name = "TextBoxPDMCPtitle"
        Me.TextBoxPDMCPtitle.ReadOnly = True
        Me.TextBoxPDMCPtitle.Size = New System.Drawing.Size(187, 29)
        Me.TextBoxPDMCPtitle.TabIndex = 51
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label80.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.White
        Me.Label80.Location = New System.Drawing.Point(414, 88)
        Me.Label80.Margin = New System.Windows.Forms.Padding(5)
        Me.Label80.Name = "Label80"
        Me.Label80.Padding = New System.Windows.Forms.Padding(3)
        Me.Label80.Size = New System.Drawing.Size(75, 25)
        Me.Label80.TabIndex = 50
        Me.Label80.Text = "Title"
        '
        'TabControl3
        '
        Me.TabControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.Location = New System.Drawing.Point(11, 212)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(948, 206)
        Me.TabControl3.TabIndex = 45
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.DataGridViewPDMCP)
        Me.TabPage5.Location = New System.Drawing.Point(4, 33)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(940, 169)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Grid"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DataGridViewPDMCP
        '
        Me.DataGridViewPDMCP.AllowUserToAddRows = False
        Me.DataGridViewPDMCP.AllowUserToDeleteRows = False
        Me.DataGridViewPDMCP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPDMCP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cpbn, Me.cpba, Me.cpamount, Me.cprbi, Me.cppd, Me.cprr, Me.cpnic, Me.cpoic, Me.cpbrn, Me.cppn})
        Me.DataGridViewPDMCP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewPDMCP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewPDMCP.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewPDMCP.Name = "DataGridViewPDMCP"
        Me.DataGridViewPDMCP.ReadOnly = True
        Me.DataGridViewPDMCP.RowHeadersVisible = False
        Me.DataGridViewPDMCP.RowHeadersWidth = 51
        Me.DataGridViewPDMCP.Size = New System.Drawing.Size(934, 163)
        Me.DataGridViewPDMCP.TabIndex = 0
        '
        'cpbn
        '
        Me.cpbn.HeaderText = "Beneficiary Name *"
        Me.cpbn.MinimumWidth = 6
        Me.cpbn.Name = "cpbn"
        Me.cpbn.ReadOnly = True
        Me.cpbn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpbn.Width = 159
        '
        'cpba
        '
        Me.cpba.HeaderText = "Beneficiary Account *"
        Me.cpba.MinimumWidth = 6
        Me.cpba.Name = "cpba"
        Me.cpba.ReadOnly = True
        Me.cpba.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpba.Width = 176
        '
        'cpamount
        '
        Me.cpamount.HeaderText = "Amount RM *"
        Me.cpamount.MinimumWidth = 6
        Me.cpamount.Name = "cpamount"
        Me.cpamount.ReadOnly = True
        Me.cpamount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpamount.Width = 115
        '
        'cprbi
        '
        Me.cprbi.HeaderText = "Receiving Bank ID *"
        Me.cprbi.MinimumWidth = 6
        Me.cprbi.Name = "cprbi"
        Me.cprbi.ReadOnly = True
        Me.cprbi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cprbi.Width = 137
        '
        'cppd
        '
        Me.cppd.HeaderText = "Recipient Other Payment Details *"
        Me.cppd.MinimumWidth = 6
        Me.cppd.Name = "cppd"
        Me.cppd.ReadOnly = True
        Me.cppd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cppd.Width = 180
        '
        'cprr
        '
        Me.cprr.HeaderText = "Recipient Reference *"
        Me.cprr.MinimumWidth = 6
        Me.cprr.Name = "cprr"
        Me.cprr.ReadOnly = True
        Me.cprr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cprr.Width = 180
        '
        'cpnic
        '
        Me.cpnic.HeaderText = "New IC"
        Me.cpnic.MinimumWidth = 6
        Me.cpnic.Name = "cpnic"
        Me.cpnic.ReadOnly = True
        Me.cpnic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpnic.Width = 69
        '
        'cpoic
        '
        Me.cpoic.HeaderText = "Old IC"
        Me.cpoic.MinimumWidth = 6
        Me.cpoic.Name = "cpoic"
        Me.cpoic.ReadOnly = True
        Me.cpoic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpoic.Width = 46
        '
        'cpbrn
        '
        Me.cpbrn.HeaderText = "Business Reg No."
        Me.cpbrn.MinimumWidth = 6
        Me.cpbrn.Name = "cpbrn"
        Me.cpbrn.ReadOnly = True
        Me.cpbrn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpbrn.Width = 123
        '
        'cppn
        '
        Me.cppn.HeaderText = "Police ID / Army ID / Passport No."
        Me.cppn.MinimumWidth = 6
        Me.cppn.Name = "cppn"
        Me.cppn.ReadOnly = True
        Me.cppn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cppn.Width = 168
        '
        'TextBoxPDMCPaccountname
        '
        Me.TextBoxPDMCPaccountname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMCPaccountname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPaccountname.Enabled = False
        Me.TextBoxPDMCPaccountname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPaccountname.Location = New System.Drawing.Point(245, 117)
        Me.TextBoxPDMCPaccountname.Name = "TextBoxPDMCPaccountname"
        Me.TextBoxPDMCPaccountname.ReadOnly = True
        Me.TextBoxPDMCPaccountname.Size = New System.Drawing.Size(601, 29)
        Me.TextBoxPDMCPaccountname.TabIndex = 43
        '
        'TextBoxPDMCPdebitaccount
        '
        Me.TextBoxPDMCPdebitaccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPdebitaccount.Enabled = False
        Me.TextBoxPDMCPdebitaccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPdebitaccount.Location = New System.Drawing.Point(245, 89)
        Me.TextBoxPDMCPdebitaccount.Name = "TextBoxPDMCPdebitaccount"
        Me.TextBoxPDMCPdebitaccount.ReadOnly = True
        Me.TextBoxPDMCPdebitaccount.Size = New System.Drawing.Size(167, 29)
        Me.TextBoxPDMCPdebitaccount.TabIndex = 42
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label93.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.Color.White
        Me.Label93.Location = New System.Drawing.Point(15, 116)
        Me.Label93.Margin = New System.Windows.Forms.Padding(5)
        Me.Label93.Name = "Label93"
        Me.Label93.Padding = New System.Windows.Forms.Padding(3)
        Me.Label93.Size = New System.Drawing.Size(227, 25)
        Me.Label93.TabIndex = 41
        Me.Label93.Text = "Account Name"
        '
        'Label94
        '
        Me.Label94.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label94.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label94.ForeColor = System.Drawing.Color.White
        Me.Label94.Location = New System.Drawing.Point(15, 88)
        Me.Label94.Margin = New System.Windows.Forms.Padding(5)
        Me.Label94.Name = "Label94"
        Me.Label94.Padding = New System.Windows.Forms.Padding(3)
        Me.Label94.Size = New System.Drawing.Size(227, 25)
        Me.Label94.TabIndex = 40
        Me.Label94.Text = "Debit Account"
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.White
        Me.Label95.Location = New System.Drawing.Point(15, 58)
        Me.Label95.Margin = New System.Windows.Forms.Padding(5)
        Me.Label95.Name = "Label95"
        Me.Label95.Padding = New System.Windows.Forms.Padding(3)
        Me.Label95.Size = New System.Drawing.Size(96, 25)
        Me.Label95.TabIndex = 39
        Me.Label95.Text = "Value Date"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.DateTimePickerPDMCPvaluedate)
        Me.Panel1.Controls.Add(Me.TextBoxPDMCPopd)
        Me.Panel1.Controls.Add(Me.Label77)
        Me.Panel1.Controls.Add(Me.TextBoxPDMCPrrp)
        Me.Panel1.Controls.Add(Me.Label78)
        Me.Panel1.Controls.Add(Me.TextBoxPDMCPtotal)
        Me.Panel1.Controls.Add(Me.Label81)
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(974, 158)
        Me.Panel1.TabIndex = 68
        '
        'DateTimePickerPDMCPvaluedate
        '
        Me.DateTimePickerPDMCPvaluedate.CalendarMonthBackground = System.Drawing.SystemColors.Control
        Me.DateTimePickerPDMCPvaluedate.CustomFormat = "yyMMdd"
        Me.DateTimePickerPDMCPvaluedate.Enabled = False
        Me.DateTimePickerPDMCPvaluedate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.DateTimePickerPDMCPvaluedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerPDMCPvaluedate.Location = New System.Drawing.Point(111, 12)
        Me.DateTimePickerPDMCPvaluedate.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerPDMCPvaluedate.Name = "DateTimePickerPDMCPvaluedate"
        Me.DateTimePickerPDMCPvaluedate.Size = New System.Drawing.Size(75, 24)
        Me.DateTimePickerPDMCPvaluedate.TabIndex = 67
        '
        'TextBoxPDMCPopd
        '
        Me.TextBoxPDMCPopd.AcceptsReturn = True
        Me.TextBoxPDMCPopd.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxPDMCPopd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPopd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPopd.Location = New System.Drawing.Point(245, 125)
        Me.TextBoxPDMCPopd.MaxLength = 20
        Me.TextBoxPDMCPopd.Name = "TextBoxPDMCPopd"
        Me.TextBoxPDMCPopd.ReadOnly = True
        Me.TextBoxPDMCPopd.Size = New System.Drawing.Size(167, 29)
        Me.TextBoxPDMCPopd.TabIndex = 77
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label77.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label77.ForeColor = System.Drawing.Color.White
        Me.Label77.Location = New System.Drawing.Point(15, 124)
        Me.Label77.Margin = New System.Windows.Forms.Padding(5)
        Me.Label77.Name = "Label77"
        Me.Label77.Padding = New System.Windows.Forms.Padding(3)
        Me.Label77.Size = New System.Drawing.Size(227, 25)
        Me.Label77.TabIndex = 76
        Me.Label77.Text = "Payer Other Payment Details"
        '
        'TextBoxPDMCPrrp
        '
        Me.TextBoxPDMCPrrp.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxPDMCPrrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPrrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPrrp.Location = New System.Drawing.Point(245, 97)
        Me.TextBoxPDMCPrrp.MaxLength = 20
        Me.TextBoxPDMCPrrp.Name = "TextBoxPDMCPrrp"
        Me.TextBoxPDMCPrrp.ReadOnly = True
        Me.TextBoxPDMCPrrp.Size = New System.Drawing.Size(167, 29)
        Me.TextBoxPDMCPrrp.TabIndex = 75
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label78.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label78.ForeColor = System.Drawing.Color.White
        Me.Label78.Location = New System.Drawing.Point(15, 96)
        Me.Label78.Margin = New System.Windows.Forms.Padding(5)
        Me.Label78.Name = "Label78"
        Me.Label78.Padding = New System.Windows.Forms.Padding(3)
        Me.Label78.Size = New System.Drawing.Size(227, 25)
        Me.Label78.TabIndex = 74
        Me.Label78.Text = "Payer Reference *"
        '
        'TextBoxPDMCPtotal
        '
        Me.TextBoxPDMCPtotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMCPtotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMCPtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMCPtotal.Location = New System.Drawing.Point(491, 96)
        Me.TextBoxPDMCPtotal.Name = "TextBoxPDMCPtotal"
        Me.TextBoxPDMCPtotal.ReadOnly = True
        Me.TextBoxPDMCPtotal.Size = New System.Drawing.Size(241, 29)
        Me.TextBoxPDMCPtotal.TabIndex = 73
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.ForeColor = System.Drawing.Color.White
        Me.Label81.Location = New System.Drawing.Point(414, 95)
        Me.Label81.Margin = New System.Windows.Forms.Padding(5)
        Me.Label81.Name = "Label81"
        Me.Label81.Padding = New System.Windows.Forms.Padding(3)
        Me.Label81.Size = New System.Drawing.Size(75, 25)
        Me.Label81.TabIndex = 72
        Me.Label81.Text = "Total RM"
        '
        'SaveFileDialogMizuho
        '
        Me.SaveFileDialogMizuho.Filter = "Mizuho Paysett (*.mzh) | *.mzh"
        '
        'FormGiroPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 531)
        Me.Controls.Add(Me.PanelPDMCP)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormGiroPreview"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview GIRO File"
        Me.PanelPDMCP.ResumeLayout(False)
        Me.PanelPDMCP.PerformLayout()
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DataGridViewPDMCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelPDMCP As Panel
    Friend WithEvents ButtonPDMCPCancel As Button
    Friend WithEvents TabControl3 As TabControl
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents DataGridViewPDMCP As DataGridView
    Friend WithEvents ButtonPDMCPgenerate As Button
    Friend WithEvents ButtonPDMCPgenerateNE As Button
    Friend WithEvents TextBoxPDMCPtitle As TextBox
    Friend WithEvents Label80 As Label
    Friend WithEvents TextBoxPDMCPaccountname As TextBox
    Friend WithEvents TextBoxPDMCPdebitaccount As TextBox
    Friend WithEvents Label93 As Label
    Friend WithEvents Label94 As Label
    Friend WithEvents Label95 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBoxError As TextBox
    Friend WithEvents TextBoxPDMCPopd As TextBox
    Friend WithEvents Label77 As Label
    Friend WithEvents TextBoxPDMCPrrp As TextBox
    Friend WithEvents Label78 As Label
    Friend WithEvents TextBoxPDMCPtotal As TextBox
    Friend WithEvents Label81 As Label
    Friend WithEvents SaveFileDialogMizuho As SaveFileDialog
    Friend WithEvents cpbn As DataGridViewTextBoxColumn
    Friend WithEvents cpba As DataGridViewTextBoxColumn
    Friend WithEvents cpamount As DataGridViewTextBoxColumn
    Friend WithEvents cprbi As DataGridViewTextBoxColumn
    Friend WithEvents cppd As DataGridViewTextBoxColumn
    Friend WithEvents cprr As DataGridViewTextBoxColumn
    Friend WithEvents cpnic As DataGridViewTextBoxColumn
    Friend WithEvents cpoic As DataGridViewTextBoxColumn
    Friend WithEvents cpbrn As DataGridViewTextBoxColumn
    Friend WithEvents cppn As DataGridViewTextBoxColumn
    Friend WithEvents DateTimePickerPDMCPvaluedate As DateTimePicker
End Class
