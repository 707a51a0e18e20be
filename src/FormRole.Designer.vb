<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormRole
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
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBoxRole = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.LabelPDMamend = New System.Windows.Forms.Label()
        Me.LabelPDMmake = New System.Windows.Forms.Label()
        Me.LabelPDM = New System.Windows.Forms.Label()
        Me.CheckBoxPDMv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPDMae = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPDMep = New System.Windows.Forms.CheckBox()
        Me.LabelJDM = New System.Windows.Forms.Label()
        Me.CheckBoxJDMv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxJDMae = New System.Windows.Forms.CheckBox()
        Me.CheckBoxJDMep = New System.Windows.Forms.CheckBox()
        Me.LabelMDM = New System.Windows.Forms.Label()
        Me.CheckBoxMDMv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMDMae = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMDMep = New System.Windows.Forms.CheckBox()
        Me.LabelR = New System.Windows.Forms.Label()
        Me.CheckBoxRv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxRep = New System.Windows.Forms.CheckBox()
        Me.LabelUAL = New System.Windows.Forms.Label()
        Me.CheckBoxUALv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxUALep = New System.Windows.Forms.CheckBox()
        Me.LabelSEL = New System.Windows.Forms.Label()
        Me.CheckBoxSELv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSELep = New System.Windows.Forms.CheckBox()
        Me.LabelEPF = New System.Windows.Forms.Label()
        Me.CheckBoxEPFv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEPFae = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEPFep = New System.Windows.Forms.CheckBox()
        Me.LabelEJF = New System.Windows.Forms.Label()
        Me.CheckBoxEJFv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEJFae = New System.Windows.Forms.CheckBox()
        Me.CheckBoxEJFep = New System.Windows.Forms.CheckBox()
        Me.LabelAS = New System.Windows.Forms.Label()
        Me.CheckBoxASv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxASae = New System.Windows.Forms.CheckBox()
        Me.CheckBoxASep = New System.Windows.Forms.CheckBox()
        Me.LabelPFV = New System.Windows.Forms.Label()
        Me.CheckBoxPFVv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxPFVep = New System.Windows.Forms.CheckBox()
        Me.LabelJFV = New System.Windows.Forms.Label()
        Me.CheckBoxJFVv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxJFVep = New System.Windows.Forms.CheckBox()
        Me.LabelFO = New System.Windows.Forms.Label()
        Me.CheckBoxFOv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxFOae = New System.Windows.Forms.CheckBox()
        Me.LabelMF = New System.Windows.Forms.Label()
        Me.CheckBoxMFv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMFae = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMFep = New System.Windows.Forms.CheckBox()
        Me.LabelJF = New System.Windows.Forms.Label()
        Me.CheckBoxJFv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxJFae = New System.Windows.Forms.CheckBox()
        Me.CheckBoxJFep = New System.Windows.Forms.CheckBox()
        Me.LabelMFM = New System.Windows.Forms.Label()
        Me.CheckBoxMFMv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMFMae = New System.Windows.Forms.CheckBox()
        Me.CheckBoxMFMep = New System.Windows.Forms.CheckBox()
        Me.LabelBR = New System.Windows.Forms.Label()
        Me.CheckBoxBRv = New System.Windows.Forms.CheckBox()
        Me.CheckBoxBRep = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'ButtonSave
        '
        Me.ButtonSave.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonSave.ForeColor = System.Drawing.Color.White
        Me.ButtonSave.Location = New System.Drawing.Point(456, 492)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(123, 37)
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(585, 492)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 37)
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'TextBoxRole
        '
        Me.TextBoxRole.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxRole.Font = New System.Drawing.Font("Arial Black", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRole.Location = New System.Drawing.Point(350, 12)
        Me.TextBoxRole.MaxLength = 16
        Me.TextBoxRole.Name = "TextBoxRole"
        Me.TextBoxRole.Size = New System.Drawing.Size(358, 37)
        Me.TextBoxRole.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Role"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(16, 499)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Text = "Active"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'LabelPDMmake
        '
        Me.LabelPDMmake.BackColor = System.Drawing.Color.MidnightBlue
        Me.LabelPDMmake.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPDMmake.ForeColor = System.Drawing.Color.White
        Me.LabelPDMmake.Location = New System.Drawing.Point(12, 540)
        Me.LabelPDMmake.Name = "LabelPDMmake"
        Me.LabelPDMmake.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LabelPDMmake.Size = New System.Drawing.Size(696, 25)
        Me.LabelPDMmake.Text = "Last Make by Username yyyy-MM-dd HH:mm:ss"
        Me.LabelPDMmake.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPDMamend
        '
        Me.LabelPDMamend.BackColor = System.Drawing.Color.MidnightBlue
        Me.LabelPDMamend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPDMamend.ForeColor = System.Drawing.Color.White
        Me.LabelPDMamend.Location = New System.Drawing.Point(12, 571)
        Me.LabelPDMamend.Name = "LabelPDMamend"
        Me.LabelPDMamend.Padding = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.LabelPDMamend.Size = New System.Drawing.Size(696, 25)
        Me.LabelPDMamend.Text = "Last Amend by Username yyyy-MM-dd HH:mm:ss"
        Me.LabelPDMamend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPDM
        '
        Me.LabelPDM.AutoSize = True
        Me.LabelPDM.Location = New System.Drawing.Point(12, 73)
        Me.LabelPDM.Name = "LabelPDM"
        Me.LabelPDM.Text = "GIRO Payment Details Management"
        '
        'CheckBoxPDMv
        '
        Me.CheckBoxPDMv.AutoSize = True
        Me.CheckBoxPDMv.Location = New System.Drawing.Point(350, 70)
        Me.CheckBoxPDMv.Name = "CheckBoxPDMv"
        Me.CheckBoxPDMv.Text = "View"
        Me.CheckBoxPDMv.UseVisualStyleBackColor = True
        '
        'CheckBoxPDMae
        '
        Me.CheckBoxPDMae.AutoSize = True
        Me.CheckBoxPDMae.Location = New System.Drawing.Point(440, 70)
        Me.CheckBoxPDMae.Name = "CheckBoxPDMae"
        Me.CheckBoxPDMae.Text = "Add/Edit"
        Me.CheckBoxPDMae.UseVisualStyleBackColor = True
        '
        'CheckBoxPDMep
        '
        Me.CheckBoxPDMep.AutoSize = True
        Me.CheckBoxPDMep.Location = New System.Drawing.Point(560, 70)
        Me.CheckBoxPDMep.Name = "CheckBoxPDMep"
        Me.CheckBoxPDMep.Text = "Export/Print"
        Me.CheckBoxPDMep.UseVisualStyleBackColor = True
        '
        'LabelJDM
        '
        Me.LabelJDM.AutoSize = True
        Me.LabelJDM.Location = New System.Drawing.Point(12, 99)
        Me.LabelJDM.Name = "LabelJDM"
        Me.LabelJDM.Text = "JomPAY Payment Details Management"
        '
        'CheckBoxJDMv
        '
        Me.CheckBoxJDMv.AutoSize = True
        Me.CheckBoxJDMv.Location = New System.Drawing.Point(350, 96)
        Me.CheckBoxJDMv.Name = "CheckBoxJDMv"
        Me.CheckBoxJDMv.Text = "View"
        Me.CheckBoxJDMv.UseVisualStyleBackColor = True
        '
        'CheckBoxJDMae
        '
        Me.CheckBoxJDMae.AutoSize = True
        Me.CheckBoxJDMae.Location = New System.Drawing.Point(440, 96)
        Me.CheckBoxJDMae.Name = "CheckBoxJDMae"
        Me.CheckBoxJDMae.Text = "Add/Edit"
        Me.CheckBoxJDMae.UseVisualStyleBackColor = True
        '
        'CheckBoxJDMep
        '
        Me.CheckBoxJDMep.AutoSize = True
        Me.CheckBoxJDMep.Location = New System.Drawing.Point(560, 96)
        Me.CheckBoxJDMep.Name = "CheckBoxJDMep"
        Me.CheckBoxJDMep.Text = "Export/Print"
        Me.CheckBoxJDMep.UseVisualStyleBackColor = True
        '
        'LabelMDM
        '
        Me.LabelMDM.AutoSize = True
        Me.LabelMDM.Location = New System.Drawing.Point(12, 125)
        Me.LabelMDM.Name = "LabelMDM"
        Me.LabelMDM.Text = "MGeB Payment Details Management"
        '
        'CheckBoxMDMv
        '
        Me.CheckBoxMDMv.AutoSize = True
        Me.CheckBoxMDMv.Location = New System.Drawing.Point(350, 122)
        Me.CheckBoxMDMv.Name = "CheckBoxMDMv"
        Me.CheckBoxMDMv.Text = "View"
        Me.CheckBoxMDMv.UseVisualStyleBackColor = True
        '
        'CheckBoxMDMae
        '
        Me.CheckBoxMDMae.AutoSize = True
        Me.CheckBoxMDMae.Location = New System.Drawing.Point(440, 122)
        Me.CheckBoxMDMae.Name = "CheckBoxMDMae"
        Me.CheckBoxMDMae.Text = "Add/Edit"
        Me.CheckBoxMDMae.UseVisualStyleBackColor = True
        '
        'CheckBoxMDMep
        '
        Me.CheckBoxMDMep.AutoSize = True
        Me.CheckBoxMDMep.Location = New System.Drawing.Point(560, 122)
        Me.CheckBoxMDMep.Name = "CheckBoxMDMep"
        Me.CheckBoxMDMep.Text = "Export/Print"
        Me.CheckBoxMDMep.UseVisualStyleBackColor = True
        '
        'LabelR
        '
        Me.LabelR.AutoSize = True
        Me.LabelR.Location = New System.Drawing.Point(12, 151)
        Me.LabelR.Name = "LabelR"
        Me.LabelR.Text = "Report"
        '
        'CheckBoxRv
        '
        Me.CheckBoxRv.AutoSize = True
        Me.CheckBoxRv.Location = New System.Drawing.Point(350, 148)
        Me.CheckBoxRv.Name = "CheckBoxRv"
        Me.CheckBoxRv.Text = "View"
        Me.CheckBoxRv.UseVisualStyleBackColor = True
        '
        'CheckBoxRep
        '
        Me.CheckBoxRep.AutoSize = True
        Me.CheckBoxRep.Location = New System.Drawing.Point(560, 148)
        Me.CheckBoxRep.Name = "CheckBoxRep"
        Me.CheckBoxRep.Text = "Export/Print"
        Me.CheckBoxRep.UseVisualStyleBackColor = True
        '
        'LabelUAL
        '
        Me.LabelUAL.AutoSize = True
        Me.LabelUAL.Location = New System.Drawing.Point(12, 177)
        Me.LabelUAL.Name = "LabelUAL"
        Me.LabelUAL.Text = "User Activity Log"
        '
        'CheckBoxUALv
        '
        Me.CheckBoxUALv.AutoSize = True
        Me.CheckBoxUALv.Location = New System.Drawing.Point(350, 174)
        Me.CheckBoxUALv.Name = "CheckBoxUALv"
        Me.CheckBoxUALv.Text = "View"
        Me.CheckBoxUALv.UseVisualStyleBackColor = True
        '
        'CheckBoxUALep
        '
        Me.CheckBoxUALep.AutoSize = True
        Me.CheckBoxUALep.Location = New System.Drawing.Point(560, 174)
        Me.CheckBoxUALep.Name = "CheckBoxUALep"
        Me.CheckBoxUALep.Text = "Export/Print"
        Me.CheckBoxUALep.UseVisualStyleBackColor = True
        '
        'LabelSEL
        '
        Me.LabelSEL.AutoSize = True
        Me.LabelSEL.Location = New System.Drawing.Point(12, 203)
        Me.LabelSEL.Name = "LabelSEL"
        Me.LabelSEL.Text = "System Error Log"
        '
        'CheckBoxSELv
        '
        Me.CheckBoxSELv.AutoSize = True
        Me.CheckBoxSELv.Location = New System.Drawing.Point(350, 200)
        Me.CheckBoxSELv.Name = "CheckBoxSELv"
        Me.CheckBoxSELv.Text = "View"
        Me.CheckBoxSELv.UseVisualStyleBackColor = True
        '
        'CheckBoxSELep
        '
        Me.CheckBoxSELep.AutoSize = True
        Me.CheckBoxSELep.Location = New System.Drawing.Point(560, 200)
        Me.CheckBoxSELep.Name = "CheckBoxSELep"
        Me.CheckBoxSELep.Text = "Export/Print"
        Me.CheckBoxSELep.UseVisualStyleBackColor = True
        '
        'LabelEPF
        '
        Me.LabelEPF.AutoSize = True
        Me.LabelEPF.Location = New System.Drawing.Point(12, 229)
        Me.LabelEPF.Name = "LabelEPF"
        Me.LabelEPF.Text = "Encrypt GIRO File"
        '
        'CheckBoxEPFv
        '
        Me.CheckBoxEPFv.AutoSize = True
        Me.CheckBoxEPFv.Location = New System.Drawing.Point(350, 226)
        Me.CheckBoxEPFv.Name = "CheckBoxEPFv"
        Me.CheckBoxEPFv.Text = "View"
        Me.CheckBoxEPFv.UseVisualStyleBackColor = True
        '
        'CheckBoxEPFae
        '
        Me.CheckBoxEPFae.AutoSize = True
        Me.CheckBoxEPFae.Location = New System.Drawing.Point(440, 226)
        Me.CheckBoxEPFae.Name = "CheckBoxEPFae"
        Me.CheckBoxEPFae.Text = "Add/Edit"
        Me.CheckBoxEPFae.UseVisualStyleBackColor = True
        '
        'CheckBoxEPFep
        '
        Me.CheckBoxEPFep.AutoSize = True
        Me.CheckBoxEPFep.Location = New System.Drawing.Point(560, 226)
        Me.CheckBoxEPFep.Name = "CheckBoxEPFep"
        Me.CheckBoxEPFep.Text = "Export/Print"
        Me.CheckBoxEPFep.UseVisualStyleBackColor = True
        '
        'LabelEJF
        '
        Me.LabelEJF.AutoSize = True
        Me.LabelEJF.Location = New System.Drawing.Point(12, 255)
        Me.LabelEJF.Name = "LabelEJF"
        Me.LabelEJF.Text = "Encrypt JomPAY File"
        '
        'CheckBoxEJFv
        '
        Me.CheckBoxEJFv.AutoSize = True
        Me.CheckBoxEJFv.Location = New System.Drawing.Point(350, 252)
        Me.CheckBoxEJFv.Name = "CheckBoxEJFv"
        Me.CheckBoxEJFv.Text = "View"
        Me.CheckBoxEJFv.UseVisualStyleBackColor = True
        '
        'CheckBoxEJFae
        '
        Me.CheckBoxEJFae.AutoSize = True
        Me.CheckBoxEJFae.Location = New System.Drawing.Point(440, 252)
        Me.CheckBoxEJFae.Name = "CheckBoxEJFae"
        Me.CheckBoxEJFae.Text = "Add/Edit"
        Me.CheckBoxEJFae.UseVisualStyleBackColor = True
        '
        'CheckBoxEJFep
        '
        Me.CheckBoxEJFep.AutoSize = True
        Me.CheckBoxEJFep.Location = New System.Drawing.Point(560, 252)
        Me.CheckBoxEJFep.Name = "CheckBoxEJFep"
        Me.CheckBoxEJFep.Text = "Export/Print"
        Me.CheckBoxEJFep.UseVisualStyleBackColor = True
        '
        'LabelAS
        '
        Me.LabelAS.AutoSize = True
        Me.LabelAS.Location = New System.Drawing.Point(12, 281)
        Me.LabelAS.Name = "LabelAS"
        Me.LabelAS.Text = "Admin Setting"
        '
        'CheckBoxASv
        '
        Me.CheckBoxASv.AutoSize = True
        Me.CheckBoxASv.Location = New System.Drawing.Point(350, 278)
        Me.CheckBoxASv.Name = "CheckBoxASv"
        Me.CheckBoxASv.Text = "View"
        Me.CheckBoxASv.UseVisualStyleBackColor = True
        '
        'CheckBoxASae
        '
        Me.CheckBoxASae.AutoSize = True
        Me.CheckBoxASae.Location = New System.Drawing.Point(440, 278)
        Me.CheckBoxASae.Name = "CheckBoxASae"
        Me.CheckBoxASae.Text = "Add/Edit"
        Me.CheckBoxASae.UseVisualStyleBackColor = True
        '
        'CheckBoxASep
        '
        Me.CheckBoxASep.AutoSize = True
        Me.CheckBoxASep.Location = New System.Drawing.Point(560, 278)
        Me.CheckBoxASep.Name = "CheckBoxASep"
        Me.CheckBoxASep.Text = "Export/Print"
        Me.CheckBoxASep.UseVisualStyleBackColor = True
        '
        'LabelPFV
        '
        Me.LabelPFV.AutoSize = True
        Me.LabelPFV.Location = New System.Drawing.Point(12, 307)
        Me.LabelPFV.Name = "LabelPFV"
        Me.LabelPFV.Text = "GIRO File Viewer"
        '
        'CheckBoxPFVv
        '
        Me.CheckBoxPFVv.AutoSize = True
        Me.CheckBoxPFVv.Location = New System.Drawing.Point(350, 304)
        Me.CheckBoxPFVv.Name = "CheckBoxPFVv"
        Me.CheckBoxPFVv.Text = "View"
        Me.CheckBoxPFVv.UseVisualStyleBackColor = True
        '
        'CheckBoxPFVep
        '
        Me.CheckBoxPFVep.AutoSize = True
        Me.CheckBoxPFVep.Location = New System.Drawing.Point(560, 304)
        Me.CheckBoxPFVep.Name = "CheckBoxPFVep"
        Me.CheckBoxPFVep.Text = "Export/Print"
        Me.CheckBoxPFVep.UseVisualStyleBackColor = True
        '
        'LabelJFV
        '
        Me.LabelJFV.AutoSize = True
        Me.LabelJFV.Location = New System.Drawing.Point(12, 333)
        Me.LabelJFV.Name = "LabelJFV"
        Me.LabelJFV.Text = "JomPAY File Viewer"
        '
        'CheckBoxJFVv
        '
        Me.CheckBoxJFVv.AutoSize = True
        Me.CheckBoxJFVv.Location = New System.Drawing.Point(350, 330)
        Me.CheckBoxJFVv.Name = "CheckBoxJFVv"
        Me.CheckBoxJFVv.Text = "View"
        Me.CheckBoxJFVv.UseVisualStyleBackColor = True
        '
        'CheckBoxJFVep
        '
        Me.CheckBoxJFVep.AutoSize = True
        Me.CheckBoxJFVep.Location = New System.Drawing.Point(560, 330)
        Me.CheckBoxJFVep.Name = "CheckBoxJFVep"
        Me.CheckBoxJFVep.Text = "Export/Print"
        Me.CheckBoxJFVep.UseVisualStyleBackColor = True
        '
        'LabelFO
        '
        Me.LabelFO.AutoSize = True
        Me.LabelFO.Location = New System.Drawing.Point(12, 359)
        Me.LabelFO.Name = "LabelFO"
        Me.LabelFO.Text = "Folder Option"
        '
        'CheckBoxFOv
        '
        Me.CheckBoxFOv.AutoSize = True
        Me.CheckBoxFOv.Location = New System.Drawing.Point(350, 356)
        Me.CheckBoxFOv.Name = "CheckBoxFOv"
        Me.CheckBoxFOv.Text = "View"
        Me.CheckBoxFOv.UseVisualStyleBackColor = True
        '
        'CheckBoxFOae
        '
        Me.CheckBoxFOae.AutoSize = True
        Me.CheckBoxFOae.Location = New System.Drawing.Point(440, 356)
        Me.CheckBoxFOae.Name = "CheckBoxFOae"
        Me.CheckBoxFOae.Text = "Add/Edit"
        Me.CheckBoxFOae.UseVisualStyleBackColor = True
        '
        'LabelMF
        '
        Me.LabelMF.AutoSize = True
        Me.LabelMF.Location = New System.Drawing.Point(12, 385)
        Me.LabelMF.Name = "LabelMF"
        Me.LabelMF.Text = "Manage Favourite GIRO"
        '
        'CheckBoxMFv
        '
        Me.CheckBoxMFv.AutoSize = True
        Me.CheckBoxMFv.Location = New System.Drawing.Point(350, 382)
        Me.CheckBoxMFv.Name = "CheckBoxMFv"
        Me.CheckBoxMFv.Text = "View"
        Me.CheckBoxMFv.UseVisualStyleBackColor = True
        '
        'CheckBoxMFae
        '
        Me.CheckBoxMFae.AutoSize = True
        Me.CheckBoxMFae.Location = New System.Drawing.Point(440, 382)
        Me.CheckBoxMFae.Name = "CheckBoxMFae"
        Me.CheckBoxMFae.Text = "Add/Edit"
        Me.CheckBoxMFae.UseVisualStyleBackColor = True
        '
        'CheckBoxMFep
        '
        Me.CheckBoxMFep.AutoSize = True
        Me.CheckBoxMFep.Location = New System.Drawing.Point(560, 382)
        Me.CheckBoxMFep.Name = "CheckBoxMFep"
        Me.CheckBoxMFep.Text = "Export/Print"
        Me.CheckBoxMFep.UseVisualStyleBackColor = True
        '
        'LabelJF
        '
        Me.LabelJF.AutoSize = True
        Me.LabelJF.Location = New System.Drawing.Point(12, 411)
        Me.LabelJF.Name = "LabelJF"
        Me.LabelJF.Text = "Manage Favourite Biller"
        '
        'CheckBoxJFv
        '
        Me.CheckBoxJFv.AutoSize = True
        Me.CheckBoxJFv.Location = New System.Drawing.Point(350, 408)
        Me.CheckBoxJFv.Name = "CheckBoxJFv"
        Me.CheckBoxJFv.Text = "View"
        Me.CheckBoxJFv.UseVisualStyleBackColor = True
        '
        'CheckBoxJFae
        '
        Me.CheckBoxJFae.AutoSize = True
        Me.CheckBoxJFae.Location = New System.Drawing.Point(440, 408)
        Me.CheckBoxJFae.Name = "CheckBoxJFae"
        Me.CheckBoxJFae.Text = "Add/Edit"
        Me.CheckBoxJFae.UseVisualStyleBackColor = True
        '
        'CheckBoxJFep
        '
        Me.CheckBoxJFep.AutoSize = True
        Me.CheckBoxJFep.Location = New System.Drawing.Point(560, 408)
        Me.CheckBoxJFep.Name = "CheckBoxJFep"
        Me.CheckBoxJFep.Text = "Export/Print"
        Me.CheckBoxJFep.UseVisualStyleBackColor = True
        '
        'LabelMFM
        '
        Me.LabelMFM.AutoSize = True
        Me.LabelMFM.Location = New System.Drawing.Point(12, 437)
        Me.LabelMFM.Name = "LabelMFM"
        Me.LabelMFM.Text = "Manage Favourite MGeB Payment"
        '
        'CheckBoxMFMv
        '
        Me.CheckBoxMFMv.AutoSize = True
        Me.CheckBoxMFMv.Location = New System.Drawing.Point(350, 434)
        Me.CheckBoxMFMv.Name = "CheckBoxMFMv"
        Me.CheckBoxMFMv.Text = "View"
        Me.CheckBoxMFMv.UseVisualStyleBackColor = True
        '
        'CheckBoxMFMae
        '
        Me.CheckBoxMFMae.AutoSize = True
        Me.CheckBoxMFMae.Location = New System.Drawing.Point(440, 434)
        Me.CheckBoxMFMae.Name = "CheckBoxMFMae"
        Me.CheckBoxMFMae.Text = "Add/Edit"
        Me.CheckBoxMFMae.UseVisualStyleBackColor = True
        '
        'CheckBoxMFMep
        '
        Me.CheckBoxMFMep.AutoSize = True
        Me.CheckBoxMFMep.Location = New System.Drawing.Point(560, 434)
        Me.CheckBoxMFMep.Name = "CheckBoxMFMep"
        Me.CheckBoxMFMep.Text = "Export/Print"
        Me.CheckBoxMFMep.UseVisualStyleBackColor = True
        '
        'LabelBR
        '
        Me.LabelBR.AutoSize = True
        Me.LabelBR.Location = New System.Drawing.Point(12, 463)
        Me.LabelBR.Name = "LabelBR"
        Me.LabelBR.Text = "Backup && Restore"
        '
        'CheckBoxBRv
        '
        Me.CheckBoxBRv.AutoSize = True
        Me.CheckBoxBRv.Location = New System.Drawing.Point(350, 460)
        Me.CheckBoxBRv.Name = "CheckBoxBRv"
        Me.CheckBoxBRv.Text = "View"
        Me.CheckBoxBRv.UseVisualStyleBackColor = True
        '
        'CheckBoxBRep
        '
        Me.CheckBoxBRep.AutoSize = True
        Me.CheckBoxBRep.Location = New System.Drawing.Point(560, 460)
        Me.CheckBoxBRep.Name = "CheckBoxBRep"
        Me.CheckBoxBRep.Text = "Export/Print"
        Me.CheckBoxBRep.UseVisualStyleBackColor = True
        '
        'FormRole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(720, 608)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBoxRole)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.LabelPDMmake)
        Me.Controls.Add(Me.LabelPDMamend)
        Me.Controls.Add(Me.LabelPDM)
        Me.Controls.Add(Me.CheckBoxPDMv)
        Me.Controls.Add(Me.CheckBoxPDMae)
        Me.Controls.Add(Me.CheckBoxPDMep)
        Me.Controls.Add(Me.LabelJDM)
        Me.Controls.Add(Me.CheckBoxJDMv)
        Me.Controls.Add(Me.CheckBoxJDMae)
        Me.Controls.Add(Me.CheckBoxJDMep)
        Me.Controls.Add(Me.LabelMDM)
        Me.Controls.Add(Me.CheckBoxMDMv)
        Me.Controls.Add(Me.CheckBoxMDMae)
        Me.Controls.Add(Me.CheckBoxMDMep)
        Me.Controls.Add(Me.LabelR)
        Me.Controls.Add(Me.CheckBoxRv)
        Me.Controls.Add(Me.CheckBoxRep)
        Me.Controls.Add(Me.LabelUAL)
        Me.Controls.Add(Me.CheckBoxUALv)
        Me.Controls.Add(Me.CheckBoxUALep)
        Me.Controls.Add(Me.LabelSEL)
        Me.Controls.Add(Me.CheckBoxSELv)
        Me.Controls.Add(Me.CheckBoxSELep)
        Me.Controls.Add(Me.LabelEPF)
        Me.Controls.Add(Me.CheckBoxEPFv)
        Me.Controls.Add(Me.CheckBoxEPFae)
        Me.Controls.Add(Me.CheckBoxEPFep)
        Me.Controls.Add(Me.LabelEJF)
        Me.Controls.Add(Me.CheckBoxEJFv)
        Me.Controls.Add(Me.CheckBoxEJFae)
        Me.Controls.Add(Me.CheckBoxEJFep)
        Me.Controls.Add(Me.LabelAS)
        Me.Controls.Add(Me.CheckBoxASv)
        Me.Controls.Add(Me.CheckBoxASae)
        Me.Controls.Add(Me.CheckBoxASep)
        Me.Controls.Add(Me.LabelPFV)
        Me.Controls.Add(Me.CheckBoxPFVv)
        Me.Controls.Add(Me.CheckBoxPFVep)
        Me.Controls.Add(Me.LabelJFV)
        Me.Controls.Add(Me.CheckBoxJFVv)
        Me.Controls.Add(Me.CheckBoxJFVep)
        Me.Controls.Add(Me.LabelFO)
        Me.Controls.Add(Me.CheckBoxFOv)
        Me.Controls.Add(Me.CheckBoxFOae)
        Me.Controls.Add(Me.LabelMF)
        Me.Controls.Add(Me.CheckBoxMFv)
        Me.Controls.Add(Me.CheckBoxMFae)
        Me.Controls.Add(Me.CheckBoxMFep)
        Me.Controls.Add(Me.LabelJF)
        Me.Controls.Add(Me.CheckBoxJFv)
        Me.Controls.Add(Me.CheckBoxJFae)
        Me.Controls.Add(Me.CheckBoxJFep)
        Me.Controls.Add(Me.LabelMFM)
        Me.Controls.Add(Me.CheckBoxMFMv)
        Me.Controls.Add(Me.CheckBoxMFMae)
        Me.Controls.Add(Me.CheckBoxMFMep)
        Me.Controls.Add(Me.LabelBR)
        Me.Controls.Add(Me.CheckBoxBRv)
        Me.Controls.Add(Me.CheckBoxBRep)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormRole"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Role"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxRole As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelPDMmake As System.Windows.Forms.Label
    Friend WithEvents LabelPDMamend As System.Windows.Forms.Label
    Friend WithEvents LabelPDM As System.Windows.Forms.Label
    Friend WithEvents CheckBoxPDMv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPDMae As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPDMep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelJDM As System.Windows.Forms.Label
    Friend WithEvents CheckBoxJDMv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxJDMae As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxJDMep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelMDM As System.Windows.Forms.Label
    Friend WithEvents CheckBoxMDMv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMDMae As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMDMep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelR As System.Windows.Forms.Label
    Friend WithEvents CheckBoxRv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxRep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelUAL As System.Windows.Forms.Label
    Friend WithEvents CheckBoxUALv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxUALep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelSEL As System.Windows.Forms.Label
    Friend WithEvents CheckBoxSELv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSELep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelEPF As System.Windows.Forms.Label
    Friend WithEvents CheckBoxEPFv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEPFae As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEPFep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelEJF As System.Windows.Forms.Label
    Friend WithEvents CheckBoxEJFv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEJFae As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxEJFep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelAS As System.Windows.Forms.Label
    Friend WithEvents CheckBoxASv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxASae As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxASep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelPFV As System.Windows.Forms.Label
    Friend WithEvents CheckBoxPFVv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxPFVep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelJFV As System.Windows.Forms.Label
    Friend WithEvents CheckBoxJFVv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxJFVep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelFO As System.Windows.Forms.Label
    Friend WithEvents CheckBoxFOv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxFOae As System.Windows.Forms.CheckBox
    Friend WithEvents LabelMF As System.Windows.Forms.Label
    Friend WithEvents CheckBoxMFv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMFae As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMFep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelJF As System.Windows.Forms.Label
    Friend WithEvents CheckBoxJFv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxJFae As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxJFep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelMFM As System.Windows.Forms.Label
    Friend WithEvents CheckBoxMFMv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMFMae As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMFMep As System.Windows.Forms.CheckBox
    Friend WithEvents LabelBR As System.Windows.Forms.Label
    Friend WithEvents CheckBoxBRv As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBRep As System.Windows.Forms.CheckBox
End Class
