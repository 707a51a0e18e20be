<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FormGiroTerms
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGiroTerms))
        Me.ButtonBack = New System.Windows.Forms.Button()
        Me.ButtonAgree = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'ButtonBack
        '
        Me.ButtonBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonBack.BackColor = System.Drawing.Color.Maroon
        Me.ButtonBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonBack.ForeColor = System.Drawing.Color.White
        Me.ButtonBack.Location = New System.Drawing.Point(786, 563)
        Me.ButtonBack.Name = "ButtonBack"
        Me.ButtonBack.Size = New System.Drawing.Size(146, 30)
        Me.ButtonBack.TabIndex = 41
        Me.ButtonBack.Text = "Back"
        Me.ButtonBack.UseVisualStyleBackColor = False
        '
        'ButtonAgree
        '
        Me.ButtonAgree.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAgree.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonAgree.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonAgree.ForeColor = System.Drawing.Color.White
        Me.ButtonAgree.Location = New System.Drawing.Point(390, 563)
        Me.ButtonAgree.Name = "ButtonAgree"
        Me.ButtonAgree.Size = New System.Drawing.Size(390, 30)
        Me.ButtonAgree.TabIndex = 40
        Me.ButtonAgree.Text = "I agree and accept IBG Terms && Conditions"
        Me.ButtonAgree.UseVisualStyleBackColor = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 18)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(920, 526)
        Me.WebBrowser1.TabIndex = 39
        '
        'FormGiroTerms
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(944, 611)
        Me.Controls.Add(Me.ButtonBack)
        Me.Controls.Add(Me.ButtonAgree)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FormGiroTerms"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IBG Terms and Conditions"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ButtonBack As System.Windows.Forms.Button
    Friend WithEvents ButtonAgree As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
End Class
