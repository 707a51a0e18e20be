<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBulkJompayFPreview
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataGridViewJDMF = New System.Windows.Forms.DataGridView()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxError = New System.Windows.Forms.TextBox()
        Me.ButtonJDMCPgenerate = New System.Windows.Forms.Button()
        Me.ButtonJDMCPCancel = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.jbcCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jbnCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jamountCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jrrnCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jarnCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.DataGridViewJDMF, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl4
        '
        Me.TabControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl4.Controls.Add(Me.TabPage6)
        Me.TabControl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl4.Location = New System.Drawing.Point(12, 34)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(960, 380)
        Me.TabControl4.TabIndex = 54
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.DataGridViewJDMF)
        Me.TabPage6.Location = New System.Drawing.Point(4, 27)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(952, 349)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Grid"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'DataGridViewJDMF
        '
        Me.DataGridViewJDMF.AllowUserToAddRows = False
        Me.DataGridViewJDMF.AllowUserToDeleteRows = False
        Me.DataGridViewJDMF.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewJDMF.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewJDMF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewJDMF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewJDMF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.jbcCP, Me.jbnCP, Me.jamountCP, Me.jrrnCP, Me.jarnCP})
        Me.DataGridViewJDMF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewJDMF.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewJDMF.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewJDMF.MultiSelect = False
        Me.DataGridViewJDMF.Name = "DataGridViewJDMF"
        Me.DataGridViewJDMF.ReadOnly = True
        Me.DataGridViewJDMF.RowHeadersVisible = False
        Me.DataGridViewJDMF.RowHeadersWidth = 62
        Me.DataGridViewJDMF.Size = New System.Drawing.Size(946, 343)
        Me.DataGridViewJDMF.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(0, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(2)
        Me.Label2.Size = New System.Drawing.Size(984, 31)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "JomPAY Validation PASSED"
        '
        'TextBoxError
        '
        Me.TextBoxError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxError.Location = New System.Drawing.Point(12, 425)
        Me.TextBoxError.Multiline = True
        Me.TextBoxError.Name = "TextBoxError"
        Me.TextBoxError.ReadOnly = True
        Me.TextBoxError.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxError.Size = New System.Drawing.Size(960, 96)
        Me.TextBoxError.TabIndex = 80
        Me.TextBoxError.Visible = False
        '
        'ButtonJDMCPgenerate
        '
        Me.ButtonJDMCPgenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMCPgenerate.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonJDMCPgenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMCPgenerate.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMCPgenerate.Location = New System.Drawing.Point(277, 479)
        Me.ButtonJDMCPgenerate.Name = "ButtonJDMCPgenerate"
        Me.ButtonJDMCPgenerate.Size = New System.Drawing.Size(197, 33)
        Me.ButtonJDMCPgenerate.TabIndex = 77
        Me.ButtonJDMCPgenerate.Text = "Save Favourite JomPAY in Bulk"
        Me.ButtonJDMCPgenerate.UseVisualStyleBackColor = False
        '
        'ButtonJDMCPCancel
        '
        Me.ButtonJDMCPCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMCPCancel.BackColor = System.Drawing.Color.DarkGray
        Me.ButtonJDMCPCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMCPCancel.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMCPCancel.Location = New System.Drawing.Point(514, 479)
        Me.ButtonJDMCPCancel.Name = "ButtonJDMCPCancel"
        Me.ButtonJDMCPCancel.Size = New System.Drawing.Size(164, 33)
        Me.ButtonJDMCPCancel.TabIndex = 78
        Me.ButtonJDMCPCancel.Text = "Cancel"
        Me.ButtonJDMCPCancel.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(16, 425)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(223, 15)
        Me.Label1.TabIndex = 79
        Me.Label1.Text = "Please ensure Biller Code are accurate."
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
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.jamountCP.DefaultCellStyle = DataGridViewCellStyle8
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
        'FormBulkJompayFPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 531)
        Me.Controls.Add(Me.TextBoxError)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonJDMCPCancel)
        Me.Controls.Add(Me.ButtonJDMCPgenerate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl4)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormBulkJompayFPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview Biller/JomPAY Favourite in Bulk"
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.DataGridViewJDMF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl4 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewJDMF As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxError As System.Windows.Forms.TextBox
    Friend WithEvents ButtonJDMCPgenerate As System.Windows.Forms.Button
    Friend WithEvents ButtonJDMCPCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents jbcCP As DataGridViewTextBoxColumn
    Friend WithEvents jbnCP As DataGridViewTextBoxColumn
    Friend WithEvents jamountCP As DataGridViewTextBoxColumn
    Friend WithEvents jrrnCP As DataGridViewTextBoxColumn
    Friend WithEvents jarnCP As DataGridViewTextBoxColumn
End Class
