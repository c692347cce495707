''' <summary>
''' Shows a cash, bank or journal day book for a date range in DataGridView1: the caller sets the
''' public fields, and Load picks one of three builders by lDayBookId. Each builder builds a SQL
''' query over voucher joined with the ledger list from GetQueryAllLedgers, fetches it through
''' objFun.GetDataTable ordered by voucher date, and walks the rows once, keeping a running balance
''' and daily debit and credit totals. Rows reach the grid only through FillGridItems, which also
''' creates the seven columns on its first call after the grid is cleared, so column widths can be
''' set only after rows were added. An opening balance line heads the first day, and a day total,
''' closing and next opening line separate each change of date, with a last day total and closing
''' line after the loop.
''' </summary>
Public Class frmDayBooks
    ''' <summary>
    ''' Account whose vouchers the bank day book lists; it is read only when lDayBookId is 1.
    ''' </summary>
    Public lAccountId As Long
    ''' <summary>
    ''' Query text shared by the three builders; each one starts it with a plain assignment, so
    ''' nothing carries over from an earlier query.
    ''' </summary>
    Dim StrSql As String
    ''' <summary>
    ''' Chooses the day book on Load: 0 cash, 1 bank, 2 journal; any other value leaves the grid
    ''' cleared and the header unchanged.
    ''' </summary>
    Public lDayBookId As Int32
    ''' <summary>
    ''' Voucher type code passed to the builders as pCB; the cash and bank builders use it to pick
    ''' the voucher filter, and the journal builder ignores it.
    ''' </summary>
    Public lCB As String
    ''' <summary>
    ''' Inclusive report range; both ends are compared as yyyy-MM-dd text in the queries, so any
    ''' time part is dropped.
    ''' </summary>
    Public lFromDate As Date, lToDate As Date

    ''' <summary>
    ''' The public fields are read only here, so the caller must set them before the form loads;
    ''' assigning them after Load does not rebuild the grid.
    ''' </summary>
    Private Sub frmDayBooks_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DataGridView1.Columns.Clear()
        If lDayBookId = 0 Then             'for cash day book
            lblHdr.Text = "Cash Day Book"
            DayBookCash(lFromDate, lToDate, lCB)
        ElseIf lDayBookId = 1 Then        'for bank day book
            lblHdr.Text = "Bank Day Book"
            DayBookBank(lFromDate, lToDate, lCB, lAccountId)
        ElseIf lDayBookId = 2 Then        'for journal day book
            lblHdr.Text = "Journal Day Book"
            DayBookJournal(lFromDate, lToDate, lCB)
        End If
    End Sub

    ''' <summary>
    ''' Lists journal vouchers (VoucherType 'J') in the range across all ledgers from
    ''' GetQueryAllLedgers, with no account filter; the opening figure is the AccountOpbalance row
    ''' with accountid 0 for lFyId, plus the GetBalBetween2Dates figure for account 0 with code "X"
    ''' when the range starts after lFyStartDate.
    ''' </summary>
    Private Sub DayBookJournal(ByVal pFromDate As Date, ByVal pToDate As Date, ByVal pCB As String)
        Dim lNewDate1 As Date, lFlag As Integer = 0
        Dim tbl As DataTable
        Dim lDrAmount As Double, lDrcr As String, lCrAmount As Double
        Dim lBalWithDrCr As Double, lBalanceAmount As Double, lTotalDrAmount As Double, lTotalCrAmount As Double
        Dim lOpeningbalBwDate As Double = 0
        Dim lFlagOpbal As Integer
        Dim i As Integer
        DataGridView1.Columns.Clear()
        ' VDate comes back as dd-mm-yyyy text, the same pattern the loop uses to format lNewDate1,
        ' so a plain string comparison shows when the day changes.
        StrSql = " Select p.ACCOUNTID,Concat(VoucherType,'',vouchercategory) as Vtype, VoucherNo,DATE_FORMAT(VoucherDate, '%d-%m-%Y') as VDate,Concat(AccountHead,' - ',Description) as VDesc,  "
        ' This scalar subquery gives the same OpBal on every row; the loop reads it only until the
        ' opening line has been written.
        StrSql = StrSql & " (Select IFNULL(yob,0) as yob  from AccountOpbalance A   "
        StrSql = StrSql & " Where accountid =0" & " And FYID=" & lFyId & ") As OpBal ,"

        StrSql = StrSql & " if(drcr='D', voucheramount,0) as DrAmt,if(drcr='C', voucheramount,0) as CrAmt "
        StrSql = StrSql & " From voucher V , "
        StrSql = StrSql & " ( " & GetQueryAllLedgers() & " )  as p "
        StrSql = StrSql & "   "
        StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and   VoucherType='J'   "
        ' Both bounds are compared as yyyy-mm-dd strings, which sort in date order, so the range
        ' includes both end days whatever the time of the voucher.
        StrSql = StrSql & " AND DATE_FORMAT(VOUCHERDATE,'%Y-%m-%d')>='" & Format(pFromDate, "yyyy-MM-dd") & "' "
        StrSql = StrSql & " AND DATE_FORMAT(VOUCHERDATE,'%Y-%m-%d')<='" & Format(pToDate, "yyyy-MM-dd") & "'"
        ' Ordering by date keeps each day's vouchers together; the loop starts a new day whenever
        ' the date text changes, so an unordered result would print the same day in several
        ' groups.
        StrSql = StrSql & " Order by VoucherDate"
        tbl = objFun.GetDataTable(StrSql)
        lFlagOpbal = 0
        ' With no rows nothing is added to the grid, so its columns do not exist and the width
        ' code below has to stay inside this block.
        If tbl.Rows.Count > 0 Then
            lOpeningbalBwDate = 0
            ' When the range starts after lFyStartDate, the GetBalBetween2Dates figure from
            ' lFyStartDate to pFromDate is added to OpBal in the opening line; otherwise it stays
            ' 0.
            If pFromDate > lFyStartDate Then
                lOpeningbalBwDate = GetBalBetween2Dates(lFyStartDate, pFromDate, 0, "X")
            End If


            lTotalDrAmount = 0 : lTotalCrAmount = 0
            ' i is still 0 here, so lNewDate1 is seeded with the first row's date; that sends the
            ' first row through the same-day branch, the only place the opening line is written.
            lNewDate1 = CDate(tbl.Rows(i).Item("vdate").ToString)
            For i = 0 To tbl.Rows.Count - 1

                ' Equal text means the row belongs to the day whose totals are being collected.
                If lNewDate1.ToString("dd-MM-yyyy") = tbl.Rows(i).Item("vdate").ToString Then
                    lNewDate1 = CDate(tbl.Rows(i).Item("vdate"))
                    lBalWithDrCr = 0 : lDrAmount = 0 : lCrAmount = 0
                    ' Writes the opening line once: lFlagOpbal stops OpBal from repeating and
                    ' lOpeningbalBwDate is zeroed after use; if both are 0 no opening line appears
                    ' and the running balance starts at 0.
                    If (objFun.CheckNullSetValue(tbl.Rows(i).Item("OpBal"), "N") <> 0 And lFlagOpbal = 0) Or lOpeningbalBwDate <> 0 Then
                        lBalWithDrCr = objFun.CheckNullSetValue(tbl.Rows(i).Item("OpBal"), "N")
                        lBalWithDrCr = lBalWithDrCr + lOpeningbalBwDate : lOpeningbalBwDate = 0
                        ' The sign picks the side: OpBal 500 plus a between-dates figure of -800
                        ' gives -300, so the line shows 300 as Cr and lBalanceAmount starts at
                        ' -300; exactly 0 also falls to Cr.
                        If lBalWithDrCr > 0 Then
                            lDrcr = "Dr" : lDrAmount = lBalWithDrCr : lCrAmount = 0 : lBalanceAmount = lDrAmount
                        Else
                            lDrcr = "Cr"
                            lDrAmount = 0 : lCrAmount = lBalWithDrCr : lBalanceAmount = lCrAmount
                        End If
                        FillGridItems("", "", "", "", "Opening Balance", objFun.FCurrency(Math.Abs(lDrAmount)), objFun.FCurrency(Math.Abs(lCrAmount)), objFun.FCurrency(Math.Abs(lBalanceAmount)), lDrcr)
                        lFlagOpbal = 1
                    End If
                    lDrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("DrAmt"), "N")
                    lCrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("CrAmt"), "N")
                    ' The running balance is debit minus credit, so a positive value is a debit
                    ' balance; -300 followed by a 1,000 debit gives 700.
                    lBalanceAmount = lBalanceAmount + lDrAmount - lCrAmount
                    lTotalDrAmount = lTotalDrAmount + lDrAmount
                    lTotalCrAmount = lTotalCrAmount + lCrAmount

                    FillGridItems((i + 1), tbl.Rows(i).Item("Vtype").ToString, tbl.Rows(i).Item("VoucherNo").ToString, tbl.Rows(i).Item("VDate").ToString, tbl.Rows(i).Item("VDesc").ToString, objFun.FCurrency(lDrAmount), objFun.FCurrency(lCrAmount), "", "")
                Else
                    ' A new date closes the previous day: its totals and closing balance are
                    ' printed, then the same balance is carried forward as the new day's opening
                    ' line before the current voucher is counted.
                    lNewDate1 = CDate(tbl.Rows(i).Item("vdate"))
                    ' The first and later day changes print the same three lines, differing only
                    ' in the "Day Total :" label text, and both leave the day totals at 0 before
                    ' the new voucher is added.
                    If lFlag = 0 Then
                        lFlag = lFlag + 1
                        ' The label date is the calendar day before the new row's date, so it
                        ' matches the previous group's date only when the two days are
                        ' consecutive.
                        FillGridItems("", "", "", "", "Day Total :" & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(lTotalDrAmount), objFun.FCurrency(lTotalCrAmount), "", "")
                        lTotalDrAmount = 0 : lTotalCrAmount = 0
                        ' Only a positive balance goes to the debit column; zero or negative goes
                        ' to credit as its absolute value.
                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If

                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If
                    Else
                        FillGridItems("", "", "", "", "Day Total " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(lTotalDrAmount), objFun.FCurrency(lTotalCrAmount), "", "")

                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If

                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If
                        lTotalDrAmount = 0 : lTotalCrAmount = 0
                    End If

                    ' The new day's first voucher is counted after the reset, so it starts the new
                    ' day's totals and moves the running balance.
                    lDrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("DrAmt"), "N")
                    lCrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("CrAmt"), "N")
                    lBalanceAmount = lBalanceAmount + lDrAmount - lCrAmount
                    lTotalDrAmount = lTotalDrAmount + lDrAmount
                    lTotalCrAmount = lTotalCrAmount + lCrAmount

                    FillGridItems((i + 1), tbl.Rows(i).Item("Vtype").ToString, tbl.Rows(i).Item("VoucherNo").ToString, tbl.Rows(i).Item("VDate").ToString, tbl.Rows(i).Item("VDesc").ToString, objFun.FCurrency(lDrAmount), objFun.FCurrency(lCrAmount), "", "")
                End If
            Next
            ' A day is closed only when the next date arrives, so the last day's total and closing
            ' balance are written here under lNewDate1, the date of the last row.
            FillGridItems("", "", "", "", "Day Total " & lNewDate1.ToString("dd-MM-yyyy"), objFun.FCurrency(lTotalDrAmount), objFun.FCurrency(lTotalCrAmount), "", "")
            If lBalanceAmount > 0 Then
                FillGridItems("", "", "", "", "Closing Balance : " & lNewDate1.ToString("dd-MM-yyyy"), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
            Else
                FillGridItems("", "", "", "", "Closing Balance : " & lNewDate1.ToString("dd-MM-yyyy"), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
            End If

            ' Widths are percentages of the grid width, 98 in all; a 1,000-pixel grid gives 50,
            ' 70, 100, 100, 460, 100 and 100, and the Double from the division is rounded into the
            ' integer Width.
            DataGridView1.Columns.Item(0).Width = DataGridView1.Width * 5 / 100     'Sr.No.
            DataGridView1.Columns.Item(1).Width = DataGridView1.Width * 7 / 100     'Vouchertype
            DataGridView1.Columns.Item(2).Width = DataGridView1.Width * 10 / 100    'VoucherNo
            DataGridView1.Columns.Item(3).Width = DataGridView1.Width * 10 / 100    'Date
            DataGridView1.Columns.Item(4).Width = DataGridView1.Width * 46 / 100    'Description
            DataGridView1.Columns.Item(5).Width = DataGridView1.Width * 10 / 100    'Debit
            DataGridView1.Columns.Item(6).Width = DataGridView1.Width * 10 / 100    'Credit
            DataGridView1.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight 'Debit
            DataGridView1.Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight 'Credit

        End If
    End Sub

    ''' <summary>
    ''' Lists vouchers posted to lCashAccountId in the range; pCB 'C' or 'B' keeps that voucher type
    ''' plus category 'T', and 'J' keeps journal vouchers plus category 'V'. Grouping, totals and
    ''' balances follow the same steps as DayBookJournal.
    ''' </summary>
    Private Sub DayBookCash(ByVal pFromDate As Date, ByVal pToDate As Date, ByVal pCB As String)
        Dim lNewDate1 As Date, lFlag As Integer = 0
        Dim tbl As DataTable
        Dim lDrAmount As Double, lDrcr As String, lCrAmount As Double
        Dim lBalWithDrCr As Double, lBalanceAmount As Double, lTotalDrAmount As Double, lTotalCrAmount As Double
        Dim lOpeningbalBwDate As Double = 0
        Dim lFlagOpbal As Integer
        Dim i As Integer
        DataGridView1.Columns.Clear()
        StrSql = " Select p.ACCOUNTID,Concat(VoucherType,'',vouchercategory) as Vtype, VoucherNo,DATE_FORMAT(VoucherDate, '%d-%m-%Y') as VDate,Concat(AccountHead,' - ',Description) as VDesc,  "
        StrSql = StrSql & " (Select IFNULL(yob,0) as yob  from AccountOpbalance A   "
        ' OpBal here is the year opening of the cash account for lFyId.
        StrSql = StrSql & " Where accountid =" & lCashAccountId & " And FYID=" & lFyId & ") As OpBal ,"

        StrSql = StrSql & " if(drcr='D', voucheramount,0) as DrAmt,if(drcr='C', voucheramount,0) as CrAmt "
        StrSql = StrSql & " From voucher V , "
        StrSql = StrSql & " ( " & GetQueryAllLedgers() & " )  as p "
        StrSql = StrSql & "   "
        If pCB = "C" Or pCB = "B" Then
            StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and ( VoucherType='" & Trim(pCB) & "' or    VoucherCategory='T') "
        ElseIf pCB = "J" Then
            StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and ( VoucherType='" & Trim(pCB) & "' or    VoucherCategory='V') "
        End If

        StrSql = StrSql & " AND DATE_FORMAT(VOUCHERDATE,'%Y-%m-%d')>='" & Format(pFromDate, "yyyy-MM-dd") & "' "
        StrSql = StrSql & " AND DATE_FORMAT(VOUCHERDATE,'%Y-%m-%d')<='" & Format(pToDate, "yyyy-MM-dd") & "'"
        ' Limits the join to postings on the cash account, so each row is one debit or credit of
        ' that account.
        StrSql = StrSql & " AND v.accountid =" & lCashAccountId
        StrSql = StrSql & " Order by VoucherDate"
        tbl = objFun.GetDataTable(StrSql)
        lFlagOpbal = 0
        If tbl.Rows.Count > 0 Then
            If pFromDate > lFyStartDate Then
                ' GetBalBetween2Dates is asked for lCashAccountId with code "C"; lOpeningbalBwDate
                ' keeps its declared 0 when the range starts on lFyStartDate.
                lOpeningbalBwDate = GetBalBetween2Dates(lFyStartDate, pFromDate, lCashAccountId, "C")
            End If


            lTotalDrAmount = 0 : lTotalCrAmount = 0
            lNewDate1 = CDate(tbl.Rows(i).Item("vdate").ToString)
            For i = 0 To tbl.Rows.Count - 1

                If lNewDate1.ToString("dd-MM-yyyy") = tbl.Rows(i).Item("vdate").ToString Then
                    lNewDate1 = CDate(tbl.Rows(i).Item("vdate"))
                    lBalWithDrCr = 0 : lDrAmount = 0 : lCrAmount = 0
                    If (objFun.CheckNullSetValue(tbl.Rows(i).Item("OpBal"), "N") <> 0 And lFlagOpbal = 0) Or lOpeningbalBwDate <> 0 Then
                        ' Unlike the journal book, OpBal is used only when the range starts on or
                        ' before lFyStartDate; later starts use the between-dates figure alone. If
                        ' OpBal is nonzero and that figure is 0, the line still prints with 0 on
                        ' the Cr side.
                        lBalWithDrCr = IIf(pFromDate > lFyStartDate, 0, objFun.CheckNullSetValue(tbl.Rows(i).Item("OpBal"), "N"))
                        lBalWithDrCr = lBalWithDrCr + lOpeningbalBwDate : lOpeningbalBwDate = 0
                        If lBalWithDrCr > 0 Then
                            lDrcr = "Dr" : lDrAmount = lBalWithDrCr : lCrAmount = 0 : lBalanceAmount = lDrAmount
                        Else
                            lDrcr = "Cr"
                            lDrAmount = 0 : lCrAmount = lBalWithDrCr : lBalanceAmount = lCrAmount
                        End If
                        FillGridItems("", "", "", "", "Opening Balance", objFun.FCurrency(Math.Abs(lDrAmount)), objFun.FCurrency(Math.Abs(lCrAmount)), objFun.FCurrency(Math.Abs(lBalanceAmount)), lDrcr)
                        lFlagOpbal = 1
                    End If
                    lDrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("DrAmt"), "N")
                    lCrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("CrAmt"), "N")
                    lBalanceAmount = lBalanceAmount + lDrAmount - lCrAmount
                    lTotalDrAmount = lTotalDrAmount + lDrAmount
                    lTotalCrAmount = lTotalCrAmount + lCrAmount

                    FillGridItems((i + 1), tbl.Rows(i).Item("Vtype").ToString, tbl.Rows(i).Item("VoucherNo").ToString, tbl.Rows(i).Item("VDate").ToString, tbl.Rows(i).Item("VDesc").ToString, objFun.FCurrency(lDrAmount), objFun.FCurrency(lCrAmount), "", "")
                Else
                    lNewDate1 = CDate(tbl.Rows(i).Item("vdate"))
                    If lFlag = 0 Then
                        lFlag = lFlag + 1
                        FillGridItems("", "", "", "", "Day Total :" & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(lTotalDrAmount), objFun.FCurrency(lTotalCrAmount), "", "")
                        lTotalDrAmount = 0 : lTotalCrAmount = 0
                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If

                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If
                    Else
                        FillGridItems("", "", "", "", "Day Total " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(lTotalDrAmount), objFun.FCurrency(lTotalCrAmount), "", "")

                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If

                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If
                        lTotalDrAmount = 0 : lTotalCrAmount = 0
                    End If

                    lDrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("DrAmt"), "N")
                    lCrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("CrAmt"), "N")
                    lBalanceAmount = lBalanceAmount + lDrAmount - lCrAmount
                    lTotalDrAmount = lTotalDrAmount + lDrAmount
                    lTotalCrAmount = lTotalCrAmount + lCrAmount

                    FillGridItems((i + 1), tbl.Rows(i).Item("Vtype").ToString, tbl.Rows(i).Item("VoucherNo").ToString, tbl.Rows(i).Item("VDate").ToString, tbl.Rows(i).Item("VDesc").ToString, objFun.FCurrency(lDrAmount), objFun.FCurrency(lCrAmount), "", "")
                End If
            Next
            FillGridItems("", "", "", "", "Day Total " & lNewDate1.ToString("dd-MM-yyyy"), objFun.FCurrency(lTotalDrAmount), objFun.FCurrency(lTotalCrAmount), "", "")
            If lBalanceAmount > 0 Then
                FillGridItems("", "", "", "", "Closing Balance : " & lNewDate1.ToString("dd-MM-yyyy"), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
            Else
                FillGridItems("", "", "", "", "Closing Balance : " & lNewDate1.ToString("dd-MM-yyyy"), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
            End If

            DataGridView1.Columns.Item(0).Width = DataGridView1.Width * 5 / 100     'Sr.No.
            DataGridView1.Columns.Item(1).Width = DataGridView1.Width * 7 / 100     'Vouchertype
            DataGridView1.Columns.Item(2).Width = DataGridView1.Width * 10 / 100    'VoucherNo
            DataGridView1.Columns.Item(3).Width = DataGridView1.Width * 10 / 100    'Date
            DataGridView1.Columns.Item(4).Width = DataGridView1.Width * 46 / 100    'Description
            DataGridView1.Columns.Item(5).Width = DataGridView1.Width * 10 / 100    'Debit
            DataGridView1.Columns.Item(6).Width = DataGridView1.Width * 10 / 100    'Credit
            DataGridView1.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight 'Debit
            DataGridView1.Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight 'Credit

        End If
    End Sub

    ''' <summary>
    ''' Same layout as DayBookCash for the account pBankId, taken from lAccountId, with that
    ''' account's OpBal and GetBalBetween2Dates code "B"; pCB 'C' or 'B' keeps that voucher type
    ''' plus category 'T'.
    ''' </summary>
    Private Sub DayBookBank(ByVal pFromDate As Date, ByVal pToDate As Date, ByVal pCB As String, ByVal pBankId As Long)
        Dim lNewDate1 As Date, lFlag As Integer = 0
        Dim tbl As DataTable
        Dim lDrAmount As Double, lDrcr As String, lCrAmount As Double
        Dim lBalWithDrCr As Double, lBalanceAmount As Double, lTotalDrAmount As Double, lTotalCrAmount As Double
        Dim lOpeningbalBwDate As Double = 0
        Dim lFlagOpbal As Integer
        Dim i As Integer
        DataGridView1.Columns.Clear()
        StrSql = " Select p.ACCOUNTID,Concat(VoucherType,'',vouchercategory) as Vtype, VoucherNo,DATE_FORMAT(VoucherDate, '%d-%m-%Y') as VDate,Concat(AccountHead,' - ',Description) as VDesc,  "
        StrSql = StrSql & " (Select IFNULL(yob,0) as yob  from AccountOpbalance A   "
        StrSql = StrSql & " Where accountid =" & pBankId & " And FYID=" & lFyId & ") As OpBal ,"

        StrSql = StrSql & " if(drcr='D', voucheramount,0) as DrAmt,if(drcr='C', voucheramount,0) as CrAmt "
        StrSql = StrSql & " From voucher V , "
        StrSql = StrSql & " ( " & GetQueryAllLedgers() & " )  as p "
        StrSql = StrSql & "   "
        If pCB = "C" Or pCB = "B" Then
            StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and  ( VoucherType='" & Trim(pCB) & "' or      VoucherCategory='T') "
        ElseIf pCB = "J" Then
            StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  and ( VoucherType='" & Trim(pCB) & "' or    VoucherCategory='V' or    VoucherCategory='T') "
            StrSql = StrSql & "    And VoucherType<>'J' And VouocherCategory="
        End If

        StrSql = StrSql & " AND DATE_FORMAT(VOUCHERDATE,'%Y-%m-%d')>='" & Format(pFromDate, "yyyy-MM-dd") & "' "
        StrSql = StrSql & " AND DATE_FORMAT(VOUCHERDATE,'%Y-%m-%d')<='" & Format(pToDate, "yyyy-MM-dd") & "'"
        StrSql = StrSql & " AND v.accountid =" & Val(pBankId)
        StrSql = StrSql & " Order by VoucherDate"
        tbl = objFun.GetDataTable(StrSql)

        lFlagOpbal = 0
        If tbl.Rows.Count > 0 Then
            If pFromDate > lFyStartDate Then
                lOpeningbalBwDate = GetBalBetween2Dates(lFyStartDate, pFromDate, pBankId, "B")
            End If


            lTotalDrAmount = 0 : lTotalCrAmount = 0
            ' Seeded from row 0 as in the other builders, so the opening line is written while
            ' handling the first row.
            lNewDate1 = CDate(tbl.Rows(i).Item("vdate").ToString)

            For i = 0 To tbl.Rows.Count - 1
                If lNewDate1.ToString("dd-MM-yyyy") = tbl.Rows(i).Item("vdate").ToString Then
                    lNewDate1 = CDate(tbl.Rows(i).Item("vdate"))
                    lBalWithDrCr = 0 : lDrAmount = 0 : lCrAmount = 0
                    If (objFun.CheckNullSetValue(tbl.Rows(i).Item("OpBal"), "N") <> 0 And lFlagOpbal = 0) Or lOpeningbalBwDate <> 0 Then
                        ' As in the cash book, OpBal counts only when the range starts on or
                        ' before lFyStartDate.
                        lBalWithDrCr = IIf(pFromDate > lFyStartDate, 0, objFun.CheckNullSetValue(tbl.Rows(i).Item("OpBal"), "N"))
                        lBalWithDrCr = lBalWithDrCr + lOpeningbalBwDate : lOpeningbalBwDate = 0
                        If lBalWithDrCr > 0 Then
                            lDrcr = "Dr" : lDrAmount = lBalWithDrCr : lCrAmount = 0 : lBalanceAmount = lDrAmount
                        Else
                            lDrcr = "Cr"
                            lDrAmount = 0 : lCrAmount = lBalWithDrCr : lBalanceAmount = lCrAmount
                        End If
                        FillGridItems("", "", "", "", "Opening Balance", objFun.FCurrency(Math.Abs(lDrAmount)), objFun.FCurrency(Math.Abs(lCrAmount)), objFun.FCurrency(Math.Abs(lBalanceAmount)), lDrcr)
                        lFlagOpbal = 1
                    End If
                    lDrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("DrAmt"), "N")
                    lCrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("CrAmt"), "N")
                    lBalanceAmount = lBalanceAmount + lDrAmount - lCrAmount
                    lTotalDrAmount = lTotalDrAmount + lDrAmount
                    lTotalCrAmount = lTotalCrAmount + lCrAmount

                    FillGridItems((i + 1), tbl.Rows(i).Item("Vtype").ToString, tbl.Rows(i).Item("VoucherNo").ToString, tbl.Rows(i).Item("VDate").ToString, tbl.Rows(i).Item("VDesc").ToString, objFun.FCurrency(lDrAmount), objFun.FCurrency(lCrAmount), "", "")
                Else
                    lNewDate1 = CDate(tbl.Rows(i).Item("vdate"))
                    If lFlag = 0 Then
                        lFlag = lFlag + 1
                        FillGridItems("", "", "", "", "Day Total :" & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(lTotalDrAmount), objFun.FCurrency(lTotalCrAmount), "", "")
                        lTotalDrAmount = 0 : lTotalCrAmount = 0
                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If

                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If
                    Else
                        FillGridItems("", "", "", "", "Day Total " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(lTotalDrAmount), objFun.FCurrency(lTotalCrAmount), "", "")

                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Closing Balance : " & DateAdd("d", -1, tbl.Rows(i).Item("vdate")), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If

                        If lBalanceAmount > 0 Then
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
                        Else
                            FillGridItems("", "", "", "", "Opening Balance : " & tbl.Rows(i).Item("vdate"), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
                        End If
                        lTotalDrAmount = 0 : lTotalCrAmount = 0
                    End If

                    lDrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("DrAmt"), "N")
                    lCrAmount = objFun.CheckNullSetValue(tbl.Rows(i).Item("CrAmt"), "N")
                    lBalanceAmount = lBalanceAmount + lDrAmount - lCrAmount
                    lTotalDrAmount = lTotalDrAmount + lDrAmount
                    lTotalCrAmount = lTotalCrAmount + lCrAmount

                    FillGridItems((i + 1), tbl.Rows(i).Item("Vtype").ToString, tbl.Rows(i).Item("VoucherNo").ToString, tbl.Rows(i).Item("VDate").ToString, tbl.Rows(i).Item("VDesc").ToString, objFun.FCurrency(lDrAmount), objFun.FCurrency(lCrAmount), "", "")
                End If
            Next
            ' The last day is closed after the loop, exactly as in the other builders.
            FillGridItems("", "", "", "", "Day Total " & lNewDate1.ToString("dd-MM-yyyy"), objFun.FCurrency(lTotalDrAmount), objFun.FCurrency(lTotalCrAmount), "", "")
            If lBalanceAmount > 0 Then
                FillGridItems("", "", "", "", "Closing Balance : " & lNewDate1.ToString("dd-MM-yyyy"), objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "", "")
            Else
                FillGridItems("", "", "", "", "Closing Balance : " & lNewDate1.ToString("dd-MM-yyyy"), "", objFun.FCurrency(Math.Abs(lBalanceAmount)), "", "")
            End If

            DataGridView1.Columns.Item(0).Width = DataGridView1.Width * 5 / 100     'Sr.No.
            DataGridView1.Columns.Item(1).Width = DataGridView1.Width * 7 / 100     'Vouchertype
            DataGridView1.Columns.Item(2).Width = DataGridView1.Width * 10 / 100    'VoucherNo
            DataGridView1.Columns.Item(3).Width = DataGridView1.Width * 10 / 100    'Date
            DataGridView1.Columns.Item(4).Width = DataGridView1.Width * 46 / 100    'Description
            DataGridView1.Columns.Item(5).Width = DataGridView1.Width * 10 / 100    'Debit
            DataGridView1.Columns.Item(6).Width = DataGridView1.Width * 10 / 100    'Credit
            DataGridView1.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight 'Debit
            DataGridView1.Columns.Item(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight 'Credit

        End If

    End Sub

    ''' <summary>
    ''' Appends one grid row from text values; numbers such as the serial (i + 1) arrive converted
    ''' to String. Every call also re-applies column names, colours, font and padding, and on the
    ''' first call after Columns.Clear the ColumnCount assignment creates the seven columns that the
    ''' builders size afterwards.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As String, ByVal VType As String, ByVal pVoucherNo As String, ByVal pVDate As String, ByVal VDesc As String, ByVal pDrAmt As String, ByVal pCrAmt As String, ByVal pbalanceAmt As String, ByVal pBalCrDr As String)

        ' Any failing statement in this routine moves on to the next one, so a styling or row
        ' error shows no message and the report keeps building.
        On Error Resume Next
        ' Setting ColumnCount to 7 creates the columns after a clear and leaves existing ones
        ' alone, so repeated calls do not add columns.
        DataGridView1.ColumnCount = 7
        DataGridView1.Columns(0).Name = "Sr."
        DataGridView1.Columns(1).Name = "VType"
        DataGridView1.Columns(2).Name = "Voucher No"
        DataGridView1.Columns(3).Name = "Date"
        DataGridView1.Columns(4).Name = "Description"
        DataGridView1.Columns(5).Name = "Debit"
        DataGridView1.Columns(6).Name = "Credit"
        ' Turning off the new-row placeholder keeps the last grid row a real report line.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim sPadding As Padding = New Padding(10, 10, 2, 10)
        ' RowTemplate padding affects rows created after it is set, which is why it comes before
        ' Rows.Add.
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = sPadding

        ' Values are in column order: serial, type, number, date, description, debit, credit, then
        ' the balance and Dr/Cr label passed by the opening line.
        Dim row As String() = {lSr, VType, pVoucherNo, pVDate, VDesc, pDrAmt, pCrAmt, pbalanceAmt, pBalCrDr}
        DataGridView1.Rows.Add(row)

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None

        DataGridView1.BackgroundColor = Color.WhiteSmoke

        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Gold
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White

        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)

        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)


    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    Private Sub cmdSave_Click(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Fits the form into the part of frmMain below PanelHeader, above Panel9 and right of Panel1,
    ''' then sizes Panel1 and the grid from the new form size.
    ''' </summary>
    Private Sub frmDayBooks_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        ' Fixed margins leave room around the grid: a form 900 high with Panel2 at 100 gives
        ' Panel1 745 and the grid 720.
        Panel1.Width = Me.Width - 15
        Panel1.Height = Me.Height - Panel2.Height - 55
        DataGridView1.Width = Me.Width - 50
        DataGridView1.Height = Panel1.Height - 25

    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
