<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormGiroBankID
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
        Me.DataGridViewRBI = New System.Windows.Forms.DataGridView()
        Me.grbi_bankid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grbi_receivingbankid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grbi_bankname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        CType(Me.DataGridViewRBI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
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
        Me.DataGridViewRBI.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grbi_bankid, Me.grbi_receivingbankid, Me.grbi_bankname})
        Me.DataGridViewRBI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewRBI.Location = New System.Drawing.Point(10, 10)
        Me.DataGridViewRBI.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DataGridViewRBI.Name = "DataGridViewRBI"
        Me.DataGridViewRBI.ReadOnly = True
        Me.DataGridViewRBI.RowHeadersVisible = False
        Me.DataGridViewRBI.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewRBI.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewRBI.Size = New System.Drawing.Size(501, 478)
        Me.DataGridViewRBI.TabIndex = 0
        '
        'grbi_bankid
        '
        Me.grbi_bankid.HeaderText = "Bank ABBR"
        Me.grbi_bankid.Name = "grbi_bankid"
        Me.grbi_bankid.ReadOnly = True
        Me.grbi_bankid.Width = 79
        '
        'grbi_receivingbankid
        '
        Me.grbi_receivingbankid.HeaderText = "Receiving Bank ID"
        Me.grbi_receivingbankid.Name = "grbi_receivingbankid"
        Me.grbi_receivingbankid.ReadOnly = True
        Me.grbi_receivingbankid.Width = 79
        '
        'grbi_bankname
        '
        Me.grbi_bankname.HeaderText = "Bank Name"
        Me.grbi_bankname.Name = "grbi_bankname"
        Me.grbi_bankname.ReadOnly = True
        Me.grbi_bankname.Width = 103
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(10, 10)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(806, 40)
        Me.Panel1.TabIndex = 2
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DataGridViewRBI)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(10, 50)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(806, 474)
        Me.Panel2.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(11, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Filter"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(61, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(262, 26)
        Me.TextBox1.TabIndex = 1
        '
        'FormGiroBankID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(521, 498)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormGiroBankID"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Giro Receiving Bank ID"
        CType(Me.DataGridViewRBI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DataGridViewRBI As DataGridView
    Friend WithEvents grbi_bankid As DataGridViewTextBoxColumn
    Friend WithEvents grbi_receivingbankid As DataGridViewTextBoxColumn
    Friend WithEvents grbi_bankname As DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label1 As Label
End Class
