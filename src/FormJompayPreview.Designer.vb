<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormJompayPreview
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelJDMCP = New System.Windows.Forms.Panel()
        Me.TextBoxError = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonJDMCPgenerateNE = New System.Windows.Forms.Button()
        Me.ButtonJDMCPCancel = New System.Windows.Forms.Button()
        Me.ButtonJDMCPgenerate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataGridViewJDMCP = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBoxJDMCPopd = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TextBoxJDMCPrrp = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.TextBoxJDMCPtitle = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBoxJDMCPtotal = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.DateTimePickerJDMCPvaluedate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxJDMCPaccountname = New System.Windows.Forms.TextBox()
        Me.TextBoxJDMCPdebitaccount = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.SaveFileDialogDormeria = New System.Windows.Forms.SaveFileDialog()
        Me.jbcCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jbnCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jamountCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jrrnCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jarnCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelJDMCP.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.DataGridViewJDMCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelJDMCP
        '
        Me.PanelJDMCP.Controls.Add(Me.TextBoxError)
        Me.PanelJDMCP.Controls.Add(Me.Label1)
        Me.PanelJDMCP.Controls.Add(Me.ButtonJDMCPgenerateNE)
        Me.PanelJDMCP.Controls.Add(Me.ButtonJDMCPCancel)
        Me.PanelJDMCP.Controls.Add(Me.ButtonJDMCPgenerate)
        Me.PanelJDMCP.Controls.Add(Me.Label2)
        Me.PanelJDMCP.Controls.Add(Me.TabControl4)
        Me.PanelJDMCP.Controls.Add(Me.Panel1)
        Me.PanelJDMCP.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelJDMCP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelJDMCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelJDMCP.Location = New System.Drawing.Point(5, 5)
        Me.PanelJDMCP.Name = "PanelJDMCP"
        Me.PanelJDMCP.Size = New System.Drawing.Size(974, 521)
        Me.PanelJDMCP.TabIndex = 69
        '
        'TextBoxError
        '
        Me.TextBoxError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxError.Location = New System.Drawing.Point(11, 432)
        Me.TextBoxError.Multiline = True
        Me.TextBoxError.Name = "TextBoxError"
        Me.TextBoxError.ReadOnly = True
        Me.TextBoxError.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxError.Size = New System.Drawing.Size(948, 96)
        Me.TextBoxError.TabIndex = 76
        Me.TextBoxError.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(15, 433)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 15)
        Me.Label1.TabIndex = 75
        Me.Label1.Text = "Please ensure Biller Code are accurate."
        '
        'ButtonJDMCPgenerateNE
        '
        Me.ButtonJDMCPgenerateNE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMCPgenerateNE.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonJDMCPgenerateNE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMCPgenerateNE.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMCPgenerateNE.Location = New System.Drawing.Point(14, 487)
        Me.ButtonJDMCPgenerateNE.Name = "ButtonJDMCPgenerateNE"
        Me.ButtonJDMCPgenerateNE.Size = New System.Drawing.Size(244, 33)
        Me.ButtonJDMCPgenerateNE.TabIndex = 74
        Me.ButtonJDMCPgenerateNE.Text = "Generate Non-encrypted JomPAY File"
        Me.ButtonJDMCPgenerateNE.UseVisualStyleBackColor = False
        '
        'ButtonJDMCPCancel
        '
        Me.ButtonJDMCPCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMCPCancel.BackColor = System.Drawing.Color.DarkGray
        Me.ButtonJDMCPCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMCPCancel.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMCPCancel.Location = New System.Drawing.Point(795, 487)
        Me.ButtonJDMCPCancel.Name = "ButtonJDMCPCancel"
        Me.ButtonJDMCPCancel.Size = New System.Drawing.Size(164, 33)
        Me.ButtonJDMCPCancel.TabIndex = 73
        Me.ButtonJDMCPCancel.Text = "Cancel"
        Me.ButtonJDMCPCancel.UseVisualStyleBackColor = False
        '
        'ButtonJDMCPgenerate
        '
        Me.ButtonJDMCPgenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMCPgenerate.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonJDMCPgenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMCPgenerate.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMCPgenerate.Location = New System.Drawing.Point(276, 487)
        Me.ButtonJDMCPgenerate.Name = "ButtonJDMCPgenerate"
        Me.ButtonJDMCPgenerate.Size = New System.Drawing.Size(197, 33)
        Me.ButtonJDMCPgenerate.TabIndex = 72
        Me.ButtonJDMCPgenerate.Text = "Generate Encrypted JomPAY File"
        Me.ButtonJDMCPgenerate.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(2)
        Me.Label2.Size = New System.Drawing.Size(974, 31)
        Me.Label2.TabIndex = 70
        Me.Label2.Text = "JomPAY Validation PASSED"
        '
        'TabControl4
        '
        Me.TabControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl4.Controls.Add(Me.TabPage6)
        Me.TabControl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl4.Location = New System.Drawing.Point(11, 204)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(948, 222)
        Me.TabControl4.TabIndex = 45
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.DataGridViewJDMCP)
        Me.TabPage6.Location = New System.Drawing.Point(4, 27)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(940, 191)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Grid"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'DataGridViewJDMCP
        '
        Me.DataGridViewJDMCP.AllowUserToAddRows = False
        Me.DataGridViewJDMCP.AllowUserToDeleteRows = False
        Me.DataGridViewJDMCP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewJDMCP.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewJDMCP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewJDMCP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewJDMCP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.jbcCP, Me.jbnCP, Me.jamountCP, Me.jrrnCP, Me.jarnCP})
        Me.DataGridViewJDMCP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewJDMCP.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewJDMCP.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewJDMCP.MultiSelect = False
        Me.DataGridViewJDMCP.Name = "DataGridViewJDMCP"
        Me.DataGridViewJDMCP.ReadOnly = True
        Me.DataGridViewJDMCP.RowHeadersVisible = False
        Me.DataGridViewJDMCP.RowHeadersWidth = 62
        Me.DataGridViewJDMCP.Size = New System.Drawing.Size(934, 185)
        Me.DataGridViewJDMCP.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TextBoxJDMCPopd)
        Me.Panel1.Controls.Add(Me.Label82)
        Me.Panel1.Controls.Add(Me.TextBoxJDMCPrrp)
        Me.Panel1.Controls.Add(Me.Label83)
        Me.Panel1.Controls.Add(Me.TextBoxJDMCPtitle)
        Me.Panel1.Controls.Add(Me.Label85)
        Me.Panel1.Controls.Add(Me.TextBoxJDMCPtotal)
        Me.Panel1.Controls.Add(Me.Label86)
        Me.Panel1.Controls.Add(Me.DateTimePickerJDMCPvaluedate)
        Me.Panel1.Controls.Add(Me.TextBoxJDMCPaccountname)
        Me.Panel1.Controls.Add(Me.TextBoxJDMCPdebitaccount)
        Me.Panel1.Controls.Add(Me.Label96)
        Me.Panel1.Controls.Add(Me.Label97)
        Me.Panel1.Controls.Add(Me.Label98)
        Me.Panel1.Location = New System.Drawing.Point(0, 35)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(974, 163)
        Me.Panel1.TabIndex = 71
        '
        'TextBoxJDMCPopd
        '
        Me.TextBoxJDMCPopd.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxJDMCPopd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPopd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPopd.Location = New System.Drawing.Point(243, 126)
        Me.TextBoxJDMCPopd.MaxLength = 20
        Me.TextBoxJDMCPopd.Name = "TextBoxJDMCPopd"
        Me.TextBoxJDMCPopd.ReadOnly = True
        Me.TextBoxJDMCPopd.Size = New System.Drawing.Size(167, 24)
        Me.TextBoxJDMCPopd.TabIndex = 76
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label82.ForeColor = System.Drawing.Color.White
        Me.Label82.Location = New System.Drawing.Point(13, 125)
        Me.Label82.Margin = New System.Windows.Forms.Padding(5)
        Me.Label82.Name = "Label82"
        Me.Label82.Padding = New System.Windows.Forms.Padding(3)
        Me.Label82.Size = New System.Drawing.Size(227, 25)
        Me.Label82.TabIndex = 75
        Me.Label82.Text = "Payer Other Payment Details"
        '
        'TextBoxJDMCPrrp
        '
        Me.TextBoxJDMCPrrp.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxJDMCPrrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPrrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPrrp.Location = New System.Drawing.Point(243, 98)
        Me.TextBoxJDMCPrrp.MaxLength = 20
        Me.TextBoxJDMCPrrp.Name = "TextBoxJDMCPrrp"
        Me.TextBoxJDMCPrrp.ReadOnly = True
        Me.TextBoxJDMCPrrp.Size = New System.Drawing.Size(167, 24)
        Me.TextBoxJDMCPrrp.TabIndex = 74
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label83.ForeColor = System.Drawing.Color.White
        Me.Label83.Location = New System.Drawing.Point(13, 97)
        Me.Label83.Margin = New System.Windows.Forms.Padding(5)
        Me.Label83.Name = "Label83"
        Me.Label83.Padding = New System.Windows.Forms.Padding(3)
        Me.Label83.Size = New System.Drawing.Size(227, 25)
        Me.Label83.TabIndex = 73
        Me.Label83.Text = "Payer Reference *"
        '
        'TextBoxJDMCPtitle
        '
        Me.TextBoxJDMCPtitle.BackColor = System.Drawing.SystemColors.Control
        Me.TextBoxJDMCPtitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPtitle.Location = New System.Drawing.Point(489, 42)
        Me.TextBoxJDMCPtitle.Name = "TextBoxJDMCPtitle"
        Me.TextBoxJDMCPtitle.ReadOnly = True
        Me.TextBoxJDMCPtitle.Size = New System.Drawing.Size(187, 24)
        Me.TextBoxJDMCPtitle.TabIndex = 71
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.Location = New System.Drawing.Point(412, 41)
        Me.Label85.Margin = New System.Windows.Forms.Padding(5)
        Me.Label85.Name = "Label85"
        Me.Label85.Padding = New System.Windows.Forms.Padding(3)
        Me.Label85.Size = New System.Drawing.Size(75, 25)
        Me.Label85.TabIndex = 70
        Me.Label85.Text = "Title"
        '
        'TextBoxJDMCPtotal
        '
        Me.TextBoxJDMCPtotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPtotal.Location = New System.Drawing.Point(489, 97)
        Me.TextBoxJDMCPtotal.Name = "TextBoxJDMCPtotal"
        Me.TextBoxJDMCPtotal.ReadOnly = True
        Me.TextBoxJDMCPtotal.Size = New System.Drawing.Size(187, 24)
        Me.TextBoxJDMCPtotal.TabIndex = 69
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label86.ForeColor = System.Drawing.Color.White
        Me.Label86.Location = New System.Drawing.Point(412, 96)
        Me.Label86.Margin = New System.Windows.Forms.Padding(5)
        Me.Label86.Name = "Label86"
        Me.Label86.Padding = New System.Windows.Forms.Padding(3)
        Me.Label86.Size = New System.Drawing.Size(75, 25)
        Me.Label86.TabIndex = 68
        Me.Label86.Text = "Total RM"
        '
        'DateTimePickerJDMCPvaluedate
        '
        Me.DateTimePickerJDMCPvaluedate.CalendarMonthBackground = System.Drawing.SystemColors.Control
        Me.DateTimePickerJDMCPvaluedate.CustomFormat = "yyMMdd"
        Me.DateTimePickerJDMCPvaluedate.Enabled = False
        Me.DateTimePickerJDMCPvaluedate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.DateTimePickerJDMCPvaluedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerJDMCPvaluedate.Location = New System.Drawing.Point(111, 12)
        Me.DateTimePickerJDMCPvaluedate.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerJDMCPvaluedate.Name = "DateTimePickerJDMCPvaluedate"
        Me.DateTimePickerJDMCPvaluedate.Size = New System.Drawing.Size(75, 24)
        Me.DateTimePickerJDMCPvaluedate.TabIndex = 67
        '
        'TextBoxJDMCPaccountname
        '
        Me.TextBoxJDMCPaccountname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJDMCPaccountname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPaccountname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPaccountname.Location = New System.Drawing.Point(243, 70)
        Me.TextBoxJDMCPaccountname.Name = "TextBoxJDMCPaccountname"
        Me.TextBoxJDMCPaccountname.ReadOnly = True
        Me.TextBoxJDMCPaccountname.Size = New System.Drawing.Size(601, 24)
        Me.TextBoxJDMCPaccountname.TabIndex = 66
        '
        'TextBoxJDMCPdebitaccount
        '
        Me.TextBoxJDMCPdebitaccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPdebitaccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPdebitaccount.Location = New System.Drawing.Point(243, 42)
        Me.TextBoxJDMCPdebitaccount.Name = "TextBoxJDMCPdebitaccount"
        Me.TextBoxJDMCPdebitaccount.ReadOnly = True
        Me.TextBoxJDMCPdebitaccount.Size = New System.Drawing.Size(167, 24)
        Me.TextBoxJDMCPdebitaccount.TabIndex = 65
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Location = New System.Drawing.Point(13, 69)
        Me.Label96.Margin = New System.Windows.Forms.Padding(5)
        Me.Label96.Name = "Label96"
        Me.Label96.Padding = New System.Windows.Forms.Padding(3)
        Me.Label96.Size = New System.Drawing.Size(227, 25)
        Me.Label96.TabIndex = 64
        Me.Label96.Text = "Payer Name"
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label97.ForeColor = System.Drawing.Color.White
        Me.Label97.Location = New System.Drawing.Point(13, 41)
        Me.Label97.Margin = New System.Windows.Forms.Padding(5)
        Me.Label97.Name = "Label97"
        Me.Label97.Padding = New System.Windows.Forms.Padding(3)
        Me.Label97.Size = New System.Drawing.Size(227, 25)
        Me.Label97.TabIndex = 63
        Me.Label97.Text = "Payer Account"
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label98.ForeColor = System.Drawing.Color.White
        Me.Label98.Location = New System.Drawing.Point(13, 11)
        Me.Label98.Margin = New System.Windows.Forms.Padding(5)
        Me.Label98.Name = "Label98"
        Me.Label98.Padding = New System.Windows.Forms.Padding(3)
        Me.Label98.Size = New System.Drawing.Size(96, 25)
        Me.Label98.TabIndex = 62
        Me.Label98.Text = "Value Date"
        '
        'SaveFileDialogDormeria
        '
        Me.SaveFileDialogDormeria.Filter = "Dormeria Paysett (*.mzh) | *.mzh"
        '
        'jbcCP
        '
        Me.jbcCP.HeaderText = "Biller Code *"
        Me.jbcCP.MaxInputLength = 8
        Me.jbcCP.MinimumWidth = 8
        Me.jbcCP.Name = "jbcCP"
        Me.jbcCP.ReadOnly = True
        Me.jbcCP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'jbnCP
        '
        Me.jbnCP.HeaderText = "Biller Code Name"
        Me.jbnCP.MaxInputLength = 50
        Me.jbnCP.MinimumWidth = 8
        Me.jbnCP.Name = "jbnCP"
        Me.jbnCP.ReadOnly = True
        Me.jbnCP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'jamountCP
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.jamountCP.DefaultCellStyle = DataGridViewCellStyle2
        Me.jamountCP.HeaderText = "Amount RM *"
        Me.jamountCP.MaxInputLength = 11
        Me.jamountCP.MinimumWidth = 8
        Me.jamountCP.Name = "jamountCP"
        Me.jamountCP.ReadOnly = True
        Me.jamountCP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'jrrnCP
        '
        Me.jrrnCP.HeaderText = "Ref-1 *"
        Me.jrrnCP.MaxInputLength = 20
        Me.jrrnCP.MinimumWidth = 8
        Me.jrrnCP.Name = "jrrnCP"
        Me.jrrnCP.ReadOnly = True
        Me.jrrnCP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'jarnCP
        '
        Me.jarnCP.HeaderText = "Ref-2"
        Me.jarnCP.MaxInputLength = 30
        Me.jarnCP.MinimumWidth = 8
        Me.jarnCP.Name = "jarnCP"
        Me.jarnCP.ReadOnly = True
        Me.jarnCP.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'FormJompayPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 531)
        Me.Controls.Add(Me.PanelJDMCP)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormJompayPreview"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview JomPAY File"
        Me.PanelJDMCP.ResumeLayout(False)
        Me.PanelJDMCP.PerformLayout()
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.DataGridViewJDMCP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelJDMCP As Panel
    Friend WithEvents TabControl4 As TabControl
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents DataGridViewJDMCP As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TextBoxJDMCPopd As TextBox
    Friend WithEvents Label82 As Label
    Friend WithEvents TextBoxJDMCPrrp As TextBox
    Friend WithEvents Label83 As Label
    Friend WithEvents TextBoxJDMCPtitle As TextBox
    Friend WithEvents Label85 As Label
    Friend WithEvents TextBoxJDMCPtotal As TextBox
    Friend WithEvents Label86 As Label
    Friend WithEvents DateTimePickerJDMCPvaluedate As DateTimePicker
    Friend WithEvents TextBoxJDMCPaccountname As TextBox
    Friend WithEvents TextBoxJDMCPdebitaccount As TextBox
    Friend WithEvents Label96 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents Label98 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonJDMCPgenerateNE As Button
    Friend WithEvents ButtonJDMCPCancel As Button
    Friend WithEvents ButtonJDMCPgenerate As Button
    Friend WithEvents TextBoxError As TextBox
    Friend WithEvents SaveFileDialogDormeria As SaveFileDialog
    Friend WithEvents jbcCP As DataGridViewTextBoxColumn
    Friend WithEvents jbnCP As DataGridViewTextBoxColumn
    Friend WithEvents jamountCP As DataGridViewTextBoxColumn
    Friend WithEvents jrrnCP As DataGridViewTextBoxColumn
    Friend WithEvents jarnCP As DataGridViewTextBoxColumn
End Class
