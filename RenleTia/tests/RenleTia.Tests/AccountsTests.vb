Imports System.Reflection
Imports System.Text.RegularExpressions

''' <summary>
''' ACCOUNTS: journal, contra, bank and cash vouchers, the voucher list, the statement, ledger
''' balance and trial balance, the day books, the account groups and FA Settings. Each test posts
''' on dates of its own, so the reports see only its vouchers.
''' </summary>
<Collection("App")>
Public Class AccountsTests
    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so App.Start is called before every
    ''' test body; the Collection attribute puts the class in the "App" collection, whose tests
    ''' xUnit runs one after another rather than in parallel.
    ''' </summary>
    Public Sub New()
        App.Start()
    End Sub

    <Fact>
    Public Sub JournalVoucherRefusesAnUnbalancedEntryThenPostsTheBalancedOne()
        ' The head names are unique to this test, so the search that AddLine opens finds exactly
        ' these rows; the group ids are used as they stand.
        NewHead("Acc JV Rent", 8) : NewHead("Acc JV Owner", 4)
        Dim refusal As String = Nothing
        ' The handler must be registered before OK is clicked, so that the text of the message
        ' form shown on refusal lands in refusal.
        Ui.OnDialog(Of frmDisplayMsg)(Sub(d) refusal = d.Label1.Text)
        Dim f = App.OpenMenu("btnAccounts", "Journal Voucher")
        Ui.Run(Sub()
                   Ctl(Of DateTimePicker)(f, "dtpkStartDate").Value = New Date(2021, 3, 25)
                   ' Debit 500 against credit 300 leaves a gap of 200, so the first OK must be
                   ' refused.
                   AddLine(f, "D", "Acc JV Rent", "500")
                   AddLine(f, "C", "Acc JV Owner", "300")
                   Ctl(Of Button)(f, "cmdOK").PerformClick()
               End Sub)
        Assert.Contains("Un-Balanced Voucher Entry", refusal)
        ' The refused form keeps its two lines, so adding the missing credit of 200 balances it:
        ' 500 = 300 + 200.
        Dim no = Save(f, "C", "Acc JV Owner", "200")
        ' The number given in the closing message must equal the value now stored in Control's
        ' JournalVoucherNo column.
        Assert.Equal(CLng(App.Rows("Select JournalVoucherNo From Control").Rows(0)(0)), no)
        ' VoucherLines sorts by side descending and then by amount descending, so the debit comes
        ' first and credit 300 comes before credit 200; every journal line carries category V.
        Assert.Equal({"D 500.00 V", "C 300.00 V", "C 200.00 V"}, VoucherLines(no, "J", "2021-03-25"))
    End Sub

    <Fact>
    Public Sub ContraVoucherFindsCashAndBankAccountsAndPostsOnlyWhenBalancedWithItsNarration()
        ' The head is placed under lBankGroupId; the other line names the existing "Cash" head
        ' directly.
        NewHead("Acc CV Bank", lBankGroupId)
        Dim refusal As String = Nothing
        Ui.OnDialog(Of frmDisplayMsg)(Sub(d) refusal = d.Label1.Text)
        Dim f = App.OpenMenu("btnAccounts", "Contra Voucher")
        Ui.Run(Sub()
                   Ctl(Of DateTimePicker)(f, "dtpkStartDate").Value = New Date(2021, 4, 20)
                   ' Debit 1000 against credit 400 is off by 600, so this attempt must be refused.
                   AddLine(f, "D", "Acc CV Bank", "1000")
                   AddLine(f, "C", "Cash", "400")
                   Ctl(Of Button)(f, "cmdOK").PerformClick()
               End Sub)
        Assert.Contains("Un-Balanced Voucher Entry", refusal)
        ' The narration is typed only after the refusal, so this also checks that it reaches the
        ' saved rows.
        Ui.Run(Sub() Ctl(Of TextBox)(f, "txtNarration").Text = "Till to bank")
        Dim no = Save(f, "C", "Cash", "600")
        ' A contra voucher is stored with VoucherType J, but its lines carry category T instead of
        ' the journal's V.
        Assert.Equal({"D 1000.00 T", "C 600.00 T", "C 400.00 T"}, VoucherLines(no, "J", "2021-04-20"))
        ' The 600 line is the only one with that amount, so this query reads back exactly that
        ' line's description.
        Assert.Equal("Till to bank", Ui.Run(Function() GetTableP("Select Description From Voucher Where VoucherNo=@p0 And VoucherAmount=600", no)).Rows(0)(0))
    End Sub

    <Fact>
    Public Sub BankAndCashVouchersBalanceEachLineAgainstTheirAccount()
        Dim bank = NewHead("Acc BV Bank", lBankGroupId), fees = NewHead("Acc BV Fees", 8), donor = NewHead("Acc BV Donor", 7)
        ' The setup picks the bank before any line is added, and only a debit of 250 is entered;
        ' the form itself supplies the balancing credit on the bank head.
        Dim paid = Post("Bank Voucher", New Date(2021, 5, 18), Sub(f) Ctl(Of ComboBox)(f, "cmbBank").SelectedValue = CStr(bank), "D", "Acc BV Fees", "250")
        ' Passing withAccount adds the account id to each line, which proves the credit landed on
        ' the chosen bank head.
        Assert.Equal({"D 250.00 P " & fees, "C 250.00 P " & bank}, VoucherLines(paid, "B", "2021-05-18", True))
        ' On the cash form, AddLine turns "D" into Payment and "C" into Receipt. Post returns the
        ' number of the last voucher saved, here the receipt.
        Dim spent = Post("Cash Voucher", New Date(2021, 5, 19), Nothing, "D", "Acc BV Fees", "70", "C", "Acc BV Donor", "90")
        ' spent - 1 is the payment, which shows that each cash line became its own voucher with
        ' consecutive numbers. Its contra side is lCashAccountId.
        Assert.Equal({"D 70.00 P " & fees, "C 70.00 P " & lCashAccountId}, VoucherLines(spent - 1, "C", "2021-05-19", True))
        ' The receipt reverses the sides: cash is debited and the donor is credited, with category
        ' R.
        Assert.Equal({"D 90.00 R " & lCashAccountId, "C 90.00 R " & donor}, VoucherLines(spent, "C", "2021-05-19", True))
    End Sub

    <Fact>
    Public Sub VoucherListViewsApprovesAndDeletesOnlyTheChosenVoucher()
        ' The bank id is kept as a string because it is later assigned to a combo box's
        ' SelectedValue.
        Dim bank = CStr(NewHead("Acc VL Bank", lBankGroupId)) : NewHead("Acc VL Rent", 8) : NewHead("Acc VL Gift", 7)
        Dim day = New Date(2021, 6, 14)
        ' Both running series start level, as in a new database.
        Ui.Run(Sub() objFun.SaveStrSqlFun("Update Control Set CashVoucherNo=JournalVoucherNo"))
        ' With the two counters level, this receipt and the next journal can carry the same
        ' number, so the later delete must act on the journal alone.
        Dim receipt = Post("Cash Voucher", day, Nothing, "C", "Acc VL Gift", "45")
        Dim journal = Post("Journal Voucher", day, Nothing, "D", "Acc VL Rent", "80", "C", "Acc VL Gift", "80")
        Dim payment = Post("Bank Voucher", day, Sub(f) Ctl(Of ComboBox)(f, "cmbBank").SelectedValue = bank, "D", "Acc VL Rent", "60")
        Dim list = CType(App.OpenMenu("btnAccounts", "Approve Voucher"), frmVoucherList)
        Dim shown As New List(Of String)
        ' Each handler records the grid of the voucher form that the list opens. The journal's
        ' record is prefixed with its date, so step 142 can check that the date was loaded.
        Ui.OnDialog(Of frmJournalVoucher)(Sub(v) shown.Add(v.dtpkStartDate.Value.ToString("dd-MM-yyyy ") & String.Join(",", GridLines(v.DataGridView1))))
        Ui.OnDialog(Of frmCashVoucher)(Sub(v) shown.Add(String.Join(",", GridLines(v.DataGridView1))))
        Ui.OnDialog(Of frmBankVoucher)(Sub(v) shown.Add(String.Join(",", GridLines(v.DataGridView1))))
        ' The confirmation and follow-up message boxes are answered in advance, so the approve and
        ' delete clicks run without waiting.
        Ui.Answer("Sure to Approve", DialogResult.Yes) : Ui.Answer("After Approve", DialogResult.Yes)
        Ui.Answer("Sure to delete", DialogResult.Yes) : Ui.Answer("After deletion", DialogResult.Yes)
        Ui.Run(Sub()
                   list.dtpkFrom.Value = day : list.dtpkTo.Value = day
                   ' Type ids 1, 2 and 5 list the journal, cash and bank vouchers. Column 8 opens
                   ' the voucher, so the three handlers fire in click order, and shown(0) to
                   ' shown(2) are the journal, the cash receipt and the bank payment.
                   ListClick(list, "1", journal, 8)
                   ListClick(list, "2", receipt, 8)
                   ListClick(list, "5", payment, 8)
                   ' Column 9 approves the journal and column 11 deletes it; both use the Yes
                   ' answers set above.
                   ListClick(list, "1", journal, 9)
                   ListClick(list, "1", journal, 11)
               End Sub)
        ' The date prefix uses the dd-MM-yyyy format written by the handler, followed by the first
        ' grid line with its cells joined by "|".
        Assert.StartsWith("14-06-2021 D|Acc VL Rent|80.00|0|", shown(0))
        Assert.Contains("C|Acc VL Gift|0|45|", shown(1))
        Assert.Contains("D|Acc VL Rent|60.00|0|", shown(2))
        Assert.Contains("Voucher  Approveed", Ui.Messages)
        Assert.Contains("Voucher  deleted", Ui.Messages)
        ' After the delete the journal has no rows left on that day.
        Assert.Empty(VoucherLines(journal, "J", "2021-06-14"))
        ' The receipt keeps both of its lines, one for cash and one for the gift head, even though
        ' it may share the journal's number.
        Assert.Equal(2, VoucherLines(receipt, "C", "2021-06-14").Length)
    End Sub

    <Fact>
    Public Sub StatementBringsTheOpeningBalanceForwardToTheFromDate()
        ' The fixture is shared by the three report tests and is posted only once per run.
        Dim p = Reports()
        Dim f = CType(App.OpenMenu("btnAccounts", "Account Statement"), frmACLedger)
        Dim rows = Ui.Run(Function()
                              f.txtName.Text = CStr(p.Party)
                              f.dtpkFrom.Value = New Date(2020, 2, 1) : f.dtpkTo.Value = New Date(2020, 2, 29)
                              f.Button3.PerformClick()
                              Return GridLines(f.DataGridView1)
                          End Function)
        ' Opening 1000 plus the debit of 300 on 10-01-2020 brings the balance to 1300 Dr on
        ' 01-02-2020. The credit of 100 on 15-02-2020 leaves 1200 Dr, and the March debit falls
        ' outside the range.
        Assert.Equal({"||||Opening Balance|1300|0|1300|Dr", "1|JV|" & p.Second & "|15-02-2020||0|100|1200|Dr", "||||Total |0|100|1200|Dr"}, rows)
    End Sub

    <Fact>
    Public Sub LedgerBalanceListsTheChosenGroupsHeadsWithTheirOpeningBalanceAsOnItsDate()
        Dim p = Reports()
        Dim f = CType(App.OpenMenu("btnAccounts", "Ledger Balance"), frmLedgersTrial)
        ' Picking the group in the search fills the report's group; the handler is registered
        ' before the key-up that opens the search.
        Ui.OnDialog(Of frmSearchSingleItem)(Sub(s) Choose(s, "Acc TB Debtors"))
        Dim rows = Ui.Run(Function()
                              f.txtName.Text = "Acc TB Debtors"
                              Raise(f.txtName, "OnKeyUp", New KeyEventArgs(Keys.S))
                              ' The first run keeps the picker's starting date. The expected 1350
                              ' debit is the opening 1000 plus 300 plus 50, against a credit of
                              ' 100, which leaves 1250.
                              f.Button3.PerformClick()
                              Dim today = GridLines(f.DataGridView1)
                              ' On 01-02-2020 only the January debit counts: 1000 + 300 = 1300,
                              ' with nothing credited yet.
                              f.dtpkStartDate.Value = New Date(2020, 2, 1)
                              f.Button3.PerformClick()
                              Dim february = GridLines(f.DataGridView1)
                              ' Before its first voucher the head still shows its opening balance.
                              f.dtpkStartDate.Value = New Date(2020, 1, 5)
                              f.Button3.PerformClick()
                              Return today.Concat(february).Concat(GridLines(f.DataGridView1))
                          End Function)
        ' The debit column includes the opening balance, so each date adds exactly the journals
        ' dated on or before it.
        Assert.Equal({"||Acc TB Party|1,350.00|100.00|1,250.00", "|Grand Total ||1,350.00|100.00|1,250.00",
                      "||Acc TB Party|1,300.00|0.00|1,300.00", "|Grand Total ||1,300.00|0.00|1,300.00",
                      "||Acc TB Party|1,000.00|0.00|1,000.00", "|Grand Total ||1,000.00|0.00|1,000.00"}, rows)
    End Sub

    <Fact>
    Public Sub TrialBalanceAddsEachGroupsOpeningBalanceToItsSide()
        Dim p = Reports()
        Dim f = CType(App.OpenMenu("btnAccounts", "Trial Balance"), frmAcTrialBalance)
        Dim rows = Ui.Run(Function()
                              ' On 20-02-2020 the debtors side is 1000 + 300 = 1300 debit with the
                              ' February credit of 100. The sales group mirrors it: 1000 + 300
                              ' credit and 100 debit. The March journal is excluded.
                              f.dtpkStartDate.Value = New Date(2020, 2, 20)
                              f.Button3.PerformClick()
                              Return GridLines(f.DataGridView1)
                          End Function)
        Assert.Contains(p.Debtors & "|Acc TB Debtors|1,300.00|100.00", rows)
        Assert.Contains(p.Sales & "|Acc TB Sales|100.00|1,300.00", rows)
    End Sub

    <Fact>
    Public Sub DayBooksListTheDaysCashBankAndJournalVouchersOnOneAndTwoPages()
        Dim bank = NewHead("Acc DB Bank", lBankGroupId) : NewHead("Acc DB Fees", 8) : NewHead("Acc DB Gift", 7)
        Dim day = New Date(2021, 9, 20)
        ' Three vouchers on one day: a cash payment of 70, a bank receipt of 90 and a journal of
        ' 40 against 40.
        Dim cash = Post("Cash Voucher", day, Nothing, "D", "Acc DB Fees", "70")
        Dim deposit = Post("Bank Voucher", day, Sub(f) Ctl(Of ComboBox)(f, "cmbBank").SelectedValue = CStr(bank), "C", "Acc DB Gift", "90")
        Dim journal = Post("Journal Voucher", day, Nothing, "D", "Acc DB Fees", "40", "C", "Acc DB Gift", "40")
        ' Messages are cleared so that the Assert.Empty below sees only messages raised while the
        ' reports were produced.
        Ui.Messages.Clear()
        Dim r = CType(App.OpenMenu("btnAccounts", "Day Books"), frmAcReports)
        Dim books As New List(Of String)
        Ui.Run(Sub()
                   r.dtpkFrom.Value = day : r.dtpkTo.Value = day
                   r.cmbBank.SelectedValue = CStr(bank)
                   ' The outer loop runs one page and then two pages, and each pass covers the
                   ' cash, bank and journal books. So books(0) to books(2) are one-page reports
                   ' and books(3) to books(5) are two-page reports.
                   For Each twoPages In {False, True}
                       r.chk2Page.Checked = twoPages
                       For Each book In {r.OptDayBook, r.optBank, r.optJV}
                           book.Checked = True
                           r.cmdOK.PerformClick()
                           ' The report the click opens is taken as the last form in OpenForms.
                           Dim shown = Application.OpenForms.Cast(Of Form).Last()
                           ' Both grids are read if present; Find returns an empty array for a
                           ' missing one, so one-page and two-page layouts are gathered the same
                           ' way.
                           books.Add(String.Join(",", shown.Controls.Find("DataGridView1", True).Concat(shown.Controls.Find("DataGridView2", True)).SelectMany(Function(g) GridLines(CType(g, DataGridView)))))
                           ' Closing the report keeps the next iteration's Last() pointing at the
                           ' new report.
                           shown.Close()
                       Next
                   Next
               End Sub)
        Assert.Empty(Ui.Messages)
        ' One-page rows carry the type, number and date in separate cells. The two-page rows
        ' asserted from books(3) onwards join them into one cell separated by spaces.
        Assert.Contains("|CP|" & cash & "|20-09-2021|Cash - |0.00|70.00", books(0))
        Assert.Contains("|BR|" & deposit & "|20-09-2021|Acc DB Bank - |90.00|0.00|", books(1))
        Assert.Contains("|JV|" & journal & "|20-09-2021|Acc DB Gift - |0.00|40.00|", books(2))
        Assert.Contains("|CP " & cash & " 20-09-2021|Acc DB Fees - |70.00", books(3))
        Assert.Contains("|BR " & deposit & " 20-09-2021|Acc DB Bank - |90.00", books(4))
        Assert.Contains("|JV " & journal & " 20-09-2021|Acc DB Gift - |40.00", books(5))
    End Sub

    <Fact>
    Public Sub DayBooksOpenTotalAndCloseAsTheStatementDoes()
        Dim bank = NewHead("Acc DS Bank", lBankGroupId) : NewHead("Acc DS Rent", 8) : NewHead("Acc DS Gift", 7)
        ' Both the bank and the cash head start the year lFyId with 5000, so the opening balances
        ' are not zero.
        Ui.Run(Sub() SaveSqlP("Insert into AccountOpBalance (AccountId,FYID,YOB,BranchId) Values (@p0,@p2,5000,@p3),(@p1,@p2,5000,@p3)", bank, lCashAccountId, lFyId, Boid))
        Dim d1 = New Date(2021, 10, 11), d2 = New Date(2021, 10, 12)
        ' The contra voucher moves 2000 from cash to the bank on d1; the later vouchers give both
        ' books entries on d2.
        Post("Contra Voucher", d1, Nothing, "D", "Acc DS Bank", "2000", "C", "Cash", "2000")
        Post("Journal Voucher", d1, Nothing, "D", "Acc DS Rent", "300", "C", "Acc DS Gift", "300")
        Post("Bank Voucher", d2, Sub(f) Ctl(Of ComboBox)(f, "cmbBank").SelectedValue = CStr(bank), "D", "Acc DS Rent", "700", "C", "Acc DS Gift", "900")
        Post("Cash Voucher", d2, Nothing, "D", "Acc DS Rent", "400", "C", "Acc DS Gift", "650")
        For Each account In {lCashAccountId, bank}
            Dim s = Statement(account, d1, d2)
            ' Over the whole range, the one-page book must show the statement's opening balance,
            ' each day's debit/credit totals and its closing balance.
            Assert.Equal($"{s.Open:0.00}|{String.Join("|", s.Days.Select(Function(d) $"{d.Dr:0.00}/{d.Cr:0.00}"))}|{s.Close:0.00}", DayBook(account, d1, d2, False))
            ' Two pages show the from date alone, each amount in one column without its side; the
            ' cash book's footer adds up the day's receipts and payments.
            s = Statement(account, d2, d2)
            ' Two-page amounts have no side, so the opening is compared by its absolute value and
            ' the day total by debit plus credit.
            Assert.Equal($"{Math.Abs(s.Open):0.00}|{s.Days(0).Dr + s.Days(0).Cr:0.00}|{s.Close:0.00}" & If(account = lCashAccountId, $"|{s.Days(0).Dr:0.00}/{s.Days(0).Cr:0.00}", ""), DayBook(account, d2, d2, True))
        Next
        ' The journal book (account 0) holds the contra 2000 and the journal 300, both on d1,
        ' because contras are stored as type J. That gives one day total of 2300/2300, and the
        ' opening and closing are both 0.00.
        Assert.Equal("0.00|2300.00/2300.00|0.00", DayBook(0, d1, d2, False))
    End Sub

    <Fact>
    Public Sub AccountGroupsListEachGroupOnceWithItsSubGroupsUnderIt()
        ' Parent 2 is lBankGroupId, as the final assertion of the FA Settings test shows, so the
        ' new group must appear under Bank Accounts.
        NewGroup("Acc AG Deposits", 2)
        Dim f = CType(App.OpenMenu("btnAccounts", "Setup", "Account Groups"), frmAcGroups)
        ' Each top-level node becomes "Name(child,child)", so a group with no subgroups shows
        ' empty brackets.
        Dim tree = Ui.Run(Function() f.TreeView1.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text & "(" & String.Join(",", n.Nodes.Cast(Of TreeNode).Select(Function(c) c.Text)) & ")").ToArray())
        ' The node count must equal the number of top-level groups, so no group is listed twice.
        Assert.Equal(CInt(App.Rows("Select Count(*) From AccountGroups Where ParentGroupId=0").Rows(0)(0)), tree.Length)
        Assert.Contains("Cash-in-Hand()", tree)
        Assert.Contains("Bank Accounts(Acc AG Deposits)", tree)
    End Sub

    <Fact>
    Public Sub BankVoucherSavedAgainFromTheVoucherListStaysAsItWas()
        Dim bank = NewHead("Acc RS Bank", lBankGroupId), party = NewHead("Acc RS Party", 4)
        Dim day = New Date(2021, 10, 20)
        Dim no = Post("Bank Voucher", day, Sub(f) Ctl(Of ComboBox)(f, "cmbBank").SelectedValue = CStr(bank), "D", "Acc RS Party", "700")
        Dim list = CType(App.OpenMenu("btnAccounts", "Approve Voucher"), frmVoucherList)
        Dim shown As String = Nothing
        ' The handler records the loaded bank and grid, then clicks OK so the voucher is saved
        ' again unchanged.
        Ui.OnDialog(Of frmBankVoucher)(Sub(v)
                                           shown = v.cmbBank.SelectedValue & " " & String.Join(",", GridLines(v.DataGridView1))
                                           v.cmdOK.PerformClick()
                                       End Sub)
        Ui.Run(Sub()
                   list.dtpkFrom.Value = day : list.dtpkTo.Value = day
                   ListClick(list, "5", no, 8)
               End Sub)
        ' The last grid cell holds the party's account id, which shows that the opened form kept
        ' the head's id.
        Assert.Equal(bank & " D|Acc RS Party|700.00|0||" & party, shown)
        ' After the second save there is still exactly one debit/credit pair with the same
        ' accounts; the voucher was neither duplicated nor changed.
        Assert.Equal({"D 700.00 P " & party, "C 700.00 P " & bank}, VoucherLines(no, "B", "2021-10-20", True))
    End Sub

    <Fact>
    Public Sub FaSettingsSaveAndAreReloadedIntoTheSession()
        Dim roundOff = NewHead("Acc FA Round Off", 8)
        Dim f = CType(App.OpenMenu("btnAccounts", "Setup", "FA Settings"), FaAdmin)
        Ui.Run(Sub()
                   ' The form loads the cash account currently held in the session.
                   Assert.Equal(CStr(lCashAccountId), f.cmbCashAc.SelectedValue)
                   f.cmbRndoff.SelectedValue = CStr(roundOff)
                   f.cmbImprestAc.SelectedValue = CStr(lCashAccountId)
                   f.cmdSave.PerformClick()
               End Sub)
        ' Saving produces exactly one message.
        Assert.Equal({"Information Updated"}, Ui.Messages)
        ' Saved again unchanged, the imprest account stays as loaded.
        Dim again = CType(App.OpenMenu("btnAccounts", "Setup", "FA Settings"), FaAdmin)
        ' The second save runs on a freshly opened form without any change.
        Ui.Run(Sub() again.cmdSave.PerformClick())
        Dim saved = App.Rows("Select RndOffAcID, CashAccountId, BankGPID, TDSGroupId, VoucherNumbering, ImprestAcID From FAVoucherSetting Where BranchId=1")
        ' Both saves leave a single settings row for branch 1.
        Assert.Equal(1, saved.Rows.Count)
        ' The values are compared as stored, with numeric columns read back as Decimal; the
        ' imprest account is still the cash head chosen in the first save.
        Assert.Equal(New Object() {CDec(roundOff), 1D, 2D, 9D, "Y", 1D}, saved.Rows(0).ItemArray)
        ' After saving, the session global lRndOffAcID holds the new round-off head.
        Assert.Equal(roundOff, lRndOffAcID)
        Assert.Equal({1L, 2L}, {lCashAccountId, lBankGroupId})
    End Sub

    <Fact>
    Public Sub JournalNumbersFollowTheDayAndMonthSchemes()
        NewHead("Acc VN Rent", 8) : NewHead("Acc VN Owner", 4)
        ' The Finally block restores scheme "Y", so a failure here does not leave later tests on
        ' day or month numbering.
        Try
            Numbering("D")
            Dim first = Post("Journal Voucher", New Date(2020, 11, 25), Nothing, "D", "Acc VN Rent", "5", "C", "Acc VN Owner", "5")
            Dim second = Post("Journal Voucher", New Date(2020, 11, 25), Nothing, "D", "Acc VN Rent", "6", "C", "Acc VN Owner", "6")
            ' Under scheme D, both numbers begin with the day, month and two-digit year of
            ' 25-11-2020, 251120, and the second voucher of that day is one higher.
            Assert.Equal({251120010001L, 251120010002L}, {first, second})
            Numbering("M")
            ' Under scheme M, the first journal in a new month is numbered 1.
            Assert.Equal(1L, Post("Journal Voucher", New Date(2020, 12, 28), Nothing, "D", "Acc VN Rent", "7", "C", "Acc VN Owner", "7"))
        Finally
            Numbering("Y")
        End Try
        ' Any message other than a "Voucher Number" confirmation means a save failed.
        Assert.DoesNotContain(Ui.Messages, Function(m) Not m.StartsWith("Voucher Number"))
    End Sub

    <Fact>
    Public Sub SaveVoucherEntryWritesIntoTheOpenDatabase()
        Dim head = NewHead("Acc DB Check", 8)
        ' The call writes one journal debit of 12.5 for the new head; 1 is the value the assertion
        ' expects it to return.
        Assert.Equal(1, Ui.Run(Function() FAModule.SaveVoucherEntry(head, 990001, New Date(2020, 7, 7), "J", "D", 12.5, "check", "V")))
        ' The table name is qualified with App.DbName, so the row is read from the database the
        ' application has open.
        Assert.Equal(12.5D, CDec(App.Rows("Select VoucherAmount From `" & App.DbName & "`.Voucher Where AccountId=" & head).Rows(0)(0)))
    End Sub

    ''' <summary>The Account Statement's opening balance, each day's debits and credits, and its closing balance (debit positive).</summary>
    Private Function Statement(ByVal account As Long, ByVal from As Date, ByVal till As Date) As (Open As Double, Days As (Dr As Double, Cr As Double)(), Close As Double)
        Dim f = CType(App.OpenMenu("btnAccounts", "Account Statement"), frmACLedger)
        Dim rows = Ui.Run(Function()
                              f.txtName.Text = CStr(account)
                              f.dtpkFrom.Value = from : f.dtpkTo.Value = till
                              f.Button3.PerformClick()
                              Return GridLines(f.DataGridView1).Select(Function(r) r.Split("|"c)).ToArray()
                          End Function)
        ' Column 7 holds the running balance and column 8 its side; Cr makes it negative. For
        ' example, "1200|Dr" becomes 1200.
        Dim balance = Function(r As String()) CDbl(r(7)) * If(r(8) = "Cr", -1, 1)
        Return (rows.Where(Function(r) r(4) = "Opening Balance").Select(balance).Sum(),
                rows.Where(Function(r) r(0) <> "").GroupBy(Function(r) r(3)).Select(Function(g) (g.Sum(Function(r) CDbl(r(5))), g.Sum(Function(r) CDbl(r(6))))).ToArray(),
                balance(rows.Last()))
    End Function

    ''' <summary>
    ''' A day book from ACCOUNTS › Day Books (account 0: the journal book; the cash account: the cash
    ''' book; else that bank's book) as "opening|day totals|closing": on one page as debit minus credit
    ''' and debit/credit; on two pages the single amounts, the footer's closing and, for cash, its
    ''' receipts/payments.
    ''' </summary>
    Private Function DayBook(ByVal account As Long, ByVal from As Date, ByVal till As Date, ByVal twoPages As Boolean) As String
        Dim r = CType(App.OpenMenu("btnAccounts", "Day Books"), frmAcReports)
        Return Ui.Run(Function()
                          r.dtpkFrom.Value = from : r.dtpkTo.Value = till : r.chk2Page.Checked = twoPages
                          ' Account 0 selects the journal book, the cash head selects the cash day
                          ' book, and any other id selects the bank book.
                          Dim kind = If(account = 0, r.optJV, If(account = lCashAccountId, r.OptDayBook, r.optBank))
                          kind.Checked = True
                          ' Only the bank book needs an account chosen; the other two books ignore
                          ' cmbBank.
                          If kind Is r.optBank Then r.cmbBank.SelectedValue = CStr(account)
                          r.cmdOK.PerformClick()
                          Dim book = Application.OpenForms.Cast(Of Form).Last()
                          Dim rows = GridLines(CType(book.Controls.Find("DataGridView1", True)(0), DataGridView)).Select(Function(l) l.Split("|"c)).ToArray()
                          Dim text = Function(name As String) objFun.CurConv(book.Controls.Find(name, True)(0).Text)
                          ' On two pages the single amount is in column 3; on one page it is debit
                          ' minus credit from columns 5 and 6.
                          Dim amount = Function(c As String()) If(twoPages, objFun.CurConv(c(3)), objFun.CurConv(c(5)) - objFun.CurConv(c(6)))
                          ' The row label is in column 2 on two pages and column 4 on one page.
                          Dim label = Function(c As String()) c(If(twoPages, 2, 4))
                          Dim days = rows.Where(Function(c) label(c).StartsWith("Day Total")).Select(Function(c) If(twoPages, $"{amount(c):0.00}", $"{objFun.CurConv(c(5)):0.00}/{objFun.CurConv(c(6)):0.00}"))
                          ' On two pages the closing is read from the lblClosing label rather than
                          ' from the last grid row, and only the cash book adds the receipt and
                          ' payment footer totals.
                          Dim shown = $"{rows.Where(Function(c) label(c) = "Opening Balance").Select(amount).FirstOrDefault():0.00}|{String.Join("|", days)}|{If(twoPages, text("lblClosing"), amount(rows.Last())):0.00}" &
                                      If(twoPages And account = lCashAccountId, $"|{text("lblRctTotal"):0.00}/{text("lblPyttotal"):0.00}", "")
                          ' The book is closed so the next call's Last() finds its own report.
                          book.Close()
                          Return shown
                      End Function)
    End Function

    ''' <summary>
    ''' The accounts the three reports read, posted once per run: a debtor with 1000 opening debit
    ''' and a sales head with 1000 opening credit, each in a group of its own; journal 1 (10-01-2020)
    ''' debits the debtor 300, journal 2 (15-02-2020) credits it 100, journal 3 (05-03-2020) debits it 50.
    ''' </summary>
    Private Shared posted As (Party As Long, Debtors As Long, Sales As Long, Second As Long)

    Private Function Reports() As (Party As Long, Debtors As Long, Sales As Long, Second As Long)
        ' The shared field makes the posting happen once; the later report tests reuse the same
        ' ids. A Party of 0 means nothing has been posted yet.
        If posted.Party > 0 Then Return posted
        Dim debtors = NewGroup("Acc TB Debtors"), sales = NewGroup("Acc TB Sales")
        Dim party = NewHead("Acc TB Party", debtors), income = NewHead("Acc TB Income", sales)
        Ui.Run(Sub()
                   ' Openings are signed: 1000 is a debit for the party and -1000 a credit for the
                   ' income head.
                   SaveSqlP("Insert into AccountOpBalance (AccountId,FYID,YOB,BranchId) Values (@p0,@p2,1000,@p3),(@p1,@p2,-1000,@p3)", party, income, lFyId, Boid)
               End Sub)
        Post("Journal Voucher", New Date(2020, 1, 10), Nothing, "D", "Acc TB Party", "300", "C", "Acc TB Income", "300")
        ' Only the February journal's number is kept, because the statement test expects it in its
        ' row.
        Dim second = Post("Journal Voucher", New Date(2020, 2, 15), Nothing, "D", "Acc TB Income", "100", "C", "Acc TB Party", "100")
        Post("Journal Voucher", New Date(2020, 3, 5), Nothing, "D", "Acc TB Party", "50", "C", "Acc TB Income", "50")
        posted = (party, debtors, sales, second)
        Return posted
    End Function

    ''' <summary>Opens the voucher form from the menu, fills its date and lines (side, head, amount) and posts it; returns the number its closing message gives.</summary>
    Private Function Post(ByVal menuRow As String, ByVal day As Date, ByVal setup As Action(Of Form), ByVal ParamArray lines() As String) As Long
        Dim f = App.OpenMenu("btnAccounts", menuRow)
        Ui.Run(Sub()
                   Ctl(Of DateTimePicker)(f, "dtpkStartDate").Value = day
                   ' The setup runs before any line is added, so a bank voucher has its bank
                   ' chosen first.
                   If setup IsNot Nothing Then setup(f)
                   ' This loop adds every triple except the last. With six values only i = 0 runs;
                   ' with three the range 0 to -1 is empty and Save adds the only line.
                   For i = 0 To lines.Length - 4 Step 3
                       AddLine(f, lines(i), lines(i + 1), lines(i + 2))
                   Next
               End Sub)
        Return Save(f, lines(lines.Length - 3), lines(lines.Length - 2), lines(lines.Length - 1))
    End Function

    ''' <summary>Adds the last line, clicks OK and reads the voucher number from the message.</summary>
    Private Function Save(ByVal f As Form, ByVal side As String, ByVal head As String, ByVal amount As String) As Long
        Ui.Run(Sub()
                   AddLine(f, side, head, amount)
                   Ctl(Of Button)(f, "cmdOK").PerformClick()
               End Sub)
        ' The number is parsed from the most recent message; if that message has no "Voucher
        ' Number … Created" text, the group is empty and CLng throws.
        Return CLng(Regex.Match(Ui.Messages.Last(), "Voucher Number (\d+) Created").Groups(1).Value)
    End Function

    ''' <summary>
    ''' One voucher line as a user enters it: the side (the cash form takes it from Payment or
    ''' Receipt), the head picked in the search that typing opens, and the amount.
    ''' </summary>
    Private Sub AddLine(ByVal f As Form, ByVal side As String, ByVal head As String, ByVal amount As String)
        ' Only the cash form has cmbVoucherType; the other forms take the side from cmbDrCr.
        Dim kind = f.Controls.Find("cmbVoucherType", True)
        If kind.Length > 0 Then
            kind(0).Text = If(side = "D", "Payment", "Receipt")
        Else
            Ctl(Of ComboBox)(f, "cmbDrCr").Text = side
        End If
        ' The handler is registered before the key-up that opens the search dialog.
        Ui.OnDialog(Of frmSearchSingleItem)(Sub(s) Choose(s, head))
        Dim box = Ctl(Of TextBox)(f, "txtName")
        box.Text = head
        ' Any key-up starts the search; S is used as an ordinary key.
        Raise(box, "OnKeyUp", New KeyEventArgs(Keys.S))
        Ctl(Of TextBox)(f, "txtAmount").Text = amount
        Ctl(Of Button)(f, "cmdAddToGrid").PerformClick()
    End Sub

    ''' <summary>In the search dialog: the list fills as the name is typed, then Enter on the named row picks it.</summary>
    Private Sub Choose(ByVal s As frmSearchSingleItem, ByVal name As String)
        Raise(s.txtName, "OnKeyUp", New KeyEventArgs(Keys.S))
        ' The first row whose name cell (column 1) matches becomes current; First throws if no row
        ' matches.
        s.DataGridView2.CurrentCell = s.DataGridView2.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = name).Cells(1)
        Raise(s.DataGridView2, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Shows the list for the voucher type and clicks the column of the voucher's first row.</summary>
    Private Sub ListClick(ByVal list As frmVoucherList, ByVal typeId As String, ByVal no As Long, ByVal column As Integer)
        list.CmbAcCat.SelectedValue = typeId
        list.cmdShow.PerformClick()
        ' Column 2 of the list holds the voucher number; the first matching row is used.
        Dim row = list.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CLng(r.Cells(2).Value) = no)
        Raise(list.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(column, row.Index))
    End Sub

    ''' <summary>The voucher's rows on the day as "side amount category" (with the account id when asked), debits first.</summary>
    Private Function VoucherLines(ByVal no As Long, ByVal type As String, ByVal day As String, Optional ByVal withAccount As Boolean = False) As String()
        ' The date is passed as a yyyy-MM-dd string to match VoucherDate.
        Dim t = Ui.Run(Function() GetTableP("Select DrCr, VoucherAmount, VoucherCategory, AccountId From Voucher Where VoucherNo=@p0 And VoucherType=@p1 And VoucherDate=@p2 Order By DrCr Desc, VoucherAmount Desc", no, type, day))
        Return t.Rows.Cast(Of DataRow).Select(Function(r) $"{r(0)} {r(1)} {r(2)}" & If(withAccount, $" {r(3)}", "")).ToArray()
    End Function

    Private Function GridLines(ByVal g As DataGridView) As String()
        ' Image cells are skipped, and Convert.ToString turns null cells into empty text, so blank
        ' cells show as "||" as in the expected rows.
        Return g.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) Not TypeOf c Is DataGridViewImageCell).Select(Function(c) Convert.ToString(c.Value)))).ToArray()
    End Function

    Private Function NewHead(ByVal name As String, ByVal groupId As Long) As Long
        Return Ui.Run(Function()
                          ' Ids are drawn from AccountHeads and Supplier together, the same series
                          ' that frmSupplierAdd uses, so a head never takes a supplier's account
                          ' id.
                          Dim id = objFun.GetNextIdbyTable("AccountID", "(Select AccountID From AccountHeads Union All Select AccountID From Supplier) A", "")
                          SaveSqlP("Insert into AccountHeads (AccountId,AccountHead,GroupId,BranchId) Values (@p0,@p1,@p2,@p3)", id, name, groupId, Boid)
                          Return id
                      End Function)
    End Function

    Private Function NewGroup(ByVal name As String, Optional ByVal parent As Long = 0) As Long
        Return Ui.Run(Function()
                          Dim id = objFun.GetNextIdbyTable("GroupId", "AccountGroups", "")
                          ' Parameters are numbered by argument order: @p2 is Boid and @p3 is the
                          ' parent, as the column list requires.
                          SaveSqlP("Insert into AccountGroups (GroupId,GroupName,ParentGroupId,BranchId) Values (@p0,@p1,@p3,@p2)", id, name, Boid, parent)
                          Return id
                      End Function)
    End Function

    Private Sub Numbering(ByVal scheme As String)
        ' The tests here use the schemes "Y", "D" and "M".
        Ui.Run(Sub() SaveSqlP("Update Control Set VOUCHERNOSELECTION=@p0", scheme))
    End Sub

    Private Shared Function Ctl(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        ' Find searches nested controls too; if there is no control with that name, indexing the
        ' empty result throws.
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Raises a control's event as Windows does, through its protected On... method.</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        ' GetMethod matches the exact runtime type of e, so KeyEventArgs finds
        ' OnKeyUp(KeyEventArgs); an unmatched name gives Nothing and the Invoke call throws.
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub
End Class
