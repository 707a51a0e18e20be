<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBulkMgebFavourite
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonMGEBlist1 = New System.Windows.Forms.Button()
        Me.ButtonMGEBlist2 = New System.Windows.Forms.Button()
        Me.ButtonPDMFclose = New System.Windows.Forms.Button()
        Me.ButtonMDMFpreview = New System.Windows.Forms.Button()
        Me.ComboBoxMGEBPaymentType = New System.Windows.Forms.ComboBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.DataGridViewMDM = New System.Windows.Forms.DataGridView()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.DataGridViewMDM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonMGEBlist1
        '
        Me.ButtonMGEBlist1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMGEBlist1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMGEBlist1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMGEBlist1.ForeColor = System.Drawing.Color.White
        Me.ButtonMGEBlist1.Location = New System.Drawing.Point(651, 12)
        Me.ButtonMGEBlist1.Name = "ButtonMGEBlist1"
        Me.ButtonMGEBlist1.Size = New System.Drawing.Size(176, 33)
        Me.ButtonMGEBlist1.TabIndex = 68
        Me.ButtonMGEBlist1.Text = "GIRO Bank Listing"
        Me.ButtonMGEBlist1.UseVisualStyleBackColor = False
        '
        'ButtonMGEBlist2
        '
        Me.ButtonMGEBlist2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMGEBlist2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMGEBlist2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMGEBlist2.ForeColor = System.Drawing.Color.White
        Me.ButtonMGEBlist2.Location = New System.Drawing.Point(651, 51)
        Me.ButtonMGEBlist2.Name = "ButtonMGEBlist2"
        Me.ButtonMGEBlist2.Size = New System.Drawing.Size(176, 33)
        Me.ButtonMGEBlist2.TabIndex = 67
        Me.ButtonMGEBlist2.Text = "Rentas Bank Listing"
        Me.ButtonMGEBlist2.UseVisualStyleBackColor = False
        '
        'ButtonPDMFclose
        '
        Me.ButtonPDMFclose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMFclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonPDMFclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMFclose.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMFclose.Location = New System.Drawing.Point(833, 12)
        Me.ButtonPDMFclose.Name = "ButtonPDMFclose"
        Me.ButtonPDMFclose.Size = New System.Drawing.Size(139, 33)
        Me.ButtonPDMFclose.TabIndex = 54
        Me.ButtonPDMFclose.Text = "Clear Record"
        Me.ButtonPDMFclose.UseVisualStyleBackColor = False
        '
        'ButtonMDMFpreview
        '
        Me.ButtonMDMFpreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMDMFpreview.BackColor = System.Drawing.Color.Gray
        Me.ButtonMDMFpreview.Enabled = False
        Me.ButtonMDMFpreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMDMFpreview.ForeColor = System.Drawing.Color.White
        Me.ButtonMDMFpreview.Location = New System.Drawing.Point(833, 51)
        Me.ButtonMDMFpreview.Name = "ButtonMDMFpreview"
        Me.ButtonMDMFpreview.Size = New System.Drawing.Size(139, 33)
        Me.ButtonMDMFpreview.TabIndex = 53
        Me.ButtonMDMFpreview.Text = "Preview MGeB File"
        Me.ButtonMDMFpreview.UseVisualStyleBackColor = False
        '
        'ComboBoxMGEBPaymentType
        '
        Me.ComboBoxMGEBPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMGEBPaymentType.FormattingEnabled = True
        Me.ComboBoxMGEBPaymentType.Items.AddRange(New Object() {"Telegraphic Transfer (TT)", "INHOUSE", "Rentas", "GIRO"})
        Me.ComboBoxMGEBPaymentType.Location = New System.Drawing.Point(185, 15)
        Me.ComboBoxMGEBPaymentType.Name = "ComboBoxMGEBPaymentType"
        Me.ComboBoxMGEBPaymentType.Size = New System.Drawing.Size(260, 28)
        Me.ComboBoxMGEBPaymentType.TabIndex = 66
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label91.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label91.ForeColor = System.Drawing.Color.White
        Me.Label91.Location = New System.Drawing.Point(12, 12)
        Me.Label91.Name = "Label91"
        Me.Label91.Padding = New System.Windows.Forms.Padding(3)
        Me.Label91.Size = New System.Drawing.Size(167, 31)
        Me.Label91.TabIndex = 65
        Me.Label91.Text = "Payment Type"
        '
        'TabControl5
        '
        Me.TabControl5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl5.Controls.Add(Me.TabPage7)
        Me.TabControl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl5.Location = New System.Drawing.Point(12, 82)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(960, 437)
        Me.TabControl5.TabIndex = 67
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Controls.Add(Me.DataGridViewMDM)
        Me.TabPage7.Location = New System.Drawing.Point(4, 33)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(952, 400)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Grid"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'DataGridViewMDM
        '
        Me.DataGridViewMDM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.DataGridViewMDM.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewMDM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewMDM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewMDM.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewMDM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewMDM.Location = New System.Drawing.Point(3, 3)
        Me.DataGridViewMDM.MultiSelect = False
        Me.DataGridViewMDM.Name = "DataGridViewMDM"
        Me.DataGridViewMDM.RowHeadersWidth = 62
        Me.DataGridViewMDM.Size = New System.Drawing.Size(946, 394)
        Me.DataGridViewMDM.TabIndex = 0
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'FormBulkMgebFavourite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(984, 531)
        Me.Controls.Add(Me.TabControl5)
        Me.Controls.Add(Me.ComboBoxMGEBPaymentType)
        Me.Controls.Add(Me.Label91)
        Me.Controls.Add(Me.ButtonMGEBlist1)
        Me.Controls.Add(Me.ButtonMGEBlist2)
        Me.Controls.Add(Me.ButtonPDMFclose)
        Me.Controls.Add(Me.ButtonMDMFpreview)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FormBulkMgebFavourite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add MGeB Favourite in Bulk"
        Me.TabControl5.ResumeLayout(False)
        Me.TabPage7.ResumeLayout(False)
        CType(Me.DataGridViewMDM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonMGEBlist1 As Button
    Friend WithEvents ButtonMGEBlist2 As Button
    Friend WithEvents ButtonPDMFclose As Button
    Friend WithEvents ButtonMDMFpreview As Button
    Friend WithEvents ComboBoxMGEBPaymentType As ComboBox
    Friend WithEvents Label91 As Label
    Friend WithEvents TabControl5 As TabControl
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents DataGridViewMDM As DataGridView
    Friend WithEvents Timer1 As Timer
End Class
