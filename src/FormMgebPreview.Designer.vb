<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMgebPreview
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonMDMCancel = New System.Windows.Forms.Button()
        Me.ButtonMDMgenerate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataGridViewMDM = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TextBoxMGEBPayment = New System.Windows.Forms.TextBox()
        Me.TextBoxMGEBPaymentType = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.TextBoxError = New System.Windows.Forms.TextBox()
        Me.SaveFileDialogMizuho = New System.Windows.Forms.SaveFileDialog()
        Me.TabControl4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.DataGridViewMDM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(15, 425)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(229, 15)
        Me.Label1.TabIndex = 83
        Me.Label1.Text = "Please ensure all information is accurate"
        '
        'ButtonMDMCancel
        '
        Me.ButtonMDMCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMDMCancel.BackColor = System.Drawing.Color.DarkGray
        Me.ButtonMDMCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMDMCancel.ForeColor = System.Drawing.Color.White
        Me.ButtonMDMCancel.Location = New System.Drawing.Point(575, 479)
        Me.ButtonMDMCancel.Name = "ButtonMDMCancel"
        Me.ButtonMDMCancel.Size = New System.Drawing.Size(164, 33)
        Me.ButtonMDMCancel.TabIndex = 81
        Me.ButtonMDMCancel.Text = "Cancel"
        Me.ButtonMDMCancel.UseVisualStyleBackColor = False
        '
        'ButtonMDMgenerate
        '
        Me.ButtonMDMgenerate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMDMgenerate.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonMDMgenerate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMDMgenerate.ForeColor = System.Drawing.Color.White
        Me.ButtonMDMgenerate.Location = New System.Drawing.Point(271, 479)
        Me.ButtonMDMgenerate.Name = "ButtonMDMgenerate"
        Me.ButtonMDMgenerate.Size = New System.Drawing.Size(197, 33)
        Me.ButtonMDMgenerate.TabIndex = 80
        Me.ButtonMDMgenerate.Text = "Generate MGeB File"
        Me.ButtonMDMgenerate.UseVisualStyleBackColor = False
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
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "MGeB Validation PASSED"
        '
        'TabControl4
        '
        Me.TabControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl4.Controls.Add(Me.TabPage6)
        Me.TabControl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl4.Location = New System.Drawing.Point(11, 129)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(948, 290)
        Me.TabControl4.TabIndex = 77
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.DataGridViewMDM)
        Me.TabPage6.Location = New System.Drawing.Point(4, 27)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(940, 259)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Grid"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'DataGridViewMDM
        '
        Me.DataGridViewMDM.AllowUserToAddRows = False
        Me.DataGridViewMDM.AllowUserToDeleteRows = False
        Me.DataGridViewMDM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewMDM.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewMDM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewMDM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewMDM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewMDM.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewMDM.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewMDM.MultiSelect = False
        Me.DataGridViewMDM.Name = "DataGridViewMDM"
        Me.DataGridViewMDM.ReadOnly = True
        Me.DataGridViewMDM.RowHeadersVisible = False
        Me.DataGridViewMDM.RowHeadersWidth = 62
        Me.DataGridViewMDM.Size = New System.Drawing.Size(934, 253)
        Me.DataGridViewMDM.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.TextBoxMGEBPayment)
        Me.Panel1.Controls.Add(Me.TextBoxMGEBPaymentType)
        Me.Panel1.Controls.Add(Me.Label96)
        Me.Panel1.Controls.Add(Me.Label97)
        Me.Panel1.Location = New System.Drawing.Point(0, 40)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(974, 83)
        Me.Panel1.TabIndex = 79
        '
        'TextBoxMGEBPayment
        '
        Me.TextBoxMGEBPayment.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMGEBPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMGEBPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMGEBPayment.Location = New System.Drawing.Point(243, 43)
        Me.TextBoxMGEBPayment.Name = "TextBoxMGEBPayment"
        Me.TextBoxMGEBPayment.ReadOnly = True
        Me.TextBoxMGEBPayment.Size = New System.Drawing.Size(270, 24)
        Me.TextBoxMGEBPayment.TabIndex = 66
        '
        'TextBoxMGEBPaymentType
        '
        Me.TextBoxMGEBPaymentType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMGEBPaymentType.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMGEBPaymentType.Location = New System.Drawing.Point(243, 15)
        Me.TextBoxMGEBPaymentType.Name = "TextBoxMGEBPaymentType"
        Me.TextBoxMGEBPaymentType.ReadOnly = True
        Me.TextBoxMGEBPaymentType.Size = New System.Drawing.Size(270, 24)
        Me.TextBoxMGEBPaymentType.TabIndex = 65
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Location = New System.Drawing.Point(13, 42)
        Me.Label96.Margin = New System.Windows.Forms.Padding(5)
        Me.Label96.Name = "Label96"
        Me.Label96.Padding = New System.Windows.Forms.Padding(3)
        Me.Label96.Size = New System.Drawing.Size(227, 25)
        Me.Label96.TabIndex = 64
        Me.Label96.Text = "Payment"
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label97.ForeColor = System.Drawing.Color.White
        Me.Label97.Location = New System.Drawing.Point(13, 14)
        Me.Label97.Margin = New System.Windows.Forms.Padding(5)
        Me.Label97.Name = "Label97"
        Me.Label97.Padding = New System.Windows.Forms.Padding(3)
        Me.Label97.Size = New System.Drawing.Size(227, 25)
        Me.Label97.TabIndex = 63
        Me.Label97.Text = "Payment Type"
        '
        'TextBoxError
        '
        Me.TextBoxError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxError.Location = New System.Drawing.Point(10, 425)
        Me.TextBoxError.Multiline = True
        Me.TextBoxError.Name = "TextBoxError"
        Me.TextBoxError.ReadOnly = True
        Me.TextBoxError.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxError.Size = New System.Drawing.Size(948, 96)
        Me.TextBoxError.TabIndex = 84
        Me.TextBoxError.Visible = False
        '
        'SaveFileDialogMizuho
        '
        Me.SaveFileDialogMizuho.Filter = "Mizuho MGeB (*.csv) | *.csv"
        '
        'FormMgebPreview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 531)
        Me.Controls.Add(Me.TextBoxError)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonMDMCancel)
        Me.Controls.Add(Me.ButtonMDMgenerate)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TabControl4)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormMgebPreview"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Preview MGeB File"
        Me.TabControl4.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        CType(Me.DataGridViewMDM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents ButtonMDMCancel As Button
    Friend WithEvents ButtonMDMgenerate As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents TabControl4 As TabControl
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents DataGridViewMDM As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TextBoxMGEBPayment As TextBox
    Friend WithEvents TextBoxMGEBPaymentType As TextBox
    Friend WithEvents Label96 As Label
    Friend WithEvents Label97 As Label
    Friend WithEvents TextBoxError As TextBox
    Friend WithEvents SaveFileDialogMizuho As SaveFileDialog
End Class
