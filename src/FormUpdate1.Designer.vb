<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormUpdate1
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
        Me.ButtonBrowse = New System.Windows.Forms.Button()
        Me.TextBoxPath = New System.Windows.Forms.TextBox()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.TextBoxLog = New System.Windows.Forms.TextBox()
        Me.ButtonUpgrade = New System.Windows.Forms.Button()
        Me.ButtonBack = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'ButtonBrowse
        '
        Me.ButtonBrowse.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonBrowse.Location = New System.Drawing.Point(12, 12)
        Me.ButtonBrowse.Name = "ButtonBrowse"
        Me.ButtonBrowse.Size = New System.Drawing.Size(123, 37)
        Me.ButtonBrowse.Text = "Browse"
        '
        'TextBoxPath
        '
        Me.TextBoxPath.ReadOnly = True
        Me.TextBoxPath.Location = New System.Drawing.Point(145, 17)
        Me.TextBoxPath.Name = "TextBoxPath"
        Me.TextBoxPath.Size = New System.Drawing.Size(437, 26)
        '
        'LabelVersion
        '
        Me.LabelVersion.Location = New System.Drawing.Point(12, 60)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.Size = New System.Drawing.Size(570, 25)
        '
        'TextBoxLog
        '
        Me.TextBoxLog.Multiline = True
        Me.TextBoxLog.ReadOnly = True
        Me.TextBoxLog.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxLog.Location = New System.Drawing.Point(12, 90)
        Me.TextBoxLog.Name = "TextBoxLog"
        Me.TextBoxLog.Size = New System.Drawing.Size(570, 200)
        '
        'ButtonUpgrade
        '
        Me.ButtonUpgrade.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonUpgrade.Enabled = False
        Me.ButtonUpgrade.Location = New System.Drawing.Point(300, 300)
        Me.ButtonUpgrade.Name = "ButtonUpgrade"
        Me.ButtonUpgrade.Size = New System.Drawing.Size(138, 37)
        Me.ButtonUpgrade.Text = "Upgrade"
        '
        'ButtonBack
        '
        Me.ButtonBack.BackColor = System.Drawing.Color.Maroon
        Me.ButtonBack.Location = New System.Drawing.Point(444, 300)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(138, 37)
        Me.ButtonBack.Text = "Back"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Upgrade Package (*.zip)|*.zip"
        '
        'FormUpdate1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(594, 350)
        Me.Controls.Add(Me.ButtonBrowse)
        Me.Controls.Add(Me.TextBoxPath)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.TextBoxLog)
        Me.Controls.Add(Me.ButtonUpgrade)
        Me.Controls.Add(Me.ButtonBack)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormUpdate1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upgrade System"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonBrowse As System.Windows.Forms.Button
    Friend WithEvents TextBoxPath As System.Windows.Forms.TextBox
    Friend WithEvents LabelVersion As System.Windows.Forms.Label
    Friend WithEvents TextBoxLog As System.Windows.Forms.TextBox
    Friend WithEvents ButtonUpgrade As System.Windows.Forms.Button
    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
