Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents tabBank As System.Windows.Forms.TabPage
    Friend WithEvents tabCard As System.Windows.Forms.TabPage
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents cboBankType As System.Windows.Forms.ComboBox
    Friend WithEvents lblBankType As System.Windows.Forms.Label
    Friend WithEvents lblAccNo As System.Windows.Forms.Label
    Friend WithEvents tabAbout As System.Windows.Forms.TabPage
    Friend WithEvents lblMyBankAcc As System.Windows.Forms.Label
    Friend WithEvents cboBankAcc As System.Windows.Forms.ComboBox
    Friend WithEvents tabPhone As System.Windows.Forms.TabPage
    Friend WithEvents tabInternet As System.Windows.Forms.TabPage
    Friend WithEvents txtAccNo As System.Windows.Forms.TextBox
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblRemarks As System.Windows.Forms.Label
    Friend WithEvents InputPanel1 As Microsoft.WindowsCE.Forms.InputPanel
    Friend WithEvents picCabinet As System.Windows.Forms.PictureBox
    Friend WithEvents picAbout As System.Windows.Forms.PictureBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblPhone As System.Windows.Forms.Label
    Friend WithEvents cboCardComp As System.Windows.Forms.ComboBox
    Friend WithEvents lblCardType As System.Windows.Forms.Label
    Friend WithEvents lblCardName As System.Windows.Forms.Label
    Friend WithEvents cboCard As System.Windows.Forms.ComboBox
    Friend WithEvents lblCardPin As System.Windows.Forms.Label
    Friend WithEvents txtATMPin As System.Windows.Forms.TextBox
    Friend WithEvents lblATMCardPin As System.Windows.Forms.Label
    Friend WithEvents txtATMCardNo As System.Windows.Forms.TextBox
    Friend WithEvents lblATMCardNo As System.Windows.Forms.Label
    Friend WithEvents txtCVC As System.Windows.Forms.TextBox
    Friend WithEvents lblCVC As System.Windows.Forms.Label
    Friend WithEvents txtCardNo As System.Windows.Forms.TextBox
    Friend WithEvents txtCardPIN As System.Windows.Forms.TextBox
    Friend WithEvents lblExpire As System.Windows.Forms.Label
    Friend WithEvents txtPhoneNo As System.Windows.Forms.TextBox
    Friend WithEvents lblPhoneNo As System.Windows.Forms.Label
    Friend WithEvents lblPhonePin As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents picKey As System.Windows.Forms.PictureBox
    Friend WithEvents picWWW As System.Windows.Forms.PictureBox
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserNm As System.Windows.Forms.TextBox
    Friend WithEvents txtPW As System.Windows.Forms.TextBox
    Friend WithEvents lblPW As System.Windows.Forms.Label
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents lblNewPW2 As System.Windows.Forms.Label
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents txtOldPW As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblMainPW As System.Windows.Forms.Label
    Friend WithEvents txtMainPW As System.Windows.Forms.TextBox
    Friend WithEvents btnEnter As System.Windows.Forms.Button
    Friend WithEvents pnLogin As System.Windows.Forms.Panel
    Friend WithEvents menuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents btnDelCard As System.Windows.Forms.Button
    Friend WithEvents txtCardExp As System.Windows.Forms.TextBox
    Friend WithEvents txtPhoneRemarks As System.Windows.Forms.TextBox
    Friend WithEvents lblPhoneRemarks As System.Windows.Forms.Label
    Friend WithEvents txtPhonePin As System.Windows.Forms.TextBox
    Friend WithEvents btnNewCard As System.Windows.Forms.Button
    Friend WithEvents txtNewPW2 As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnNewAcc As System.Windows.Forms.Button
    Friend WithEvents btnDelAcc As System.Windows.Forms.Button
    Friend WithEvents lblBy As System.Windows.Forms.Label
    Friend WithEvents lblJGURL As System.Windows.Forms.Label
    Friend WithEvents lblJGEmail As System.Windows.Forms.Label
    Friend WithEvents imgJGTech As System.Windows.Forms.PictureBox
    Friend WithEvents lblCardNumber As System.Windows.Forms.Label
    Friend WithEvents imgTitle As System.Windows.Forms.PictureBox
    Friend WithEvents imgMyBankAcc As System.Windows.Forms.PictureBox
    Friend WithEvents lblMainTitle As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblDescrp As System.Windows.Forms.Label
    Friend WithEvents lblMainBy As System.Windows.Forms.Label
    Friend WithEvents lblMainURL As System.Windows.Forms.Label
    Friend WithEvents pnSplash As System.Windows.Forms.Panel
    Friend WithEvents lblMainEmail As System.Windows.Forms.Label
    Friend WithEvents lblMalaysia As System.Windows.Forms.Label
    Friend WithEvents lblInstruction As System.Windows.Forms.Label
    Friend WithEvents lblNoEncryp As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.tabBank = New System.Windows.Forms.TabPage
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.lblPhone = New System.Windows.Forms.Label
        Me.picCabinet = New System.Windows.Forms.PictureBox
        Me.lblRemarks = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.txtAccNo = New System.Windows.Forms.TextBox
        Me.lblAccNo = New System.Windows.Forms.Label
        Me.lblBankType = New System.Windows.Forms.Label
        Me.cboBankType = New System.Windows.Forms.ComboBox
        Me.btnNewAcc = New System.Windows.Forms.Button
        Me.btnDelAcc = New System.Windows.Forms.Button
        Me.tabCard = New System.Windows.Forms.TabPage
        Me.btnNewCard = New System.Windows.Forms.Button
        Me.btnDelCard = New System.Windows.Forms.Button
        Me.picKey = New System.Windows.Forms.PictureBox
        Me.txtCardExp = New System.Windows.Forms.TextBox
        Me.lblExpire = New System.Windows.Forms.Label
        Me.txtCVC = New System.Windows.Forms.TextBox
        Me.lblCVC = New System.Windows.Forms.Label
        Me.txtCardPIN = New System.Windows.Forms.TextBox
        Me.lblCardPin = New System.Windows.Forms.Label
        Me.cboCard = New System.Windows.Forms.ComboBox
        Me.lblCardName = New System.Windows.Forms.Label
        Me.lblCardType = New System.Windows.Forms.Label
        Me.cboCardComp = New System.Windows.Forms.ComboBox
        Me.txtCardNo = New System.Windows.Forms.TextBox
        Me.lblCardNumber = New System.Windows.Forms.Label
        Me.tabPhone = New System.Windows.Forms.TabPage
        Me.txtPhoneRemarks = New System.Windows.Forms.TextBox
        Me.lblPhoneRemarks = New System.Windows.Forms.Label
        Me.txtPhonePin = New System.Windows.Forms.TextBox
        Me.lblPhonePin = New System.Windows.Forms.Label
        Me.txtPhoneNo = New System.Windows.Forms.TextBox
        Me.lblPhoneNo = New System.Windows.Forms.Label
        Me.txtATMPin = New System.Windows.Forms.TextBox
        Me.lblATMCardPin = New System.Windows.Forms.Label
        Me.txtATMCardNo = New System.Windows.Forms.TextBox
        Me.lblATMCardNo = New System.Windows.Forms.Label
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tabInternet = New System.Windows.Forms.TabPage
        Me.txtPW = New System.Windows.Forms.TextBox
        Me.lblPW = New System.Windows.Forms.Label
        Me.txtUserNm = New System.Windows.Forms.TextBox
        Me.lblUserName = New System.Windows.Forms.Label
        Me.picWWW = New System.Windows.Forms.PictureBox
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.lblURL = New System.Windows.Forms.Label
        Me.tabAbout = New System.Windows.Forms.TabPage
        Me.lblNoEncryp = New System.Windows.Forms.Label
        Me.imgJGTech = New System.Windows.Forms.PictureBox
        Me.lblJGEmail = New System.Windows.Forms.Label
        Me.lblJGURL = New System.Windows.Forms.Label
        Me.lblBy = New System.Windows.Forms.Label
        Me.txtNewPW2 = New System.Windows.Forms.TextBox
        Me.txtOldPW = New System.Windows.Forms.TextBox
        Me.lblPassword = New System.Windows.Forms.Label
        Me.lblNewPW2 = New System.Windows.Forms.Label
        Me.lblAbout = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.picAbout = New System.Windows.Forms.PictureBox
        Me.lblMyBankAcc = New System.Windows.Forms.Label
        Me.cboBankAcc = New System.Windows.Forms.ComboBox
        Me.InputPanel1 = New Microsoft.WindowsCE.Forms.InputPanel
        Me.pnLogin = New System.Windows.Forms.Panel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnEnter = New System.Windows.Forms.Button
        Me.txtMainPW = New System.Windows.Forms.TextBox
        Me.lblMainPW = New System.Windows.Forms.Label
        Me.menuMain = New System.Windows.Forms.MainMenu
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.pnSplash = New System.Windows.Forms.Panel
        Me.lblInstruction = New System.Windows.Forms.Label
        Me.lblMalaysia = New System.Windows.Forms.Label
        Me.lblMainEmail = New System.Windows.Forms.Label
        Me.lblMainURL = New System.Windows.Forms.Label
        Me.lblMainBy = New System.Windows.Forms.Label
        Me.lblDescrp = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblMainTitle = New System.Windows.Forms.Label
        Me.imgMyBankAcc = New System.Windows.Forms.PictureBox
        Me.imgTitle = New System.Windows.Forms.PictureBox
        '
        'tabBank
        '
        Me.tabBank.Controls.Add(Me.txtPhone)
        Me.tabBank.Controls.Add(Me.lblPhone)
        Me.tabBank.Controls.Add(Me.picCabinet)
        Me.tabBank.Controls.Add(Me.lblRemarks)
        Me.tabBank.Controls.Add(Me.txtRemarks)
        Me.tabBank.Controls.Add(Me.txtAccNo)
        Me.tabBank.Controls.Add(Me.lblAccNo)
        Me.tabBank.Controls.Add(Me.lblBankType)
        Me.tabBank.Controls.Add(Me.cboBankType)
        Me.tabBank.Controls.Add(Me.btnNewAcc)
        Me.tabBank.Controls.Add(Me.btnDelAcc)
        Me.tabBank.Location = New System.Drawing.Point(4, 4)
        Me.tabBank.Size = New System.Drawing.Size(232, 190)
        Me.tabBank.Text = "Account"
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPhone.Location = New System.Drawing.Point(88, 72)
        Me.txtPhone.MaxLength = 20
        Me.txtPhone.Size = New System.Drawing.Size(136, 21)
        Me.txtPhone.Text = ""
        '
        'lblPhone
        '
        Me.lblPhone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblPhone.Location = New System.Drawing.Point(8, 76)
        Me.lblPhone.Size = New System.Drawing.Size(80, 16)
        Me.lblPhone.Text = "Phone Number"
        '
        'picCabinet
        '
        Me.picCabinet.Image = CType(resources.GetObject("picCabinet.Image"), System.Drawing.Image)
        Me.picCabinet.Location = New System.Drawing.Point(192, 8)
        Me.picCabinet.Size = New System.Drawing.Size(32, 32)
        '
        'lblRemarks
        '
        Me.lblRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblRemarks.Location = New System.Drawing.Point(8, 96)
        Me.lblRemarks.Size = New System.Drawing.Size(96, 16)
        Me.lblRemarks.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.AcceptsReturn = True
        Me.txtRemarks.AcceptsTab = True
        Me.txtRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtRemarks.Location = New System.Drawing.Point(8, 112)
        Me.txtRemarks.MaxLength = 255
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Size = New System.Drawing.Size(160, 72)
        Me.txtRemarks.Text = ""
        '
        'txtAccNo
        '
        Me.txtAccNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtAccNo.Location = New System.Drawing.Point(8, 48)
        Me.txtAccNo.MaxLength = 35
        Me.txtAccNo.Size = New System.Drawing.Size(216, 21)
        Me.txtAccNo.Text = ""
        '
        'lblAccNo
        '
        Me.lblAccNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblAccNo.Location = New System.Drawing.Point(8, 32)
        Me.lblAccNo.Size = New System.Drawing.Size(96, 16)
        Me.lblAccNo.Text = "Account Number"
        '
        'lblBankType
        '
        Me.lblBankType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblBankType.Location = New System.Drawing.Point(8, 12)
        Me.lblBankType.Size = New System.Drawing.Size(72, 16)
        Me.lblBankType.Text = "Account Type"
        '
        'cboBankType
        '
        Me.cboBankType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboBankType.Items.Add("Current Account")
        Me.cboBankType.Items.Add("Credit Card")
        Me.cboBankType.Items.Add("Fixed Deposit")
        Me.cboBankType.Items.Add("Loan Account")
        Me.cboBankType.Items.Add("Other Account")
        Me.cboBankType.Items.Add("Saving Account")
        Me.cboBankType.Location = New System.Drawing.Point(88, 8)
        Me.cboBankType.Size = New System.Drawing.Size(104, 21)
        '
        'btnNewAcc
        '
        Me.btnNewAcc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnNewAcc.Location = New System.Drawing.Point(176, 112)
        Me.btnNewAcc.Size = New System.Drawing.Size(48, 24)
        Me.btnNewAcc.Text = "New"
        '
        'btnDelAcc
        '
        Me.btnDelAcc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnDelAcc.Location = New System.Drawing.Point(176, 144)
        Me.btnDelAcc.Size = New System.Drawing.Size(48, 24)
        Me.btnDelAcc.Text = "Delete"
        '
        'tabCard
        '
        Me.tabCard.Controls.Add(Me.btnNewCard)
        Me.tabCard.Controls.Add(Me.btnDelCard)
        Me.tabCard.Controls.Add(Me.picKey)
        Me.tabCard.Controls.Add(Me.txtCardExp)
        Me.tabCard.Controls.Add(Me.lblExpire)
        Me.tabCard.Controls.Add(Me.txtCVC)
        Me.tabCard.Controls.Add(Me.lblCVC)
        Me.tabCard.Controls.Add(Me.txtCardPIN)
        Me.tabCard.Controls.Add(Me.lblCardPin)
        Me.tabCard.Controls.Add(Me.cboCard)
        Me.tabCard.Controls.Add(Me.lblCardName)
        Me.tabCard.Controls.Add(Me.lblCardType)
        Me.tabCard.Controls.Add(Me.cboCardComp)
        Me.tabCard.Controls.Add(Me.txtCardNo)
        Me.tabCard.Controls.Add(Me.lblCardNumber)
        Me.tabCard.Location = New System.Drawing.Point(4, 4)
        Me.tabCard.Size = New System.Drawing.Size(232, 190)
        Me.tabCard.Text = "Cards"
        '
        'btnNewCard
        '
        Me.btnNewCard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnNewCard.Location = New System.Drawing.Point(120, 160)
        Me.btnNewCard.Size = New System.Drawing.Size(48, 24)
        Me.btnNewCard.Text = "New"
        '
        'btnDelCard
        '
        Me.btnDelCard.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnDelCard.Location = New System.Drawing.Point(176, 160)
        Me.btnDelCard.Size = New System.Drawing.Size(48, 24)
        Me.btnDelCard.Text = "Delete"
        '
        'picKey
        '
        Me.picKey.Image = CType(resources.GetObject("picKey.Image"), System.Drawing.Image)
        Me.picKey.Location = New System.Drawing.Point(16, 0)
        Me.picKey.Size = New System.Drawing.Size(32, 32)
        Me.picKey.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'txtCardExp
        '
        Me.txtCardExp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCardExp.Location = New System.Drawing.Point(72, 128)
        Me.txtCardExp.MaxLength = 15
        Me.txtCardExp.Size = New System.Drawing.Size(80, 21)
        Me.txtCardExp.Text = ""
        '
        'lblExpire
        '
        Me.lblExpire.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblExpire.Location = New System.Drawing.Point(8, 128)
        Me.lblExpire.Size = New System.Drawing.Size(64, 16)
        Me.lblExpire.Text = "Expiry Date"
        '
        'txtCVC
        '
        Me.txtCVC.Location = New System.Drawing.Point(176, 104)
        Me.txtCVC.MaxLength = 4
        Me.txtCVC.Size = New System.Drawing.Size(48, 22)
        Me.txtCVC.Text = ""
        '
        'lblCVC
        '
        Me.lblCVC.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCVC.Location = New System.Drawing.Point(136, 104)
        Me.lblCVC.Size = New System.Drawing.Size(40, 16)
        Me.lblCVC.Text = "CVC #"
        '
        'txtCardPIN
        '
        Me.txtCardPIN.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCardPIN.Location = New System.Drawing.Point(48, 104)
        Me.txtCardPIN.MaxLength = 10
        Me.txtCardPIN.Size = New System.Drawing.Size(80, 21)
        Me.txtCardPIN.Text = ""
        '
        'lblCardPin
        '
        Me.lblCardPin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCardPin.Location = New System.Drawing.Point(8, 104)
        Me.lblCardPin.Size = New System.Drawing.Size(40, 16)
        Me.lblCardPin.Text = "PIN #"
        '
        'cboCard
        '
        Me.cboCard.Location = New System.Drawing.Point(8, 32)
        Me.cboCard.Size = New System.Drawing.Size(216, 22)
        '
        'lblCardName
        '
        Me.lblCardName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCardName.Location = New System.Drawing.Point(56, 8)
        Me.lblCardName.Size = New System.Drawing.Size(96, 16)
        Me.lblCardName.Text = "Credit Card Name"
        '
        'lblCardType
        '
        Me.lblCardType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCardType.Location = New System.Drawing.Point(8, 56)
        Me.lblCardType.Size = New System.Drawing.Size(88, 16)
        Me.lblCardType.Text = "Credit Card Type"
        '
        'cboCardComp
        '
        Me.cboCardComp.Items.Add("AMEX")
        Me.cboCardComp.Items.Add("DINNER")
        Me.cboCardComp.Items.Add("MASTER")
        Me.cboCardComp.Items.Add("VISA")
        Me.cboCardComp.Items.Add("OTHERS")
        Me.cboCardComp.Location = New System.Drawing.Point(96, 56)
        Me.cboCardComp.Size = New System.Drawing.Size(128, 22)
        '
        'txtCardNo
        '
        Me.txtCardNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtCardNo.Location = New System.Drawing.Point(80, 80)
        Me.txtCardNo.MaxLength = 20
        Me.txtCardNo.Size = New System.Drawing.Size(144, 21)
        Me.txtCardNo.Text = ""
        '
        'lblCardNumber
        '
        Me.lblCardNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblCardNumber.Location = New System.Drawing.Point(8, 80)
        Me.lblCardNumber.Size = New System.Drawing.Size(72, 16)
        Me.lblCardNumber.Text = "Card Number"
        '
        'tabPhone
        '
        Me.tabPhone.Controls.Add(Me.txtPhoneRemarks)
        Me.tabPhone.Controls.Add(Me.lblPhoneRemarks)
        Me.tabPhone.Controls.Add(Me.txtPhonePin)
        Me.tabPhone.Controls.Add(Me.lblPhonePin)
        Me.tabPhone.Controls.Add(Me.txtPhoneNo)
        Me.tabPhone.Controls.Add(Me.lblPhoneNo)
        Me.tabPhone.Controls.Add(Me.txtATMPin)
        Me.tabPhone.Controls.Add(Me.lblATMCardPin)
        Me.tabPhone.Controls.Add(Me.txtATMCardNo)
        Me.tabPhone.Controls.Add(Me.lblATMCardNo)
        Me.tabPhone.Location = New System.Drawing.Point(4, 4)
        Me.tabPhone.Size = New System.Drawing.Size(232, 190)
        Me.tabPhone.Text = "ATM"
        '
        'txtPhoneRemarks
        '
        Me.txtPhoneRemarks.AcceptsReturn = True
        Me.txtPhoneRemarks.AcceptsTab = True
        Me.txtPhoneRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPhoneRemarks.Location = New System.Drawing.Point(56, 128)
        Me.txtPhoneRemarks.MaxLength = 255
        Me.txtPhoneRemarks.Multiline = True
        Me.txtPhoneRemarks.Size = New System.Drawing.Size(168, 56)
        Me.txtPhoneRemarks.Text = ""
        '
        'lblPhoneRemarks
        '
        Me.lblPhoneRemarks.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblPhoneRemarks.Location = New System.Drawing.Point(8, 128)
        Me.lblPhoneRemarks.Size = New System.Drawing.Size(48, 16)
        Me.lblPhoneRemarks.Text = "Remarks"
        '
        'txtPhonePin
        '
        Me.txtPhonePin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPhonePin.Location = New System.Drawing.Point(48, 104)
        Me.txtPhonePin.MaxLength = 30
        Me.txtPhonePin.Size = New System.Drawing.Size(176, 21)
        Me.txtPhonePin.Text = ""
        '
        'lblPhonePin
        '
        Me.lblPhonePin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblPhonePin.Location = New System.Drawing.Point(8, 108)
        Me.lblPhonePin.Size = New System.Drawing.Size(32, 16)
        Me.lblPhonePin.Text = "PIN #"
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPhoneNo.Location = New System.Drawing.Point(8, 80)
        Me.txtPhoneNo.MaxLength = 25
        Me.txtPhoneNo.Size = New System.Drawing.Size(216, 21)
        Me.txtPhoneNo.Text = ""
        '
        'lblPhoneNo
        '
        Me.lblPhoneNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblPhoneNo.Location = New System.Drawing.Point(8, 64)
        Me.lblPhoneNo.Size = New System.Drawing.Size(128, 16)
        Me.lblPhoneNo.Text = "Phone Banking Number"
        '
        'txtATMPin
        '
        Me.txtATMPin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtATMPin.Location = New System.Drawing.Point(48, 40)
        Me.txtATMPin.MaxLength = 30
        Me.txtATMPin.Size = New System.Drawing.Size(176, 21)
        Me.txtATMPin.Text = ""
        '
        'lblATMCardPin
        '
        Me.lblATMCardPin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblATMCardPin.Location = New System.Drawing.Point(8, 44)
        Me.lblATMCardPin.Size = New System.Drawing.Size(32, 16)
        Me.lblATMCardPin.Text = "PIN #"
        '
        'txtATMCardNo
        '
        Me.txtATMCardNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtATMCardNo.Location = New System.Drawing.Point(8, 16)
        Me.txtATMCardNo.MaxLength = 30
        Me.txtATMCardNo.Size = New System.Drawing.Size(216, 21)
        Me.txtATMCardNo.Text = ""
        '
        'lblATMCardNo
        '
        Me.lblATMCardNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblATMCardNo.Location = New System.Drawing.Point(8, 0)
        Me.lblATMCardNo.Size = New System.Drawing.Size(96, 16)
        Me.lblATMCardNo.Text = "ATM Card Number"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tabBank)
        Me.tabMain.Controls.Add(Me.tabPhone)
        Me.tabMain.Controls.Add(Me.tabCard)
        Me.tabMain.Controls.Add(Me.tabInternet)
        Me.tabMain.Controls.Add(Me.tabAbout)
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(240, 216)
        '
        'tabInternet
        '
        Me.tabInternet.Controls.Add(Me.txtPW)
        Me.tabInternet.Controls.Add(Me.lblPW)
        Me.tabInternet.Controls.Add(Me.txtUserNm)
        Me.tabInternet.Controls.Add(Me.lblUserName)
        Me.tabInternet.Controls.Add(Me.picWWW)
        Me.tabInternet.Controls.Add(Me.txtURL)
        Me.tabInternet.Controls.Add(Me.lblURL)
        Me.tabInternet.Location = New System.Drawing.Point(4, 4)
        Me.tabInternet.Size = New System.Drawing.Size(232, 190)
        Me.tabInternet.Text = "WWW"
        '
        'txtPW
        '
        Me.txtPW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtPW.Location = New System.Drawing.Point(8, 136)
        Me.txtPW.MaxLength = 50
        Me.txtPW.Size = New System.Drawing.Size(216, 21)
        Me.txtPW.Text = ""
        '
        'lblPW
        '
        Me.lblPW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblPW.Location = New System.Drawing.Point(8, 120)
        Me.lblPW.Size = New System.Drawing.Size(64, 16)
        Me.lblPW.Text = "Password"
        '
        'txtUserNm
        '
        Me.txtUserNm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtUserNm.Location = New System.Drawing.Point(8, 96)
        Me.txtUserNm.MaxLength = 50
        Me.txtUserNm.Size = New System.Drawing.Size(216, 21)
        Me.txtUserNm.Text = ""
        '
        'lblUserName
        '
        Me.lblUserName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblUserName.Location = New System.Drawing.Point(8, 80)
        Me.lblUserName.Size = New System.Drawing.Size(64, 16)
        Me.lblUserName.Text = "User Name"
        '
        'picWWW
        '
        Me.picWWW.Image = CType(resources.GetObject("picWWW.Image"), System.Drawing.Image)
        Me.picWWW.Location = New System.Drawing.Point(16, 8)
        Me.picWWW.Size = New System.Drawing.Size(40, 40)
        Me.picWWW.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'txtURL
        '
        Me.txtURL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.txtURL.Location = New System.Drawing.Point(8, 48)
        Me.txtURL.MaxLength = 50
        Me.txtURL.Size = New System.Drawing.Size(216, 21)
        Me.txtURL.Text = ""
        '
        'lblURL
        '
        Me.lblURL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblURL.Location = New System.Drawing.Point(64, 32)
        Me.lblURL.Size = New System.Drawing.Size(128, 16)
        Me.lblURL.Text = "Internet Banking URL"
        '
        'tabAbout
        '
        Me.tabAbout.Controls.Add(Me.lblNoEncryp)
        Me.tabAbout.Controls.Add(Me.imgJGTech)
        Me.tabAbout.Controls.Add(Me.lblJGEmail)
        Me.tabAbout.Controls.Add(Me.lblJGURL)
        Me.tabAbout.Controls.Add(Me.lblBy)
        Me.tabAbout.Controls.Add(Me.txtNewPW2)
        Me.tabAbout.Controls.Add(Me.txtOldPW)
        Me.tabAbout.Controls.Add(Me.lblPassword)
        Me.tabAbout.Controls.Add(Me.lblNewPW2)
        Me.tabAbout.Controls.Add(Me.lblAbout)
        Me.tabAbout.Controls.Add(Me.btnSave)
        Me.tabAbout.Controls.Add(Me.picAbout)
        Me.tabAbout.Location = New System.Drawing.Point(4, 4)
        Me.tabAbout.Size = New System.Drawing.Size(232, 190)
        Me.tabAbout.Text = "About"
        '
        'lblNoEncryp
        '
        Me.lblNoEncryp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblNoEncryp.ForeColor = System.Drawing.Color.Red
        Me.lblNoEncryp.Location = New System.Drawing.Point(8, 144)
        Me.lblNoEncryp.Size = New System.Drawing.Size(208, 40)
        Me.lblNoEncryp.Text = "Note: This version does not have data encryption, please contact us if you wish t" & _
            "o purchase our latest version."
        '
        'imgJGTech
        '
        Me.imgJGTech.Image = CType(resources.GetObject("imgJGTech.Image"), System.Drawing.Image)
        Me.imgJGTech.Location = New System.Drawing.Point(72, 24)
        Me.imgJGTech.Size = New System.Drawing.Size(80, 32)
        Me.imgJGTech.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblJGEmail
        '
        Me.lblJGEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblJGEmail.Location = New System.Drawing.Point(40, 80)
        Me.lblJGEmail.Size = New System.Drawing.Size(144, 16)
        Me.lblJGEmail.Text = "support@vendor.example"
        '
        'lblJGURL
        '
        Me.lblJGURL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblJGURL.Location = New System.Drawing.Point(40, 64)
        Me.lblJGURL.Size = New System.Drawing.Size(176, 16)
        Me.lblJGURL.Text = "www.vendor.example"
        '
        'lblBy
        '
        Me.lblBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblBy.Location = New System.Drawing.Point(40, 24)
        Me.lblBy.Size = New System.Drawing.Size(24, 16)
        Me.lblBy.Text = "by, "
        '
        'txtNewPW2
        '
        Me.txtNewPW2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtNewPW2.Location = New System.Drawing.Point(72, 160)
        Me.txtNewPW2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtNewPW2.Size = New System.Drawing.Size(96, 21)
        Me.txtNewPW2.Text = ""
        Me.txtNewPW2.Visible = False
        '
        'txtOldPW
        '
        Me.txtOldPW.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.txtOldPW.Location = New System.Drawing.Point(16, 120)
        Me.txtOldPW.MaxLength = 0
        Me.txtOldPW.Size = New System.Drawing.Size(152, 21)
        Me.txtOldPW.Text = ""
        '
        'lblPassword
        '
        Me.lblPassword.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblPassword.Location = New System.Drawing.Point(8, 104)
        Me.lblPassword.Size = New System.Drawing.Size(144, 16)
        Me.lblPassword.Text = "Enter verification code"
        '
        'lblNewPW2
        '
        Me.lblNewPW2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblNewPW2.Location = New System.Drawing.Point(8, 164)
        Me.lblNewPW2.Size = New System.Drawing.Size(72, 16)
        Me.lblNewPW2.Text = "Reconfirm"
        Me.lblNewPW2.Visible = False
        '
        'lblAbout
        '
        Me.lblAbout.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAbout.Location = New System.Drawing.Point(40, 8)
        Me.lblAbout.Size = New System.Drawing.Size(176, 16)
        Me.lblAbout.Text = "My Bank Accounts version 1.0"
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.btnSave.Location = New System.Drawing.Point(176, 120)
        Me.btnSave.Size = New System.Drawing.Size(48, 24)
        Me.btnSave.Text = "&Save"
        '
        'picAbout
        '
        Me.picAbout.Image = CType(resources.GetObject("picAbout.Image"), System.Drawing.Image)
        Me.picAbout.Location = New System.Drawing.Point(8, 8)
        Me.picAbout.Size = New System.Drawing.Size(24, 24)
        Me.picAbout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'lblMyBankAcc
        '
        Me.lblMyBankAcc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblMyBankAcc.Location = New System.Drawing.Point(8, 224)
        Me.lblMyBankAcc.Size = New System.Drawing.Size(128, 16)
        Me.lblMyBankAcc.Text = "My Bank Account"
        '
        'cboBankAcc
        '
        Me.cboBankAcc.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.cboBankAcc.Location = New System.Drawing.Point(8, 240)
        Me.cboBankAcc.Size = New System.Drawing.Size(224, 21)
        '
        'pnLogin
        '
        Me.pnLogin.BackColor = System.Drawing.Color.DarkGray
        Me.pnLogin.Controls.Add(Me.btnCancel)
        Me.pnLogin.Controls.Add(Me.btnEnter)
        Me.pnLogin.Controls.Add(Me.txtMainPW)
        Me.pnLogin.Controls.Add(Me.lblMainPW)
        Me.pnLogin.Location = New System.Drawing.Point(72, 216)
        Me.pnLogin.Size = New System.Drawing.Size(176, 112)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(104, 72)
        Me.btnCancel.Size = New System.Drawing.Size(56, 24)
        Me.btnCancel.Text = "Cancel"
        '
        'btnEnter
        '
        Me.btnEnter.Location = New System.Drawing.Point(40, 72)
        Me.btnEnter.Size = New System.Drawing.Size(56, 24)
        Me.btnEnter.Text = "Enter"
        '
        'txtMainPW
        '
        Me.txtMainPW.Location = New System.Drawing.Point(16, 40)
        Me.txtMainPW.MaxLength = 35
        Me.txtMainPW.Size = New System.Drawing.Size(144, 22)
        Me.txtMainPW.Text = ""
        '
        'lblMainPW
        '
        Me.lblMainPW.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMainPW.Location = New System.Drawing.Point(16, 16)
        Me.lblMainPW.Size = New System.Drawing.Size(128, 16)
        Me.lblMainPW.Text = "Enter Password"
        '
        'menuMain
        '
        Me.menuMain.MenuItems.Add(Me.mnuExit)
        '
        'mnuExit
        '
        Me.mnuExit.Text = "Exit"
        '
        'pnSplash
        '
        Me.pnSplash.BackColor = System.Drawing.Color.White
        Me.pnSplash.Controls.Add(Me.lblInstruction)
        Me.pnSplash.Controls.Add(Me.lblMalaysia)
        Me.pnSplash.Controls.Add(Me.lblMainEmail)
        Me.pnSplash.Controls.Add(Me.lblMainURL)
        Me.pnSplash.Controls.Add(Me.lblMainBy)
        Me.pnSplash.Controls.Add(Me.lblDescrp)
        Me.pnSplash.Controls.Add(Me.lblVersion)
        Me.pnSplash.Controls.Add(Me.lblMainTitle)
        Me.pnSplash.Controls.Add(Me.imgMyBankAcc)
        Me.pnSplash.Controls.Add(Me.imgTitle)
        Me.pnSplash.Location = New System.Drawing.Point(32, 240)
        Me.pnSplash.Size = New System.Drawing.Size(240, 280)
        '
        'lblInstruction
        '
        Me.lblInstruction.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblInstruction.ForeColor = System.Drawing.Color.IndianRed
        Me.lblInstruction.Location = New System.Drawing.Point(32, 136)
        Me.lblInstruction.Size = New System.Drawing.Size(176, 16)
        Me.lblInstruction.Text = "<< Tap on screen to start >>"
        Me.lblInstruction.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMalaysia
        '
        Me.lblMalaysia.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Italic)
        Me.lblMalaysia.Location = New System.Drawing.Point(168, 208)
        Me.lblMalaysia.Size = New System.Drawing.Size(48, 16)
        Me.lblMalaysia.Text = "(Malaysia)"
        '
        'lblMainEmail
        '
        Me.lblMainEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblMainEmail.Location = New System.Drawing.Point(40, 224)
        Me.lblMainEmail.Size = New System.Drawing.Size(176, 16)
        Me.lblMainEmail.Text = "Email: support@vendor.example"
        '
        'lblMainURL
        '
        Me.lblMainURL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblMainURL.Location = New System.Drawing.Point(24, 240)
        Me.lblMainURL.Size = New System.Drawing.Size(208, 16)
        Me.lblMainURL.Text = "URL: www.vendor.example"
        '
        'lblMainBy
        '
        Me.lblMainBy.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblMainBy.Location = New System.Drawing.Point(40, 168)
        Me.lblMainBy.Size = New System.Drawing.Size(32, 16)
        Me.lblMainBy.Text = "by,"
        '
        'lblDescrp
        '
        Me.lblDescrp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblDescrp.Location = New System.Drawing.Point(40, 72)
        Me.lblDescrp.Size = New System.Drawing.Size(168, 56)
        Me.lblDescrp.Text = "A simple data management application to manage your bank accounts information on " & _
            "your Pocket PC"
        '
        'lblVersion
        '
        Me.lblVersion.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular)
        Me.lblVersion.Location = New System.Drawing.Point(80, 48)
        Me.lblVersion.Size = New System.Drawing.Size(104, 16)
        Me.lblVersion.Text = "version 1.2.0"
        '
        'lblMainTitle
        '
        Me.lblMainTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic)
        Me.lblMainTitle.Location = New System.Drawing.Point(64, 24)
        Me.lblMainTitle.Size = New System.Drawing.Size(160, 24)
        Me.lblMainTitle.Text = "My Bank Accounts"
        '
        'imgMyBankAcc
        '
        Me.imgMyBankAcc.Image = CType(resources.GetObject("imgMyBankAcc.Image"), System.Drawing.Image)
        Me.imgMyBankAcc.Location = New System.Drawing.Point(16, 24)
        Me.imgMyBankAcc.Size = New System.Drawing.Size(40, 40)
        Me.imgMyBankAcc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'imgTitle
        '
        Me.imgTitle.Image = CType(resources.GetObject("imgTitle.Image"), System.Drawing.Image)
        Me.imgTitle.Location = New System.Drawing.Point(64, 176)
        Me.imgTitle.Size = New System.Drawing.Size(104, 40)
        Me.imgTitle.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'frmMain
        '
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(240, 280)
        Me.Controls.Add(Me.pnLogin)
        Me.Controls.Add(Me.pnSplash)
        Me.Controls.Add(Me.lblMyBankAcc)
        Me.Controls.Add(Me.cboBankAcc)
        Me.Controls.Add(Me.tabMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Menu = Me.menuMain
        Me.MinimizeBox = False
        Me.Text = "My Bank Accounts"

    End Sub

End Class
