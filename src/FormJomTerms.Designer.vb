<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormJomTerms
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormJomTerms))
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.ButtonBack = New System.Windows.Forms.Button()
        Me.ButtonAgree = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 12)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(920, 526)
        Me.WebBrowser1.TabIndex = 0
        '
        'ButtonBack
        '
        Me.ButtonBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBack.BackColor = System.Drawing.Color.Maroon
        Me.ButtonBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonBack.ForeColor = System.Drawing.Color.White
        Me.ButtonBack.Location = New System.Drawing.Point(786, 557)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(146, 30)
        Me.ButtonBack.TabIndex = 38
        Me.ButtonBack.Text = "Back"
        Me.ButtonBack.UseVisualStyleBackColor = False
        '
        'ButtonAgree
        '
        Me.ButtonAgree.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAgree.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonAgree.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonAgree.ForeColor = System.Drawing.Color.White
        Me.ButtonAgree.Location = New System.Drawing.Point(390, 557)
        Me.ButtonAgree.Name = "ButtonAgree"
        Me.ButtonAgree.Size = New System.Drawing.Size(390, 30)
        Me.ButtonAgree.TabIndex = 37
        Me.ButtonAgree.Text = "I agree and accept JomPAY Terms && Conditions"
        Me.ButtonAgree.UseVisualStyleBackColor = False
        '
        'FormJomTerms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 611)
        Me.Controls.Add(Me.ButtonBack)
        Me.Controls.Add(Me.ButtonAgree)
        Me.Controls.Add(Me.WebBrowser1)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(960, 650)
        Me.Name = "FormJomTerms"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JomPAY Terms and Conditions"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents ButtonAgree As System.Windows.Forms.Button
End Class
