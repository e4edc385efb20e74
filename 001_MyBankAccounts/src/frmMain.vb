Imports System.Reflection
Imports System.Xml
Imports System.IO

''' <summary>
''' Main form of the application: on splash click it loads Data.xml into dsData, wraps its Acc,
''' CrCard, AccType and CardType tables in DataViews and binds them to the combo boxes. Text box
''' edits are copied into the selected row on LostFocus and reach the file only when SaveXMLData
''' runs on close or menu exit.
''' </summary>
Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Variable Declaration "
    ''' <summary>
    ''' Folder holding the executable, ending in a backslash; it is the base for Data.xml and
    ''' object.mba.
    ''' </summary>
    Private strCurrentFolder As String
    Private strDataFile As String
    Private strPassWord As String
    ''' <summary>
    ''' Filter last applied to dvCard, so the card list holds only the selected account's cards;
    ''' BindAccData compares against it to skip needless rebinding.
    ''' </summary>
    Private strCardRowFilter As String
    Private dsData As DataSet
    Private dvCard As DataView
    Private dvAccount As DataView
    Private dvAccType As DataView
    Private dvCardType As DataView
    ''' <summary>
    ''' While True, handlers that would copy combo values into rows, or prompt for a new entry,
    ''' stand down. It is set during DataBind and while pnLogin collects a new name, and cleared by
    ''' NewAccount, NewCard and btnCancel_Click.
    ''' </summary>
    Private bolNewFg As Boolean
    ''' <summary>
    ''' Result of ValidateUser; while False, btnNewAcc_Click enforces the three-account limit.
    ''' </summary>
    Private bolValidated As Boolean
