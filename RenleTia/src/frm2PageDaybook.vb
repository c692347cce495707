' Builds a two-page day book for a date range from MySQL voucher rows. Load picks a header from
' lDayBookId and passes lCB, the range and, for the bank book, lAccountId to DayBookCash, which
' forwards to PostDrEntriesCashBook. That method picks a query by pCB ("C", "B" or "J") and walks
' the rows in voucher-date order. It writes opening, day-total and closing rows whenever the date
' changes, and splits voucher rows between DataGridView1 (credit above zero) and DataGridView2
' (the rest) through FillGridItems and FillGridItems1. CalTotal then reads the grids back into the
' lDrTotal and lCrTotal fields for the footer labels. DayBookJournal and DayBookBank use the same
' date grouping but write every row to DataGridView1, and all of these read the public fields a
' caller sets before Load runs.
Imports MySql.Data.MySqlClient

Public Class frm2PageDaybook

    ''' <summary>
    ''' Bank account id. Load passes it as pBankId only when lDayBookId is 1, where it selects both
    ''' the stored opening balance and the voucher lines posted to that account.
    ''' </summary>
    Public lAccountId As Long
    ''' <summary>
    ''' Query text shared by every report method of the form; each one rebuilds it from scratch
    ''' before calling objFun.GetDataTable.
    ''' </summary>
    Dim StrSql As String
    ''' <summary>
    ''' Only picks the header and whether lAccountId is passed on; the query itself is chosen by
    ''' lCB.
    ''' </summary>
    Public lDayBookId As Integer '0 - Cash DayBook, 1 - Bank DayBook , 2 - Journal DayBook
    ''' <summary>
    ''' Selects the query branch in PostDrEntriesCashBook and the balance type for
    ''' GetBalBetween2Dates; it is compared with = before any Trim, so surrounding spaces stop every
    ''' branch from matching.
    ''' </summary>
    Public lCB As String
    ''' <summary>
    ''' Inclusive report range. A start later than lFyStartDate makes the reports fetch a carried-in
    ''' balance for the days before it.
    ''' </summary>
    Public lFromDate As Date
    Public lToDate As Date
    ''' <summary>
    ''' Shared with CalTotal. During the loop these hold the current day's debit and credit sums for
    ''' the Day Total rows; after CalTotal they hold the grid totals shown in the footer.
    ''' </summary>
    Dim lDrTotal As Double
    Dim lCrTotal As Double


    ''' <summary>
    ''' Clears DataGridView1's columns so FillGridItems recreates its four columns on first use. Ids
    ''' 0 and 2 pass no bank id, so pBankId defaults to 0; any id other than 0, 1 or 2 only clears
    ''' the columns.
    ''' </summary>
    Private Sub frm2PageDaybook_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DataGridView1.Columns.Clear()
        If lDayBookId = 0 Then
            lblHdr.Text = "Cash Day Book"
            DayBookCash(lFromDate, lToDate, lCB)
        ElseIf lDayBookId = 1 Then
            lblHdr.Text = "Bank Day Book"
            ' lCB, not lDayBookId, chooses the query inside PostDrEntriesCashBook; lAccountId
            ' takes effect only when lCB is "B".
            DayBookCash(lFromDate, lToDate, lCB, lAccountId)
        ElseIf lDayBookId = 2 Then
            lblHdr.Text = "Journal Day Book"
            DayBookCash(lFromDate, lToDate, lCB)
        End If
    End Sub


    ''' <summary>
    ''' Lists journal vouchers (VoucherType 'J') for the range in DataGridView1 only, with opening,
    ''' day-total and closing rows between dates. Counterparts are account heads other than the cash
    ''' account and the bank group, united with party accounts above zero, all limited to branch
    ''' Boid. The running balance lStdAmt adds debits and subtracts credits, so a positive value is
    ''' a debit balance.
    ''' </summary>
    Private Sub DayBookJournal(ByVal pFromDate As Date, ByVal pToDate As Date, ByVal pCB As String)
        Dim Dt As DataTable
        Dim lCashBalance, lDrAmt, lCrAmt As Double
        Dim lStdAmt As Double
        Dim Str As String
        Dim lOpbalance As Double = 0
        Dim lCrDr As String
        Dim lDayTotalDr, lDayTotalCr As Double
        Dim lCashOpening As Integer = 0
        Dim lOpeningBalance As Double
        Dim lStartdate As Date
        Dim lc As Integer

        DataGridView1.Columns.Clear()

        ' VDate comes back as 'dd-mm-yyyy' text; the loop compares dates as strings in exactly
        ' that format.
        StrSql = " Select p.ACCOUNTID,Concat(VoucherType,'',vouchercategory) as Vtype, VoucherNo,DATE_FORMAT(VoucherDate, '%d-%m-%Y') as VDate,Concat(AccountHead,' - ',Description) as VDesc,  "
        StrSql = StrSql & " (Select IFNULL(yob,0) as yob  from AccountOpbalance A   "
        ' The opening is looked up for account 0 in year lFyId. IFNULL covers only a null yob; a
        ' missing row still makes the subquery return NULL, which the loop passes through
        ' CheckNullSetValue.
        StrSql = StrSql & " Where accountid =0 And FYID=" & lFyId & ") As OpBal ,"
        ' Each voucher line lands in only one of DrAmt or CrAmt by its drcr flag, the other being
        ' 0; a flag other than 'D' or 'C' gives 0 in both.
        StrSql = StrSql & " if(drcr='D', voucheramount,0) as DrAmt,if(drcr='C', voucheramount,0) as CrAmt "
        StrSql = StrSql & " From voucher V , "
        StrSql = StrSql & " ( "
        ' Account and group ids, branch Boid and year lFyId are concatenated straight into the SQL
        ' text.
        StrSql = StrSql & " SELECT  AccountId, AccountHead,branchid From AccountHeads Where  accountid <>" & lCashAccountId & " And GroupID<>" & lBankGroupId & "     AND BRANCHID=" & Boid
        StrSql = StrSql & " UNION "
        StrSql = StrSql & " Select AccountId, Name,branchid From PartyMaster Where  AccountId > 0  AND BRANCHID=" & Boid
        StrSql = StrSql & " ) p"
        StrSql = StrSql & "   "
        ' Comma join: only lines whose account id and branch both match a row of p are kept.
        StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and   VoucherType='J'   "
        ' Dates go in as 'yyyy/MM/dd' literals, and both ends of the range are inclusive.
        StrSql = StrSql & " AND  VoucherDate >='" & Format(pFromDate, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " AND  VoucherDate <='" & Format(pToDate, "yyyy/MM/dd") & "'"
        ' Sorting by VoucherDate keeps each date's rows together, which the grouping loop depends
        ' on: it closes a day whenever the next row's date text differs.
        StrSql = StrSql & " Order by VoucherDate"

        Dim str1 As String
        Dim tempnew As Integer

        ' With no rows the whole block is skipped, so not even an opening row is written.
        Dt = objFun.GetDataTable(StrSql)
        tempnew = 0
        If Dt.Rows.Count > 0 Then
            lOpbalance = 0

            ' The balance before pFromDate is fetched only when the range starts after the year
            ' start; here it is added to the stored OpBal at the opening row.
            If pFromDate > lFyStartDate Then
                lOpbalance = GetBalBetween2Dates(lFyStartDate, pFromDate, lCashAccountId, "X")
            End If

            lDayTotalDr = 0
            lDayTotalCr = 0
            ' lc is still 0, so this takes the first row's 'dd-mm-yyyy' text. Assigning it to a
            ' Date parses it with the current culture, and the test below matches only when
            ' formatting that Date back gives the same text.
            lStartdate = Dt.Rows(lc).Item("vdate").ToString


            For lc = 0 To Dt.Rows.Count - 1
                ' Same date as the group in progress: write the opening row if it is due, then the
                ' voucher.
                If lStartdate.ToString("dd-MM-yyyy") = Dt.Rows(lc).Item("vdate").ToString Then
                    lStartdate = Dt.Rows(lc).Item("vdate")
                    ' lCashBalance, lDrAmt and lCrAmt are per-row scratch values; lStdAmt is not
                    ' reset and carries across rows and dates, starting at 0 when no opening row
                    ' is written.
                    lCashBalance = 0
                    lDrAmt = 0
                    lCrAmt = 0

                    ' Fires once in practice: lCashOpening blocks a repeat of the stored opening,
                    ' and lOpbalance is zeroed as soon as it has been used.
                    If (objFun.CheckNullSetValue(Dt.Rows(lc).Item("OpBal"), "N") <> 0 And lCashOpening = 0) Or lOpbalance <> 0 Then
                        lCashBalance = objFun.CheckNullSetValue(Dt.Rows(lc).Item("OpBal"), "N")
                        lCashBalance = lCashBalance + lOpbalance
                        lOpbalance = 0
                        ' Zero goes to the Cr side. lStdAmt keeps the sign: a stored 1000 plus a
                        ' carried-in -1500 gives -500, shown as Cr with amount 500.
                        If lCashBalance > 0 Then
                            lCrDr = "Dr"
                            lDrAmt = lCashBalance
                            lCrAmt = 0
                            lStdAmt = lDrAmt
                        Else
                            lCrDr = "Cr"
                            lDrAmt = 0
                            lCrAmt = lCashBalance
                            lStdAmt = lCrAmt
                        End If
                        FillGridItems("", "", "", "", "Opening Balance", objFun.FCurrency(Math.Abs(lDrAmt)), objFun.FCurrency(Math.Abs(lCrAmt)), objFun.FCurrency(Math.Abs(lStdAmt)), lCrDr)
                        lCashOpening = 1
                    End If
                    ' Each voucher moves the running balance and the day sums before its row is
                    ' written.
                    lDrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("DrAmt"), "N")
                    lCrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("CrAmt"), "N")
                    lStdAmt = lStdAmt + lDrAmt - lCrAmt
                    lDayTotalDr = lDayTotalDr + lDrAmt
                    lDayTotalCr = lDayTotalCr + lCrAmt

                    FillGridItems(lc + 1, Dt.Rows(lc).Item("Vtype").ToString, Dt.Rows(lc).Item("VoucherNo").ToString, Dt.Rows(lc).Item("VDate").ToString, Dt.Rows(lc).Item("VDesc").ToString, objFun.FCurrency(lDrAmt), objFun.FCurrency(lCrAmt), "", "")
                Else
                    ' A new date: move the group marker first, then close the previous day and
                    ' open the new one before writing this row.
                    lStartdate = Dt.Rows(lc).Item("vdate")
                    ' tempnew only switches the label between "Day Total :" on the first date
                    ' change and "Day Total " afterwards. Both paths write the same closing and
                    ' opening rows and reset the day sums.
                    If tempnew = 0 Then
                        tempnew = tempnew + 1
                        ' Total and closing labels show the day before the new row's date,
                        ' computed by DateAdd from its text; the opening row uses the new date
                        ' itself.
                        FillGridItems("", "", "", "", "Day Total :" & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(lDayTotalDr), objFun.FCurrency(lDayTotalCr), "", "")
                        lDayTotalDr = 0
                        lDayTotalCr = 0
                        ' Closing and the next opening carry the same lStdAmt, always as an
                        ' absolute value: positive in the debit slot, zero or negative in the
                        ' credit slot.
                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If

                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If

                    Else
                        FillGridItems("", "", "", "", "Day Total " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(lDayTotalDr), objFun.FCurrency(lDayTotalCr), "", "")
                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If

                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If
                        lDayTotalDr = 0
                        lDayTotalCr = 0
                    End If

                    ' The first voucher of the new date is counted into the fresh day sums only
                    ' after the boundary rows are written.
                    lDrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("DrAmt"), "N")
                    lCrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("CrAmt"), "N")
                    lStdAmt = lStdAmt + lDrAmt - lCrAmt
                    lDayTotalDr = lDayTotalDr + lDrAmt
                    lDayTotalCr = lDayTotalCr + lCrAmt
                    FillGridItems(lc + 1, Dt.Rows(lc).Item("Vtype").ToString, Dt.Rows(lc).Item("VoucherNo").ToString, Dt.Rows(lc).Item("VDate").ToString, Dt.Rows(lc).Item("VDesc").ToString, objFun.FCurrency(lDrAmt), objFun.FCurrency(lCrAmt), "", "")
                End If
            Next

            ' After the loop lStartdate holds the last group's date, so the final day is closed
            ' with that date rather than with a day-before label.
            FillGridItems("", "", "", "", "Day Total " & lStartdate.ToString("dd-MM-yyyy"), objFun.FCurrency(lDayTotalDr), objFun.FCurrency(lDayTotalCr), "", "")
            If lStdAmt > 0 Then
                FillGridItems("", "", "", "", "Closing Balance : " & lStartdate.ToString("dd-MM-yyyy"), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
            Else
                FillGridItems("", "", "", "", "Closing Balance : " & lStartdate.ToString("dd-MM-yyyy"), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
            End If

            DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
            DataGridView1.Columns(1).Width = DataGridView1.Width * 7 / 100
            DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(4).Width = DataGridView1.Width * 46 / 100
            DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(6).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End If

    End Sub

    ''' <summary>
    ''' Forwards its arguments unchanged. pBankId stays 0 unless the caller passes one, and only the
    ''' "B" branch reads it.
    ''' </summary>
    Private Sub DayBookCash(ByVal pFromDate As Date, ByVal pToDate As Date, ByVal pCB As String, Optional ByVal pBankId As Long = 0)
        PostDrEntriesCashBook(pFromDate, pToDate, pCB, pBankId)
    End Sub
    ''' <summary>
    ''' Builds the two-grid day book. The query follows pCB, and the row loop uses DayBookJournal's
    ''' date grouping but sends balance and total rows to DataGridView1 and splits vouchers between
    ''' the grids. The cash book ("C") reverses the running-balance sign. Afterwards CalTotal
    ''' rereads the grids for the footer, and both grids get the same column layout.
    ''' </summary>
    Private Sub PostDrEntriesCashBook(ByVal pFromDate As Date, ByVal pToDate As Date, ByVal pCB As String, Optional ByVal pBankId As Long = 0)
        ' Any runtime error jumps to the handler, which shows Err.Description in a message box and
        ' keeps whatever rows were already added.
        On Error GoTo PostDrEntriesCashBookErr
        Dim Dt As DataTable
        Dim lCashBalance, lDrAmt, lCrAmt As Double
        Dim lStdAmt As Double
        Dim Str As String
        Dim lOpbalance As Double = 0
        Dim lCrDr As String
        Dim lDayTotalDr, lDayTotalCr As Double
        Dim lCashOpening As Integer
        Dim lOpeningBalance As Double
        Dim lStartdate As Date
        Dim lc As Integer

        lCashOpening = 0
        DataGridView1.Columns.Clear()

        ' Each branch returns the same columns (ACCOUNTID, Vtype, VoucherNo, VDate, VDesc, OpBal,
        ' DrAmt, CrAmt), and the loop below reads them by name.
        If pCB = "C" Then
            StrSql = " Select p.ACCOUNTID,Concat(VoucherType,'',vouchercategory) as Vtype, VoucherNo,DATE_FORMAT(VoucherDate, '%d-%m-%Y') as VDate,Concat(AccountHead,' - ',Description) as VDesc,  "
            StrSql = StrSql & " (Select IFNULL(yob,0) as yob  from AccountOpbalance A   "
            ' The cash book's stored opening comes from the cash account for year lFyId.
            StrSql = StrSql & " Where accountid =" & lCashAccountId & " And FYID=" & lFyId & ") As OpBal ,"
            StrSql = StrSql & " if(drcr='D', voucheramount,0) as DrAmt,if(drcr='C', voucheramount,0) as CrAmt "
            StrSql = StrSql & " From voucher V , "
            StrSql = StrSql & " ( "
            ' Counterparts are account heads whose id is greater than lCashAccountId, plus party
            ' accounts above zero, all in branch Boid; UNION drops duplicate rows.
            StrSql = StrSql & " SELECT  AccountId, AccountHead,branchid From AccountHeads Where  accountid >" & lCashAccountId & "  AND BRANCHID=" & Boid
            StrSql = StrSql & " UNION "
            StrSql = StrSql & " Select AccountId, Name,branchid From PartyMaster Where  AccountId > 0  AND BRANCHID=" & Boid
            StrSql = StrSql & " ) p"
            StrSql = StrSql & "   "
            If pCB = "C" Or pCB = "B" Then
                ' Cash vouchers are those of type pCB or of category 'T'.
                StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and ( VoucherType='" & Trim(pCB) & "' or    VoucherCategory='T') "
            ElseIf pCB = "J" Then
                StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and ( VoucherType='" & Trim(pCB) & "' or    VoucherCategory='V') "
            End If
            ' Both sides are 'YYYY-MM-DD' text, so string order matches date order, any time part
            ' of VoucherDate is ignored and both ends are inclusive.
            StrSql = StrSql & " AND DATE_FORMAT(VoucherDate,'%Y-%m-%d')>='" & Format(pFromDate, "yyyy-MM-dd") & "' "
            StrSql = StrSql & " AND DATE_FORMAT(VoucherDate,'%Y-%m-%d')<='" & Format(pToDate, "yyyy-MM-dd") & "'"
            StrSql = StrSql & " Order by VoucherDate"
        ElseIf pCB = "B" Then
            StrSql = " Select p.ACCOUNTID,Concat(VoucherType,'',vouchercategory) as Vtype, VoucherNo,DATE_FORMAT(VoucherDate, '%d-%m-%Y') as VDate,Concat(AccountHead,' - ',Description) as VDesc,  "
            StrSql = StrSql & " (Select IFNULL(yob,0) as yob  from AccountOpbalance A   "
            ' Bank book: the opening is the chosen bank account's, not the cash account's.
            StrSql = StrSql & " Where accountid =" & pBankId & " And FYID=" & lFyId & ") As OpBal ,"
            StrSql = StrSql & " if(drcr='D', voucheramount,0) as DrAmt,if(drcr='C', voucheramount,0) as CrAmt "
            StrSql = StrSql & " From voucher V , "
            StrSql = StrSql & " ( "
            ' Every account head of the branch qualifies here; the narrowing to the bank happens
            ' at the v.accountid filter below.
            StrSql = StrSql & " SELECT  AccountId, AccountHead,branchid From AccountHeads Where     BRANCHID=" & Boid
            StrSql = StrSql & " UNION "
            StrSql = StrSql & " Select AccountId, Name,branchid From PartyMaster Where  AccountId > 0  AND BRANCHID=" & Boid
            StrSql = StrSql & " ) p"
            StrSql = StrSql & "   "
            If pCB = "C" Or pCB = "B" Then
                StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and  ( VoucherType='" & Trim(pCB) & "' or      VoucherCategory='T') "
            ElseIf pCB = "J" Then
                StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and ( VoucherType='" & Trim(pCB) & "' or    VoucherCategory='V' or    VoucherCategory='T') "
                StrSql = StrSql & "    And VoucherType<>'J' And VouocherCategory="
            End If
            StrSql = StrSql & " AND DATE_FORMAT(VoucherDate,'%Y-%m-%d')>='" & Format(pFromDate, "yyyy-MM-dd") & "' "
            StrSql = StrSql & " AND DATE_FORMAT(VoucherDate,'%Y-%m-%d')<='" & Format(pToDate, "yyyy-MM-dd") & "'"
            ' Only voucher lines posted to the bank account itself are kept; Val turns the Long
            ' into a number for the SQL text.
            StrSql = StrSql & " AND v.accountid =" & Val(pBankId)
            ' Sorting keeps each date's rows together for the grouping loop.
            StrSql = StrSql & " Order by VoucherDate"
        ElseIf pCB = "J" Then
            StrSql = " Select p.ACCOUNTID,Concat(VoucherType,'',vouchercategory) as Vtype, VoucherNo,DATE_FORMAT(VoucherDate, '%d-%m-%Y') as VDate,Concat(AccountHead,' - ',Description) as VDesc,  "
            StrSql = StrSql & " (Select IFNULL(yob,0) as yob  from AccountOpbalance A   "
            ' The journal book reads the opening stored for account 0.
            StrSql = StrSql & " Where accountid =0 And FYID=" & lFyId & ") As OpBal ,"
            StrSql = StrSql & " if(drcr='D', voucheramount,0) as DrAmt,if(drcr='C', voucheramount,0) as CrAmt "
            StrSql = StrSql & " From voucher V , "
            StrSql = StrSql & " ( "
            ' Excludes the cash account and every head in the bank group, leaving non-cash,
            ' non-bank heads plus parties.
            StrSql = StrSql & " SELECT  AccountId, AccountHead,branchid From AccountHeads Where  accountid <>" & lCashAccountId & " And GroupID<>" & lBankGroupId & "     AND BRANCHID=" & Boid
            StrSql = StrSql & " UNION "
            StrSql = StrSql & " Select AccountId, Name,branchid From PartyMaster Where  AccountId > 0  AND BRANCHID=" & Boid
            StrSql = StrSql & " ) p"
            StrSql = StrSql & "   "
            StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and   VoucherType='J'   "
            StrSql = StrSql & " AND DATE_FORMAT(VoucherDate,'%Y-%m-%d')>='" & Format(pFromDate, "yyyy-MM-dd") & "' "
            StrSql = StrSql & " AND DATE_FORMAT(VoucherDate,'%Y-%m-%d')<='" & Format(pToDate, "yyyy-MM-dd") & "'"
            StrSql = StrSql & " Order by VoucherDate"
        End If

        Dim str1 As String
        Dim tempnew As Integer

        Dt = objFun.GetDataTable(StrSql)
        tempnew = 0
        ' With no rows this block is skipped, lStdAmt stays 0, and the footer is built from
        ' whatever the grids already hold.
        If Dt.Rows.Count > 0 Then
            ' Starting at 0 means a range beginning on or before the year start carries nothing
            ' in.
            lOpbalance = 0
            ' The balance from the year start up to pFromDate is fetched only when the range
            ' starts after lFyStartDate. It already holds the stored year opening.
            If pFromDate > lFyStartDate Then
                ' Each book passes its own account and type code; the journal book passes account
                ' 0 and an empty code.
                If pCB = "C" Then
                    lOpbalance = GetBalBetween2Dates(lFyStartDate, pFromDate, lCashAccountId, "C")
                ElseIf pCB = "B" Then
                    lOpbalance = GetBalBetween2Dates(lFyStartDate, pFromDate, pBankId, "B")
                ElseIf pCB = "J" Then
                    lOpbalance = GetBalBetween2Dates(lFyStartDate, pFromDate, 0, "")
                End If
            End If
            ' These are fields that keep values between calls, so they are reset before the first
            ' day is summed.
            lDrTotal = 0
            lCrTotal = 0
            ' lc is still 0 here, so this seeds the group date from the first row, parsed by the
            ' current culture.
            lStartdate = Dt.Rows(lc).Item("vdate").ToString
            For lc = 0 To Dt.Rows.Count - 1
                ' A mismatch between the formatted group date and this row's VDate text means the
                ' row starts a new date, since rows arrive sorted by VoucherDate.
                If lStartdate.ToString("dd-MM-yyyy") = Dt.Rows(lc).Item("vdate").ToString Then
                    lStartdate = Dt.Rows(lc).Item("vdate")
                    lCashBalance = 0
                    lDrAmt = 0
                    lCrAmt = 0

                    ' OpBal is the same on every row. lCashOpening and the zeroing of lOpbalance
                    ' confine the opening row to the first voucher.
                    If (objFun.CheckNullSetValue(Dt.Rows(lc).Item("OpBal"), "N") <> 0 And lCashOpening = 0) Or lOpbalance <> 0 Then
                        ' From the year start itself lOpbalance is 0, so OpBal stands alone; later
                        ' starts drop OpBal so it is not counted a second time.
                        lCashBalance = IIf(pFromDate > lFyStartDate, 0, objFun.CheckNullSetValue(Dt.Rows(lc).Item("OpBal"), "N"))
                        ' The stored opening, or the carried-in balance that holds it: 3800 is shown as
                        ' Dr with lStdAmt 3800, -300 as Cr with lStdAmt -300; the sign is kept for
                        ' the running balance and dropped only for display.
                        lCashBalance = lCashBalance + lOpbalance
                        ' Cleared so the Or in the test above cannot fire again on later rows.
                        lOpbalance = 0
                        If lCashBalance > 0 Then
                            lCrDr = "Dr"
                            lDrAmt = lCashBalance
                            lCrAmt = 0
                            lStdAmt = lDrAmt
                        Else
                            lCrDr = "Cr"
                            lDrAmt = 0
                            lCrAmt = lCashBalance
                            lStdAmt = lCrAmt
                        End If
                        ' Raw Doubles go in here, turned into strings by the String parameters;
                        ' the opening row always goes to DataGridView1 whichever side it is on.
                        FillGridItems("", "", "", "", "Opening Balance", Math.Abs(lDrAmt), Math.Abs(lCrAmt), Math.Abs(lStdAmt), lCrDr)
                        ' Marks the stored opening as shown; with lOpbalance now 0, the opening
                        ' block is skipped for the rest of the report.
                        lCashOpening = 1
                    End If
                    lDrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("DrAmt"), "N")
                    lCrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("CrAmt"), "N")
                    ' In the running balance a positive value means debit. Starting at 3800, a Dr
                    ' 500 row and then a Cr 1200 row leave 3100; the cash book lists the other side's
                    ' lines, so there a Dr row is cash paid out and lowers the balance.
                    lStdAmt = lStdAmt + IIf(pCB = "C", lCrAmt - lDrAmt, lDrAmt - lCrAmt)
                    lDrTotal = lDrTotal + lDrAmt
                    lCrTotal = lCrTotal + lCrAmt

                    ' Credit vouchers go to the left grid (DataGridView1); debit or zero-amount
                    ' vouchers go to the right grid (DataGridView2). The first voucher of each
                    ' later date is placed by the same test at the end of the Else branch.
                    If lCrAmt > 0 Then
                        FillGridItems(lc + 1, Dt.Rows(lc).Item("Vtype").ToString, Dt.Rows(lc).Item("VoucherNo").ToString, Dt.Rows(lc).Item("VDate").ToString, Dt.Rows(lc).Item("VDesc").ToString, lDrAmt, lCrAmt, "", "")
                    Else
                        FillGridItems1(lc + 1, Dt.Rows(lc).Item("Vtype").ToString, Dt.Rows(lc).Item("VoucherNo").ToString, Dt.Rows(lc).Item("VDate").ToString, Dt.Rows(lc).Item("VDesc").ToString, lDrAmt, lCrAmt, "", "")
                    End If
                Else
                    ' New date: as in DayBookJournal, the previous day is closed and the new day
                    ' opened in DataGridView1 before this voucher is placed.
                    lStartdate = Dt.Rows(lc).Item("vdate")
                    ' tempnew only changes the Day Total label text; the closing and opening rows
                    ' are the same in both paths.
                    If tempnew = 0 Then
                        tempnew = tempnew + 1
                        ' Day totals add up the vouchers of both grids for that date, not just the
                        ' left grid's.
                        FillGridItems("", "", "", "", "Day Total :" & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(lDrTotal), objFun.FCurrency(lCrTotal), "", "")
                        lDrTotal = 0
                        lCrTotal = 0
                        ' Closing and next opening carry the same lStdAmt as an absolute value:
                        ' positive in the debit slot, zero or negative in the credit slot.
                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If

                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If

                    Else
                        FillGridItems("", "", "", "", "Day Total " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(lDrTotal), objFun.FCurrency(lCrTotal), "", "")
                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If

                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If
                        lDrTotal = 0
                        lCrTotal = 0
                    End If

                    lDrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("DrAmt"), "N")
                    lCrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("CrAmt"), "N")
                    ' Same update as for same-day rows: the cash book adds credits and subtracts
                    ' debits, and the other books do the reverse.
                    lStdAmt = lStdAmt + IIf(pCB = "C", lCrAmt - lDrAmt, lDrAmt - lCrAmt)
                    lDrTotal = lDrTotal + lDrAmt
                    lCrTotal = lCrTotal + lCrAmt
                    ' These amounts are pre-formatted with FCurrency before FillGridItems hands
                    ' them to CurConv; the same-day branch passes raw Doubles instead.
                    If lCrAmt > 0 Then
                        FillGridItems(lc + 1, Dt.Rows(lc).Item("Vtype").ToString, Dt.Rows(lc).Item("VoucherNo").ToString, Dt.Rows(lc).Item("VDate").ToString, Dt.Rows(lc).Item("VDesc").ToString, objFun.FCurrency(lDrAmt), objFun.FCurrency(lCrAmt), "", "")
                    Else
                        FillGridItems1(lc + 1, Dt.Rows(lc).Item("Vtype").ToString, Dt.Rows(lc).Item("VoucherNo").ToString, Dt.Rows(lc).Item("VDate").ToString, Dt.Rows(lc).Item("VDesc").ToString, objFun.FCurrency(lDrAmt), objFun.FCurrency(lCrAmt), "", "")
                    End If
                End If
            Next

            ' The last day's total, then its closing balance: in the Dr column when positive,
            ' otherwise in the Cr column.
            FillGridItems("", "", "", "", "Day Total " & lStartdate.ToString("dd-MM-yyyy"), objFun.FCurrency(lDrTotal), objFun.FCurrency(lCrTotal), "", "")
            If lStdAmt > 0 Then
                FillGridItems("", "", "", "", "Closing Balance : " & lStartdate.ToString("dd-MM-yyyy"), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
            Else
                FillGridItems("", "", "", "", "Closing Balance : " & lStartdate.ToString("dd-MM-yyyy"), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
            End If

        End If
        ' CalTotal replaces the sums built in the loop, so the footer comes from the grid cells.
        ' Every voucher row of DataGridView1 feeds lCrTotal and every DataGridView2 row feeds
        ' lDrTotal; balance and day-total rows do not.
        CalTotal()
        ' The payments label shows the right grid's sum and the receipts label the left grid's.
        ' The closing label keeps lStdAmt's sign, unlike the grid rows, which show its absolute
        ' value.
        lblPyttotal.Text = objFun.FCurrency(lDrTotal)
        lblRctTotal.Text = objFun.FCurrency(lCrTotal)
        lblClosing.Text = objFun.FCurrency(lStdAmt)
        ' Both grids share one layout of 10, 20, 40 and 25 percent of each grid's current width,
        ' 95 percent in all; the widths follow whatever size Resize last gave the grids.
        DataGridView1.Columns(0).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 40 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 25 / 100
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView2.Columns(0).Width = DataGridView2.Width * 10 / 100
        DataGridView2.Columns(1).Width = DataGridView2.Width * 20 / 100
        DataGridView2.Columns(2).Width = DataGridView2.Width * 40 / 100
        DataGridView2.Columns(3).Width = DataGridView2.Width * 25 / 100
        DataGridView2.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        DataGridView2.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Keeps the normal path out of the error handler below.
        Exit Sub

PostDrEntriesCashBookErr:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Sums whatever objFun.CurConv returns for column 3 of each voucher row (one whose voucher
    ''' column is not blank). DataGridView1 fills lCrTotal (shown as Receipt Total) and
    ''' DataGridView2 fills lDrTotal (shown as Payments Total).
    ''' </summary>
    Private Sub CalTotal()
        Dim i As Integer
        ' Zeroed first, so the day sums left over from the loop do not leak into the totals.
        lDrTotal = 0
        lCrTotal = 0

        ' A voucher column that trims to blank marks a balance or total row: FillGridItems writes
        ' only two spaces there when VType, pVoucherNo and pVDate are all empty.
        For i = 0 To DataGridView1.RowCount - 1
            If Trim(DataGridView1.Rows(i).Cells(1).Value) <> "" Then lCrTotal = lCrTotal + objFun.CurConv(DataGridView1.Rows(i).Cells(3).Value)
        Next

        ' No blank test here: only FillGridItems1 adds rows to DataGridView2, and both calls to it
        ' carry a voucher.
        For i = 0 To DataGridView2.RowCount - 1
            lDrTotal = lDrTotal + objFun.CurConv(DataGridView2.Rows(i).Cells(3).Value)
        Next

    End Sub
    ''' <summary>
    ''' Single-grid bank book for pBankId. It uses the same query as PostDrEntriesCashBook's "B"
    ''' branch, but compares 'yyyy/MM/dd' literals to VoucherDate directly, adds the stored opening
    ''' to the carried-in balance and writes every row to DataGridView1. The balance adds debits and
    ''' subtracts credits.
    ''' </summary>
    Private Sub DayBookBank(ByVal pFromDate As Date, ByVal pToDate As Date, ByVal pCB As String, ByVal pBankId As Long)
        Dim Dt As DataTable
        Dim lCashBalance, lDrAmt, lCrAmt As Double
        Dim lStdAmt As Double
        Dim Str As String
        Dim lOpbalance As Double = 0
        Dim lCrDr As String
        Dim lDayTotalDr, lDayTotalCr As Double
        Dim lCashOpening As Integer
        Dim tempnew As Integer = 0
        Dim lOpeningBalance As Double
        Dim lStartdate As Date
        Dim lc As Integer

        DataGridView1.Columns.Clear()

        StrSql = " Select p.ACCOUNTID,Concat(VoucherType,'',vouchercategory) as Vtype, VoucherNo,DATE_FORMAT(VoucherDate, '%d-%m-%Y') as VDate,Concat(AccountHead,' - ',Description) as VDesc,  "
        StrSql = StrSql & " (Select IFNULL(yob,0) as yob  from AccountOpbalance A   "
        ' Opening balance stored for pBankId in year lFyId.
        StrSql = StrSql & " Where accountid =" & pBankId & " And FYID=" & lFyId & ") As OpBal ,"
        StrSql = StrSql & " if(drcr='D', voucheramount,0) as DrAmt,if(drcr='C', voucheramount,0) as CrAmt "
        StrSql = StrSql & " From voucher V , "
        StrSql = StrSql & " ( "
        StrSql = StrSql & " SELECT  AccountId, AccountHead,branchid From AccountHeads Where     BRANCHID=" & Boid
        StrSql = StrSql & " UNION "
        StrSql = StrSql & " Select AccountId, Name,branchid From PartyMaster Where  AccountId > 0  AND BRANCHID=" & Boid
        StrSql = StrSql & " ) p"
        StrSql = StrSql & "   "
        If pCB = "C" Or pCB = "B" Then
            StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and  ( VoucherType='" & Trim(pCB) & "' or      VoucherCategory='T') "
        ElseIf pCB = "J" Then
            StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and ( VoucherType='" & Trim(pCB) & "' or    VoucherCategory='V' or    VoucherCategory='T') "
            StrSql = StrSql & "    And VoucherType<>'J' And VouocherCategory="
        End If
        ' Here the literals use slashes and are compared with the column directly rather than
        ' through DATE_FORMAT.
        StrSql = StrSql & " AND  VoucherDate >='" & Format(pFromDate, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " AND  VoucherDate <='" & Format(pToDate, "yyyy/MM/dd") & "'"
        ' Keeps only lines posted to the bank account, as in the "B" branch of the two-grid book.
        StrSql = StrSql & " AND v.accountid =" & Val(pBankId)

        ' Sorting keeps each date's rows together for the grouping loop.
        StrSql = StrSql & " Order by VoucherDate"

        Dt = objFun.GetDataTable(StrSql)
        lCashOpening = 0
        If Dt.Rows.Count > 0 Then
            ' Only the carried-in balance is fetched here; unlike the two-grid book, the stored
            ' OpBal is still added to it at the opening row.
            If pFromDate > lFyStartDate Then
                lOpbalance = GetBalBetween2Dates(lFyStartDate, pFromDate, pBankId, "B")
            End If
            lDayTotalDr = 0
            lDayTotalCr = 0
            ' lc is 0, so this seeds the group date from the first row.
            lStartdate = Dt.Rows(lc).Item("vdate").ToString
            For lc = 0 To Dt.Rows.Count - 1
                If lStartdate.ToString("dd-MM-yyyy") = Dt.Rows(lc).Item("vdate").ToString Then
                    lStartdate = Dt.Rows(lc).Item("vdate")
                    lCashBalance = 0
                    lDrAmt = 0
                    lCrAmt = 0

                    If (objFun.CheckNullSetValue(Dt.Rows(lc).Item("OpBal"), "N") <> 0 And lCashOpening = 0) Or lOpbalance <> 0 Then
                        lCashBalance = objFun.CheckNullSetValue(Dt.Rows(lc).Item("OpBal"), "N")
                        lCashBalance = lCashBalance + lOpbalance
                        lOpbalance = 0
                        If lCashBalance > 0 Then
                            lCrDr = "Dr"
                            lDrAmt = lCashBalance
                            lCrAmt = 0
                            lStdAmt = lDrAmt
                        Else
                            lCrDr = "Cr"
                            lDrAmt = 0
                            lCrAmt = lCashBalance
                            lStdAmt = lCrAmt
                        End If
                        ' Amounts are pre-formatted here; the single grid receives opening,
                        ' vouchers, totals and balances in reading order.
                        FillGridItems("", "", "", "", "Opening Balance", objFun.FCurrency(Math.Abs(lDrAmt)), objFun.FCurrency(Math.Abs(lCrAmt)), objFun.FCurrency(Math.Abs(lStdAmt)), lCrDr)
                        lCashOpening = 1
                    End If
                    lDrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("DrAmt"), "N")
                    lCrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("CrAmt"), "N")
                    ' Debits raise and credits lower the balance, as in the journal book and the
                    ' non-cash branches of the two-grid book.
                    lStdAmt = lStdAmt + lDrAmt - lCrAmt
                    lDayTotalDr = lDayTotalDr + lDrAmt
                    lDayTotalCr = lDayTotalCr + lCrAmt
                    FillGridItems(lc + 1, Dt.Rows(lc).Item("Vtype").ToString, Dt.Rows(lc).Item("VoucherNo").ToString, Dt.Rows(lc).Item("VDate").ToString, Dt.Rows(lc).Item("VDesc").ToString, objFun.FCurrency(lDrAmt), objFun.FCurrency(lCrAmt), "", "")
                Else
                    ' Date-change handling matches DayBookJournal: the previous day's total and
                    ' closing, then the new day's opening, then the voucher.
                    lStartdate = Dt.Rows(lc).Item("vdate")
                    If tempnew = 0 Then
                        tempnew = tempnew + 1
                        FillGridItems("", "", "", "", "Day Total :" & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(lDayTotalDr), objFun.FCurrency(lDayTotalCr), "", "")
                        lDayTotalDr = 0
                        lDayTotalCr = 0
                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If

                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If

                    Else
                        FillGridItems("", "", "", "", "Day Total " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(lDayTotalDr), objFun.FCurrency(lDayTotalCr), "", "")
                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, Dt.Rows(lc).Item("vdate")), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If

                        If lStdAmt > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & Dt.Rows(lc).Item("vdate"), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
                        End If
                        lDayTotalDr = 0
                        lDayTotalCr = 0
                    End If

                    lDrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("DrAmt"), "N")
                    lCrAmt = objFun.CheckNullSetValue(Dt.Rows(lc).Item("CrAmt"), "N")
                    lStdAmt = lStdAmt + lDrAmt - lCrAmt
                    lDayTotalDr = lDayTotalDr + lDrAmt
                    lDayTotalCr = lDayTotalCr + lCrAmt
                    FillGridItems(lc + 1, Dt.Rows(lc).Item("Vtype").ToString, Dt.Rows(lc).Item("VoucherNo").ToString, Dt.Rows(lc).Item("VDate").ToString, Dt.Rows(lc).Item("VDesc").ToString, objFun.FCurrency(lDrAmt), objFun.FCurrency(lCrAmt), "", "")
                End If
            Next

            ' The final group is closed with lStartdate, the last voucher date.
            FillGridItems("", "", "", "", "Day Total " & lStartdate.ToString("dd-MM-yyyy"), objFun.FCurrency(lDayTotalDr), objFun.FCurrency(lDayTotalCr), "", "")
            If lStdAmt > 0 Then
                FillGridItems("", "", "", "", "Closing Balance : " & lStartdate.ToString("dd-MM-yyyy"), objFun.FCurrency(Math.Abs(lStdAmt)), "", "", "")
            Else
                FillGridItems("", "", "", "", "Closing Balance : " & lStartdate.ToString("dd-MM-yyyy"), "", objFun.FCurrency(Math.Abs(lStdAmt)), "", "")
            End If

            ' Four columns at 5, 10, 50 and 10 percent of the grid width; the Description column
            ' is right-aligned here.
            DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
            DataGridView1.Columns(1).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(2).Width = DataGridView1.Width * 50 / 100
            DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If

    End Sub

    ''' <summary>
    ''' Appends one row to DataGridView1 and reapplies the column setup and styling on every call.
    ''' Setting ColumnCount to 4 creates the columns after a Columns.Clear and changes nothing on
    ''' later calls, so callers need not prepare the grid.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As String, ByVal VType As String, ByVal pVoucherNo As String, ByVal pVDate As String, ByVal VDesc As String, ByVal pDrAmt As String, ByVal pCrAmt As String, ByVal pbalanceAmt As String, ByVal pBalCrDr As String)
        ' A failing statement, Rows.Add included, is skipped without a message and the following
        ' statements still run.
        On Error Resume Next
        DataGridView1.ColumnCount = 4
        DataGridView1.Columns(0).Name = "Sr."
        DataGridView1.Columns(1).Name = "Voucher No"
        DataGridView1.Columns(2).Name = "Description"
        ' Column names are set on each call; FillGridItems1 gives DataGridView2 the same four.
        DataGridView1.Columns(3).Name = "Amount"

        ' With no blank new-row line, RowCount below counts only the rows already added.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim mypadd As New System.Windows.Forms.Padding(10, 10, 2, 10)
        ' Set before Rows.Add so the new row is built from the padded template.
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = mypadd

        ' The Sr. cell is this grid's row count plus one, so numbering is per grid and counts
        ' balance rows too. lSr, pbalanceAmt and pBalCrDr do not reach the row. Amount is
        ' CurConv(pDrAmt) + CurConv(pCrAmt), one side being zero: "1,500.00" and "0" show 1,500.00.
        Dim row As String() = New String(3) {(DataGridView1.RowCount + 1), VType & " " & pVoucherNo & " " & pVDate, VDesc, objFun.FCurrency(objFun.CurConv(pDrAmt) + objFun.CurConv(pCrAmt))}

        ' The voucher column joins VType, number and date with single spaces, e.g. "BT 15
        ' 05-04-2023"; balance and total rows pass empty parts and get two spaces, which CalTotal
        ' treats as blank.
        DataGridView1.Rows.Add(row)


        ' These appearance settings apply to the whole grid and are reapplied after every row
        ' added.
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke

        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Crimson
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        objFun.SetGridRowHeight(DataGridView1)
    End Sub
    ''' <summary>
    ''' Same as FillGridItems but for DataGridView2, so its Sr. numbering runs separately from 1,
    ''' and only vouchers reach it.
    ''' </summary>
    Private Sub FillGridItems1(ByVal lSr As String, ByVal VType As String, ByVal pVoucherNo As String, ByVal pVDate As String, ByVal VDesc As String, ByVal pDrAmt As String, ByVal pCrAmt As String, ByVal pbalanceAmt As String, ByVal pBalCrDr As String)
        On Error Resume Next
        DataGridView2.ColumnCount = 4
        DataGridView2.Columns(0).Name = "Sr."
        DataGridView2.Columns(1).Name = "Voucher No"
        DataGridView2.Columns(2).Name = "Description"
        DataGridView2.Columns(3).Name = "Amount"

        DataGridView2.AllowUserToAddRows = False
        DataGridView2.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView2.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim mypadd As New System.Windows.Forms.Padding(10, 10, 2, 10)
        DataGridView2.RowTemplate.DefaultCellStyle.Padding = mypadd

        ' Sr. is DataGridView2's own row count plus one, so it is independent of the left grid.
        Dim row As String() = New String(3) {(DataGridView2.RowCount + 1), VType & " " & pVoucherNo & " " & pVDate, VDesc, objFun.FCurrency(objFun.CurConv(pDrAmt) + objFun.CurConv(pCrAmt))}

        DataGridView2.Rows.Add(row)

        DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView2.BackgroundColor = Color.WhiteSmoke

        DataGridView2.DefaultCellStyle.SelectionBackColor = Color.Crimson
        DataGridView2.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView2.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        objFun.SetGridRowHeight(DataGridView2)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Fits the form to frmMain's area beside Panel1 and between its top and bottom panels, then
    ''' splits it into two halves. Setting Height and Width here raises Resize again, but the second
    ''' pass assigns the same values, so it settles. A 1263-wide form gives each group box 616
    ''' (616.5 rounded to even), Panel3 starting at 626, and each grid 586 wide.
    ''' </summary>
    Private Sub frm2PageDaybook_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        Panel1.Width = (Me.Width / 2) - 15
        Panel1.Height = Me.Height - Panel2.Height - 55
        DataGridView1.Width = Panel1.Width - 30
        DataGridView1.Height = Panel1.Height - 35

        Panel3.Left = Panel1.Width + 10
        Panel3.Width = (Me.Width / 2) - 15
        Panel3.Height = Me.Height - Panel2.Height - 55
        DataGridView2.Width = Panel3.Width - 30
        DataGridView2.Height = Panel3.Height - 35
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub lblPyttotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblPyttotal.Click

    End Sub
End Class
