<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMgebBeneficiaryIdentityType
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
        Me.DataGridViewRBI = New System.Windows.Forms.DataGridView()
        Me.grbi_bankid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridViewRBI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGridViewRBI
        '
        Me.DataGridViewRBI.AllowUserToAddRows = False
        Me.DataGridViewRBI.AllowUserToDeleteRows = False
        Me.DataGridViewRBI.AllowUserToResizeColumns = False
        Me.DataGridViewRBI.AllowUserToResizeRows = False
        Me.DataGridViewRBI.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.DataGridViewRBI.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.DataGridViewRBI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewRBI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grbi_bankid})
        Me.DataGridViewRBI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewRBI.Location = New System.Drawing.Point(10, 10)
        Me.DataGridViewRBI.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DataGridViewRBI.Name = "DataGridViewRBI"
        Me.DataGridViewRBI.ReadOnly = True
        Me.DataGridViewRBI.RowHeadersVisible = False
        Me.DataGridViewRBI.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewRBI.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewRBI.Size = New System.Drawing.Size(537, 514)
        Me.DataGridViewRBI.TabIndex = 1
        '
        'grbi_bankid
        '
        Me.grbi_bankid.HeaderText = "Type"
        Me.grbi_bankid.Name = "grbi_bankid"
        Me.grbi_bankid.ReadOnly = True
        Me.grbi_bankid.Width = 64
        '
        'FormMgebBeneficiaryIdentityType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(557, 534)
        Me.Controls.Add(Me.DataGridViewRBI)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormMgebBeneficiaryIdentityType"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.Text = "MGeB Beneficiary Identity Type Listing"
        Me.TopMost = True
        CType(Me.DataGridViewRBI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewRBI As DataGridView
    Friend WithEvents grbi_bankid As DataGridViewTextBoxColumn
End Class
