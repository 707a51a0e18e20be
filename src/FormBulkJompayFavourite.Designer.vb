<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBulkJompayFavourite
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonJDMFpreview = New System.Windows.Forms.Button()
        Me.ButtonPDMFclose = New System.Windows.Forms.Button()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataGridViewJDMF = New System.Windows.Forms.DataGridView()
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
        'ButtonJDMFpreview
        '
        Me.ButtonJDMFpreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMFpreview.BackColor = System.Drawing.Color.Gray
        Me.ButtonJDMFpreview.Enabled = False
        Me.ButtonJDMFpreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMFpreview.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMFpreview.Location = New System.Drawing.Point(696, 12)
        Me.ButtonJDMFpreview.Name = "ButtonJDMFpreview"
        Me.ButtonJDMFpreview.Size = New System.Drawing.Size(139, 33)
        Me.ButtonJDMFpreview.TabIndex = 33
        Me.ButtonJDMFpreview.Text = "Preview JomPAY File"
        Me.ButtonJDMFpreview.UseVisualStyleBackColor = False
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
        Me.ButtonPDMFclose.TabIndex = 52
        Me.ButtonPDMFclose.Text = "Clear Record"
        Me.ButtonPDMFclose.UseVisualStyleBackColor = False
        '
        'TabControl4
        '
        Me.TabControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl4.Controls.Add(Me.TabPage6)
        Me.TabControl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl4.Location = New System.Drawing.Point(12, 51)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(960, 559)
        Me.TabControl4.TabIndex = 53
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.DataGridViewJDMF)
        Me.TabPage6.Location = New System.Drawing.Point(4, 27)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(952, 528)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Grid"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'DataGridViewJDMF
        '
        Me.DataGridViewJDMF.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewJDMF.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewJDMF.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewJDMF.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewJDMF.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.jbcCP, Me.jbnCP, Me.jamountCP, Me.jrrnCP, Me.jarnCP})
        Me.DataGridViewJDMF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewJDMF.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewJDMF.MultiSelect = False
        Me.DataGridViewJDMF.Name = "DataGridViewJDMF"
        Me.DataGridViewJDMF.RowHeadersWidth = 62
        Me.DataGridViewJDMF.Size = New System.Drawing.Size(946, 522)
        Me.DataGridViewJDMF.TabIndex = 0
        '
        'jbcCP
        '
        Me.jbcCP.HeaderText = "Biller Code *"
        Me.jbcCP.MaxInputLength = 8
        Me.jbcCP.MinimumWidth = 8
        Me.jbcCP.Name = "jbcCP"
        '
        'jbnCP
        '
        Me.jbnCP.HeaderText = "Biller Code Name"
        Me.jbnCP.MaxInputLength = 50
        Me.jbnCP.MinimumWidth = 8
        Me.jbnCP.Name = "jbnCP"
        '
        'jamountCP
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        DataGridViewCellStyle4.NullValue = Nothing
        Me.jamountCP.DefaultCellStyle = DataGridViewCellStyle4
        Me.jamountCP.HeaderText = "Amount RM *"
        Me.jamountCP.MaxInputLength = 11
        Me.jamountCP.MinimumWidth = 8
        Me.jamountCP.Name = "jamountCP"
        '
        'jrrnCP
        '
        Me.jrrnCP.HeaderText = "Ref-1 *"
        Me.jrrnCP.MaxInputLength = 20
        Me.jrrnCP.MinimumWidth = 8
        Me.jrrnCP.Name = "jrrnCP"
        '
        'jarnCP
        '
        Me.jarnCP.HeaderText = "Ref-2"
        Me.jarnCP.MaxInputLength = 30
        Me.jarnCP.MinimumWidth = 8
        Me.jarnCP.Name = "jarnCP"
        '
        'FormBulkJompayFavourite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 622)
        Me.Controls.Add(Me.TabControl4)
        Me.Controls.Add(Me.ButtonPDMFclose)
        Me.Controls.Add(Me.ButtonJDMFpreview)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormBulkJompayFavourite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Biller/JomPAY Favourite in Bulk"
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.DataGridViewJDMF, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonJDMFpreview As Button
    Friend WithEvents ButtonPDMFclose As Button
    Friend WithEvents TabControl4 As TabControl
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents DataGridViewJDMF As DataGridView
    Friend WithEvents jbcCP As DataGridViewTextBoxColumn
    Friend WithEvents jbnCP As DataGridViewTextBoxColumn
    Friend WithEvents jamountCP As DataGridViewTextBoxColumn
    Friend WithEvents jrrnCP As DataGridViewTextBoxColumn
    Friend WithEvents jarnCP As DataGridViewTextBoxColumn
End Class
