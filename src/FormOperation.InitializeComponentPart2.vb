Partial Public Class FormOperation
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOperation))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label102.ForeColor = System.Drawing.Color.White
        Me.Label102.Location = New System.Drawing.Point(101, 142)
        Me.Label102.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label102.Name = "Label102"
        Me.Label102.Padding = New System.Windows.Forms.Padding(4)
        Me.Label102.Size = New System.Drawing.Size(224, 34)
        Me.Label102.TabIndex = 49
        Me.Label102.Text = "Payment"
        Me.Label101.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label101.ForeColor = System.Drawing.Color.White
        Me.Label101.Location = New System.Drawing.Point(101, 95)
        Me.Label101.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Padding = New System.Windows.Forms.Padding(4)
        Me.Label101.Size = New System.Drawing.Size(224, 34)
        Me.Label101.TabIndex = 48
        Me.Label101.Text = "Payment Type"
        Me.ButtonMgebFVPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMgebFVPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMgebFVPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonMgebFVPrint.Location = New System.Drawing.Point(869, 611)
        Me.ButtonMgebFVPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMgebFVPrint.Name = "ButtonMgebFVPrint"
        Me.ButtonMgebFVPrint.Size = New System.Drawing.Size(313, 46)
        Me.ButtonMgebFVPrint.TabIndex = 47
        Me.ButtonMgebFVPrint.Text = "Print in Excel"
        Me.ButtonMgebFVPrint.UseVisualStyleBackColor = False
        Me.WebBrowserMgebFV.AllowNavigation = False
        Me.WebBrowserMgebFV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserMgebFV.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserMgebFV.Location = New System.Drawing.Point(20, 183)
        Me.WebBrowserMgebFV.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserMgebFV.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserMgebFV.Name = "WebBrowserMgebFV"
        Me.WebBrowserMgebFV.ScriptErrorsSuppressed = True
        Me.WebBrowserMgebFV.Size = New System.Drawing.Size(1160, 412)
        Me.WebBrowserMgebFV.TabIndex = 6
        Me.WebBrowserMgebFV.WebBrowserShortcutsEnabled = False
        Me.ButtonMgebFVBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMgebFVBrowse.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonMgebFVBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonMgebFVBrowse.ForeColor = System.Drawing.Color.White
        Me.ButtonMgebFVBrowse.Location = New System.Drawing.Point(959, 46)
        Me.ButtonMgebFVBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMgebFVBrowse.Name = "ButtonMgebFVBrowse"
        Me.ButtonMgebFVBrowse.Size = New System.Drawing.Size(164, 37)
        Me.ButtonMgebFVBrowse.TabIndex = 5
        Me.ButtonMgebFVBrowse.Text = "Browse"
        Me.ButtonMgebFVBrowse.UseVisualStyleBackColor = False
        Me.TextBoxMgebFVBrowse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMgebFVBrowse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMgebFVBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMgebFVBrowse.Location = New System.Drawing.Point(332, 48)
        Me.TextBoxMgebFVBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMgebFVBrowse.Name = "TextBoxMgebFVBrowse"
        Me.TextBoxMgebFVBrowse.ReadOnly = True
        Me.TextBoxMgebFVBrowse.Size = New System.Drawing.Size(622, 32)
        Me.TextBoxMgebFVBrowse.TabIndex = 3
        Me.TextBoxMgebFVBrowse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label92.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label92.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label92.ForeColor = System.Drawing.Color.White
        Me.Label92.Location = New System.Drawing.Point(101, 48)
        Me.Label92.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label92.Name = "Label92"
        Me.Label92.Padding = New System.Windows.Forms.Padding(4)
        Me.Label92.Size = New System.Drawing.Size(224, 34)
        Me.Label92.TabIndex = 1
        Me.Label92.Text = "MGeB Payment File"
        Me.PanelJFV.Controls.Add(Me.ButtonJFVPrint)
        Me.PanelJFV.Controls.Add(Me.WebBrowserJFV)
        Me.PanelJFV.Controls.Add(Me.ButtonJFVBrowse)
        Me.PanelJFV.Controls.Add(Me.TextBoxJFVBrowse)
        Me.PanelJFV.Controls.Add(Me.Label43)
        Me.PanelJFV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelJFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelJFV.Location = New System.Drawing.Point(0, 0)
        Me.PanelJFV.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelJFV.Name = "PanelJFV"
        Me.PanelJFV.Size = New System.Drawing.Size(1195, 685)
        Me.PanelJFV.TabIndex = 44
        Me.ButtonJFVPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJFVPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonJFVPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonJFVPrint.Location = New System.Drawing.Point(1019, 611)
        Me.ButtonJFVPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJFVPrint.Name = "ButtonJFVPrint"
        Me.ButtonJFVPrint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonJFVPrint.TabIndex = 47
        Me.ButtonJFVPrint.Text = "Print"
        Me.ButtonJFVPrint.UseVisualStyleBackColor = False
        Me.WebBrowserJFV.AllowNavigation = False
        Me.WebBrowserJFV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserJFV.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserJFV.Location = New System.Drawing.Point(20, 119)
        Me.WebBrowserJFV.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserJFV.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserJFV.Name = "WebBrowserJFV"
        Me.WebBrowserJFV.ScriptErrorsSuppressed = True
        Me.WebBrowserJFV.Size = New System.Drawing.Size(1160, 476)
        Me.WebBrowserJFV.TabIndex = 6
        Me.WebBrowserJFV.WebBrowserShortcutsEnabled = False
        Me.ButtonJFVBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJFVBrowse.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonJFVBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonJFVBrowse.ForeColor = System.Drawing.Color.White
        Me.ButtonJFVBrowse.Location = New System.Drawing.Point(860, 46)
        Me.ButtonJFVBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJFVBrowse.Name = "ButtonJFVBrowse"
        Me.ButtonJFVBrowse.Size = New System.Drawing.Size(164, 37)
        Me.ButtonJFVBrowse.TabIndex = 5
        Me.ButtonJFVBrowse.Text = "Browse"
        Me.ButtonJFVBrowse.UseVisualStyleBackColor = False
        Me.TextBoxJFVBrowse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJFVBrowse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJFVBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxJFVBrowse.Location = New System.Drawing.Point(243, 48)
        Me.TextBoxJFVBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJFVBrowse.Name = "TextBoxJFVBrowse"
        Me.TextBoxJFVBrowse.ReadOnly = True
        Me.TextBoxJFVBrowse.Size = New System.Drawing.Size(615, 32)
        Me.TextBoxJFVBrowse.TabIndex = 3
        Me.TextBoxJFVBrowse.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label43.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label43.ForeColor = System.Drawing.Color.White
        Me.Label43.Location = New System.Drawing.Point(97, 48)
        Me.Label43.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label43.Name = "Label43"
        Me.Label43.Padding = New System.Windows.Forms.Padding(4)
        Me.Label43.Size = New System.Drawing.Size(144, 34)
        Me.Label43.TabIndex = 1
        Me.Label43.Text = "JomPAY File"
        Me.PanelEJF.Controls.Add(Me.ButtonEJFencrypt)
        Me.PanelEJF.Controls.Add(Me.ButtonEJFPrint)
        Me.PanelEJF.Controls.Add(Me.ButtonEJFpdf)
        Me.PanelEJF.Controls.Add(Me.ButtonEJFexcel)
        Me.PanelEJF.Controls.Add(Me.WebBrowserEJF)
        Me.PanelEJF.Controls.Add(Me.ButtonEJFfilter)
        Me.PanelEJF.Controls.Add(Me.TextBoxEJFlog)
        Me.PanelEJF.Controls.Add(Me.Label44)
        Me.PanelEJF.Controls.Add(Me.DateTimePickerEJFto)
        Me.PanelEJF.Controls.Add(Me.Label45)
        Me.PanelEJF.Controls.Add(Me.DateTimePickerEJFfrom)
        Me.PanelEJF.Controls.Add(Me.Label46)
        Me.PanelEJF.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEJF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelEJF.Location = New System.Drawing.Point(0, 0)
        Me.PanelEJF.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelEJF.Name = "PanelEJF"
        Me.PanelEJF.Size = New System.Drawing.Size(1195, 685)
        Me.PanelEJF.TabIndex = 45
        Me.ButtonEJFencrypt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEJFencrypt.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonEJFencrypt.ForeColor = System.Drawing.Color.White
        Me.ButtonEJFencrypt.Location = New System.Drawing.Point(896, 603)
        Me.ButtonEJFencrypt.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEJFencrypt.Name = "ButtonEJFencrypt"
        Me.ButtonEJFencrypt.Size = New System.Drawing.Size(287, 46)
        Me.ButtonEJFencrypt.TabIndex = 36
        Me.ButtonEJFencrypt.Text = "Encrypt a File Now"
        Me.ButtonEJFencrypt.UseVisualStyleBackColor = False
        Me.ButtonEJFPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEJFPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonEJFPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonEJFPrint.Location = New System.Drawing.Point(724, 604)
        Me.ButtonEJFPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEJFPrint.Name = "ButtonEJFPrint"
        Me.ButtonEJFPrint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonEJFPrint.TabIndex = 35
        Me.ButtonEJFPrint.Text = "Print"
        Me.ButtonEJFPrint.UseVisualStyleBackColor = False
        Me.ButtonEJFpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEJFpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonEJFpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonEJFpdf.Location = New System.Drawing.Point(232, 604)
        Me.ButtonEJFpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEJFpdf.Name = "ButtonEJFpdf"
        Me.ButtonEJFpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonEJFpdf.TabIndex = 34
        Me.ButtonEJFpdf.Text = "PDF"
        Me.ButtonEJFpdf.UseVisualStyleBackColor = False
        Me.ButtonEJFexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonEJFexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonEJFexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonEJFexcel.Location = New System.Drawing.Point(60, 604)
        Me.ButtonEJFexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEJFexcel.Name = "ButtonEJFexcel"
        Me.ButtonEJFexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonEJFexcel.TabIndex = 33
        Me.ButtonEJFexcel.Text = "Excel"
        Me.ButtonEJFexcel.UseVisualStyleBackColor = False
        Me.WebBrowserEJF.AllowNavigation = False
        Me.WebBrowserEJF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserEJF.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserEJF.Location = New System.Drawing.Point(20, 129)
        Me.WebBrowserEJF.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserEJF.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserEJF.Name = "WebBrowserEJF"
        Me.WebBrowserEJF.ScriptErrorsSuppressed = True
        Me.WebBrowserEJF.Size = New System.Drawing.Size(1160, 470)
        Me.WebBrowserEJF.TabIndex = 32
        Me.WebBrowserEJF.WebBrowserShortcutsEnabled = False
        Me.ButtonEJFfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEJFfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonEJFfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonEJFfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonEJFfilter.Location = New System.Drawing.Point(853, 69)
        Me.ButtonEJFfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEJFfilter.Name = "ButtonEJFfilter"
        Me.ButtonEJFfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonEJFfilter.TabIndex = 31
        Me.ButtonEJFfilter.Text = "Filter"
        Me.ButtonEJFfilter.UseVisualStyleBackColor = False
        Me.TextBoxEJFlog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxEJFlog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxEJFlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxEJFlog.Location = New System.Drawing.Point(227, 71)
        Me.TextBoxEJFlog.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxEJFlog.Name = "TextBoxEJFlog"
        Me.TextBoxEJFlog.Size = New System.Drawing.Size(618, 32)
        Me.TextBoxEJFlog.TabIndex = 30
        Me.TextBoxEJFlog.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Label44.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label44.ForeColor = System.Drawing.Color.White
        Me.Label44.Location = New System.Drawing.Point(40, 70)
        Me.Label44.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label44.Name = "Label44"
        Me.Label44.Padding = New System.Windows.Forms.Padding(4)
        Me.Label44.Size = New System.Drawing.Size(184, 34)
        Me.Label44.TabIndex = 29
        Me.Label44.Text = "Log Description"
        Me.DateTimePickerEJFto.CustomFormat = "yyMMdd"
        Me.DateTimePickerEJFto.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerEJFto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerEJFto.Location = New System.Drawing.Point(571, 32)
        Me.DateTimePickerEJFto.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerEJFto.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerEJFto.Name = "DateTimePickerEJFto"
        Me.DateTimePickerEJFto.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerEJFto.TabIndex = 28
        Me.Label45.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label45.ForeColor = System.Drawing.Color.White
        Me.Label45.Location = New System.Drawing.Point(401, 31)
        Me.Label45.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Padding = New System.Windows.Forms.Padding(4)
        Me.Label45.Size = New System.Drawing.Size(165, 34)
        Me.Label45.TabIndex = 27
        Me.Label45.Text = "To Date"
        Me.DateTimePickerEJFfrom.CustomFormat = "yyMMdd"
        Me.DateTimePickerEJFfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerEJFfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerEJFfrom.Location = New System.Drawing.Point(227, 32)
        Me.DateTimePickerEJFfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerEJFfrom.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerEJFfrom.Name = "DateTimePickerEJFfrom"
        Me.DateTimePickerEJFfrom.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerEJFfrom.TabIndex = 26
        Me.Label46.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label46.ForeColor = System.Drawing.Color.White
        Me.Label46.Location = New System.Drawing.Point(40, 31)
        Me.Label46.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Padding = New System.Windows.Forms.Padding(4)
        Me.Label46.Size = New System.Drawing.Size(184, 34)
        Me.Label46.TabIndex = 25
        Me.Label46.Text = "From Date"
        Me.PanelMGEBDM.Controls.Add(Me.ButtonMGEBlist1)
        Me.PanelMGEBDM.Controls.Add(Me.ButtonMGEBlist2)
        Me.PanelMGEBDM.Controls.Add(Me.ButtonMGEBlist3)
        Me.PanelMGEBDM.Controls.Add(Me.ButtonMGEBlist4)
        Me.PanelMGEBDM.Controls.Add(Me.ButtonMGEBCopy)
        Me.PanelMGEBDM.Controls.Add(Me.ComboBoxMGEBPaymentType)
        Me.PanelMGEBDM.Controls.Add(Me.ButtonMDMAddFavourite)
        Me.PanelMGEBDM.Controls.Add(Me.Label89)
        Me.PanelMGEBDM.Controls.Add(Me.TabControl5)
        Me.PanelMGEBDM.Controls.Add(Me.TextBoxMGEBPayment)
        Me.PanelMGEBDM.Controls.Add(Me.Label99)
        Me.PanelMGEBDM.Controls.Add(Me.Label100)
        Me.PanelMGEBDM.Controls.Add(Me.ButtonMDMpreview)
        Me.PanelMGEBDM.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelMGEBDM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMGEBDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMGEBDM.Location = New System.Drawing.Point(0, 0)
        Me.PanelMGEBDM.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelMGEBDM.Name = "PanelMGEBDM"
        Me.PanelMGEBDM.Size = New System.Drawing.Size(1195, 685)
        Me.PanelMGEBDM.TabIndex = 69
        Me.ButtonMGEBlist1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMGEBlist1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMGEBlist1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMGEBlist1.ForeColor = System.Drawing.Color.White
        Me.ButtonMGEBlist1.Location = New System.Drawing.Point(221, 96)
        Me.ButtonMGEBlist1.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMGEBlist1.Name = "ButtonMGEBlist1"
        Me.ButtonMGEBlist1.Size = New System.Drawing.Size(235, 38)
        Me.ButtonMGEBlist1.TabIndex = 68
        Me.ButtonMGEBlist1.Text = "GIRO Bank Listing"
        Me.ButtonMGEBlist1.UseVisualStyleBackColor = False
        Me.ButtonMGEBlist2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMGEBlist2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMGEBlist2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMGEBlist2.ForeColor = System.Drawing.Color.White
        Me.ButtonMGEBlist2.Location = New System.Drawing.Point(464, 96)
        Me.ButtonMGEBlist2.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMGEBlist2.Name = "ButtonMGEBlist2"
        Me.ButtonMGEBlist2.Size = New System.Drawing.Size(235, 38)
        Me.ButtonMGEBlist2.TabIndex = 67
        Me.ButtonMGEBlist2.Text = "Rentas Bank Listing"
        Me.ButtonMGEBlist2.UseVisualStyleBackColor = False
        Me.ButtonMGEBlist3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMGEBlist3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMGEBlist3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMGEBlist3.ForeColor = System.Drawing.Color.White
        Me.ButtonMGEBlist3.Location = New System.Drawing.Point(707, 96)
        Me.ButtonMGEBlist3.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMGEBlist3.Name = "ButtonMGEBlist3"
        Me.ButtonMGEBlist3.Size = New System.Drawing.Size(235, 38)
        Me.ButtonMGEBlist3.TabIndex = 66
        Me.ButtonMGEBlist3.Text = "Bank Charges"
        Me.ButtonMGEBlist3.UseVisualStyleBackColor = False
        Me.ButtonMGEBlist4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMGEBlist4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMGEBlist4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMGEBlist4.ForeColor = System.Drawing.Color.White
        Me.ButtonMGEBlist4.Location = New System.Drawing.Point(948, 96)
        Me.ButtonMGEBlist4.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMGEBlist4.Name = "ButtonMGEBlist4"
        Me.ButtonMGEBlist4.Size = New System.Drawing.Size(235, 38)
        Me.ButtonMGEBlist4.TabIndex = 65
        Me.ButtonMGEBlist4.Text = "Beneficiary Identity Type"
        Me.ButtonMGEBlist4.UseVisualStyleBackColor = False
        Me.ButtonMGEBCopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMGEBCopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMGEBCopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMGEBCopy.ForeColor = System.Drawing.Color.White
        Me.ButtonMGEBCopy.Location = New System.Drawing.Point(707, 49)
        Me.ButtonMGEBCopy.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMGEBCopy.Name = "ButtonMGEBCopy"
        Me.ButtonMGEBCopy.Size = New System.Drawing.Size(303, 38)
        Me.ButtonMGEBCopy.TabIndex = 64
        Me.ButtonMGEBCopy.Text = "Copy Records from Archive"
        Me.ButtonMGEBCopy.UseVisualStyleBackColor = False
        Me.ComboBoxMGEBPaymentType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxMGEBPaymentType.FormattingEnabled = True
        Me.ComboBoxMGEBPaymentType.Items.AddRange(New Object() {"Telegraphic Transfer (TT)", "INHOUSE", "Rentas", "GIRO"})
        Me.ComboBoxMGEBPaymentType.Location = New System.Drawing.Point(328, 17)
        Me.ComboBoxMGEBPaymentType.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxMGEBPaymentType.Name = "ComboBoxMGEBPaymentType"
        Me.ComboBoxMGEBPaymentType.Size = New System.Drawing.Size(263, 33)
        Me.ComboBoxMGEBPaymentType.TabIndex = 63
        Me.ButtonMDMAddFavourite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMDMAddFavourite.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonMDMAddFavourite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMDMAddFavourite.ForeColor = System.Drawing.Color.White
        Me.ButtonMDMAddFavourite.Location = New System.Drawing.Point(1017, 12)
        Me.ButtonMDMAddFavourite.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMDMAddFavourite.Name = "ButtonMDMAddFavourite"
        Me.ButtonMDMAddFavourite.Size = New System.Drawing.Size(161, 38)
        Me.ButtonMDMAddFavourite.TabIndex = 62
        Me.ButtonMDMAddFavourite.Text = "Add to Favourite"
        Me.ButtonMDMAddFavourite.UseVisualStyleBackColor = False
        Me.Label89.Image = CType(resources.GetObject("Label89.Image"), System.Drawing.Image)
        Me.Label89.Location = New System.Drawing.Point(15, 16)
        Me.Label89.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(152, 126)
        Me.Label89.TabIndex = 52
        Me.TabControl5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl5.Controls.Add(Me.TabPage7)
        Me.TabControl5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl5.Location = New System.Drawing.Point(15, 145)
        Me.TabControl5.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl5.Name = "TabControl5"
        Me.TabControl5.SelectedIndex = 0
        Me.TabControl5.Size = New System.Drawing.Size(1160, 481)
        Me.TabControl5.TabIndex = 45
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.Controls.Add(Me.CheckBoxMDMSelectAll)
        Me.TabPage7.Controls.Add(Me.DataGridViewMDM)
        Me.TabPage7.Location = New System.Drawing.Point(4, 33)
        Me.TabPage7.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage7.Size = New System.Drawing.Size(1152, 444)
        Me.TabPage7.TabIndex = 0
        Me.TabPage7.Text = "Grid"
        Me.TabPage7.UseVisualStyleBackColor = True
        Me.CheckBoxMDMSelectAll.AutoSize = True
        Me.CheckBoxMDMSelectAll.Location = New System.Drawing.Point(99, 15)
        Me.CheckBoxMDMSelectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxMDMSelectAll.Name = "CheckBoxMDMSelectAll"
        Me.CheckBoxMDMSelectAll.Size = New System.Drawing.Size(18, 17)
        Me.CheckBoxMDMSelectAll.TabIndex = 1
        Me.CheckBoxMDMSelectAll.UseVisualStyleBackColor = True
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
        Me.DataGridViewMDM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.mdmcheckbox, Me.mdmfavourite})
        Me.DataGridViewMDM.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.None
        Me.DataGridViewMDM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewMDM.Enabled = False
        Me.DataGridViewMDM.Location = New System.Drawing.Point(4, 4)
        Me.DataGridViewMDM.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridViewMDM.MultiSelect = False
        Me.DataGridViewMDM.Name = "DataGridViewMDM"
        Me.DataGridViewMDM.RowHeadersWidth = 62
        Me.DataGridViewMDM.Size = New System.Drawing.Size(1144, 436)
        Me.DataGridViewMDM.TabIndex = 0
        Me.mdmcheckbox.FalseValue = "0"
        Me.mdmcheckbox.HeaderText = ""
        Me.mdmcheckbox.IndeterminateValue = "0"
        Me.mdmcheckbox.MinimumWidth = 30
        Me.mdmcheckbox.Name = "mdmcheckbox"
        Me.mdmcheckbox.TrueValue = "1"
        Me.mdmcheckbox.Width = 30
        Me.mdmfavourite.HeaderText = "Choose Favourite"
        Me.mdmfavourite.MinimumWidth = 8
        Me.mdmfavourite.Name = "mdmfavourite"
        Me.mdmfavourite.ToolTipText = "Retrieve details from Favourites"
        Me.mdmfavourite.Width = 149
        Me.TextBoxMGEBPayment.BackColor = System.Drawing.SystemColors.Window
        Me.TextBoxMGEBPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMGEBPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxMGEBPayment.Location = New System.Drawing.Point(328, 57)
        Me.TextBoxMGEBPayment.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMGEBPayment.Name = "TextBoxMGEBPayment"
        Me.TextBoxMGEBPayment.Size = New System.Drawing.Size(263, 29)
        Me.TextBoxMGEBPayment.TabIndex = 42
        Me.Label99.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label99.ForeColor = System.Drawing.Color.White
        Me.Label99.Location = New System.Drawing.Point(171, 55)
        Me.Label99.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label99.Name = "Label99"
        Me.Label99.Padding = New System.Windows.Forms.Padding(4)
        Me.Label99.Size = New System.Drawing.Size(155, 31)
        Me.Label99.TabIndex = 40
        Me.Label99.Text = "Payment"
        Me.Label100.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label100.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label100.ForeColor = System.Drawing.Color.White
        Me.Label100.Location = New System.Drawing.Point(171, 18)
        Me.Label100.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label100.Name = "Label100"
        Me.Label100.Padding = New System.Windows.Forms.Padding(4)
        Me.Label100.Size = New System.Drawing.Size(155, 31)
        Me.Label100.TabIndex = 39
        Me.Label100.Text = "Payment Type"
        Me.ButtonMDMpreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonMDMpreview.BackColor = System.Drawing.Color.Gray
        Me.ButtonMDMpreview.Enabled = False
        Me.ButtonMDMpreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonMDMpreview.ForeColor = System.Drawing.Color.White
        Me.ButtonMDMpreview.Location = New System.Drawing.Point(707, 14)
        Me.ButtonMDMpreview.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMDMpreview.Name = "ButtonMDMpreview"
        Me.ButtonMDMpreview.Size = New System.Drawing.Size(303, 37)
        Me.ButtonMDMpreview.TabIndex = 32
        Me.ButtonMDMpreview.Text = "Preview MGeB Payment"
        Me.ButtonMDMpreview.UseVisualStyleBackColor = False
        Me.PanelJDMCP.Controls.Add(Me.TextBoxJDMCPopd)
        Me.PanelJDMCP.Controls.Add(Me.Label82)
        Me.PanelJDMCP.Controls.Add(Me.TextBoxJDMCPrrp)
        Me.PanelJDMCP.Controls.Add(Me.Label83)
        Me.PanelJDMCP.Controls.Add(Me.Label84)
        Me.PanelJDMCP.Controls.Add(Me.TextBoxJDMCPtitle)
        Me.PanelJDMCP.Controls.Add(Me.Label85)
        Me.PanelJDMCP.Controls.Add(Me.TextBoxJDMCPtotal)
        Me.PanelJDMCP.Controls.Add(Me.Label86)
        Me.PanelJDMCP.Controls.Add(Me.TabControl4)
        Me.PanelJDMCP.Controls.Add(Me.DateTimePickerJDMCPvaluedate)
        Me.PanelJDMCP.Controls.Add(Me.TextBoxJDMCPaccountname)
        Me.PanelJDMCP.Controls.Add(Me.TextBoxJDMCPdebitaccount)
        Me.PanelJDMCP.Controls.Add(Me.Label96)
        Me.PanelJDMCP.Controls.Add(Me.Label97)
        Me.PanelJDMCP.Controls.Add(Me.Label98)
        Me.PanelJDMCP.Controls.Add(Me.ButtonJDMCPpreview)
        Me.PanelJDMCP.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelJDMCP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelJDMCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelJDMCP.Location = New System.Drawing.Point(0, 0)
        Me.PanelJDMCP.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelJDMCP.Name = "PanelJDMCP"
        Me.PanelJDMCP.Size = New System.Drawing.Size(1195, 685)
        Me.PanelJDMCP.TabIndex = 68
        Me.TextBoxJDMCPopd.BackColor = System.Drawing.Color.White
        Me.TextBoxJDMCPopd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPopd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPopd.Location = New System.Drawing.Point(477, 160)
        Me.TextBoxJDMCPopd.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMCPopd.MaxLength = 20
        Me.TextBoxJDMCPopd.Name = "TextBoxJDMCPopd"
        Me.TextBoxJDMCPopd.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxJDMCPopd.TabIndex = 61
        Me.Label82.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label82.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label82.ForeColor = System.Drawing.Color.White
        Me.Label82.Location = New System.Drawing.Point(171, 159)
        Me.Label82.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label82.Name = "Label82"
        Me.Label82.Padding = New System.Windows.Forms.Padding(4)
        Me.Label82.Size = New System.Drawing.Size(303, 31)
        Me.Label82.TabIndex = 60
        Me.Label82.Text = "Payer Other Payment Details"
        Me.TextBoxJDMCPrrp.BackColor = System.Drawing.Color.White
        Me.TextBoxJDMCPrrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPrrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPrrp.Location = New System.Drawing.Point(477, 126)
        Me.TextBoxJDMCPrrp.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMCPrrp.MaxLength = 20
        Me.TextBoxJDMCPrrp.Name = "TextBoxJDMCPrrp"
        Me.TextBoxJDMCPrrp.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxJDMCPrrp.TabIndex = 59
        Me.Label83.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label83.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label83.ForeColor = System.Drawing.Color.White
        Me.Label83.Location = New System.Drawing.Point(171, 124)
        Me.Label83.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label83.Name = "Label83"
        Me.Label83.Padding = New System.Windows.Forms.Padding(4)
        Me.Label83.Size = New System.Drawing.Size(303, 31)
        Me.Label83.TabIndex = 58
        Me.Label83.Text = "Payer Reference *"
        Me.Label84.Image = CType(resources.GetObject("Label84.Image"), System.Drawing.Image)
        Me.Label84.Location = New System.Drawing.Point(15, 16)
        Me.Label84.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(152, 126)
        Me.Label84.TabIndex = 52
        Me.TextBoxJDMCPtitle.BackColor = System.Drawing.Color.White
        Me.TextBoxJDMCPtitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPtitle.Location = New System.Drawing.Point(805, 57)
        Me.TextBoxJDMCPtitle.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMCPtitle.Name = "TextBoxJDMCPtitle"
        Me.TextBoxJDMCPtitle.Size = New System.Drawing.Size(249, 29)
        Me.TextBoxJDMCPtitle.TabIndex = 51
        Me.Label85.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label85.ForeColor = System.Drawing.Color.White
        Me.Label85.Location = New System.Drawing.Point(703, 55)
        Me.Label85.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label85.Name = "Label85"
        Me.Label85.Padding = New System.Windows.Forms.Padding(4)
        Me.Label85.Size = New System.Drawing.Size(100, 31)
        Me.Label85.TabIndex = 50
        Me.Label85.Text = "Title"
        Me.TextBoxJDMCPtotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPtotal.Location = New System.Drawing.Point(805, 124)
        Me.TextBoxJDMCPtotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMCPtotal.Name = "TextBoxJDMCPtotal"
        Me.TextBoxJDMCPtotal.ReadOnly = True
        Me.TextBoxJDMCPtotal.Size = New System.Drawing.Size(249, 29)
        Me.TextBoxJDMCPtotal.TabIndex = 47
        Me.Label86.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label86.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label86.ForeColor = System.Drawing.Color.White
        Me.Label86.Location = New System.Drawing.Point(703, 123)
        Me.Label86.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label86.Name = "Label86"
        Me.Label86.Padding = New System.Windows.Forms.Padding(4)
        Me.Label86.Size = New System.Drawing.Size(100, 31)
        Me.Label86.TabIndex = 46
        Me.Label86.Text = "Total RM"
        Me.TabControl4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl4.Controls.Add(Me.TabPage6)
        Me.TabControl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl4.Location = New System.Drawing.Point(15, 196)
        Me.TabControl4.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl4.Name = "TabControl4"
        Me.TabControl4.SelectedIndex = 0
        Me.TabControl4.Size = New System.Drawing.Size(1160, 431)
        Me.TabControl4.TabIndex = 45
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.Controls.Add(Me.DataGridViewJDMCP)
        Me.TabPage6.Location = New System.Drawing.Point(4, 33)
        Me.TabPage6.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage6.Size = New System.Drawing.Size(1152, 394)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Grid"
        Me.TabPage6.UseVisualStyleBackColor = True
        Me.DataGridViewJDMCP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewJDMCP.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewJDMCP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewJDMCP.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewJDMCP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.jbcCP, Me.jbnCP, Me.jamountCP, Me.jrrnCP, Me.jarnCP})
        Me.DataGridViewJDMCP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewJDMCP.Location = New System.Drawing.Point(4, 4)
        Me.DataGridViewJDMCP.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridViewJDMCP.MultiSelect = False
        Me.DataGridViewJDMCP.Name = "DataGridViewJDMCP"
        Me.DataGridViewJDMCP.RowHeadersWidth = 62
        Me.DataGridViewJDMCP.Size = New System.Drawing.Size(1144, 386)
        Me.DataGridViewJDMCP.TabIndex = 0
        Me.jbcCP.HeaderText = "Biller Code *"
        Me.jbcCP.MaxInputLength = 8
        Me.jbcCP.MinimumWidth = 8
        Me.jbcCP.Name = "jbcCP"
        Me.jbnCP.HeaderText = "Biller Code Name"
        Me.jbnCP.MaxInputLength = 50
        Me.jbnCP.MinimumWidth = 8
        Me.jbnCP.Name = "jbnCP"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.jamountCP.DefaultCellStyle = DataGridViewCellStyle3
        Me.jamountCP.HeaderText = "Amount RM *"
        Me.jamountCP.MaxInputLength = 11
        Me.jamountCP.MinimumWidth = 8
        Me.jamountCP.Name = "jamountCP"
        Me.jrrnCP.HeaderText = "Ref-1 *"
        Me.jrrnCP.MaxInputLength = 20
        Me.jrrnCP.MinimumWidth = 8
        Me.jrrnCP.Name = "jrrnCP"
        Me.jarnCP.HeaderText = "Ref-2"
        Me.jarnCP.MaxInputLength = 30
        Me.jarnCP.MinimumWidth = 8
        Me.jarnCP.Name = "jarnCP"
        Me.DateTimePickerJDMCPvaluedate.CustomFormat = "yyMMdd"
        Me.DateTimePickerJDMCPvaluedate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.DateTimePickerJDMCPvaluedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerJDMCPvaluedate.Location = New System.Drawing.Point(301, 20)
        Me.DateTimePickerJDMCPvaluedate.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerJDMCPvaluedate.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerJDMCPvaluedate.Name = "DateTimePickerJDMCPvaluedate"
        Me.DateTimePickerJDMCPvaluedate.Size = New System.Drawing.Size(116, 28)
        Me.DateTimePickerJDMCPvaluedate.TabIndex = 44
        Me.TextBoxJDMCPaccountname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxJDMCPaccountname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPaccountname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPaccountname.Location = New System.Drawing.Point(477, 91)
        Me.TextBoxJDMCPaccountname.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMCPaccountname.Name = "TextBoxJDMCPaccountname"
        Me.TextBoxJDMCPaccountname.ReadOnly = True
        Me.TextBoxJDMCPaccountname.Size = New System.Drawing.Size(697, 29)
        Me.TextBoxJDMCPaccountname.TabIndex = 43
        Me.TextBoxJDMCPdebitaccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMCPdebitaccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMCPdebitaccount.Location = New System.Drawing.Point(477, 57)
        Me.TextBoxJDMCPdebitaccount.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMCPdebitaccount.Name = "TextBoxJDMCPdebitaccount"
        Me.TextBoxJDMCPdebitaccount.ReadOnly = True
        Me.TextBoxJDMCPdebitaccount.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxJDMCPdebitaccount.TabIndex = 42
        Me.Label96.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label96.ForeColor = System.Drawing.Color.White
        Me.Label96.Location = New System.Drawing.Point(171, 90)
        Me.Label96.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label96.Name = "Label96"
        Me.Label96.Padding = New System.Windows.Forms.Padding(4)
        Me.Label96.Size = New System.Drawing.Size(303, 31)
        Me.Label96.TabIndex = 41
        Me.Label96.Text = "Payer Name"
        Me.Label97.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label97.ForeColor = System.Drawing.Color.White
        Me.Label97.Location = New System.Drawing.Point(171, 55)
        Me.Label97.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label97.Name = "Label97"
        Me.Label97.Padding = New System.Windows.Forms.Padding(4)
        Me.Label97.Size = New System.Drawing.Size(303, 31)
        Me.Label97.TabIndex = 40
        Me.Label97.Text = "Payer Account"
        Me.Label98.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label98.ForeColor = System.Drawing.Color.White
        Me.Label98.Location = New System.Drawing.Point(171, 18)
        Me.Label98.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label98.Name = "Label98"
        Me.Label98.Padding = New System.Windows.Forms.Padding(4)
        Me.Label98.Size = New System.Drawing.Size(128, 31)
        Me.Label98.TabIndex = 39
        Me.Label98.Text = "Value Date"
        Me.ButtonJDMCPpreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMCPpreview.BackColor = System.Drawing.Color.Gray
        Me.ButtonJDMCPpreview.Enabled = False
        Me.ButtonJDMCPpreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMCPpreview.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMCPpreview.Location = New System.Drawing.Point(920, 14)
        Me.ButtonJDMCPpreview.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJDMCPpreview.Name = "ButtonJDMCPpreview"
        Me.ButtonJDMCPpreview.Size = New System.Drawing.Size(185, 37)
        Me.ButtonJDMCPpreview.TabIndex = 32
        Me.ButtonJDMCPpreview.Text = "Preview JomPAY File"
        Me.ButtonJDMCPpreview.UseVisualStyleBackColor = False
        Me.PanelJDM.Controls.Add(Me.ButtonJDMgenerateNE)
        Me.PanelJDM.Controls.Add(Me.TextBoxJDMopd)
        Me.PanelJDM.Controls.Add(Me.Label56)
        Me.PanelJDM.Controls.Add(Me.TextBoxJDMrrp)
        Me.PanelJDM.Controls.Add(Me.Label53)
        Me.PanelJDM.Controls.Add(Me.CheckBoxJDMSelectAll)
        Me.PanelJDM.Controls.Add(Me.ButtonJDMRemove)
        Me.PanelJDM.Controls.Add(Me.Label50)
        Me.PanelJDM.Controls.Add(Me.TextBoxJDMtitle)
        Me.PanelJDM.Controls.Add(Me.Label47)
        Me.PanelJDM.Controls.Add(Me.ButtonJDMaddfavourite)
        Me.PanelJDM.Controls.Add(Me.ButtonJDMcopy)
        Me.PanelJDM.Controls.Add(Me.TextBoxJDMtotal)
        Me.PanelJDM.Controls.Add(Me.Label48)
        Me.PanelJDM.Controls.Add(Me.TabControl2)
        Me.PanelJDM.Controls.Add(Me.DateTimePickerJDMvaluedate)
        Me.PanelJDM.Controls.Add(Me.TextBoxJDMaccountname)
        Me.PanelJDM.Controls.Add(Me.TextBoxJDMdebitaccount)
        Me.PanelJDM.Controls.Add(Me.Label60)
        Me.PanelJDM.Controls.Add(Me.Label61)
        Me.PanelJDM.Controls.Add(Me.Label62)
        Me.PanelJDM.Controls.Add(Me.LabelJDMamend)
        Me.PanelJDM.Controls.Add(Me.LabelJDMmake)
        Me.PanelJDM.Controls.Add(Me.ButtonJDMgenerate)
        Me.PanelJDM.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelJDM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelJDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelJDM.Location = New System.Drawing.Point(0, 0)
        Me.PanelJDM.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelJDM.Name = "PanelJDM"
        Me.PanelJDM.Size = New System.Drawing.Size(1195, 685)
        Me.PanelJDM.TabIndex = 46
        Me.ButtonJDMgenerateNE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMgenerateNE.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonJDMgenerateNE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMgenerateNE.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMgenerateNE.Location = New System.Drawing.Point(477, 12)
        Me.ButtonJDMgenerateNE.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJDMgenerateNE.Name = "ButtonJDMgenerateNE"
        Me.ButtonJDMgenerateNE.Size = New System.Drawing.Size(215, 55)
        Me.ButtonJDMgenerateNE.TabIndex = 62
        Me.ButtonJDMgenerateNE.Text = "Generate Non-encrypted JomPAY File"
        Me.ButtonJDMgenerateNE.UseVisualStyleBackColor = False
        Me.TextBoxJDMopd.BackColor = System.Drawing.Color.White
        Me.TextBoxJDMopd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMopd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMopd.Location = New System.Drawing.Point(477, 160)
        Me.TextBoxJDMopd.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMopd.MaxLength = 20
        Me.TextBoxJDMopd.Name = "TextBoxJDMopd"
        Me.TextBoxJDMopd.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxJDMopd.TabIndex = 61
        Me.Label56.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label56.ForeColor = System.Drawing.Color.White
        Me.Label56.Location = New System.Drawing.Point(171, 159)
        Me.Label56.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label56.Name = "Label56"
        Me.Label56.Padding = New System.Windows.Forms.Padding(4)
        Me.Label56.Size = New System.Drawing.Size(303, 31)
        Me.Label56.TabIndex = 60
        Me.Label56.Text = "Payer Other Payment Details"
        Me.TextBoxJDMrrp.BackColor = System.Drawing.Color.White
        Me.TextBoxJDMrrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMrrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMrrp.Location = New System.Drawing.Point(477, 126)
        Me.TextBoxJDMrrp.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMrrp.MaxLength = 20
        Me.TextBoxJDMrrp.Name = "TextBoxJDMrrp"
        Me.TextBoxJDMrrp.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxJDMrrp.TabIndex = 59
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label53.ForeColor = System.Drawing.Color.White
        Me.Label53.Location = New System.Drawing.Point(171, 124)
        Me.Label53.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label53.Name = "Label53"
        Me.Label53.Padding = New System.Windows.Forms.Padding(4)
        Me.Label53.Size = New System.Drawing.Size(303, 31)
        Me.Label53.TabIndex = 58
        Me.Label53.Text = "Payer Reference *"
        Me.CheckBoxJDMSelectAll.AutoSize = True
        Me.CheckBoxJDMSelectAll.Location = New System.Drawing.Point(120, 226)
        Me.CheckBoxJDMSelectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxJDMSelectAll.Name = "CheckBoxJDMSelectAll"
        Me.CheckBoxJDMSelectAll.Size = New System.Drawing.Size(18, 17)
        Me.CheckBoxJDMSelectAll.TabIndex = 57
        Me.CheckBoxJDMSelectAll.UseVisualStyleBackColor = True
        Me.ButtonJDMRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonJDMRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMRemove.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMRemove.Location = New System.Drawing.Point(925, 156)
        Me.ButtonJDMRemove.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonJDMRemove.Name = "ButtonJDMRemove"
        Me.ButtonJDMRemove.Size = New System.Drawing.Size(248, 38)
        Me.ButtonJDMRemove.TabIndex = 53
        Me.ButtonJDMRemove.Text = "Remove Record(s)"
        Me.ButtonJDMRemove.UseVisualStyleBackColor = False
        Me.Label50.Image = CType(resources.GetObject("Label50.Image"), System.Drawing.Image)
        Me.Label50.Location = New System.Drawing.Point(15, 16)
        Me.Label50.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(152, 126)
        Me.Label50.TabIndex = 52
        Me.TextBoxJDMtitle.BackColor = System.Drawing.Color.White
        Me.TextBoxJDMtitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxJDMtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxJDMtitle.Location = New System.Drawing.Point(805, 57)
        Me.TextBoxJDMtitle.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxJDMtitle.Name = "TextBoxJDMtitle"
        Me.TextBoxJDMtitle.Size = New System.Drawing.Size(249, 29)
        Me.TextBoxJDMtitle.TabIndex = 51
        Me.Label47.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label47.ForeColor = System.Drawing.Color.White
        Me.Label47.Location = New System.Drawing.Point(703, 55)
        Me.Label47.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label47.Name = "Label47"
        Me.Label47.Padding = New System.Windows.Forms.Padding(4)
        Me.Label47.Size = New System.Drawing.Size(100, 31)
        Me.Label47.TabIndex = 50
        Me.Label47.Text = "Title"
        Me.ButtonJDMaddfavourite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonJDMaddfavourite.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonJDMaddfavourite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJDMaddfavourite.ForeColor = System.Drawing.Color.White
        Me.ButtonJDMaddfavourite.Location = New System.Drawing.Point(869, 12)
        Me.ButtonJDMaddfavourite.Margin = New System.Windows.Forms.Padding(4)
    End Sub
End Class
