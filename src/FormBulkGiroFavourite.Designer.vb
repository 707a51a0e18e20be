<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormBulkGiroFavourite
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ButtonPDMFgrbi = New System.Windows.Forms.Button()
        Me.ButtonPDMFpgf = New System.Windows.Forms.Button()
        Me.ButtonPDMFclose = New System.Windows.Forms.Button()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridViewPDMF = New System.Windows.Forms.DataGridView()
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
        'ButtonPDMFgrbi
        '
        Me.ButtonPDMFgrbi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMFgrbi.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonPDMFgrbi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMFgrbi.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMFgrbi.Location = New System.Drawing.Point(638, 12)
        Me.ButtonPDMFgrbi.Name = "ButtonPDMFgrbi"
        Me.ButtonPDMFgrbi.Size = New System.Drawing.Size(164, 33)
        Me.ButtonPDMFgrbi.TabIndex = 50
        Me.ButtonPDMFgrbi.Text = "GIRO Receiving Bank ID"
        Me.ButtonPDMFgrbi.UseVisualStyleBackColor = False
        '
        'ButtonPDMFpgf
        '
        Me.ButtonPDMFpgf.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMFpgf.BackColor = System.Drawing.Color.Gray
        Me.ButtonPDMFpgf.Enabled = False
        Me.ButtonPDMFpgf.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMFpgf.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMFpgf.Location = New System.Drawing.Point(506, 12)
        Me.ButtonPDMFpgf.Name = "ButtonPDMFpgf"
        Me.ButtonPDMFpgf.Size = New System.Drawing.Size(125, 33)
        Me.ButtonPDMFpgf.TabIndex = 49
        Me.ButtonPDMFpgf.Text = "Preview GIRO File"
        Me.ButtonPDMFpgf.UseVisualStyleBackColor = False
        '
        'ButtonPDMFclose
        '
        Me.ButtonPDMFclose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMFclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonPDMFclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMFclose.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMFclose.Location = New System.Drawing.Point(855, 12)
        Me.ButtonPDMFclose.Name = "ButtonPDMFclose"
        Me.ButtonPDMFclose.Size = New System.Drawing.Size(117, 33)
        Me.ButtonPDMFclose.TabIndex = 51
        Me.ButtonPDMFclose.Text = "Clear Record"
        Me.ButtonPDMFclose.UseVisualStyleBackColor = False
        '
        'TabControl3
        '
        Me.TabControl3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl3.Controls.Add(Me.TabPage5)
        Me.TabControl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl3.Location = New System.Drawing.Point(12, 51)
        Me.TabControl3.Name = "TabControl3"
        Me.TabControl3.SelectedIndex = 0
        Me.TabControl3.Size = New System.Drawing.Size(960, 468)
        Me.TabControl3.TabIndex = 52
        '
        'TabPage5
        '
        Me.TabPage5.AutoScroll = True
        Me.TabPage5.Controls.Add(Me.DataGridViewPDMF)
        Me.TabPage5.Location = New System.Drawing.Point(4, 27)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(952, 437)
        Me.TabPage5.TabIndex = 0
        Me.TabPage5.Text = "Grid"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'DataGridViewPDMF
        '
        Me.DataGridViewPDMF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPDMF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.cpbn, Me.cpba, Me.cpamount, Me.cprbi, Me.cppd, Me.cprr, Me.cpnic, Me.cpoic, Me.cpbrn, Me.cppn})
        Me.DataGridViewPDMF.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewPDMF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewPDMF.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewPDMF.Name = "DataGridViewPDMF"
        Me.DataGridViewPDMF.Size = New System.Drawing.Size(946, 431)
        Me.DataGridViewPDMF.TabIndex = 0
        '
        'cpbn
        '
        Me.cpbn.HeaderText = "Beneficiary Name *"
        Me.cpbn.Name = "cpbn"
        Me.cpbn.Width = 145
        '
        'cpba
        '
        Me.cpba.HeaderText = "Beneficiary Account *"
        Me.cpba.Name = "cpba"
        Me.cpba.Width = 158
        '
        'cpamount
        '
        Me.cpamount.HeaderText = "Amount RM *"
        Me.cpamount.Name = "cpamount"
        Me.cpamount.Width = 103
        '
        'cprbi
        '
        Me.cprbi.HeaderText = "Receiving Bank ID *"
        Me.cprbi.Name = "cprbi"
        Me.cprbi.Width = 127
        '
        'cppd
        '
        Me.cppd.HeaderText = "Recipient Other Payment Details *"
        Me.cppd.Name = "cppd"
        Me.cppd.Width = 164
        '
        'cprr
        '
        Me.cprr.HeaderText = "Recipient Reference *"
        Me.cprr.Name = "cprr"
        Me.cprr.Width = 160
        '
        'cpnic
        '
        Me.cpnic.HeaderText = "New IC"
        Me.cpnic.Name = "cpnic"
        Me.cpnic.Width = 75
        '
        'cpoic
        '
        Me.cpoic.HeaderText = "Old IC"
        Me.cpoic.Name = "cpoic"
        Me.cpoic.Width = 56
        '
        'cpbrn
        '
        Me.cpbrn.HeaderText = "Business Reg No."
        Me.cpbrn.Name = "cpbrn"
        Me.cpbrn.Width = 118
        '
        'cppn
        '
        Me.cppn.HeaderText = "Police ID / Army ID / Passport No."
        Me.cppn.Name = "cppn"
        Me.cppn.Width = 153
        '
        'FormBulkGiroFavourite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 531)
        Me.Controls.Add(Me.TabControl3)
        Me.Controls.Add(Me.ButtonPDMFclose)
        Me.Controls.Add(Me.ButtonPDMFgrbi)
        Me.Controls.Add(Me.ButtonPDMFpgf)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormBulkGiroFavourite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add GIRO Favourite in Bulk"
        Me.TabControl3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DataGridViewPDMF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ButtonPDMFgrbi As Button
    Friend WithEvents ButtonPDMFpgf As Button
    Friend WithEvents ButtonPDMFclose As Button
    Friend WithEvents TabControl3 As TabControl
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents DataGridViewPDMF As DataGridView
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
End Class
