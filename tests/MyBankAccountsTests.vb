Imports System.IO

''' <summary>The program's jobs, each started from the splash in a folder of the test's own.</summary>
Public Class MyBankAccountsTests
    Implements IDisposable

    ''' <summary>
    ''' Each test stores the form it last started here so that Dispose can release it; xUnit builds
    ''' a new instance for every test, so the field never carries over between tests.
    ''' </summary>
    Private form As frmMain

    ''' <summary>
    ''' Runs before every test. NewFolder copies the shipped Data.xml and object.mba into a fresh
    ''' temporary folder and makes it the working folder, so every relative path below, and every
    ''' file the program itself opens, refers to that copy.
    ''' </summary>
    Public Sub New()
        NewFolder()
        ' An earlier Exit leaves a quit message in the queue, which would end the next message box.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Only the form held last is disposed, so a test that starts several forms leaves the earlier
    ''' ones to its own Exit or Close.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the value from the data row behind the combo's selected item rather than from the
    ''' screen, so it shows what the program actually stored; the combo must be bound and have an
    ''' item selected.
    ''' </summary>
    Private Shared Function Stored(combo As ComboBox, column As String) As String
        Return CType(combo.SelectedItem, DataRowView)(column).ToString()
    End Function

    ''' <summary>Edits each field in turn; the keyboard is up only while it has the focus.</summary>
    Private Shared Sub AssertEditsStored(combo As ComboBox, ParamArray fields As (Field As TextBox, Column As String)())
        ' Each field is checked on its own: the keyboard must be up while the field has the focus
        ' and down once focus moves to the account list. The typed text, for example "AccNo
        ' typed", must then be in the row's column, which shows the value is stored when the field
        ' is left.
        Dim form As frmMain = CType(combo.FindForm(), frmMain)
        For Each field In fields
            Assert.True(Edit(field.Field, field.Column & " typed"))
            Assert.False(form.InputPanel1.Enabled)
            Assert.Equal(field.Column & " typed", Stored(combo, field.Column))
        Next
    End Sub

    ''' <summary>
    ''' Writes straight to Data.xml, so it must run before Start reads the file. The account follows
    ''' the shipped "Sample Bank" and so lands at index 1.
    ''' </summary>
    Private Shared Sub AddSecondAccount()
        AddRow("Acc", "Second", "42", "555-0199", "Main", "Current Account", "ATM-7", "1111", "555-0142", "2222", "Call first", "bank.example", "me", "secret")
        ' The second value links each card to the account "Second"; the cards are added Gold then
        ' Blue, and the tests rely on that order.
        AddRow("CrCard", "Gold", "Second", "4111", "1234", "987", "12/30", "VISA")
        AddRow("CrCard", "Blue", "Second", "5500", "4321", "123", "01/29", "MASTER")
    End Sub

    ''' <summary>
    ''' After the tap the splash is hidden and the lists are filled from Data.xml: one shipped
    ''' account, six bank types and five card companies.
    ''' </summary>
    <Fact> Public Sub TapOnSplashFillsTheAccountsAndTypes()
        form = Start()
        Assert.False(form.pnSplash.Visible)
        Assert.Equal({"Sample Bank"}, form.cboBankAcc.Items.Cast(Of Object).Select(AddressOf form.cboBankAcc.GetItemText))
        Assert.Equal(6, form.cboBankType.Items.Count)
        Assert.Equal(5, form.cboCardComp.Items.Count)
        Assert.False(form.InputPanel1.Enabled)
    End Sub

    ''' <summary>
    ''' Runs once for each shipped file. The form is created directly, not through Start, because
    ''' the tap has to happen inside Answer for the error box to be caught.
    ''' </summary>
    <Theory, InlineData("Data.xml"), InlineData("object.mba")>
    Public Sub MissingFileEndsInTheErrorBoxAndExit(name As String)
        File.Delete(name)
        form = New frmMain
        form.Show()
        ' Exactly one box must appear and it must name the missing file; after OK the form is
        ' gone.
        Assert.Contains(name, Answer(Sub() Tap(form.pnSplash), "OK").Single())
        Assert.False(form.Visible)
    End Sub

    ''' <summary>
    ''' Index 1 is the account added by AddSecondAccount, and each field must show its own column of
    ''' that row.
    ''' </summary>
    <Fact> Public Sub PickingAnAccountShowsItsFieldsTypeAndCards()
        AddSecondAccount()
        form = Start()
        form.cboBankAcc.SelectedIndex = 1
        Assert.Equal({"42", "555-0199", "Main", "Current Account", "ATM-7", "1111", "555-0142", "2222", "Call first", "bank.example", "me", "secret"},
                     {form.txtAccNo.Text, form.txtPhone.Text, form.txtRemarks.Text, form.cboBankType.Text, form.txtATMCardNo.Text, form.txtATMPin.Text,
                      form.txtPhoneNo.Text, form.txtPhonePin.Text, form.txtPhoneRemarks.Text, form.txtURL.Text, form.txtUserNm.Text, form.txtPW.Text})
        Assert.Equal({"Gold", "Blue"}, form.cboCard.Items.Cast(Of Object).Select(AddressOf form.cboCard.GetItemText))
        ' The first account, selected while the lists were bound, keeps its own type.
        form.cboBankAcc.SelectedIndex = 0
        Assert.Equal("Saving Account", form.cboBankType.Text)
        Assert.Equal(0, form.cboCard.Items.Count)
    End Sub

    ''' <summary>
    ''' The name panel reuses txtMainPW as its input; after Enter the new account is selected and
    ''' its type column holds the default "Saving Account".
    ''' </summary>
    <Fact> Public Sub NewAccountIsAddedWithTheNameEntered()
        form = Start()
        form.cboBankAcc.SelectedIndex = 0
        Assert.Equal({"Add a new bank account?"}, Answer(Sub() form.btnNewAcc.PerformClick(), "Yes"))
        form.txtMainPW.Text = "Second"
        form.btnEnter.PerformClick()
        Assert.False(form.pnLogin.Visible)
        Assert.Equal(2, form.cboBankAcc.Items.Count)
        Assert.Equal("Second", Stored(form.cboBankAcc, "AccName"))
        Assert.Equal("Saving Account", Stored(form.cboBankAcc, "Type"))
    End Sub

    ''' <summary>
    ''' A blank name gets a box and leaves the panel open. Cancel then closes it without adding a
    ''' row, and the existing accounts still load when picked.
    ''' </summary>
    <Fact> Public Sub NamePanelWantsANameAndCancelLeavesTheAccountsShown()
        AddSecondAccount()
        form = Start()
        form.cboBankAcc.SelectedIndex = 0
        Answer(Sub() form.btnNewAcc.PerformClick(), "Yes")
        Assert.Equal({"Please enter a name"}, Answer(Sub() form.btnEnter.PerformClick(), "OK"))
        form.btnCancel.PerformClick()
        Assert.False(form.pnLogin.Visible)
        form.cboBankAcc.SelectedIndex = 1
        Assert.Equal("42", form.txtAccNo.Text)
        Assert.Equal(2, form.cboBankAcc.Items.Count)
    End Sub

    ''' <summary>
    ''' With three accounts already present (Sample Bank, Second and Third), the add button shows
    ''' only the trial notice and never opens the name panel.
    ''' </summary>
    <Fact> Public Sub UnregisteredCopyRefusesAFourthAccount()
        AddSecondAccount()
        AddRow("Acc", "Third", "", "", "", "", "", "", "", "", "", "", "", "")
        form = Start()
        form.cboBankAcc.SelectedIndex = 0
        Assert.StartsWith("This is a trial version", Answer(Sub() form.btnNewAcc.PerformClick(), "OK").Single())
        Assert.False(form.pnLogin.Visible)
        Assert.Equal(3, form.cboBankAcc.Items.Count)
    End Sub

    ''' <summary>
    ''' Every text field on the bank, phone and net tabs is paired with the column it must write to.
    ''' </summary>
    <Fact> Public Sub LeavingAFieldStoresItOnTheSelectedAccount()
        form = Start()
        form.cboBankAcc.SelectedIndex = 0
        AssertEditsStored(form.cboBankAcc, (form.txtAccNo, "AccNo"), (form.txtPhone, "PhoneNo"), (form.txtRemarks, "Remarks"), (form.txtATMCardNo, "ATMCardNo"),
                          (form.txtATMPin, "ATMPin"), (form.txtPhoneNo, "PBankNo"), (form.txtPhonePin, "PBankPIN"), (form.txtPhoneRemarks, "PRemarks"),
                          (form.txtURL, "NetURL"), (form.txtUserNm, "NetUser"), (form.txtPW, "NetPW"))
        form.tabMain.SelectedTab = form.tabBank
        ' Index 3 of the type list is stored as "Loan Account".
        form.cboBankType.SelectedIndex = 3
        Assert.Equal("Loan Account", Stored(form.cboBankAcc, "Type"))
    End Sub

    ''' <summary>
    ''' "No" must leave the account in place; "Yes" removes it, and with no account left the fields
    ''' are cleared.
    ''' </summary>
    <Fact> Public Sub DeleteRemovesTheAccountOnlyAfterYes()
        form = Start()
        form.cboBankAcc.SelectedIndex = 0
        Assert.Equal({"Delete account Sample Bank?"}, Answer(Sub() form.btnDelAcc.PerformClick(), "No"))
        Assert.Equal(1, form.cboBankAcc.Items.Count)
        Answer(Sub() form.btnDelAcc.PerformClick(), "Yes")
        Assert.Equal(0, form.cboBankAcc.Items.Count)
        Assert.Equal("", form.txtAccNo.Text)
    End Sub

    ''' <summary>
    ''' A new card is linked to the selected account through AccName and starts as AMEX.
    ''' </summary>
    <Fact> Public Sub NewCardIsAddedToTheSelectedAccountAsAmex()
        form = Start()
        form.cboBankAcc.SelectedIndex = 0
        form.tabMain.SelectedTab = form.tabCard
        Assert.Equal({"Add a new credit card for Sample Bank?"}, Answer(Sub() form.btnNewCard.PerformClick(), "Yes"))
        form.txtMainPW.Text = "Gold"
        form.btnEnter.PerformClick()
        Assert.Equal("Gold", form.cboCard.Text)
        Assert.Equal("AMEX", form.cboCardComp.Text)
        Assert.Equal("Sample Bank", Stored(form.cboCard, "AccName"))
        Assert.Equal("AMEX", Stored(form.cboCard, "CardTyp"))
    End Sub

    ''' <summary>
    ''' Index 1 selects Blue, the second card of account "Second".
    ''' </summary>
    <Fact> Public Sub PickingACardShowsItAndEditsAreStored()
        AddSecondAccount()
        form = Start()
        form.cboBankAcc.SelectedIndex = 1
        form.cboCard.SelectedIndex = 1
        Assert.Equal({"5500", "4321", "123", "01/29", "MASTER"},
                     {form.txtCardNo.Text, form.txtCardPIN.Text, form.txtCVC.Text, form.txtCardExp.Text, form.cboCardComp.Text})
        AssertEditsStored(form.cboCard, (form.txtCardNo, "CardNo"), (form.txtCardPIN, "CardPin"), (form.txtCVC, "CardCVC"), (form.txtCardExp, "ExpDate"))
        ' Index 3 of the company list is stored as "VISA".
        form.cboCardComp.SelectedIndex = 3
        Assert.Equal("VISA", Stored(form.cboCard, "CardTyp"))
    End Sub

    ''' <summary>
    ''' Deleting Gold moves the selection to Blue and shows its number. Deleting Blue, the last
    ''' card, empties the list and clears all four card fields.
    ''' </summary>
    <Fact> Public Sub DeleteCardShowsTheNextAndClearsAfterTheLast()
        AddSecondAccount()
        form = Start()
        form.cboBankAcc.SelectedIndex = 1
        form.tabMain.SelectedTab = form.tabCard
        Assert.Equal({"Delete card Gold?"}, Answer(Sub() form.btnDelCard.PerformClick(), "Yes"))
        Assert.Equal({"Blue", "5500"}, {form.cboCard.Text, form.txtCardNo.Text})
        Assert.Equal({"Delete card Blue?"}, Answer(Sub() form.btnDelCard.PerformClick(), "Yes"))
        Assert.Equal(0, form.cboCard.Items.Count)
        Assert.Equal({"", "", "", ""}, {form.txtCardNo.Text, form.txtCardPIN.Text, form.txtCVC.Text, form.txtCardExp.Text})
    End Sub

    ''' <summary>
    ''' With nothing selected, focusing a field offers to add one. The second Focus must raise no
    ''' box while the name panel is open, so the offer comes only once.
    ''' </summary>
    <Fact> Public Sub FieldWithNothingSelectedAsksOnceToAdd()
        form = Start()
        Assert.Equal({"Add a new bank account?"}, Answer(Sub() form.txtAccNo.Focus(), "Yes"))
        ' The field gets the focus back when the box closes, while the name is being asked for.
        Assert.Empty(Answer(Sub() form.txtAccNo.Focus(), "No"))
        Assert.Equal({"Enter new account name", "True"}, {form.lblMainPW.Text, form.pnLogin.Visible.ToString()})
        form.btnCancel.PerformClick()
        form.cboBankAcc.SelectedIndex = 0
        form.tabMain.SelectedTab = form.tabCard
        Assert.Equal({"Add a new credit card?"}, Answer(Sub() form.txtCardNo.Focus(), "Yes"))
        Assert.Empty(Answer(Sub() form.txtCardNo.Focus(), "No"))
        Assert.Equal({"Enter credit card name", "True"}, {form.lblMainPW.Text, form.pnLogin.Visible.ToString()})
    End Sub

    ''' <summary>
    ''' A blank code and a wrong code each get their own box. The registration file stays empty and
    ''' the save button stays enabled.
    ''' </summary>
    <Fact> Public Sub RegisterRefusesABlankOrWrongCode()
        form = Start()
        form.tabMain.SelectedTab = form.tabAbout
        Assert.Equal({"Password cannot be blank!"}, Answer(Sub() form.btnSave.PerformClick(), "OK"))
        form.txtOldPW.Text = "WRONG CODE"
        Assert.Equal({"Invalid validation code"}, Answer(Sub() form.btnSave.PerformClick(), "OK"))
        Assert.Equal(0, New FileInfo("object.mba").Length)
        Assert.True(form.btnSave.Enabled)
    End Sub

    ''' <summary>
    ''' Both Exit and Close must write Data.xml, with its schema, back to the working folder. The
    ''' third start reads both edits back along with the unchanged type.
    ''' </summary>
    <Fact> Public Sub ExitOrClosingWritesTheDataBackForTheNextStart()
        form = Start()
        form.cboBankAcc.SelectedIndex = 0
        Edit(form.txtAccNo, "1")
        form.mnuExit.PerformClick()
        Assert.Contains("xs:schema", File.ReadAllText("Data.xml"))
        form = Start()
        form.cboBankAcc.SelectedIndex = 0
        Edit(form.txtPhone, "2")
        form.Close()
        form = Start()
        form.cboBankAcc.SelectedIndex = 0
        Assert.Equal({"1", "2", "Saving Account"}, {form.txtAccNo.Text, form.txtPhone.Text, form.cboBankType.Text})
    End Sub
End Class
