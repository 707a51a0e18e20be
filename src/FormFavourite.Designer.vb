<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormFavourite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormFavourite))
        Me.TextBoxMFbn = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxMFba = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxMFamount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxMFpd = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBoxMFrr = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxMFnic = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxMFoic = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxMFbrn = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBoxMFpn = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ComboBoxMFrbi = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'TextBoxMFbn
        '
        Me.TextBoxMFbn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFbn.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxMFbn.Location = New System.Drawing.Point(262, 12)
        Me.TextBoxMFbn.MaxLength = 16
        Me.TextBoxMFbn.Name = "TextBoxMFbn"
        Me.TextBoxMFbn.Size = New System.Drawing.Size(458, 30)
        Me.TextBoxMFbn.TabIndex = 49
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(143, 20)
        Me.Label9.TabIndex = 48
        Me.Label9.Text = "Beneficiary Name *"
        '
        'TextBoxMFba
        '
        Me.TextBoxMFba.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFba.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFba.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxMFba.Location = New System.Drawing.Point(262, 48)
        Me.TextBoxMFba.MaxLength = 17
        Me.TextBoxMFba.Name = "TextBoxMFba"
        Me.TextBoxMFba.Size = New System.Drawing.Size(458, 30)
        Me.TextBoxMFba.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 53)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Beneficiary Account *"
        '
        'TextBoxMFamount
        '
        Me.TextBoxMFamount.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFamount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFamount.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxMFamount.Location = New System.Drawing.Point(262, 84)
        Me.TextBoxMFamount.MaxLength = 11
        Me.TextBoxMFamount.Name = "TextBoxMFamount"
        Me.TextBoxMFamount.Size = New System.Drawing.Size(458, 30)
        Me.TextBoxMFamount.TabIndex = 53
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 20)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Amount RM"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 125)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Receiving Bank ID *"
        '
        'TextBoxMFpd
        '
        Me.TextBoxMFpd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFpd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFpd.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxMFpd.Location = New System.Drawing.Point(262, 156)
        Me.TextBoxMFpd.MaxLength = 20
        Me.TextBoxMFpd.Name = "TextBoxMFpd"
        Me.TextBoxMFpd.Size = New System.Drawing.Size(458, 30)
        Me.TextBoxMFpd.TabIndex = 57
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 161)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(249, 20)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Recipient Other Payment Details *"
        '
        'TextBoxMFrr
        '
        Me.TextBoxMFrr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFrr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFrr.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxMFrr.Location = New System.Drawing.Point(262, 192)
        Me.TextBoxMFrr.MaxLength = 20
        Me.TextBoxMFrr.Name = "TextBoxMFrr"
        Me.TextBoxMFrr.Size = New System.Drawing.Size(458, 30)
        Me.TextBoxMFrr.TabIndex = 59
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 20)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Recipient Reference *"
        '
        'TextBoxMFnic
        '
        Me.TextBoxMFnic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFnic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFnic.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxMFnic.Location = New System.Drawing.Point(262, 228)
        Me.TextBoxMFnic.MaxLength = 12
        Me.TextBoxMFnic.Name = "TextBoxMFnic"
        Me.TextBoxMFnic.Size = New System.Drawing.Size(458, 30)
        Me.TextBoxMFnic.TabIndex = 61
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 233)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 20)
        Me.Label6.TabIndex = 60
        Me.Label6.Text = "New IC"
        '
        'TextBoxMFoic
        '
        Me.TextBoxMFoic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFoic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFoic.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxMFoic.Location = New System.Drawing.Point(262, 264)
        Me.TextBoxMFoic.MaxLength = 8
        Me.TextBoxMFoic.Name = "TextBoxMFoic"
        Me.TextBoxMFoic.Size = New System.Drawing.Size(458, 30)
        Me.TextBoxMFoic.TabIndex = 63
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 269)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 20)
        Me.Label7.TabIndex = 62
        Me.Label7.Text = "Old IC"
        '
        'TextBoxMFbrn
        '
        Me.TextBoxMFbrn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFbrn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFbrn.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxMFbrn.Location = New System.Drawing.Point(262, 300)
        Me.TextBoxMFbrn.MaxLength = 20
        Me.TextBoxMFbrn.Name = "TextBoxMFbrn"
        Me.TextBoxMFbrn.Size = New System.Drawing.Size(458, 30)
        Me.TextBoxMFbrn.TabIndex = 65
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 305)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 20)
        Me.Label8.TabIndex = 64
        Me.Label8.Text = "Business Reg. No."
        '
        'TextBoxMFpn
        '
        Me.TextBoxMFpn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMFpn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMFpn.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TextBoxMFpn.Location = New System.Drawing.Point(262, 336)
        Me.TextBoxMFpn.MaxLength = 20
        Me.TextBoxMFpn.Name = "TextBoxMFpn"
        Me.TextBoxMFpn.Size = New System.Drawing.Size(458, 30)
        Me.TextBoxMFpn.TabIndex = 67
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 341)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(244, 20)
        Me.Label10.TabIndex = 66
        Me.Label10.Text = "Police ID / Army ID / Passport No."
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(597, 384)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(123, 37)
        Me.Button1.TabIndex = 69
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'ButtonSave
        '
        Me.ButtonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSave.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonSave.ForeColor = System.Drawing.Color.White
        Me.ButtonSave.Location = New System.Drawing.Point(468, 384)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(123, 37)
        Me.ButtonSave.TabIndex = 68
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.UseVisualStyleBackColor = False
        '
        'ComboBoxMFrbi
        '
        Me.ComboBoxMFrbi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMFrbi.FormattingEnabled = True
        Me.ComboBoxMFrbi.Location = New System.Drawing.Point(262, 122)
        Me.ComboBoxMFrbi.Name = "ComboBoxMFrbi"
        Me.ComboBoxMFrbi.Size = New System.Drawing.Size(457, 28)
        Me.ComboBoxMFrbi.TabIndex = 70
        '
        'FormFavourite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(732, 433)
        Me.Controls.Add(Me.ComboBoxMFrbi)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.TextBoxMFpn)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TextBoxMFbrn)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TextBoxMFoic)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TextBoxMFnic)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TextBoxMFrr)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxMFpd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBoxMFamount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TextBoxMFba)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxMFbn)
        Me.Controls.Add(Me.Label9)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FormFavourite"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FormFavourite"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBoxMFbn As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBoxMFba As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxMFamount As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxMFpd As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TextBoxMFrr As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents TextBoxMFnic As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TextBoxMFoic As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents TextBoxMFbrn As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents TextBoxMFpn As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents ButtonSave As Button
    Friend WithEvents ComboBoxMFrbi As ComboBox
End Class