#End Region

    '*** Initialize the screen information ***
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The splash panel covers the whole 240x304 client area; all loading waits for
        ' pnSplash_Click.
        pnSplash.Location = New Point(0, 0)
        pnSplash.Size = New Size(240, 304)
        pnSplash.Show()
        pnLogin.Hide()
        pnLogin.Location = New Point(32, 72)
    End Sub

    ''' <summary>
    ''' Order matters here: combos are emptied, the folder is worked out, the licence is checked,
    ''' and only then are the data read and bound. DataBind needs the views that GetData creates.
    ''' Any exception, such as a missing Data.xml or object.mba, shows the message and ends the
    ''' application.
    ''' </summary>
    Private Sub pnSplash_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnSplash.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ClearData(True)
            tabMain.Enabled = False
            cboBankAcc.Enabled = False
            'Get the current working folder
            strCurrentFolder = System.Reflection.Assembly.GetExecutingAssembly.GetName().CodeBase
            ' Keeps everything up to and including the last backslash, e.g. "\Program
            ' Files\App\App.exe" becomes "\Program Files\App\".
            strCurrentFolder = strCurrentFolder.Substring(0, strCurrentFolder.LastIndexOf("\") + 1)
            'File path Data.xml which store xml saved data
            strDataFile = strCurrentFolder + "Data.xml"
            'Validate the user
            bolValidated = ValidateUser()
            ' A validated user cannot re-enter the code: the field shows a status text and both it
            ' and btnSave are disabled.
            If bolValidated Then
                txtOldPW.Text = "User validated"
                txtOldPW.Enabled = False
                btnSave.Enabled = False
            End If
            dsData = New DataSet("MyBankAccount")
            bolNewFg = False
            'Retrieve data from xml
            GetData()
            'Bind data to objects
            DataBind()
            'Clear data
            ClearData(False)
            cboBankAcc.Enabled = True
            ' Nothing is selected after loading, so the detail tabs stay disabled until the user
            ' picks an account; the SelectedIndexChanged handler ignores -1.
            cboBankAcc.SelectedIndex = -1
            InputPanel1.Enabled = False
            bolNewFg = False
            pnSplash.Hide()
        Catch ex As Exception
            MsgBox("Error message" + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
            Cursor.Current = Cursors.Default
            Application.Exit()
            Exit Sub
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    '*** Exit windows application ***
    Private Sub frmMain_Closed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' dsData is still Nothing if the splash was never clicked or loading failed before the
        ' DataSet was created; in that case nothing is written back to Data.xml.
        If dsData Is Nothing Then
            Application.Exit()
        Else
            'save existing data xml
            SaveXMLData()
            'clean up the memory
            dvCard = Nothing
            dvAccount = Nothing
            dvAccType = Nothing
            dvCardType = Nothing
            dsData = Nothing
            Application.Exit()
        End If
    End Sub

    '*** Display data if the bank account is selected ***
    Private Sub cboBankAcc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBankAcc.SelectedIndexChanged
        ' Index -1 arrives when the list is cleared or reset after a delete; then only the cursor
        ' is restored.
        If cboBankAcc.SelectedIndex >= 0 Then
            Cursor.Current = Cursors.WaitCursor
            tabMain.Enabled = True
            ClearData(False)
            ' Clearing the card text stops the previous account's card name lingering until
            ' BindAccData rebinds the card list.
            cboCard.Text = ""
            BindAccData()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    '*** Update the account type of the selected account ***
    Private Sub cboBankType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBankType.SelectedIndexChanged
        Dim drvAcc As DataRowView
        ' bolNewFg blocks the write while DataBind attaches the type list, and while a new account
        ' name is being typed, so the existing account's Type is not overwritten.
        If cboBankAcc.SelectedIndex >= 0 And Not bolNewFg Then
            ' Combo items are DataRowViews of dvAccount, so editing one edits the underlying Acc
            ' row directly.
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("Type") = cboBankType.Text
        End If
    End Sub

    '*** Update the card type of the selected credit card ***
    Private Sub cboCardComp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCardComp.SelectedIndexChanged
        Dim drvCard As DataRowView
        ' No bolNewFg check here: whenever a card is selected, the displayed type is written into
        ' its CardTyp column. This includes the moment BindCardData sets cboCardComp.Text.
        If cboCard.SelectedIndex >= 0 Then
            drvCard = cboCard.Items(cboCard.SelectedIndex)
            drvCard.Item("CardTyp") = cboCardComp.Text
        End If
    End Sub

    '*** Display data if the credit card is selected ***
    Private Sub cboCard_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCard.SelectedIndexChanged
        If cboCard.SelectedIndex >= 0 Then
            Cursor.Current = Cursors.WaitCursor
            BindCardData()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    '*** Delete the account ***
    Private Sub btnDelAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelAcc.Click
        ' With nothing selected there is nothing to delete, so it returns before the confirmation
        ' prompt.
        If cboBankAcc.SelectedIndex = -1 Then Exit Sub
        Dim msgRes As MsgBoxResult
        Dim intIdx As Int32
        Try
            Cursor.Current = Cursors.WaitCursor
            msgRes = MsgBox("Delete account " & Trim(cboBankAcc.Text) & "?", MsgBoxStyle.YesNo, "Delete account")
            If msgRes = MsgBoxResult.Yes Then
                intIdx = cboBankAcc.SelectedIndex
                ' Cards belong to an account only through matching AccName text, so they are
                ' removed first by a Select on that name. Quotes are doubled for the filter
                ' syntax, e.g. O'Neil gives AccName = 'O''Neil'.
                For Each drCard As DataRow In dsData.Tables("CrCard").Select("AccName = '" & Replace(dvAccount(intIdx).Item("AccName").ToString(), "'", "''") & "'")
                    drCard.Delete()
                Next
                ' The combo is bound to dvAccount, so the combo index is also the view index.
                ' Deleted rows are only marked, and WriteXml leaves them out when SaveXMLData
                ' runs.
                dvAccount.Delete(intIdx)
                cboBankAcc.Refresh()
                cboBankAcc.SelectedIndex = -1
                ClearData(False)
                InputPanel1.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    '*** Delete the credit card ***
    Private Sub btnDelCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelCard.Click
        If cboCard.SelectedIndex = -1 Then Exit Sub
        Dim msgRes As MsgBoxResult
        Dim intIdx As Int32
        Try
            Cursor.Current = Cursors.WaitCursor
            ' Same confirmation as for accounts; only the card row is removed and the account is
            ' kept.
            msgRes = MsgBox("Delete card " & Trim(cboCard.Text) & "?", MsgBoxStyle.YesNo, "Delete account")
            If msgRes = MsgBoxResult.Yes Then
                intIdx = cboCard.SelectedIndex
                dvCard.Delete(intIdx)
                cboCard.Refresh()
                ' Selecting the first remaining card makes cboCard_SelectedIndexChanged refill the
                ' card fields. With no cards left, they are blanked by hand instead.
                If cboCard.Items.Count > 0 Then
                    cboCard.SelectedIndex = 0
                Else
                    cboCard.SelectedIndex = -1
                    txtCardNo.Text = ""
                    txtCardPIN.Text = ""
                    txtCVC.Text = ""
                    txtCardExp.Text = ""
                End If
                InputPanel1.Enabled = False
            End If
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    '*** Exit windows application ***
    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        ' Same save-and-exit sequence as frmMain_Closed, so data is written both from the menu and
        ' when the form is closed.
        If dsData Is Nothing Then
            Application.Exit()
        Else
            'save existing data xml
            SaveXMLData()
            'clean up the memory
            dvCard = Nothing
            dvAccount = Nothing
            dvAccType = Nothing
            dvCardType = Nothing
            dsData = Nothing
            Application.Exit()
        End If
    End Sub

    '*** Hide login panel ***
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Resetting bolNewFg re-enables the new-entry prompts in the GotFocus checks and the type
        ' write-back in cboBankType_SelectedIndexChanged.
        pnLogin.Hide()
        bolNewFg = False
    End Sub

    '*** Clear all data store on memory and text boxes ***
    Private Sub ClearData(ByVal bolClearCbo As Boolean)
        Try
            If bolClearCbo Then
                cboBankAcc.DataSource = Nothing
                cboBankType.DataSource = Nothing
                cboCard.DataSource = Nothing
                cboCardComp.DataSource = Nothing
                cboBankAcc.Items.Clear()
                cboBankType.Items.Clear()
                cboCard.Items.Clear()
                cboCardComp.Items.Clear()
            End If
            txtAccNo.Text = ""
            txtPhone.Text = ""
            txtRemarks.Text = ""
            txtATMCardNo.Text = ""
            txtATMPin.Text = ""
            txtPhoneNo.Text = ""
            txtPhonePin.Text = ""
            txtPhoneRemarks.Text = ""
            txtCardNo.Text = ""
            txtCardPIN.Text = ""
            txtCVC.Text = ""
            txtCardExp.Text = ""
            txtURL.Text = ""
            txtUserNm.Text = ""
            txtPW.Text = ""
            txtNewPW2.Text = ""
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
            Exit Sub
        End Try
    End Sub

    '*** Retrieve new bank account name ***
    Private Sub btnNewAcc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewAcc.Click
        Dim msgRes As MsgBoxResult
        ' Unvalidated users are blocked only when the account list holds exactly three entries.
        If cboBankAcc.Items.Count = 3 And Not bolValidated Then
            MsgBox("This is a trial version and you are limited to only 3 accounts, please puchase full version.")
            Exit Sub
        End If
        Try
            msgRes = MsgBox("Add a new bank account?", MsgBoxStyle.YesNo, "New Account")
            If msgRes = MsgBoxResult.No Then Exit Sub
            ' Only prepares the name prompt; the row is created later by btnEnter_Click through
            ' NewAccount.
            GetNewAccount()
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
        End Try
    End Sub

    '*** Retrieve new credit card name ***
    Private Sub btnNewCard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewCard.Click
        Dim msgRes As MsgBoxResult
        Try
            ' The prompt names the current account, and the new card is linked to that account by
            ' cboBankAcc.Text in btnEnter_Click.
            msgRes = MsgBox("Add a new credit card for " & cboBankAcc.Text & "?", MsgBoxStyle.YesNo, "New Account")
            If msgRes = MsgBoxResult.No Then Exit Sub
            GetNewCard()
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
        End Try
    End Sub

    ''' <summary>
    ''' Checks txtOldPW against a fixed code, then rewrites object.mba with one fixed line and lets
    ''' ValidateUser decide from the file. The result is therefore the same on every later start.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtOldPW.Text = "" Then
            MsgBox("Password cannot be blank!", MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "New Password")
            Exit Sub
        End If
        If txtOldPW.Text <> "MYPOCKETPCBANKACCOUNT" Then
            MsgBox("Invalid validation code", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim strObjFile As String
        Cursor.Current = Cursors.WaitCursor
        strObjFile = strCurrentFolder + "object.mba"
        ' The file is deleted and recreated, so it holds exactly the single line written below.
        If File.Exists(strObjFile) Then
            File.Delete(strObjFile)
        End If
        Dim sw As StreamWriter = File.CreateText(strObjFile)
        sw.WriteLine("HTKJ>F@OK>=<IF<>>JPIO")
        sw.Close()
        bolValidated = ValidateUser()
        If bolValidated Then
            txtOldPW.Text = "User validated"
            txtOldPW.Enabled = False
            btnSave.Enabled = False
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' pnLogin serves both new accounts and new cards. The mode is read from lblMainPW.Text, so
    ''' these strings must match the ones set in GetNewAccount and GetNewCard exactly.
    ''' </summary>
    Private Sub btnEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnter.Click
        ' An empty name keeps the panel open and returns focus for another try.
        If txtMainPW.Text = "" Then
            MsgBox("Please enter a name", MsgBoxStyle.Exclamation)
            txtMainPW.Focus()
        ElseIf txtMainPW.Text <> "" And lblMainPW.Text = "Enter new account name" Then
            NewAccount(txtMainPW.Text)
            pnLogin.Hide()
            ' Focus moves to the first detail field of the new entry, and the GotFocus check finds
            ' a selection so it does not prompt again.
            txtAccNo.Focus()
        ElseIf txtMainPW.Text <> "" And lblMainPW.Text = "Enter credit card name" Then
            NewCard(txtMainPW.Text, cboBankAcc.Text)
            pnLogin.Hide()
            txtCardNo.Focus()
        End If
    End Sub

    '*** Prepare screen for new Account input ***
    Private Sub GetNewAccount()
        ' The label text doubles as the mode flag read by btnEnter_Click.
        lblMainPW.Text = "Enter new account name"
        txtMainPW.Text = ""
        ' Set before the panel shows, so focus changes while typing do not trigger the new-account
        ' prompt again or write the type into the previously selected account.
        bolNewFg = True
        pnLogin.Show()
        ' The panel is also a login-style box, so the masking character is cleared to show the
        ' typed name.
        txtMainPW.PasswordChar = Nothing
        txtMainPW.Focus()
    End Sub

    '*** Preare screen for new Credit Card input ***
    Private Sub GetNewCard()
        lblMainPW.Text = "Enter credit card name"
        txtMainPW.Text = ""
        bolNewFg = True
        pnLogin.Show()
        txtMainPW.PasswordChar = Nothing
        txtMainPW.Focus()
    End Sub

    '*** Add new credit card to the account ***
    Private Sub NewCard(ByVal strNewCardNm As String, ByVal strAccNm As String)
        ' The card combo is detached and the filter cleared while the row is built; then the
        ' filter for strAccNm is reapplied and the view rebound. The list then shows that
        ' account's cards, the new one included.
        Dim drvCardNew As DataRowView
        Try
            cboCard.DataSource = Nothing
            dvCard.RowFilter = Nothing
            drvCardNew = dvCard.AddNew
            drvCardNew.BeginEdit()
            drvCardNew.Item("CardName") = strNewCardNm
            drvCardNew.Item("AccName") = strAccNm
            drvCardNew.Item("CardNo") = ""
            drvCardNew.Item("CardPin") = ""
            drvCardNew.Item("CardCVC") = ""
            drvCardNew.Item("ExpDate") = ""
            ' A new card starts as type "AMEX" with every other detail empty, ready for the card
            ' text boxes to fill.
            drvCardNew.Item("CardTyp") = "AMEX"
            drvCardNew.EndEdit()
            'Bind card to the card drop down list
            strCardRowFilter = "AccName = '" & Replace(strAccNm, "'", "''") & "'"
            dvCard.RowFilter = strCardRowFilter
            cboCard.DataSource = dvCard
            cboCard.DisplayMember = "CardName"
            cboCard.Refresh()
            ' Cleared before selecting so the card handlers and GotFocus checks act normally on
            ' the new entry.
            bolNewFg = False
            cboCard.SelectedItem = strNewCardNm
            cboCard.Text = strNewCardNm
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
            Exit Sub
        End Try
    End Sub

    '*** Add new account to the dataview, and display to the object ***
    Private Sub NewAccount(ByVal strNewAccNm As String)
        Dim drvAccNew As DataRowView
        drvAccNew = dvAccount.AddNew
        drvAccNew.BeginEdit()
        drvAccNew.Item("AccName") = strNewAccNm
        drvAccNew.Item("AccNo") = ""
        drvAccNew.Item("PhoneNo") = ""
        drvAccNew.Item("Remarks") = ""
        drvAccNew.Item("Type") = cboBankType.Text
        drvAccNew.Item("ATMCardNo") = ""
        drvAccNew.Item("ATMPin") = ""
        drvAccNew.Item("PBankNo") = ""
        drvAccNew.Item("PBankPIN") = ""
        drvAccNew.Item("PRemarks") = ""
        drvAccNew.Item("NetURL") = ""
        drvAccNew.Item("NetUser") = ""
        drvAccNew.Item("NetPW") = ""
        drvAccNew.EndEdit()
        cboBankAcc.Refresh()
        ' Reset before the selection below so that cboBankAcc_SelectedIndexChanged, through
        ' BindAccData, is not blocked and fills the fields from the new row.
        bolNewFg = False
        cboBankAcc.SelectedItem = strNewAccNm
        cboBankAcc.Text = strNewAccNm
    End Sub

    '*** Bind data to the objects ***
    Private Sub DataBind()
        ' bolNewFg is True while the data sources are attached, because binding raises
        ' SelectedIndexChanged. That keeps cboBankType from writing into an account and
        ' BindAccData from running mid-bind.
        Try
            bolNewFg = True
            ' Items are cleared before DataSource is set; a combo with a DataSource takes its list
            ' only from the bound view.
            cboBankAcc.Items.Clear()
            cboBankAcc.DataSource = dvAccount
            cboBankAcc.DisplayMember = "AccName"
            'Bind dataview for bank account type
            cboBankType.Items.Clear()
            cboBankType.DataSource = dvAccType
            cboBankType.DisplayMember = "Type"
            'Bind dataview for credit card type
            cboCardComp.Items.Clear()
            cboCardComp.DataSource = dvCardType
            cboCardComp.DisplayMember = "CardTyp"
            bolNewFg = False
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
            Exit Sub
        End Try
    End Sub

    '*** Bind account data to text box objects ***
    Private Sub BindAccData()
        ' Copies the selected account's columns into the text boxes and points dvCard at that
        ' account's cards. Assigning column values to Text relies on implicit conversion, so a
        ' DBNull column fails there and lands in the Catch, leaving the later boxes unfilled.
        Dim drvAcc As DataRowView
        ' Returns while DataBind or a new-entry prompt has bolNewFg set.
        If bolNewFg Then Exit Sub
        drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
        Try
            txtAccNo.Text = drvAcc.Item("AccNo")
            txtPhone.Text = drvAcc.Item("PhoneNo")
            txtRemarks.Text = drvAcc.Item("Remarks")
            cboBankType.Text = drvAcc.Item("Type")
            txtATMCardNo.Text = drvAcc.Item("ATMCardNo")
            txtATMPin.Text = drvAcc.Item("ATMPin")
            txtPhoneNo.Text = drvAcc.Item("PBankNo")
            txtPhonePin.Text = drvAcc.Item("PBankPIN")
            txtPhoneRemarks.Text = drvAcc.Item("PRemarks")
            txtURL.Text = drvAcc.Item("NetURL")
            txtUserNm.Text = drvAcc.Item("NetUser")
            txtPW.Text = drvAcc.Item("NetPW")
            strCardRowFilter = "AccName = '" & Replace(drvAcc.Item("AccName").ToString(), "'", "''") & "'"
            ' Rebinding happens only when the account actually changed, e.g. switching from
            ' "Savings" to "Joe's" sets the filter to AccName = 'Joe''s'.
            If dvCard.RowFilter <> strCardRowFilter Then
                dvCard.RowFilter = strCardRowFilter
                cboCard.DataSource = dvCard
                cboCard.DisplayMember = "CardName"
            End If
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
        End Try

    End Sub

    '*** Bind credit card data to text box objects ***
    Private Sub BindCardData()
        Dim drvCard As DataRowView
        Try
            ' Card items are DataRowViews of the filtered dvCard, so the index refers to the
            ' current account's cards only.
            drvCard = cboCard.Items(cboCard.SelectedIndex)
            txtCardNo.Text = drvCard.Item("CardNo")
            txtCardPIN.Text = drvCard.Item("CardPin")
            txtCVC.Text = drvCard.Item("CardCVC")
            txtCardExp.Text = drvCard.Item("ExpDate")
            cboCardComp.Text = drvCard.Item("CardTyp")
        Catch ex As Exception
            MsgBox("Error message" + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
            Exit Sub
        End Try
    End Sub

    '*** Retrieve xml saved data ***
    Private Sub GetData()
        ' FileMode.Open requires Data.xml to exist already; a missing file throws to
        ' pnSplash_Click, which ends the application.
        Dim fs As FileStream = New FileStream(strDataFile, FileMode.Open)
        Dim xtr As XmlTextReader = New XmlTextReader(fs)
        ' With no resolver, external references in the XML are not fetched.
        xtr.XmlResolver = Nothing
        dsData.ReadXml(xtr)
        xtr.Close()
        fs.Close()
        ' Each view is rebuilt over its named table. The file must supply tables called Acc,
        ' CrCard, AccType and CardType for the bindings and handlers to work.
        dvAccount = Nothing
        dvCard = Nothing
        dvAccType = Nothing
        dvCardType = Nothing
        dvAccount = New DataView(dsData.Tables("Acc"))
        dvCard = New DataView(dsData.Tables("CrCard"))
        dvAccType = New DataView(dsData.Tables("AccType"))
        dvCardType = New DataView(dsData.Tables("CardType"))
    End Sub

    '*** Save the data in memory into xml file ***
    Private Sub SaveXMLData()
        Try
            ' FileMode.Create truncates Data.xml, so the file always holds exactly the current
            ' data.
            Dim fs As FileStream = New FileStream(strDataFile, FileMode.Create)
            Dim xtw As XmlTextWriter = New XmlTextWriter(fs, System.Text.Encoding.Unicode)
            ' The schema is written with the data so that ReadXml in GetData restores the same
            ' tables and columns on the next start. The encoding is UTF-16.
            dsData.WriteXml(xtw, XmlWriteMode.WriteSchema)
            xtw.Close()
            fs.Close()
        Catch ex As Exception
            MsgBox("Error message" + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
            Exit Sub
        End Try
    End Sub

    '*** Show InputPanel control, when the objects is in focus *** 
    Private Sub txtMainPW_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMainPW.GotFocus
        ' Enabling the input panel brings up the on-screen keyboard for typing.
        InputPanel1.Enabled = True
    End Sub

    Private Sub txtOldPW_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOldPW.GotFocus
        InputPanel1.Enabled = True
    End Sub
    Private Sub txtNewPW_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = True
    End Sub
    Private Sub txtNewPW2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewPW2.GotFocus
        InputPanel1.Enabled = True
    End Sub

    '*** Check whether user choose new account to be added ***
    Public Sub CheckNewAccCallInputPanel()
        Dim msgRes As MsgBoxResult
        Try
            If cboBankAcc.SelectedIndex = -1 And Not bolNewFg Then
                msgRes = MsgBox("Add a new bank account?", MsgBoxStyle.YesNo, "New Account")
                If msgRes = MsgBoxResult.No Then Exit Sub
                GetNewAccount()
            Else
                InputPanel1.Enabled = True
            End If
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
            Exit Sub
        End Try
    End Sub
    Private Sub txtAccNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccNo.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtPhone_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhone.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtRemarks_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemarks.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtATMPin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtATMPin.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtATMCardNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtATMCardNo.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtPhoneNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhoneNo.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtPhonePin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhonePin.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtPhoneRemarks_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhoneRemarks.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtURL_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtUserNm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserNm.GotFocus
        CheckNewAccCallInputPanel()
    End Sub
    Private Sub txtPW_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPW.GotFocus
        CheckNewAccCallInputPanel()
    End Sub

    '*** Check whether user choose new credit card to be added ***
    Public Sub CheckNewCardCallInputPanel()
        Dim msgRes As MsgBoxResult
        Try
            If cboCard.SelectedIndex = -1 And Not bolNewFg Then
                msgRes = MsgBox("Add a new credit card?", MsgBoxStyle.YesNo, "New Account")
                If msgRes = MsgBoxResult.No Then Exit Sub
                GetNewCard()
            Else
                InputPanel1.Enabled = True
            End If
        Catch ex As Exception
            MsgBox("Error message " + ex.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OKOnly, "Error")
            Exit Sub
        End Try
    End Sub
    Private Sub txtCardNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCardNo.GotFocus
        CheckNewCardCallInputPanel()
    End Sub
    Private Sub txtCardPIN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCardPIN.GotFocus
        CheckNewCardCallInputPanel()
    End Sub
    Private Sub txtCVC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCVC.GotFocus
        CheckNewCardCallInputPanel()
    End Sub
    Private Sub txtCardExp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCardExp.GotFocus
        CheckNewCardCallInputPanel()
    End Sub

    '*** When accound detail is keyed in, update the value on memory ***
    Private Sub txtAccNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccNo.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("AccNo") = txtAccNo.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtPhone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhone.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("PhoneNo") = txtPhone.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtRemarks_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRemarks.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("Remarks") = txtRemarks.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtATMPin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtATMPin.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("ATMPin") = txtATMPin.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtATMCardNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtATMCardNo.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("ATMCardNo") = txtATMCardNo.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtPhoneNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhoneNo.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("PBankNo") = txtPhoneNo.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtPhonePin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhonePin.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("PBankPIN") = txtPhonePin.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtPhoneRemarks_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhoneRemarks.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("PRemarks") = txtPhoneRemarks.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtURL_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtURL.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("NetURL") = txtURL.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtUserNm_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserNm.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("NetUser") = txtUserNm.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtPW_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPW.LostFocus
        Dim drvAcc As DataRowView
        If cboBankAcc.SelectedIndex <> -1 Then
            drvAcc = cboBankAcc.Items(cboBankAcc.SelectedIndex)
            drvAcc.Item("NetPW") = txtPW.Text
        End If
        InputPanel1.Enabled = False
    End Sub

    '*** When credit card is entered, update the information on the memory ***
    Private Sub txtCardNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCardNo.LostFocus
        Dim drvCard As DataRowView
        If cboCard.SelectedIndex <> -1 Then
            drvCard = cboCard.Items(cboCard.SelectedIndex)
            drvCard.Item("CardNo") = txtCardNo.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtCardPIN_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCardPIN.LostFocus
        Dim drvCard As DataRowView
        If cboCard.SelectedIndex <> -1 Then
            drvCard = cboCard.Items(cboCard.SelectedIndex)
            drvCard.Item("CardPin") = txtCardPIN.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtCVC_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCVC.LostFocus
        Dim drvCard As DataRowView
        If cboCard.SelectedIndex <> -1 Then
            drvCard = cboCard.Items(cboCard.SelectedIndex)
            drvCard.Item("CardCVC") = txtCVC.Text
        End If
        InputPanel1.Enabled = False
    End Sub
    Private Sub txtCardExp_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCardExp.LostFocus
        Dim drvCard As DataRowView
        If cboCard.SelectedIndex <> -1 Then
            drvCard = cboCard.Items(cboCard.SelectedIndex)
            drvCard.Item("ExpDate") = txtCardExp.Text
        End If
        InputPanel1.Enabled = False
    End Sub

    '*** Validate whether the system is licensed or not ***
    Private Function ValidateUser() As Boolean
        Dim swIn As StreamReader
        swIn = New StreamReader(strCurrentFolder + "object.mba")
        Dim strEnc As String
        ' On an empty file ReadLine gives Nothing, Len gives 0, the loop is skipped and the
        ' comparison yields False.
        Dim strLicKey As String = swIn.ReadLine()
        swIn.Close()
        Dim i As Integer
        For i = 1 To Len(strLicKey)
            ' strEnc starts as Nothing, which string concatenation treats as empty, so the first
            ' pass simply yields one character.
            strEnc = strEnc & Chr(Asc(Mid(strLicKey, i, 1)) + 5)
        Next
        If strEnc = "MYPOCKETPCBANKACCOUNT" Then
            ValidateUser = True
        Else
            ValidateUser = False
        End If
    End Function

    ''' <summary>
    ''' Entry point that creates the form and runs its message loop; all further work starts from
    ''' form events.
    ''' </summary>
    <MTAThread()> Shared Sub Main()
        Application.Run(New frmMain)
    End Sub
End Class
