<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBulkMgebPreview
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ButtonPDMCPCancel = New System.Windows.Forms.Button()
        Me.ButtonPDMCPgenerate = New System.Windows.Forms.Button()
        Me.TextBoxError = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.DataGridViewMDM = New System.Windows.Forms.DataGridView()
        Me.TabControl5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.DataGridViewMDM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(11, 428)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(225, 15)
        Me.Label2.TabIndex = 88
        Me.Label2.Text = "Please ensure information are accurate."
        '
        'ButtonPDMCPCancel
        '
        Me.ButtonPDMCPCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMCPCancel.BackColor = System.Drawing.Color.DarkGray
        Me.ButtonPDMCPCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMCPCancel.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMCPCancel.Location = New System.Drawing.Point(509, 477)
        Me.ButtonPDMCPCancel.Name = "ButtonPDMCPCancel"
        Me.ButtonPDMCPCancel.Size = New System.Drawing.Size(164, 33)
        Me.ButtonPDMCPCancel.TabIndex = 87
        Me.ButtonPDMCPCancel.Text = "Cancel"
        Me.ButtonPDMCPCancel.UseVisualStyleBackColor = False
        '
        'ButtonPDMCPgenerate
        '
        Me.ButtonPDMCPgenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMCPgenerate.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonPDMCPgenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMCPgenerate.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMCPgenerate.Location = New System.Drawing.Point(272, 477)
        Me.ButtonPDMCPgenerate.Name = "ButtonPDMCPgenerate"
        Me.ButtonPDMCPgenerate.Size = New System.Drawing.Size(197, 33)
        Me.ButtonPDMCPgenerate.TabIndex = 86
        Me.ButtonPDMCPgenerate.Text = "Save Favourite MGeB in Bulk"
        Me.ButtonPDMCPgenerate.UseVisualStyleBackColor = False
        '
        'TextBoxError
        '
        Me.TextBoxError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxError.Location = New System.Drawing.Point(5, 427)
        Me.TextBoxError.Multiline = True
        Me.TextBoxError.Name = "TextBoxError"
        Me.TextBoxError.ReadOnly = True
        Me.TextBoxError.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxError.Size = New System.Drawing.Size(960, 96)
        Me.TextBoxError.TabIndex = 89
        Me.TextBoxError.Visible = False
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
        Me.Label1.TabIndex = 85
        Me.Label1.Text = "MGeB Validation PASSED"
        '
        'TabControl5
        '
        Me.TabControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl5.Controls.Add(Me.TabPage7)
        Me.TabControl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl5.Location = New System.Drawing.Point(5, 34)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(967, 388)
        Me.TabControl5.TabIndex = 90
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Controls.Add(Me.DataGridViewMDM)
        Me.TabPage7.Location = New System.Drawing.Point(4, 27)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(959, 357)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Grid"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'DataGridViewMDM
        '
        Me.DataGridViewMDM.AllowUserToAddRows = False
        Me.DataGridViewMDM.AllowUserToDeleteRows = False
        Me.DataGridViewMDM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewMDM.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewMDM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewMDM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewMDM.DefaultCellStyle = DataGridViewCellStyle12
        Me.DataGridViewMDM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewMDM.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewMDM.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewMDM.MultiSelect = False
        Me.DataGridViewMDM.Name = "DataGridViewMDM"
        Me.DataGridViewMDM.ReadOnly = True
        Me.DataGridViewMDM.RowHeadersWidth = 62
        Me.DataGridViewMDM.Size = New System.Drawing.Size(953, 351)
        Me.DataGridViewMDM.TabIndex = 0
        '
        'FormBulkMgebPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 531)
        Me.Controls.Add(Me.TextBoxError)
        Me.Controls.Add(Me.TabControl5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ButtonPDMCPCancel)
        Me.Controls.Add(Me.ButtonPDMCPgenerate)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormBulkMgebPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview MGeB Favourite in Bulk"
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        CType(Me.DataGridViewMDM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents ButtonPDMCPCancel As Button
    Friend WithEvents ButtonPDMCPgenerate As Button
    Friend WithEvents TextBoxError As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TabControl5 As TabControl
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents DataGridViewMDM As DataGridView
End Class
