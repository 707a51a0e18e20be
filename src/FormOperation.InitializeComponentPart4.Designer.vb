Partial Class FormOperation
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOperation))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ButtonEPFfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonEPFfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonEPFfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonEPFfilter.Location = New System.Drawing.Point(853, 69)
        Me.ButtonEPFfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonEPFfilter.Name = "ButtonEPFfilter"
        Me.ButtonEPFfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonEPFfilter.TabIndex = 31
        Me.ButtonEPFfilter.Text = "Filter"
        Me.ButtonEPFfilter.UseVisualStyleBackColor = False
        '
        'TextBoxEPFlog
        '
        Me.TextBoxEPFlog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxEPFlog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxEPFlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxEPFlog.Location = New System.Drawing.Point(227, 71)
        Me.TextBoxEPFlog.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxEPFlog.Name = "TextBoxEPFlog"
        Me.TextBoxEPFlog.Size = New System.Drawing.Size(618, 32)
        Me.TextBoxEPFlog.TabIndex = 30
        Me.TextBoxEPFlog.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(40, 70)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(4)
        Me.Label9.Size = New System.Drawing.Size(184, 34)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Log Description"
        '
        'DateTimePickerEPFto
        '
        Me.DateTimePickerEPFto.CustomFormat = "yyMMdd"
        Me.DateTimePickerEPFto.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerEPFto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerEPFto.Location = New System.Drawing.Point(571, 32)
        Me.DateTimePickerEPFto.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerEPFto.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerEPFto.Name = "DateTimePickerEPFto"
        Me.DateTimePickerEPFto.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerEPFto.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(401, 31)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(4)
        Me.Label10.Size = New System.Drawing.Size(165, 34)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "To Date"
        '
        'DateTimePickerEPFfrom
        '
        Me.DateTimePickerEPFfrom.CustomFormat = "yyMMdd"
        Me.DateTimePickerEPFfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerEPFfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerEPFfrom.Location = New System.Drawing.Point(227, 32)
        Me.DateTimePickerEPFfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerEPFfrom.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerEPFfrom.Name = "DateTimePickerEPFfrom"
        Me.DateTimePickerEPFfrom.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerEPFfrom.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(40, 31)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(4)
        Me.Label11.Size = New System.Drawing.Size(184, 34)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "From Date"
        '
        'PanelSEL
        '
        Me.PanelSEL.Controls.Add(Me.ButtonSELPrint)
        Me.PanelSEL.Controls.Add(Me.ButtonSELpdf)
        Me.PanelSEL.Controls.Add(Me.ButtonSELexcel)
        Me.PanelSEL.Controls.Add(Me.WebBrowserSEL)
        Me.PanelSEL.Controls.Add(Me.ButtonSELfilter)
        Me.PanelSEL.Controls.Add(Me.TextBoxSELlog)
        Me.PanelSEL.Controls.Add(Me.Label5)
        Me.PanelSEL.Controls.Add(Me.DateTimePickerSELto)
        Me.PanelSEL.Controls.Add(Me.Label4)
        Me.PanelSEL.Controls.Add(Me.DateTimePickerSELfrom)
        Me.PanelSEL.Controls.Add(Me.Label2)
        Me.PanelSEL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelSEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelSEL.Location = New System.Drawing.Point(0, 0)
        Me.PanelSEL.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelSEL.Name = "PanelSEL"
        Me.PanelSEL.Size = New System.Drawing.Size(1195, 685)
        Me.PanelSEL.TabIndex = 3
        '
        'ButtonSELPrint
        '
        Me.ButtonSELPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSELPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonSELPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonSELPrint.Location = New System.Drawing.Point(1013, 603)
        Me.ButtonSELPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSELPrint.Name = "ButtonSELPrint"
        Me.ButtonSELPrint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonSELPrint.TabIndex = 27
        Me.ButtonSELPrint.Text = "Print"
        Me.ButtonSELPrint.UseVisualStyleBackColor = False
        '
        'ButtonSELpdf
        '
        Me.ButtonSELpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSELpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonSELpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonSELpdf.Location = New System.Drawing.Point(232, 603)
        Me.ButtonSELpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSELpdf.Name = "ButtonSELpdf"
        Me.ButtonSELpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonSELpdf.TabIndex = 26
        Me.ButtonSELpdf.Text = "PDF"
        Me.ButtonSELpdf.UseVisualStyleBackColor = False
        '
        'ButtonSELexcel
        '
        Me.ButtonSELexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSELexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonSELexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonSELexcel.Location = New System.Drawing.Point(60, 603)
        Me.ButtonSELexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSELexcel.Name = "ButtonSELexcel"
        Me.ButtonSELexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonSELexcel.TabIndex = 25
        Me.ButtonSELexcel.Text = "Excel"
        Me.ButtonSELexcel.UseVisualStyleBackColor = False
        '
        'WebBrowserSEL
        '
        Me.WebBrowserSEL.AllowNavigation = False
        Me.WebBrowserSEL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserSEL.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserSEL.Location = New System.Drawing.Point(20, 129)
        Me.WebBrowserSEL.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserSEL.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserSEL.Name = "WebBrowserSEL"
        Me.WebBrowserSEL.ScriptErrorsSuppressed = True
        Me.WebBrowserSEL.Size = New System.Drawing.Size(1160, 470)
        Me.WebBrowserSEL.TabIndex = 13
        Me.WebBrowserSEL.WebBrowserShortcutsEnabled = False
        '
        'ButtonSELfilter
        '
        Me.ButtonSELfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSELfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonSELfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonSELfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonSELfilter.Location = New System.Drawing.Point(853, 71)
        Me.ButtonSELfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonSELfilter.Name = "ButtonSELfilter"
        Me.ButtonSELfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonSELfilter.TabIndex = 12
        Me.ButtonSELfilter.Text = "Filter"
        Me.ButtonSELfilter.UseVisualStyleBackColor = False
        '
        'TextBoxSELlog
        '
        Me.TextBoxSELlog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSELlog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxSELlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxSELlog.Location = New System.Drawing.Point(224, 74)
        Me.TextBoxSELlog.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxSELlog.Name = "TextBoxSELlog"
        Me.TextBoxSELlog.Size = New System.Drawing.Size(621, 32)
        Me.TextBoxSELlog.TabIndex = 11
        Me.TextBoxSELlog.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(40, 73)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(4)
        Me.Label5.Size = New System.Drawing.Size(181, 34)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Log Description"
        '
        'DateTimePickerSELto
        '
        Me.DateTimePickerSELto.CustomFormat = "yyMMdd"
        Me.DateTimePickerSELto.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerSELto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerSELto.Location = New System.Drawing.Point(572, 31)
        Me.DateTimePickerSELto.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerSELto.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerSELto.Name = "DateTimePickerSELto"
        Me.DateTimePickerSELto.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerSELto.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(403, 31)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(4)
        Me.Label4.Size = New System.Drawing.Size(165, 34)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "To Date"
        '
        'DateTimePickerSELfrom
        '
        Me.DateTimePickerSELfrom.CustomFormat = "yyMMdd"
        Me.DateTimePickerSELfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerSELfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerSELfrom.Location = New System.Drawing.Point(224, 33)
        Me.DateTimePickerSELfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerSELfrom.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerSELfrom.Name = "DateTimePickerSELfrom"
        Me.DateTimePickerSELfrom.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerSELfrom.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(40, 31)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(4)
        Me.Label2.Size = New System.Drawing.Size(181, 34)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "From Date"
        '
        'PanelUAL
        '
        Me.PanelUAL.Controls.Add(Me.ButtonUALPrint)
        Me.PanelUAL.Controls.Add(Me.ButtonUALpdf)
        Me.PanelUAL.Controls.Add(Me.ButtonUALexcel)
        Me.PanelUAL.Controls.Add(Me.WebBrowserUAL)
        Me.PanelUAL.Controls.Add(Me.ButtonUALfilter)
        Me.PanelUAL.Controls.Add(Me.TextBoxUALlog)
        Me.PanelUAL.Controls.Add(Me.Label6)
        Me.PanelUAL.Controls.Add(Me.DateTimePickerUALto)
        Me.PanelUAL.Controls.Add(Me.Label7)
        Me.PanelUAL.Controls.Add(Me.DateTimePickerUALfrom)
        Me.PanelUAL.Controls.Add(Me.Label8)
        Me.PanelUAL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelUAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelUAL.Location = New System.Drawing.Point(0, 0)
        Me.PanelUAL.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelUAL.Name = "PanelUAL"
        Me.PanelUAL.Size = New System.Drawing.Size(1195, 685)
        Me.PanelUAL.TabIndex = 2
        '
        'ButtonUALPrint
        '
        Me.ButtonUALPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUALPrint.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonUALPrint.ForeColor = System.Drawing.Color.White
        Me.ButtonUALPrint.Location = New System.Drawing.Point(1013, 603)
        Me.ButtonUALPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonUALPrint.Name = "ButtonUALPrint"
        Me.ButtonUALPrint.Size = New System.Drawing.Size(164, 46)
        Me.ButtonUALPrint.TabIndex = 24
        Me.ButtonUALPrint.Text = "Print"
        Me.ButtonUALPrint.UseVisualStyleBackColor = False
        '
        'ButtonUALpdf
        '
        Me.ButtonUALpdf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonUALpdf.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonUALpdf.ForeColor = System.Drawing.Color.White
        Me.ButtonUALpdf.Location = New System.Drawing.Point(232, 603)
        Me.ButtonUALpdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonUALpdf.Name = "ButtonUALpdf"
        Me.ButtonUALpdf.Size = New System.Drawing.Size(164, 46)
        Me.ButtonUALpdf.TabIndex = 23
        Me.ButtonUALpdf.Text = "PDF"
        Me.ButtonUALpdf.UseVisualStyleBackColor = False
        '
        'ButtonUALexcel
        '
        Me.ButtonUALexcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonUALexcel.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonUALexcel.ForeColor = System.Drawing.Color.White
        Me.ButtonUALexcel.Location = New System.Drawing.Point(60, 603)
        Me.ButtonUALexcel.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonUALexcel.Name = "ButtonUALexcel"
        Me.ButtonUALexcel.Size = New System.Drawing.Size(164, 46)
        Me.ButtonUALexcel.TabIndex = 22
        Me.ButtonUALexcel.Text = "Excel"
        Me.ButtonUALexcel.UseVisualStyleBackColor = False
        '
        'WebBrowserUAL
        '
        Me.WebBrowserUAL.AllowNavigation = False
        Me.WebBrowserUAL.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WebBrowserUAL.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserUAL.Location = New System.Drawing.Point(20, 128)
        Me.WebBrowserUAL.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserUAL.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserUAL.Name = "WebBrowserUAL"
        Me.WebBrowserUAL.ScriptErrorsSuppressed = True
        Me.WebBrowserUAL.Size = New System.Drawing.Size(1160, 470)
        Me.WebBrowserUAL.TabIndex = 21
        Me.WebBrowserUAL.WebBrowserShortcutsEnabled = False
        '
        'ButtonUALfilter
        '
        Me.ButtonUALfilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonUALfilter.BackColor = System.Drawing.Color.MidnightBlue
        Me.ButtonUALfilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.ButtonUALfilter.ForeColor = System.Drawing.Color.White
        Me.ButtonUALfilter.Location = New System.Drawing.Point(853, 70)
        Me.ButtonUALfilter.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonUALfilter.Name = "ButtonUALfilter"
        Me.ButtonUALfilter.Size = New System.Drawing.Size(164, 37)
        Me.ButtonUALfilter.TabIndex = 20
        Me.ButtonUALfilter.Text = "Filter"
        Me.ButtonUALfilter.UseVisualStyleBackColor = False
        '
        'TextBoxUALlog
        '
        Me.TextBoxUALlog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxUALlog.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxUALlog.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxUALlog.Location = New System.Drawing.Point(224, 73)
        Me.TextBoxUALlog.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxUALlog.Name = "TextBoxUALlog"
        Me.TextBoxUALlog.Size = New System.Drawing.Size(621, 32)
        Me.TextBoxUALlog.TabIndex = 19
        Me.TextBoxUALlog.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(40, 71)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(4)
        Me.Label6.Size = New System.Drawing.Size(181, 34)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "Log Description"
        '
        'DateTimePickerUALto
        '
        Me.DateTimePickerUALto.CustomFormat = "yyMMdd"
        Me.DateTimePickerUALto.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerUALto.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerUALto.Location = New System.Drawing.Point(572, 31)
        Me.DateTimePickerUALto.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerUALto.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerUALto.Name = "DateTimePickerUALto"
        Me.DateTimePickerUALto.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerUALto.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(404, 30)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(4)
        Me.Label7.Size = New System.Drawing.Size(165, 34)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "To Date"
        '
        'DateTimePickerUALfrom
        '
        Me.DateTimePickerUALfrom.CustomFormat = "yyMMdd"
        Me.DateTimePickerUALfrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.DateTimePickerUALfrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerUALfrom.Location = New System.Drawing.Point(224, 31)
        Me.DateTimePickerUALfrom.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerUALfrom.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerUALfrom.Name = "DateTimePickerUALfrom"
        Me.DateTimePickerUALfrom.Size = New System.Drawing.Size(152, 32)
        Me.DateTimePickerUALfrom.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(40, 30)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(4)
        Me.Label8.Size = New System.Drawing.Size(181, 34)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "From Date"
        '
        'PanelPDM
        '
        Me.PanelPDM.Controls.Add(Me.ButtonPDMgenerateNE)
        Me.PanelPDM.Controls.Add(Me.TextBoxPDMopd)
        Me.PanelPDM.Controls.Add(Me.Label63)
        Me.PanelPDM.Controls.Add(Me.TextBoxPDMrrp)
        Me.PanelPDM.Controls.Add(Me.Label64)
        Me.PanelPDM.Controls.Add(Me.CheckBoxPDMSelectAll)
        Me.PanelPDM.Controls.Add(Me.ButtonPDMRemove)
        Me.PanelPDM.Controls.Add(Me.Label51)
        Me.PanelPDM.Controls.Add(Me.TextBoxPDMtitle)
        Me.PanelPDM.Controls.Add(Me.Label33)
        Me.PanelPDM.Controls.Add(Me.ButtonPDMaddfavourite)
        Me.PanelPDM.Controls.Add(Me.ButtonPDMcopy)
        Me.PanelPDM.Controls.Add(Me.TextBoxPDMtotal)
        Me.PanelPDM.Controls.Add(Me.Label12)
        Me.PanelPDM.Controls.Add(Me.TabControl1)
        Me.PanelPDM.Controls.Add(Me.DateTimePickerPDMvaluedate)
        Me.PanelPDM.Controls.Add(Me.TextBoxPDMaccountname)
        Me.PanelPDM.Controls.Add(Me.TextBoxPDMdebitaccount)
        Me.PanelPDM.Controls.Add(Me.Label18)
        Me.PanelPDM.Controls.Add(Me.Label17)
        Me.PanelPDM.Controls.Add(Me.Label16)
        Me.PanelPDM.Controls.Add(Me.LabelPDMamend)
        Me.PanelPDM.Controls.Add(Me.LabelPDMmake)
        Me.PanelPDM.Controls.Add(Me.ButtonPDMgenerate)
        Me.PanelPDM.Cursor = System.Windows.Forms.Cursors.Default
        Me.PanelPDM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelPDM.Location = New System.Drawing.Point(0, 0)
        Me.PanelPDM.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelPDM.Name = "PanelPDM"
        Me.PanelPDM.Size = New System.Drawing.Size(1195, 685)
        Me.PanelPDM.TabIndex = 1
        '
        'ButtonPDMgenerateNE
        '
        Me.ButtonPDMgenerateNE.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMgenerateNE.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonPDMgenerateNE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMgenerateNE.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMgenerateNE.Location = New System.Drawing.Point(477, 12)
        Me.ButtonPDMgenerateNE.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPDMgenerateNE.Name = "ButtonPDMgenerateNE"
        Me.ButtonPDMgenerateNE.Size = New System.Drawing.Size(215, 55)
        Me.ButtonPDMgenerateNE.TabIndex = 66
        Me.ButtonPDMgenerateNE.Text = "Generate Non-encrypted GIRO File"
        Me.ButtonPDMgenerateNE.UseVisualStyleBackColor = False
        '
        'TextBoxPDMopd
        '
        Me.TextBoxPDMopd.AcceptsReturn = True
        Me.TextBoxPDMopd.BackColor = System.Drawing.Color.White
        Me.TextBoxPDMopd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMopd.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMopd.Location = New System.Drawing.Point(477, 160)
        Me.TextBoxPDMopd.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMopd.MaxLength = 20
        Me.TextBoxPDMopd.Name = "TextBoxPDMopd"
        Me.TextBoxPDMopd.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxPDMopd.TabIndex = 65
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label63.ForeColor = System.Drawing.Color.White
        Me.Label63.Location = New System.Drawing.Point(171, 159)
        Me.Label63.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label63.Name = "Label63"
        Me.Label63.Padding = New System.Windows.Forms.Padding(4)
        Me.Label63.Size = New System.Drawing.Size(303, 31)
        Me.Label63.TabIndex = 64
        Me.Label63.Text = "Payer Other Payment Details"
        '
        'TextBoxPDMrrp
        '
        Me.TextBoxPDMrrp.BackColor = System.Drawing.Color.White
        Me.TextBoxPDMrrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMrrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMrrp.Location = New System.Drawing.Point(477, 126)
        Me.TextBoxPDMrrp.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMrrp.MaxLength = 20
        Me.TextBoxPDMrrp.Name = "TextBoxPDMrrp"
        Me.TextBoxPDMrrp.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxPDMrrp.TabIndex = 63
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.Label64.ForeColor = System.Drawing.Color.White
        Me.Label64.Location = New System.Drawing.Point(171, 124)
        Me.Label64.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label64.Name = "Label64"
        Me.Label64.Padding = New System.Windows.Forms.Padding(4)
        Me.Label64.Size = New System.Drawing.Size(303, 31)
        Me.Label64.TabIndex = 62
        Me.Label64.Text = "Payer Reference *"
        '
        'CheckBoxPDMSelectAll
        '
        Me.CheckBoxPDMSelectAll.AutoSize = True
        Me.CheckBoxPDMSelectAll.Location = New System.Drawing.Point(111, 225)
        Me.CheckBoxPDMSelectAll.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckBoxPDMSelectAll.Name = "CheckBoxPDMSelectAll"
        Me.CheckBoxPDMSelectAll.Size = New System.Drawing.Size(18, 17)
        Me.CheckBoxPDMSelectAll.TabIndex = 56
        Me.CheckBoxPDMSelectAll.UseVisualStyleBackColor = True
        '
        'ButtonPDMRemove
        '
        Me.ButtonPDMRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonPDMRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMRemove.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMRemove.Location = New System.Drawing.Point(925, 156)
        Me.ButtonPDMRemove.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPDMRemove.Name = "ButtonPDMRemove"
        Me.ButtonPDMRemove.Size = New System.Drawing.Size(248, 38)
        Me.ButtonPDMRemove.TabIndex = 54
        Me.ButtonPDMRemove.Text = "Remove Record(s)"
        Me.ButtonPDMRemove.UseVisualStyleBackColor = False
        '
        'Label51
        '
        Me.Label51.Image = CType(resources.GetObject("Label51.Image"), System.Drawing.Image)
        Me.Label51.Location = New System.Drawing.Point(15, 50)
        Me.Label51.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(129, 53)
        Me.Label51.TabIndex = 53
        '
        'TextBoxPDMtitle
        '
        Me.TextBoxPDMtitle.BackColor = System.Drawing.Color.White
        Me.TextBoxPDMtitle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMtitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMtitle.Location = New System.Drawing.Point(805, 57)
        Me.TextBoxPDMtitle.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMtitle.Name = "TextBoxPDMtitle"
        Me.TextBoxPDMtitle.Size = New System.Drawing.Size(249, 29)
        Me.TextBoxPDMtitle.TabIndex = 51
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.White
        Me.Label33.Location = New System.Drawing.Point(703, 55)
        Me.Label33.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label33.Name = "Label33"
        Me.Label33.Padding = New System.Windows.Forms.Padding(4)
        Me.Label33.Size = New System.Drawing.Size(100, 31)
        Me.Label33.TabIndex = 50
        Me.Label33.Text = "Title"
        '
        'ButtonPDMaddfavourite
        '
        Me.ButtonPDMaddfavourite.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMaddfavourite.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonPDMaddfavourite.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMaddfavourite.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMaddfavourite.Location = New System.Drawing.Point(851, 12)
        Me.ButtonPDMaddfavourite.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPDMaddfavourite.Name = "ButtonPDMaddfavourite"
        Me.ButtonPDMaddfavourite.Size = New System.Drawing.Size(144, 55)
        Me.ButtonPDMaddfavourite.TabIndex = 49
        Me.ButtonPDMaddfavourite.Text = "Add to Favourite"
        Me.ButtonPDMaddfavourite.UseVisualStyleBackColor = False
        '
        'ButtonPDMcopy
        '
        Me.ButtonPDMcopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPDMcopy.BackColor = System.Drawing.Color.FromArgb(CType(CType(164, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonPDMcopy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonPDMcopy.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMcopy.Location = New System.Drawing.Point(992, 12)
        Me.ButtonPDMcopy.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPDMcopy.Name = "ButtonPDMcopy"
        Me.ButtonPDMcopy.Size = New System.Drawing.Size(185, 55)
        Me.ButtonPDMcopy.TabIndex = 48
        Me.ButtonPDMcopy.Text = "Copy Records from Archive"
        Me.ButtonPDMcopy.UseVisualStyleBackColor = False
        '
        'TextBoxPDMtotal
        '
        Me.TextBoxPDMtotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMtotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMtotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMtotal.Location = New System.Drawing.Point(805, 124)
        Me.TextBoxPDMtotal.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMtotal.Name = "TextBoxPDMtotal"
        Me.TextBoxPDMtotal.ReadOnly = True
        Me.TextBoxPDMtotal.Size = New System.Drawing.Size(369, 29)
        Me.TextBoxPDMtotal.TabIndex = 47
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(703, 123)
        Me.Label12.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(4)
        Me.Label12.Size = New System.Drawing.Size(100, 31)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "Total RM"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(15, 169)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1160, 458)
        Me.TabControl1.TabIndex = 45
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.Controls.Add(Me.DataGridViewPDM)
        Me.TabPage1.Location = New System.Drawing.Point(4, 33)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(1152, 421)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Grid"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataGridViewPDM
        '
        Me.DataGridViewPDM.BackgroundColor = System.Drawing.Color.LightSteelBlue
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPDM.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewPDM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPDM.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.checkbox, Me.no, Me.favourite, Me.bn, Me.ba, Me.amount, Me.rbi, Me.pd, Me.rr, Me.nic, Me.oic, Me.brn, Me.pn})
        Me.DataGridViewPDM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewPDM.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.DataGridViewPDM.Location = New System.Drawing.Point(4, 4)
        Me.DataGridViewPDM.Margin = New System.Windows.Forms.Padding(4)
        Me.DataGridViewPDM.MultiSelect = False
        Me.DataGridViewPDM.Name = "DataGridViewPDM"
        Me.DataGridViewPDM.RowHeadersWidth = 62
        Me.DataGridViewPDM.Size = New System.Drawing.Size(1144, 413)
        Me.DataGridViewPDM.TabIndex = 0
        '
        'checkbox
        '
        Me.checkbox.FalseValue = "0"
        Me.checkbox.FillWeight = 30.0!
        Me.checkbox.HeaderText = ""
        Me.checkbox.MinimumWidth = 8
        Me.checkbox.Name = "checkbox"
        Me.checkbox.TrueValue = "1"
        Me.checkbox.Width = 18
        '
        'no
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Silver
        Me.no.DefaultCellStyle = DataGridViewCellStyle8
        Me.no.FillWeight = 50.0!
        Me.no.HeaderText = "No."
        Me.no.MinimumWidth = 8
        Me.no.Name = "no"
        Me.no.ReadOnly = True
        Me.no.Width = 31
        '
        'favourite
        '
        Me.favourite.HeaderText = "Choose Favourite"
        Me.favourite.MinimumWidth = 8
        Me.favourite.Name = "favourite"
        Me.favourite.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.favourite.ToolTipText = "Retrieve details from Favourites"
        Me.favourite.Width = 119
        '
        'bn
        '
        Me.bn.HeaderText = "Beneficiary Name *"
        Me.bn.MaxInputLength = 16
        Me.bn.MinimumWidth = 8
        Me.bn.Name = "bn"
        Me.bn.Width = 145
        '
        'ba
        '
        Me.ba.HeaderText = "Beneficiary Account *"
        Me.ba.MaxInputLength = 17
        Me.ba.MinimumWidth = 8
        Me.ba.Name = "ba"
        Me.ba.Width = 158
        '
        'amount
        '
        dataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dataGridViewCellStyle16.Format = "N2"
        dataGridViewCellStyle16.NullValue = Nothing
        Me.amount.DefaultCellStyle = dataGridViewCellStyle16
        Me.amount.HeaderText = "Amount RM *"
        Me.amount.MaxInputLength = 11
        Me.amount.MinimumWidth = 8
        Me.amount.Name = "amount"
        Me.amount.Width = 103
        '
        'rbi
        '
        Me.rbi.HeaderText = "Receiving Bank ID *"
        Me.rbi.MinimumWidth = 400
        Me.rbi.Name = "rbi"
        Me.rbi.Width = 400
        '
        'pd
        '
        Me.pd.HeaderText = "Recipient Other Payment Details *"
        Me.pd.MaxInputLength = 20
        Me.pd.MinimumWidth = 8
        Me.pd.Name = "pd"
        Me.pd.Width = 164
        '
        'rr
        '
        Me.rr.HeaderText = "Recipient Reference *"
        Me.rr.MaxInputLength = 20
        Me.rr.MinimumWidth = 8
        Me.rr.Name = "rr"
        Me.rr.Width = 160
        '
        'nic
        '
        dataGridViewCellStyle15.Format = "############"
        Me.nic.DefaultCellStyle = dataGridViewCellStyle15
        Me.nic.HeaderText = "New IC"
        Me.nic.MaxInputLength = 12
        Me.nic.MinimumWidth = 8
        Me.nic.Name = "nic"
        Me.nic.Width = 75
        '
        'oic
        '
        Me.oic.HeaderText = "Old IC"
        Me.oic.MaxInputLength = 8
        Me.oic.MinimumWidth = 8
        Me.oic.Name = "oic"
        Me.oic.Width = 56
        '
        'brn
        '
        Me.brn.HeaderText = "Business Reg. No."
        Me.brn.MaxInputLength = 20
        Me.brn.MinimumWidth = 8
        Me.brn.Name = "brn"
        Me.brn.Width = 122
        '
        'pn
        '
        Me.pn.HeaderText = "Police ID / Army ID / Passport No."
        Me.pn.MaxInputLength = 20
        Me.pn.MinimumWidth = 8
        Me.pn.Name = "pn"
        Me.pn.Width = 153
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.Controls.Add(Me.ComboBoxPDMFavourite)
        Me.TabPage2.Controls.Add(Me.Label39)
        Me.TabPage2.Controls.Add(Me.ComboBoxPDMrbi)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMpn)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMbrn)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMoic)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMnic)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMrr)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMpd)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMamount)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMba)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMbn)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.Label25)
        Me.TabPage2.Controls.Add(Me.Label24)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label20)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.TextBoxPDMrecord)
        Me.TabPage2.Controls.Add(Me.ButtonPDMnext)
        Me.TabPage2.Controls.Add(Me.ButtonPDMprev)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 33)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(1152, 421)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Form"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ComboBoxPDMFavourite
        '
        Me.ComboBoxPDMFavourite.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPDMFavourite.FormattingEnabled = True
        Me.ComboBoxPDMFavourite.Location = New System.Drawing.Point(344, 53)
        Me.ComboBoxPDMFavourite.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxPDMFavourite.Name = "ComboBoxPDMFavourite"
        Me.ComboBoxPDMFavourite.Size = New System.Drawing.Size(608, 33)
        Me.ComboBoxPDMFavourite.TabIndex = 65
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(8, 63)
        Me.Label39.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(167, 25)
        Me.Label39.TabIndex = 64
        Me.Label39.Text = "Choose Favourite"
        '
        'ComboBoxPDMrbi
        '
        Me.ComboBoxPDMrbi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxPDMrbi.FormattingEnabled = True
        Me.ComboBoxPDMrbi.Location = New System.Drawing.Point(344, 194)
        Me.ComboBoxPDMrbi.Margin = New System.Windows.Forms.Padding(4)
        Me.ComboBoxPDMrbi.Name = "ComboBoxPDMrbi"
        Me.ComboBoxPDMrbi.Size = New System.Drawing.Size(608, 33)
        Me.ComboBoxPDMrbi.TabIndex = 57
        '
        'TextBoxPDMpn
        '
        Me.TextBoxPDMpn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMpn.Location = New System.Drawing.Point(344, 404)
        Me.TextBoxPDMpn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMpn.MaxLength = 20
        Me.TextBoxPDMpn.Name = "TextBoxPDMpn"
        Me.TextBoxPDMpn.Size = New System.Drawing.Size(0, 30)
        Me.TextBoxPDMpn.TabIndex = 63
        '
        'TextBoxPDMbrn
        '
        Me.TextBoxPDMbrn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMbrn.Location = New System.Drawing.Point(344, 369)
        Me.TextBoxPDMbrn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMbrn.MaxLength = 20
        Me.TextBoxPDMbrn.Name = "TextBoxPDMbrn"
        Me.TextBoxPDMbrn.Size = New System.Drawing.Size(0, 30)
        Me.TextBoxPDMbrn.TabIndex = 62
        '
        'TextBoxPDMoic
        '
        Me.TextBoxPDMoic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMoic.Location = New System.Drawing.Point(344, 335)
        Me.TextBoxPDMoic.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMoic.MaxLength = 8
        Me.TextBoxPDMoic.Name = "TextBoxPDMoic"
        Me.TextBoxPDMoic.Size = New System.Drawing.Size(0, 30)
        Me.TextBoxPDMoic.TabIndex = 61
        '
        'TextBoxPDMnic
        '
        Me.TextBoxPDMnic.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMnic.Location = New System.Drawing.Point(344, 300)
        Me.TextBoxPDMnic.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMnic.MaxLength = 12
        Me.TextBoxPDMnic.Name = "TextBoxPDMnic"
        Me.TextBoxPDMnic.Size = New System.Drawing.Size(0, 30)
        Me.TextBoxPDMnic.TabIndex = 60
        '
        'TextBoxPDMrr
        '
        Me.TextBoxPDMrr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMrr.Location = New System.Drawing.Point(344, 266)
        Me.TextBoxPDMrr.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMrr.MaxLength = 20
        Me.TextBoxPDMrr.Name = "TextBoxPDMrr"
        Me.TextBoxPDMrr.Size = New System.Drawing.Size(0, 30)
        Me.TextBoxPDMrr.TabIndex = 59
        '
        'TextBoxPDMpd
        '
        Me.TextBoxPDMpd.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMpd.Location = New System.Drawing.Point(344, 231)
        Me.TextBoxPDMpd.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMpd.MaxLength = 20
        Me.TextBoxPDMpd.Name = "TextBoxPDMpd"
        Me.TextBoxPDMpd.Size = New System.Drawing.Size(0, 30)
        Me.TextBoxPDMpd.TabIndex = 58
        '
        'TextBoxPDMamount
        '
        Me.TextBoxPDMamount.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMamount.Location = New System.Drawing.Point(344, 160)
        Me.TextBoxPDMamount.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMamount.MaxLength = 11
        Me.TextBoxPDMamount.Name = "TextBoxPDMamount"
        Me.TextBoxPDMamount.Size = New System.Drawing.Size(0, 30)
        Me.TextBoxPDMamount.TabIndex = 56
        '
        'TextBoxPDMba
        '
        Me.TextBoxPDMba.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMba.Location = New System.Drawing.Point(344, 126)
        Me.TextBoxPDMba.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMba.MaxLength = 17
        Me.TextBoxPDMba.Name = "TextBoxPDMba"
        Me.TextBoxPDMba.Size = New System.Drawing.Size(0, 30)
        Me.TextBoxPDMba.TabIndex = 55
        '
        'TextBoxPDMbn
        '
        Me.TextBoxPDMbn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMbn.Location = New System.Drawing.Point(344, 91)
        Me.TextBoxPDMbn.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMbn.MaxLength = 16
        Me.TextBoxPDMbn.Name = "TextBoxPDMbn"
        Me.TextBoxPDMbn.Size = New System.Drawing.Size(0, 30)
        Me.TextBoxPDMbn.TabIndex = 54
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(8, 407)
        Me.Label28.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(303, 25)
        Me.Label28.TabIndex = 53
        Me.Label28.Text = "Police ID / Army ID / Passport No."
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(8, 373)
        Me.Label27.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(172, 25)
        Me.Label27.TabIndex = 52
        Me.Label27.Text = "Business Reg. No."
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(8, 338)
        Me.Label26.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(68, 25)
        Me.Label26.TabIndex = 51
        Me.Label26.Text = "Old IC"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(8, 304)
        Me.Label25.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 25)
        Me.Label25.TabIndex = 50
        Me.Label25.Text = "New IC"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(8, 270)
        Me.Label24.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(199, 25)
        Me.Label24.TabIndex = 49
        Me.Label24.Text = "Recipient Reference *"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(8, 235)
        Me.Label23.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(305, 25)
        Me.Label23.TabIndex = 48
        Me.Label23.Text = "Recipient Other Payment Details *"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(8, 199)
        Me.Label22.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(184, 25)
        Me.Label22.TabIndex = 47
        Me.Label22.Text = "Receiving Bank ID *"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(8, 164)
        Me.Label21.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(128, 25)
        Me.Label21.TabIndex = 46
        Me.Label21.Text = "Amount RM *"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 129)
        Me.Label20.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(198, 25)
        Me.Label20.TabIndex = 45
        Me.Label20.Text = "Beneficiary Account *"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(8, 95)
        Me.Label19.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(178, 25)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Beneficiary Name *"
        '
        'TextBoxPDMrecord
        '
        Me.TextBoxPDMrecord.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMrecord.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMrecord.Location = New System.Drawing.Point(117, 10)
        Me.TextBoxPDMrecord.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMrecord.Name = "TextBoxPDMrecord"
        Me.TextBoxPDMrecord.ReadOnly = True
        Me.TextBoxPDMrecord.Size = New System.Drawing.Size(143, 30)
        Me.TextBoxPDMrecord.TabIndex = 43
        Me.TextBoxPDMrecord.Text = "Record N"
        Me.TextBoxPDMrecord.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPDMnext
        '
        Me.ButtonPDMnext.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonPDMnext.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMnext.Location = New System.Drawing.Point(269, 9)
        Me.ButtonPDMnext.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPDMnext.Name = "ButtonPDMnext"
        Me.ButtonPDMnext.Size = New System.Drawing.Size(100, 34)
        Me.ButtonPDMnext.TabIndex = 1
        Me.ButtonPDMnext.Text = ">"
        Me.ButtonPDMnext.UseVisualStyleBackColor = False
        '
        'ButtonPDMprev
        '
        Me.ButtonPDMprev.BackColor = System.Drawing.Color.SteelBlue
        Me.ButtonPDMprev.ForeColor = System.Drawing.Color.White
        Me.ButtonPDMprev.Location = New System.Drawing.Point(9, 9)
        Me.ButtonPDMprev.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPDMprev.Name = "ButtonPDMprev"
        Me.ButtonPDMprev.Size = New System.Drawing.Size(100, 34)
        Me.ButtonPDMprev.TabIndex = 0
        Me.ButtonPDMprev.Text = "<"
        Me.ButtonPDMprev.UseVisualStyleBackColor = False
        '
        'DateTimePickerPDMvaluedate
        '
        Me.DateTimePickerPDMvaluedate.CustomFormat = "yyMMdd"
        Me.DateTimePickerPDMvaluedate.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DateTimePickerPDMvaluedate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePickerPDMvaluedate.Location = New System.Drawing.Point(301, 18)
        Me.DateTimePickerPDMvaluedate.Margin = New System.Windows.Forms.Padding(4)
        Me.DateTimePickerPDMvaluedate.MinDate = New Date(2014, 1, 1, 0, 0, 0, 0)
        Me.DateTimePickerPDMvaluedate.Name = "DateTimePickerPDMvaluedate"
        Me.DateTimePickerPDMvaluedate.Size = New System.Drawing.Size(116, 29)
        Me.DateTimePickerPDMvaluedate.TabIndex = 44
        '
        'TextBoxPDMaccountname
        '
        Me.TextBoxPDMaccountname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxPDMaccountname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMaccountname.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMaccountname.Location = New System.Drawing.Point(477, 91)
        Me.TextBoxPDMaccountname.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMaccountname.Name = "TextBoxPDMaccountname"
        Me.TextBoxPDMaccountname.ReadOnly = True
        Me.TextBoxPDMaccountname.Size = New System.Drawing.Size(697, 29)
        Me.TextBoxPDMaccountname.TabIndex = 43
        '
        'TextBoxPDMdebitaccount
        '
        Me.TextBoxPDMdebitaccount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxPDMdebitaccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxPDMdebitaccount.Location = New System.Drawing.Point(477, 57)
        Me.TextBoxPDMdebitaccount.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxPDMdebitaccount.Name = "TextBoxPDMdebitaccount"
        Me.TextBoxPDMdebitaccount.ReadOnly = True
        Me.TextBoxPDMdebitaccount.Size = New System.Drawing.Size(222, 29)
        Me.TextBoxPDMdebitaccount.TabIndex = 42
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(171, 90)
        Me.Label18.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(4)
        Me.Label18.Size = New System.Drawing.Size(303, 31)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Account Name"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(171, 55)
        Me.Label17.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(4)
        Me.Label17.Size = New System.Drawing.Size(303, 31)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "Debit Account"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.White
        Me.Label16.Location = New System.Drawing.Point(171, 18)
        Me.Label16.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(4)
        Me.Label16.Size = New System.Drawing.Size(128, 31)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "Value Date"
        '
        'LabelPDMamend
        '
        Me.LabelPDMamend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelPDMamend.BackColor = System.Drawing.Color.MidnightBlue
        Me.LabelPDMamend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPDMamend.ForeColor = System.Drawing.Color.White
        Me.LabelPDMamend.Location = New System.Drawing.Point(689, 630)
        Me.LabelPDMamend.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelPDMamend.Name = "LabelPDMamend"
        Me.LabelPDMamend.Padding = New System.Windows.Forms.Padding(7, 0, 7, 0)
        Me.LabelPDMamend.Size = New System.Drawing.Size(485, 31)
    End Sub

End Class
