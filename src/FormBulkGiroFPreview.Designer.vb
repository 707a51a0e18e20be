<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBulkGiroFPreview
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
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridViewPDMF = New System.Windows.Forms.DataGridView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonPDMCPCancel = New System.Windows.Forms.Button()
        Me.ButtonPDMCPgenerate = New System.Windows.Forms.Button()
        Me.TextBoxError = New System.Windows.Forms.TextBox()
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
        Me.TabControl3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridViewPDMF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl3
        '
        Me.TabControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.Location = New System.Drawing.Point(12, 34)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(960, 391)
        Me.TabControl3.TabIndex = 53
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.DataGridViewPDMF)
        Me.TabPage5.Location = New System.Drawing.Point(4, 27)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(952, 360)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Grid"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DataGridViewPDMF
        '
        Me.DataGridViewPDMF.AllowUserToAddRows = False
        Me.DataGridViewPDMF.AllowUserToDeleteRows = False
        Me.DataGridViewPDMF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPDMF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cpbn, Me.cpba, Me.cpamount, Me.cprbi, Me.cppd, Me.cprr, Me.cpnic, Me.cpoic, Me.cpbrn, Me.cppn})
        Me.DataGridViewPDMF.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewPDMF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewPDMF.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewPDMF.Name = "DataGridViewPDMF"
        Me.DataGridViewPDMF.ReadOnly = True
        Me.DataGridViewPDMF.RowHeadersVisible = False
        Me.DataGridViewPDMF.Size = New System.Drawing.Size(946, 354)
        Me.DataGridViewPDMF.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(2)
        Me.Label1.Size = New System.Drawing.Size(984, 31)
        Me.Label1.TabIndex = 70
        Me.Label1.Text = "GIRO Validation PASSED"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 433)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(352, 15)
        Me.Label2.TabIndex = 83
        Me.Label2.Text = "Please ensure Beneficiary Account No. and ID No. are accurate."
        '
        'ButtonPDMCPCancel
        '
        Me.ButtonPDMCPCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMCPCancel.BackColor = System.Drawing.Color.DarkGray
        Me.ButtonPDMCPCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMCPCancel.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMCPCancel.Location = New System.Drawing.Point(514, 487)
        Me.ButtonPDMCPCancel.Name = "ButtonPDMCPCancel"
        Me.ButtonPDMCPCancel.Size = New System.Drawing.Size(164, 33)
        Me.ButtonPDMCPCancel.TabIndex = 82
        Me.ButtonPDMCPCancel.Text = "Cancel"
        Me.ButtonPDMCPCancel.UseVisualStyleBackColor = False
        '
        'ButtonPDMCPgenerate
        '
        Me.ButtonPDMCPgenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMCPgenerate.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonPDMCPgenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMCPgenerate.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMCPgenerate.Location = New System.Drawing.Point(277, 487)
        Me.ButtonPDMCPgenerate.Name = "ButtonPDMCPgenerate"
        Me.ButtonPDMCPgenerate.Size = New System.Drawing.Size(197, 33)
        Me.ButtonPDMCPgenerate.TabIndex = 81
        Me.ButtonPDMCPgenerate.Text = "Save Favourite GIRO in Bulk"
        Me.ButtonPDMCPgenerate.UseVisualStyleBackColor = False
        '
        'TextBoxError
        '
        Me.TextBoxError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxError.Location = New System.Drawing.Point(12, 431)
        Me.TextBoxError.Multiline = True
        Me.TextBoxError.Name = "TextBoxError"
        Me.TextBoxError.ReadOnly = True
        Me.TextBoxError.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxError.Size = New System.Drawing.Size(960, 96)
        Me.TextBoxError.TabIndex = 84
        Me.TextBoxError.Visible = False
        '
        'cpbn
        '
        Me.cpbn.HeaderText = "Beneficiary Name *"
        Me.cpbn.Name = "cpbn"
        Me.cpbn.ReadOnly = True
        Me.cpbn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpbn.Width = 126
        '
        'cpba
        '
        Me.cpba.HeaderText = "Beneficiary Account *"
        Me.cpba.Name = "cpba"
        Me.cpba.ReadOnly = True
        Me.cpba.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpba.Width = 139
        '
        'cpamount
        '
        Me.cpamount.HeaderText = "Amount RM *"
        Me.cpamount.Name = "cpamount"
        Me.cpamount.ReadOnly = True
        Me.cpamount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpamount.Width = 84
        '
        'cprbi
        '
        Me.cprbi.HeaderText = "Receiving Bank ID *"
        Me.cprbi.Name = "cprbi"
        Me.cprbi.ReadOnly = True
        Me.cprbi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cprbi.Width = 108
        '
        'cppd
        '
        Me.cppd.HeaderText = "Recipient Other Payment Details *"
        Me.cppd.Name = "cppd"
        Me.cppd.ReadOnly = True
        Me.cppd.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cppd.Width = 145
        '
        'cprr
        '
        Me.cprr.HeaderText = "Recipient Reference *"
        Me.cprr.Name = "cprr"
        Me.cprr.ReadOnly = True
        Me.cprr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cprr.Width = 141
        '
        'cpnic
        '
        Me.cpnic.HeaderText = "New IC"
        Me.cpnic.Name = "cpnic"
        Me.cpnic.ReadOnly = True
        Me.cpnic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpnic.Width = 56
        '
        'cpoic
        '
        Me.cpoic.HeaderText = "Old IC"
        Me.cpoic.Name = "cpoic"
        Me.cpoic.ReadOnly = True
        Me.cpoic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpoic.Width = 37
        '
        'cpbrn
        '
        Me.cpbrn.HeaderText = "Business Reg No."
        Me.cpbrn.Name = "cpbrn"
        Me.cpbrn.ReadOnly = True
        Me.cpbrn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cpbrn.Width = 99
        '
        'cppn
        '
        Me.cppn.HeaderText = "Police ID / Army ID / Passport No."
        Me.cppn.Name = "cppn"
        Me.cppn.ReadOnly = True
        Me.cppn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.cppn.Width = 134
        '
        'FormBulkGiroFPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 531)
        Me.Controls.Add(Me.TextBoxError)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonPDMCPCancel)
        Me.Controls.Add(Me.ButtonPDMCPgenerate)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TabControl3)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormBulkGiroFPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview Giro Favourite in Bulk"
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DataGridViewPDMF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl3 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewPDMF As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ButtonPDMCPCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonPDMCPgenerate As System.Windows.Forms.Button
    Friend WithEvents TextBoxError As System.Windows.Forms.TextBox
    Friend WithEvents cpbn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cpba As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cpamount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cprbi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cppd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cprr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cpnic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cpoic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cpbrn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cppn As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
