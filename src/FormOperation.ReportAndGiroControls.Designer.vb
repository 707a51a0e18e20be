Partial Class FormOperation
    Inherits System.Windows.Forms.Form

    Friend WithEvents DateTimePickerEPFto As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerEPFfrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ButtonEPFencrypt As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialogEPF As System.Windows.Forms.OpenFileDialog

    Friend WithEvents ButtonRPrint As Windows.Forms.Button
    Friend WithEvents ButtonRpdf As Windows.Forms.Button
    Friend WithEvents ButtonRexcel As Windows.Forms.Button
    Friend WithEvents WebBrowserR As Windows.Forms.WebBrowser
    Friend WithEvents ButtonRfilter As Windows.Forms.Button
    Friend WithEvents DateTimePickerRto As Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As Windows.Forms.Label
    Friend WithEvents DateTimePickerRfrom As Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As Windows.Forms.Label
    Friend WithEvents WebBrowserMD As Windows.Forms.WebBrowser
    Friend WithEvents ButtonPDMgenerate As Windows.Forms.Button
    Friend WithEvents LabelPDMamend As Windows.Forms.Label
    Friend WithEvents LabelPDMmake As Windows.Forms.Label
    Friend WithEvents ButtonASPrint As Windows.Forms.Button
    Friend WithEvents ButtonASpdf As Windows.Forms.Button
    Friend WithEvents ButtonASexcel As Windows.Forms.Button
    Friend WithEvents WebBrowserAS As Windows.Forms.WebBrowser
    Friend WithEvents ButtonASUser As Windows.Forms.Button
    Friend WithEvents ButtonASRole As Windows.Forms.Button
    Friend WithEvents TextBoxPDMaccountname As Windows.Forms.TextBox
    Friend WithEvents TextBoxPDMdebitaccount As Windows.Forms.TextBox
    Friend WithEvents Label18 As Windows.Forms.Label
    Friend WithEvents Label17 As Windows.Forms.Label
    Friend WithEvents Label16 As Windows.Forms.Label
    Friend WithEvents DateTimePickerPDMvaluedate As Windows.Forms.DateTimePicker
    Friend WithEvents TabControl1 As Windows.Forms.TabControl
    Friend WithEvents TabPage1 As Windows.Forms.TabPage
    Friend WithEvents TabPage2 As Windows.Forms.TabPage
    Friend WithEvents DataGridViewPDM As Windows.Forms.DataGridView
    Friend WithEvents ButtonPDMnext As Windows.Forms.Button
    Friend WithEvents ButtonPDMprev As Windows.Forms.Button
    Friend WithEvents TextBoxPDMrecord As Windows.Forms.TextBox
    Friend WithEvents Label28 As Windows.Forms.Label
    Friend WithEvents Label27 As Windows.Forms.Label
    Friend WithEvents Label26 As Windows.Forms.Label
    Friend WithEvents Label25 As Windows.Forms.Label
    Friend WithEvents Label24 As Windows.Forms.Label
    Friend WithEvents Label23 As Windows.Forms.Label
    Friend WithEvents Label22 As Windows.Forms.Label
    Friend WithEvents Label21 As Windows.Forms.Label
    Friend WithEvents Label20 As Windows.Forms.Label
    Friend WithEvents Label19 As Windows.Forms.Label
    Friend WithEvents TextBoxPDMpn As Windows.Forms.TextBox
    Friend WithEvents TextBoxPDMbrn As Windows.Forms.TextBox
End Class
