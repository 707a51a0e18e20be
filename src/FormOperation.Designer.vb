Partial Class FormOperation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormOperation))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelTop = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.LabelTC = New System.Windows.Forms.Label()
        Me.LabelHome = New System.Windows.Forms.Label()
        Me.LabelJF = New System.Windows.Forms.Label()
        Me.LabelJFV = New System.Windows.Forms.Label()
        Me.LabelEJF = New System.Windows.Forms.Label()
        Me.LabelJDM = New System.Windows.Forms.Label()
        Me.LabelMgebDM = New System.Windows.Forms.Label()
        Me.LabelMgebFV = New System.Windows.Forms.Label()
        Me.LabelMgebF = New System.Windows.Forms.Label()
        Me.LabelJDMCP = New System.Windows.Forms.Label()
        Me.LabelCP = New System.Windows.Forms.Label()
        Me.LabelBR = New System.Windows.Forms.Label()
        Me.LabelMF = New System.Windows.Forms.Label()
        Me.LabelFO = New System.Windows.Forms.Label()
        Me.LabelLogout = New System.Windows.Forms.Label()
        Me.LabelPFV = New System.Windows.Forms.Label()
        Me.LabelAS = New System.Windows.Forms.Label()
        Me.LabelEPF = New System.Windows.Forms.Label()
        Me.LabelSEL = New System.Windows.Forms.Label()
        Me.LabelUAL = New System.Windows.Forms.Label()
        Me.LabelR = New System.Windows.Forms.Label()
        Me.LabelPDM = New System.Windows.Forms.Label()
        Me.LabelPDMCP = New System.Windows.Forms.Label()
        Me.LabelMD = New System.Windows.Forms.Label()
        Me.PanelMGEBFV = New System.Windows.Forms.Panel()
        Me.TextBoxMgebFVPayment = New System.Windows.Forms.TextBox()
        Me.TextBoxMgebFVPaymentType = New System.Windows.Forms.TextBox()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.ButtonMgebFVPrint = New System.Windows.Forms.Button()
        Me.WebBrowserMgebFV = New System.Windows.Forms.WebBrowser()
        Me.ButtonMgebFVBrowse = New System.Windows.Forms.Button()
        Me.TextBoxMgebFVBrowse = New System.Windows.Forms.TextBox()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.PanelJFV = New System.Windows.Forms.Panel()
        Me.ButtonJFVPrint = New System.Windows.Forms.Button()
        Me.WebBrowserJFV = New System.Windows.Forms.WebBrowser()
        Me.ButtonJFVBrowse = New System.Windows.Forms.Button()
        Me.TextBoxJFVBrowse = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.PanelEJF = New System.Windows.Forms.Panel()
        Me.ButtonEJFencrypt = New System.Windows.Forms.Button()
        Me.ButtonEJFPrint = New System.Windows.Forms.Button()
        Me.ButtonEJFpdf = New System.Windows.Forms.Button()
        Me.ButtonEJFexcel = New System.Windows.Forms.Button()
        Me.WebBrowserEJF = New System.Windows.Forms.WebBrowser()
        Me.ButtonEJFfilter = New System.Windows.Forms.Button()
        Me.TextBoxEJFlog = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.DateTimePickerEJFto = New System.Windows.Forms.DateTimePicker()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.DateTimePickerEJFfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.PanelMGEBDM = New System.Windows.Forms.Panel()
        Me.ButtonMGEBlist1 = New System.Windows.Forms.Button()
        Me.ButtonMGEBlist2 = New System.Windows.Forms.Button()
        Me.ButtonMGEBlist3 = New System.Windows.Forms.Button()
        Me.ButtonMGEBlist4 = New System.Windows.Forms.Button()
        Me.ButtonMGEBCopy = New System.Windows.Forms.Button()
        Me.ComboBoxMGEBPaymentType = New System.Windows.Forms.ComboBox()
        Me.ButtonMDMAddFavourite = New System.Windows.Forms.Button()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TabControl5 = New System.Windows.Forms.TabControl()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.CheckBoxMDMSelectAll = New System.Windows.Forms.CheckBox()
        Me.DataGridViewMDM = New System.Windows.Forms.DataGridView()
        Me.mdmcheckbox = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.mdmfavourite = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TextBoxMGEBPayment = New System.Windows.Forms.TextBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.ButtonMDMpreview = New System.Windows.Forms.Button()
        Me.PanelJDMCP = New System.Windows.Forms.Panel()
        Me.TextBoxJDMCPopd = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.TextBoxJDMCPrrp = New System.Windows.Forms.TextBox()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.TextBoxJDMCPtitle = New System.Windows.Forms.TextBox()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.TextBoxJDMCPtotal = New System.Windows.Forms.TextBox()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TabControl4 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.DataGridViewJDMCP = New System.Windows.Forms.DataGridView()
        Me.jbcCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jbnCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jamountCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jrrnCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jarnCP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateTimePickerJDMCPvaluedate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxJDMCPaccountname = New System.Windows.Forms.TextBox()
        Me.TextBoxJDMCPdebitaccount = New System.Windows.Forms.TextBox()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.ButtonJDMCPpreview = New System.Windows.Forms.Button()
        Me.PanelJDM = New System.Windows.Forms.Panel()
        Me.ButtonJDMgenerateNE = New System.Windows.Forms.Button()
        Me.TextBoxJDMopd = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBoxJDMrrp = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.CheckBoxJDMSelectAll = New System.Windows.Forms.CheckBox()
        Me.ButtonJDMRemove = New System.Windows.Forms.Button()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBoxJDMtitle = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.ButtonJDMaddfavourite = New System.Windows.Forms.Button()
        Me.ButtonJDMcopy = New System.Windows.Forms.Button()
        Me.TextBoxJDMtotal = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.DataGridViewJDM = New System.Windows.Forms.DataGridView()
        Me.jcheckbox = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.jno = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jfavourite = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.jbc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jbn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jamount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jrrn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.jarn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.ComboBoxJDMFavourite = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBoxJDMarn = New System.Windows.Forms.TextBox()
        Me.TextBoxJDMrrn = New System.Windows.Forms.TextBox()
        Me.TextBoxJDMamount = New System.Windows.Forms.TextBox()
        Me.TextBoxJDMbn = New System.Windows.Forms.TextBox()
        Me.TextBoxJDMbc = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.TextBoxJDMrecord = New System.Windows.Forms.TextBox()
        Me.ButtonJDMnext = New System.Windows.Forms.Button()
        Me.ButtonJDMprev = New System.Windows.Forms.Button()
        Me.DateTimePickerJDMvaluedate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxJDMaccountname = New System.Windows.Forms.TextBox()
        Me.TextBoxJDMdebitaccount = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.LabelJDMamend = New System.Windows.Forms.Label()
        Me.LabelJDMmake = New System.Windows.Forms.Label()
        Me.ButtonJDMgenerate = New System.Windows.Forms.Button()
        Me.PanelMD = New System.Windows.Forms.Panel()
        Me.PanelMDPaymentMethod = New System.Windows.Forms.Panel()
        Me.ButtonMDJompay = New System.Windows.Forms.Button()
        Me.ButtonMDmgeb = New System.Windows.Forms.Button()
        Me.ButtonMDGiro = New System.Windows.Forms.Button()
        Me.LabelCompany = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.WebBrowserMD = New System.Windows.Forms.WebBrowser()
        Me.PanelBR = New System.Windows.Forms.Panel()
        Me.ButtonBRprint = New System.Windows.Forms.Button()
        Me.ButtonBRpdf = New System.Windows.Forms.Button()
        Me.ButtonBRexcel = New System.Windows.Forms.Button()
        Me.WebBrowserBR = New System.Windows.Forms.WebBrowser()
        Me.ButtonBRfilter = New System.Windows.Forms.Button()
        Me.DateTimePickerBRto = New System.Windows.Forms.DateTimePicker()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.DateTimePickerBRfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.ButtonBRrestore = New System.Windows.Forms.Button()
        Me.ButtonBRbackup = New System.Windows.Forms.Button()
        Me.PanelPFV = New System.Windows.Forms.Panel()
        Me.ButtonPFVPrint = New System.Windows.Forms.Button()
        Me.WebBrowserPFV = New System.Windows.Forms.WebBrowser()
        Me.ButtonPFVBrowse = New System.Windows.Forms.Button()
        Me.TextBoxPFVBrowse = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PanelAS = New System.Windows.Forms.Panel()
        Me.ButtonASRole = New System.Windows.Forms.Button()
        Me.ButtonASPrint = New System.Windows.Forms.Button()
        Me.ButtonASpdf = New System.Windows.Forms.Button()
        Me.ButtonASexcel = New System.Windows.Forms.Button()
        Me.WebBrowserAS = New System.Windows.Forms.WebBrowser()
        Me.ButtonASUser = New System.Windows.Forms.Button()
        Me.PanelASUser = New System.Windows.Forms.Panel()
        Me.ComboBoxASUser_active = New System.Windows.Forms.ComboBox()
        Me.ComboBoxASUser_special = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBoxASUser_role = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBoxASUser_username = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.PanelASRole = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBoxASRole_rolename = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.PanelEPF = New System.Windows.Forms.Panel()
        Me.ButtonEPFencrypt = New System.Windows.Forms.Button()
        Me.ButtonEPFPrint = New System.Windows.Forms.Button()
        Me.ButtonEPFpdf = New System.Windows.Forms.Button()
        Me.ButtonEPFexcel = New System.Windows.Forms.Button()
        Me.WebBrowserEPF = New System.Windows.Forms.WebBrowser()
        Me.ButtonEPFfilter = New System.Windows.Forms.Button()
        Me.TextBoxEPFlog = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.DateTimePickerEPFto = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DateTimePickerEPFfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.PanelSEL = New System.Windows.Forms.Panel()
        Me.ButtonSELPrint = New System.Windows.Forms.Button()
        Me.ButtonSELpdf = New System.Windows.Forms.Button()
        Me.ButtonSELexcel = New System.Windows.Forms.Button()
        Me.WebBrowserSEL = New System.Windows.Forms.WebBrowser()
        Me.ButtonSELfilter = New System.Windows.Forms.Button()
        Me.TextBoxSELlog = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DateTimePickerSELto = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DateTimePickerSELfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelUAL = New System.Windows.Forms.Panel()
        Me.ButtonUALPrint = New System.Windows.Forms.Button()
        Me.ButtonUALpdf = New System.Windows.Forms.Button()
        Me.ButtonUALexcel = New System.Windows.Forms.Button()
        Me.WebBrowserUAL = New System.Windows.Forms.WebBrowser()
        Me.ButtonUALfilter = New System.Windows.Forms.Button()
        Me.TextBoxUALlog = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DateTimePickerUALto = New System.Windows.Forms.DateTimePicker()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DateTimePickerUALfrom = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PanelPDM = New System.Windows.Forms.Panel()
        Me.ButtonPDMgenerateNE = New System.Windows.Forms.Button()
        Me.TextBoxPDMopd = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.TextBoxPDMrrp = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.CheckBoxPDMSelectAll = New System.Windows.Forms.CheckBox()
        Me.ButtonPDMRemove = New System.Windows.Forms.Button()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.TextBoxPDMtitle = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ButtonPDMaddfavourite = New System.Windows.Forms.Button()
        Me.ButtonPDMcopy = New System.Windows.Forms.Button()
        Me.TextBoxPDMtotal = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridViewPDM = New System.Windows.Forms.DataGridView()
        Me.checkbox = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.favourite = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.bn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rbi = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.pd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.nic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.oic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.brn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ComboBoxPDMFavourite = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.ComboBoxPDMrbi = New System.Windows.Forms.ComboBox()
        Me.TextBoxPDMpn = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMbrn = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMoic = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMnic = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMrr = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMpd = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMamount = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMba = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMbn = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBoxPDMrecord = New System.Windows.Forms.TextBox()
        Me.ButtonPDMnext = New System.Windows.Forms.Button()
        Me.ButtonPDMprev = New System.Windows.Forms.Button()
        Me.DateTimePickerPDMvaluedate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxPDMaccountname = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMdebitaccount = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LabelPDMamend = New System.Windows.Forms.Label()
        Me.LabelPDMmake = New System.Windows.Forms.Label()
        Me.ButtonPDMgenerate = New System.Windows.Forms.Button()
        Me.PanelPDMCP = New System.Windows.Forms.Panel()
        Me.TextBoxPDMCPopd = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.TextBoxPDMCPrrp = New System.Windows.Forms.TextBox()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.TextBoxPDMCPtotal = New System.Windows.Forms.TextBox()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBoxPDMCPtitle = New System.Windows.Forms.TextBox()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.ButtonPDMCPgrbi = New System.Windows.Forms.Button()
        Me.TabControl3 = New System.Windows.Forms.TabControl()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.DataGridViewPDMCP = New System.Windows.Forms.DataGridView()
        Me.cpbn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpba = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpamount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cprbi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cppd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cprr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpnic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpoic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cpbrn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cppn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DateTimePickerPDMCPvaluedate = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxPDMCPaccountname = New System.Windows.Forms.TextBox()
        Me.TextBoxPDMCPdebitaccount = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.ButtonPDMCPpgf = New System.Windows.Forms.Button()
        Me.PanelR = New System.Windows.Forms.Panel()
        Me.ButtonRPrint = New System.Windows.Forms.Button()
        Me.ButtonRpdf = New System.Windows.Forms.Button()
        Me.ButtonRexcel = New System.Windows.Forms.Button()
        Me.WebBrowserR = New System.Windows.Forms.WebBrowser()
        Me.TabControlR = New System.Windows.Forms.TabControl()
        Me.TabPageRG = New System.Windows.Forms.TabPage()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBoxRtitle = New System.Windows.Forms.TextBox()
        Me.DateTimePickerRfrom = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxRgiro = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.DateTimePickerRto = New System.Windows.Forms.DateTimePicker()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ButtonRfilter = New System.Windows.Forms.Button()
        Me.TabPageRJ = New System.Windows.Forms.TabPage()
        Me.ButtonRJfilter = New System.Windows.Forms.Button()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TextBoxRJtitle = New System.Windows.Forms.TextBox()
        Me.DateTimePickerRJfrom = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxRJOM = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.DateTimePickerRJto = New System.Windows.Forms.DateTimePicker()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TabPageRM = New System.Windows.Forms.TabPage()
        Me.ButtonRMfilter = New System.Windows.Forms.Button()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.TextBoxRMtitle = New System.Windows.Forms.TextBox()
        Me.DateTimePickerRMfrom = New System.Windows.Forms.DateTimePicker()
        Me.TextBoxRMGEB = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.DateTimePickerRMto = New System.Windows.Forms.DateTimePicker()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.PanelMF = New System.Windows.Forms.Panel()
        Me.ComboBoxMFrbi = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBoxMFpd = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBoxMFba = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.ButtonMFfilter = New System.Windows.Forms.Button()
        Me.TextBoxMFbn = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.ButtonMFPrint = New System.Windows.Forms.Button()
        Me.ButtonMFpdf = New System.Windows.Forms.Button()
        Me.ButtonMFexcel = New System.Windows.Forms.Button()
        Me.WebBrowserMF = New System.Windows.Forms.WebBrowser()
        Me.PanelTC = New System.Windows.Forms.Panel()
        Me.ButtonTCMGEB = New System.Windows.Forms.Button()
        Me.ButtonTCJOMPAY = New System.Windows.Forms.Button()
        Me.ButtonTCGIRO = New System.Windows.Forms.Button()
        Me.ButtonTCMMPC = New System.Windows.Forms.Button()
        Me.WebBrowserTC = New System.Windows.Forms.WebBrowser()
        Me.PanelFO = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.RadioButtonFO_mgeb1 = New System.Windows.Forms.RadioButton()
        Me.Button_mgeb = New System.Windows.Forms.Button()
        Me.RadioButtonFO_mgeb2 = New System.Windows.Forms.RadioButton()
        Me.TextBox_mgeb = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.RadioButtonFO_jompay1 = New System.Windows.Forms.RadioButton()
        Me.Button_jompay = New System.Windows.Forms.Button()
        Me.RadioButtonFO_jompay2 = New System.Windows.Forms.RadioButton()
        Me.TextBox_jompay = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.RadioButtonFO_giro1 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonFO_giro2 = New System.Windows.Forms.RadioButton()
        Me.TextBox_giro = New System.Windows.Forms.TextBox()
        Me.Button_giro = New System.Windows.Forms.Button()
        Me.PanelMGEBF = New System.Windows.Forms.Panel()
        Me.ComboBoxMGEBFPaymentType = New System.Windows.Forms.ComboBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.TextBoxMGEBFbn = New System.Windows.Forms.TextBox()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.TextBoxMGEBFrc = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.TextBoxMGEBFdan = New System.Windows.Forms.TextBox()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.ButtonMGEBFFilter = New System.Windows.Forms.Button()
        Me.TextBoxMGEBFba = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.ButtonMgebFprint = New System.Windows.Forms.Button()
        Me.ButtonMgebFpdf = New System.Windows.Forms.Button()
        Me.ButtonMgebFexcel = New System.Windows.Forms.Button()
        Me.WebBrowserMGEBF = New System.Windows.Forms.WebBrowser()
        Me.PanelJF = New System.Windows.Forms.Panel()
        Me.TextBoxJFrrn = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBoxJFarn = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TextBoxJFbc = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.ButtonJFfilter = New System.Windows.Forms.Button()
        Me.TextBoxJFbn = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.ButtonJFprint = New System.Windows.Forms.Button()
        Me.ButtonJFpdf = New System.Windows.Forms.Button()
        Me.ButtonJFexcel = New System.Windows.Forms.Button()
        Me.WebBrowserJF = New System.Windows.Forms.WebBrowser()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialogPFV = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialogExcel = New System.Windows.Forms.SaveFileDialog()
        Me.SaveFileDialogPdf = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialogEPF = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialogDormeria = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialogFO = New System.Windows.Forms.FolderBrowserDialog()
        Me.TimerPid = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialogBR = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialogBR = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialogMGEB = New System.Windows.Forms.OpenFileDialog()
        Me.DataTableBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanelMGEBFV.SuspendLayout()
        Me.PanelJFV.SuspendLayout()
        Me.PanelEJF.SuspendLayout()
        Me.PanelMGEBDM.SuspendLayout()
        Me.TabControl5.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        CType(Me.DataGridViewMDM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelJDMCP.SuspendLayout()
        Me.TabControl4.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        CType(Me.DataGridViewJDMCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelJDM.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.DataGridViewJDM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.PanelMD.SuspendLayout()
        Me.PanelMDPaymentMethod.SuspendLayout()
        Me.PanelBR.SuspendLayout()
        Me.PanelPFV.SuspendLayout()
        Me.PanelAS.SuspendLayout()
        Me.PanelASUser.SuspendLayout()
        Me.PanelASRole.SuspendLayout()
        Me.PanelEPF.SuspendLayout()
        Me.PanelSEL.SuspendLayout()
        Me.PanelUAL.SuspendLayout()
        Me.PanelPDM.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridViewPDM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.PanelPDMCP.SuspendLayout()
        Me.TabControl3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DataGridViewPDMCP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelR.SuspendLayout()
        Me.TabControlR.SuspendLayout()
        Me.TabPageRG.SuspendLayout()
        Me.TabPageRJ.SuspendLayout()
        Me.TabPageRM.SuspendLayout()
        Me.PanelMF.SuspendLayout()
        Me.PanelTC.SuspendLayout()
        Me.PanelFO.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelMGEBF.SuspendLayout()
        Me.PanelJF.SuspendLayout()
        CType(Me.DataTableBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.LabelTop)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1344, 79)
        Me.Panel1.TabIndex = 0
        '
        'LabelTop
        '
        Me.LabelTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelTop.BackColor = System.Drawing.Color.Transparent
        Me.LabelTop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTop.ForeColor = System.Drawing.Color.White
        Me.LabelTop.Location = New System.Drawing.Point(416, 38)
        Me.LabelTop.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelTop.Name = "LabelTop"
        Me.LabelTop.Padding = New System.Windows.Forms.Padding(0, 0, 40, 0)
        Me.LabelTop.Size = New System.Drawing.Size(928, 28)
        Me.LabelTop.TabIndex = 2
        Me.LabelTop.Text = " Username:"
        Me.LabelTop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(416, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 0, 13, 0)
        Me.Label1.Size = New System.Drawing.Size(928, 52)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Dormeria Multi Purpose Converter   "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.Lavender
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 79)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Lavender
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelTC)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelHome)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelJF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelJFV)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelEJF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelJDM)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelMgebDM)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelMgebFV)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelMgebF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelJDMCP)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelCP)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelBR)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelMF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelFO)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelLogout)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelPFV)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelAS)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelEPF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelSEL)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelUAL)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelR)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelPDM)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelPDMCP)
        Me.SplitContainer1.Panel1.Controls.Add(Me.LabelMD)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelMGEBFV)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelJFV)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelEJF)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelMGEBDM)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelJDMCP)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelJDM)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelMD)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelBR)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelPFV)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelAS)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelEPF)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelSEL)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelUAL)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelPDM)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelPDMCP)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelR)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelMF)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelTC)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelFO)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelMGEBF)
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelJF)
        Me.SplitContainer1.Size = New System.Drawing.Size(1344, 687)
        Me.SplitContainer1.SplitterDistance = 142
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 2
        '
        'LabelTC
        '
        Me.LabelTC.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelTC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTC.ForeColor = System.Drawing.Color.White
        Me.LabelTC.Location = New System.Drawing.Point(0, 327)
        Me.LabelTC.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelTC.Name = "LabelTC"
        Me.LabelTC.Size = New System.Drawing.Size(187, 31)
        Me.LabelTC.TabIndex = 24
        Me.LabelTC.Text = "Terms && Conditions"
        Me.LabelTC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelHome
        '
        Me.LabelHome.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHome.ForeColor = System.Drawing.Color.White
        Me.LabelHome.Location = New System.Drawing.Point(0, 4)
        Me.LabelHome.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelHome.Name = "LabelHome"
        Me.LabelHome.Size = New System.Drawing.Size(187, 31)
        Me.LabelHome.TabIndex = 23
        Me.LabelHome.Text = "Home"
        Me.LabelHome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelJF
        '
        Me.LabelJF.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelJF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelJF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelJF.ForeColor = System.Drawing.Color.White
        Me.LabelJF.Location = New System.Drawing.Point(0, 523)
        Me.LabelJF.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelJF.Name = "LabelJF"
        Me.LabelJF.Size = New System.Drawing.Size(187, 49)
        Me.LabelJF.TabIndex = 22
        Me.LabelJF.Text = "Manage Favourite Biller"
        Me.LabelJF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelJFV
        '
        Me.LabelJFV.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelJFV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelJFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelJFV.ForeColor = System.Drawing.Color.White
        Me.LabelJFV.Location = New System.Drawing.Point(0, 401)
        Me.LabelJFV.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelJFV.Name = "LabelJFV"
        Me.LabelJFV.Size = New System.Drawing.Size(187, 31)
        Me.LabelJFV.TabIndex = 21
        Me.LabelJFV.Text = "JomPAY File Viewer"
        Me.LabelJFV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelEJF
        '
        Me.LabelEJF.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelEJF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelEJF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEJF.ForeColor = System.Drawing.Color.White
        Me.LabelEJF.Location = New System.Drawing.Point(0, 298)
        Me.LabelEJF.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelEJF.Name = "LabelEJF"
        Me.LabelEJF.Size = New System.Drawing.Size(187, 31)
        Me.LabelEJF.TabIndex = 20
        Me.LabelEJF.Text = "Encrypt JomPAY File"
        Me.LabelEJF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelJDM
        '
        Me.LabelJDM.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelJDM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelJDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelJDM.ForeColor = System.Drawing.Color.White
        Me.LabelJDM.Location = New System.Drawing.Point(0, 118)
        Me.LabelJDM.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelJDM.Name = "LabelJDM"
        Me.LabelJDM.Size = New System.Drawing.Size(187, 49)
        Me.LabelJDM.TabIndex = 19
        Me.LabelJDM.Text = "Payment Details Management"
        Me.LabelJDM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMgebDM
        '
        Me.LabelMgebDM.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelMgebDM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelMgebDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMgebDM.ForeColor = System.Drawing.Color.White
        Me.LabelMgebDM.Location = New System.Drawing.Point(0, 118)
        Me.LabelMgebDM.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelMgebDM.Name = "LabelMgebDM"
        Me.LabelMgebDM.Size = New System.Drawing.Size(187, 49)
        Me.LabelMgebDM.TabIndex = 19
        Me.LabelMgebDM.Text = "Payment Details Management"
        Me.LabelMgebDM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMgebFV
        '
        Me.LabelMgebFV.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelMgebFV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelMgebFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMgebFV.ForeColor = System.Drawing.Color.White
        Me.LabelMgebFV.Location = New System.Drawing.Point(0, 118)
        Me.LabelMgebFV.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelMgebFV.Name = "LabelMgebFV"
        Me.LabelMgebFV.Size = New System.Drawing.Size(187, 49)
        Me.LabelMgebFV.TabIndex = 19
        Me.LabelMgebFV.Text = "MGeB Payment File Viewer"
        Me.LabelMgebFV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMgebF
        '
        Me.LabelMgebF.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelMgebF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelMgebF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMgebF.ForeColor = System.Drawing.Color.White
        Me.LabelMgebF.Location = New System.Drawing.Point(0, 118)
        Me.LabelMgebF.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelMgebF.Name = "LabelMgebF"
        Me.LabelMgebF.Size = New System.Drawing.Size(187, 49)
        Me.LabelMgebF.TabIndex = 19
        Me.LabelMgebF.Text = "Manage Favourite MGeB Payment"
        Me.LabelMgebF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelJDMCP
        '
        Me.LabelJDMCP.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelJDMCP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelJDMCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelJDMCP.ForeColor = System.Drawing.Color.White
        Me.LabelJDMCP.Location = New System.Drawing.Point(0, 118)
        Me.LabelJDMCP.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelJDMCP.Name = "LabelJDMCP"
        Me.LabelJDMCP.Size = New System.Drawing.Size(187, 49)
        Me.LabelJDMCP.TabIndex = 19
        Me.LabelJDMCP.Text = "JomPAY Payment Copy && Paste"
        Me.LabelJDMCP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelCP
        '
        Me.LabelCP.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelCP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCP.ForeColor = System.Drawing.Color.White
        Me.LabelCP.Location = New System.Drawing.Point(0, 610)
        Me.LabelCP.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelCP.Name = "LabelCP"
        Me.LabelCP.Size = New System.Drawing.Size(187, 31)
        Me.LabelCP.TabIndex = 14
        Me.LabelCP.Text = "Change Password"
        Me.LabelCP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelBR
        '
        Me.LabelBR.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelBR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelBR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBR.ForeColor = System.Drawing.Color.White
        Me.LabelBR.Location = New System.Drawing.Point(0, 576)
        Me.LabelBR.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelBR.Name = "LabelBR"
        Me.LabelBR.Size = New System.Drawing.Size(187, 31)
        Me.LabelBR.TabIndex = 13
        Me.LabelBR.Text = "Backup && Restore"
        Me.LabelBR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMF
        '
        Me.LabelMF.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelMF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelMF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMF.ForeColor = System.Drawing.Color.White
        Me.LabelMF.Location = New System.Drawing.Point(0, 470)
        Me.LabelMF.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelMF.Name = "LabelMF"
        Me.LabelMF.Size = New System.Drawing.Size(187, 49)
        Me.LabelMF.TabIndex = 12
        Me.LabelMF.Text = "Manage Favourite GIRO"
        Me.LabelMF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelFO
        '
        Me.LabelFO.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelFO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelFO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFO.ForeColor = System.Drawing.Color.White
        Me.LabelFO.Location = New System.Drawing.Point(0, 436)
        Me.LabelFO.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelFO.Name = "LabelFO"
        Me.LabelFO.Size = New System.Drawing.Size(187, 31)
        Me.LabelFO.TabIndex = 11
        Me.LabelFO.Text = "Folder Option"
        Me.LabelFO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelLogout
        '
        Me.LabelLogout.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelLogout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelLogout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLogout.ForeColor = System.Drawing.Color.White
        Me.LabelLogout.Location = New System.Drawing.Point(0, 645)
        Me.LabelLogout.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelLogout.Name = "LabelLogout"
        Me.LabelLogout.Size = New System.Drawing.Size(187, 31)
        Me.LabelLogout.TabIndex = 10
        Me.LabelLogout.Text = "Logout"
        Me.LabelLogout.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPFV
        '
        Me.LabelPFV.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelPFV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPFV.ForeColor = System.Drawing.Color.White
        Me.LabelPFV.Location = New System.Drawing.Point(0, 367)
        Me.LabelPFV.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelPFV.Name = "LabelPFV"
        Me.LabelPFV.Size = New System.Drawing.Size(187, 31)
        Me.LabelPFV.TabIndex = 9
        Me.LabelPFV.Text = "GIRO File Viewer"
        Me.LabelPFV.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelAS
        '
        Me.LabelAS.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelAS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelAS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAS.ForeColor = System.Drawing.Color.White
        Me.LabelAS.Location = New System.Drawing.Point(0, 332)
        Me.LabelAS.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelAS.Name = "LabelAS"
        Me.LabelAS.Size = New System.Drawing.Size(187, 31)
        Me.LabelAS.TabIndex = 8
        Me.LabelAS.Text = "Admin Setting"
        Me.LabelAS.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelEPF
        '
        Me.LabelEPF.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelEPF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelEPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEPF.ForeColor = System.Drawing.Color.White
        Me.LabelEPF.Location = New System.Drawing.Point(0, 265)
        Me.LabelEPF.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelEPF.Name = "LabelEPF"
        Me.LabelEPF.Size = New System.Drawing.Size(187, 31)
        Me.LabelEPF.TabIndex = 7
        Me.LabelEPF.Text = "Encrypt GIRO File"
        Me.LabelEPF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelSEL
        '
        Me.LabelSEL.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelSEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelSEL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSEL.ForeColor = System.Drawing.Color.White
        Me.LabelSEL.Location = New System.Drawing.Point(0, 233)
        Me.LabelSEL.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelSEL.Name = "LabelSEL"
        Me.LabelSEL.Size = New System.Drawing.Size(187, 31)
        Me.LabelSEL.TabIndex = 6
        Me.LabelSEL.Text = "System Error Log"
        Me.LabelSEL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelUAL
        '
        Me.LabelUAL.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelUAL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelUAL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUAL.ForeColor = System.Drawing.Color.White
        Me.LabelUAL.Location = New System.Drawing.Point(0, 201)
        Me.LabelUAL.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelUAL.Name = "LabelUAL"
        Me.LabelUAL.Size = New System.Drawing.Size(187, 31)
        Me.LabelUAL.TabIndex = 5
        Me.LabelUAL.Text = "User Activity Log"
        Me.LabelUAL.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelR
        '
        Me.LabelR.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelR.ForeColor = System.Drawing.Color.White
        Me.LabelR.Location = New System.Drawing.Point(0, 169)
        Me.LabelR.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelR.Name = "LabelR"
        Me.LabelR.Size = New System.Drawing.Size(187, 31)
        Me.LabelR.TabIndex = 4
        Me.LabelR.Text = "Report"
        Me.LabelR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPDM
        '
        Me.LabelPDM.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelPDM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPDM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPDM.ForeColor = System.Drawing.Color.White
        Me.LabelPDM.Location = New System.Drawing.Point(0, 68)
        Me.LabelPDM.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelPDM.Name = "LabelPDM"
        Me.LabelPDM.Size = New System.Drawing.Size(187, 49)
        Me.LabelPDM.TabIndex = 3
        Me.LabelPDM.Text = "Payment Details Management"
        Me.LabelPDM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelPDMCP
        '
        Me.LabelPDMCP.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelPDMCP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPDMCP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPDMCP.ForeColor = System.Drawing.Color.White
        Me.LabelPDMCP.Location = New System.Drawing.Point(0, 68)
        Me.LabelPDMCP.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelPDMCP.Name = "LabelPDMCP"
        Me.LabelPDMCP.Size = New System.Drawing.Size(187, 49)
        Me.LabelPDMCP.TabIndex = 3
        Me.LabelPDMCP.Text = "GIRO Payment Copy && Paste"
        Me.LabelPDMCP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelMD
        '
        Me.LabelMD.BackColor = System.Drawing.Color.SteelBlue
        Me.LabelMD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelMD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMD.ForeColor = System.Drawing.Color.White
        Me.LabelMD.Location = New System.Drawing.Point(0, 36)
        Me.LabelMD.Margin = New System.Windows.Forms.Padding(0)
        Me.LabelMD.Name = "LabelMD"
        Me.LabelMD.Size = New System.Drawing.Size(187, 31)
        Me.LabelMD.TabIndex = 2
        Me.LabelMD.Text = "File Status"
        Me.LabelMD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelMGEBFV
        '
        Me.PanelMGEBFV.Controls.Add(Me.TextBoxMgebFVPayment)
        Me.PanelMGEBFV.Controls.Add(Me.TextBoxMgebFVPaymentType)
        Me.PanelMGEBFV.Controls.Add(Me.Label102)
        Me.PanelMGEBFV.Controls.Add(Me.Label101)
        Me.PanelMGEBFV.Controls.Add(Me.ButtonMgebFVPrint)
        Me.PanelMGEBFV.Controls.Add(Me.WebBrowserMgebFV)
        Me.PanelMGEBFV.Controls.Add(Me.ButtonMgebFVBrowse)
        Me.PanelMGEBFV.Controls.Add(Me.TextBoxMgebFVBrowse)
        Me.PanelMGEBFV.Controls.Add(Me.Label92)
        Me.PanelMGEBFV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMGEBFV.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelMGEBFV.Location = New System.Drawing.Point(0, 0)
        Me.PanelMGEBFV.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelMGEBFV.Name = "PanelMGEBFV"
        Me.PanelMGEBFV.Size = New System.Drawing.Size(1195, 685)
        Me.PanelMGEBFV.TabIndex = 71
        '
        'TextBoxMgebFVPayment
        '
        Me.TextBoxMgebFVPayment.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMgebFVPayment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMgebFVPayment.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMgebFVPayment.Location = New System.Drawing.Point(332, 142)
        Me.TextBoxMgebFVPayment.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMgebFVPayment.Name = "TextBoxMgebFVPayment"
        Me.TextBoxMgebFVPayment.ReadOnly = True
        Me.TextBoxMgebFVPayment.Size = New System.Drawing.Size(391, 32)
        Me.TextBoxMgebFVPayment.TabIndex = 51
        Me.TextBoxMgebFVPayment.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TextBoxMgebFVPaymentType
        '
        Me.TextBoxMgebFVPaymentType.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxMgebFVPaymentType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxMgebFVPaymentType.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!)
        Me.TextBoxMgebFVPaymentType.Location = New System.Drawing.Point(332, 96)
        Me.TextBoxMgebFVPaymentType.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxMgebFVPaymentType.Name = "TextBoxMgebFVPaymentType"
        Me.TextBoxMgebFVPaymentType.ReadOnly = True
        Me.TextBoxMgebFVPaymentType.Size = New System.Drawing.Size(391, 32)
        Me.TextBoxMgebFVPaymentType.TabIndex = 50
        Me.TextBoxMgebFVPaymentType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label102.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Call Me.InitializeComponentPart2()
        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()
        Call Me.InitializeComponentPart6()
    End Sub

End Class
