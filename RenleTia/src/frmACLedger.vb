''' <summary>
''' Shows a ledger for one account between two dates in a nine-column grid: an opening balance row,
''' one row per voucher with its running balance, and a totals row. Loading with a preset account
''' id, or clicking Button3, runs ShowOpeningBalances. That method queries the vouchers and passes
''' each output row to FillGridItems, which also reapplies the column setup and grid styling on
''' every call. The account id is read back from txtName's text, which a search dialog fills when
''' the box is left empty on key up. lDrTotal, lCrTotal and lPreviousOpening are form-level state
''' that ShowOpeningBalances resets at the start of each run.
''' </summary>
Public Class frmACLedger
    ''' <summary>
    ''' Set by the caller before the form loads; the load handler copies it into txtName, which is
    ''' where ShowOpeningBalances reads the account from.
    ''' </summary>
    Public lAccountId As Long
    Dim StrSql As String
    Dim bitmap As Bitmap
    ''' <summary>
    ''' lDrTotal and lCrTotal sum voucher amounts only, never the opening row; lPreviousOpening
    ''' holds the balance brought forward to the from date and is zeroed once it has been shown.
    ''' </summary>
    Dim lDrTotal, lCrTotal, lPreviousOpening As Double

    Private Sub frmACLedger_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Only a positive id fills the box and runs the ledger; otherwise the grid stays empty
        ' until the user picks an account and clicks Button3.
        If lAccountId > 0 Then
            txtName.Text = lAccountId
            ShowOpeningBalances()
        End If

    End Sub
    ''' <summary>
    ''' Builds the voucher query and writes grid rows. Balances are signed, with positive meaning Dr
    ''' and negative meaning Cr, and only absolute values are displayed. For example, an opening
    ''' balance of -500 shows as Cr 500; a debit of 200 then gives -300, shown as Cr 300.
    ''' </summary>
    Private Sub ShowOpeningBalances()
        Dim i As Integer
        ' These procedure locals start at zero on every call, so balanceAmt begins each run at 0
        ' and then carries across rows.
        Dim OpBal, DrAmt, CrAmt, lCurrent, balanceAmt As Double
        Dim pBalCrDr As String
        lDrTotal = 0
        lCrTotal = 0
        ' Clearing the columns also removes every row; FillGridItems rebuilds all nine columns on
        ' its next call.
        DataGridView1.Columns.Clear()
        ' OpBal is a correlated subquery, so each voucher row carries the yob of its own account
        ' and branch for financial year lFyId. Rows from one account and branch repeat the same
        ' value. DrAmt and CrAmt split voucheramount by the drcr flag.
        StrSql = " Select p.ACCOUNTID,Concat(VoucherType,'',vouchercategory) as Vtype, VoucherNo,DATE_FORMAT(VoucherDate, '%d-%m-%Y') as VDate,Description,  "
        StrSql = StrSql & " (Select IFNULL(yob,0) as yob  from AccountOpbalance A   "
        StrSql = StrSql & " Where V.AccountId = A.AccountID  and V.Branchid=A.branchid And FYID=" & lFyId & ") As OpBal ,"
        StrSql = StrSql & " if(drcr='D', voucheramount,0) as DrAmt,if(drcr='C', voucheramount,0) as CrAmt "
        StrSql = StrSql & " From voucher V ,  "
        StrSql = StrSql & " ( " & GetQueryAllLedgers() & " ) "
        StrSql = StrSql & "   p "
        StrSql = StrSql & "    Where V.accountid = p.AccountId And v.BRANCHID = p.Branchid  " _
            & " AND P.ACCOUNTID=" & Val(txtName.Text)
        ' Dates are compared as yyyy-MM-dd strings, which sort the same way as the dates
        ' themselves; both ends of the range are inclusive.
        StrSql = StrSql & " AND DATE_FORMAT(VoucherDate,'%Y-%m-%d')>='" & Format(dtpkFrom.Value, "yyyy-MM-dd") & "' "
        StrSql = StrSql & " AND DATE_FORMAT(VoucherDate,'%Y-%m-%d')<='" & Format(dtpkTo.Value, "yyyy-MM-dd") & "'"
        StrSql = StrSql & "    Order by VoucherDate "
        Dim dt As DataTable = objFun.GetDataTable(StrSql)
        Dim n As Integer = 0
        lPreviousOpening = 0
        ' When the range starts after the financial year start, the balance from the year start up
        ' to the from date is brought forward instead.
        If dtpkFrom.Value > lFyStartDate Then
            lPreviousOpening = GetBalBetween2Dates(lFyStartDate, dtpkFrom.Value, Val(txtName.Text), "X")
        End If
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                OpBal = 0
                DrAmt = 0
                CrAmt = 0
                lCurrent = 0
                If balanceAmt < 0 Then
                    pBalCrDr = "Cr"
                Else
                    pBalCrDr = "Dr"
                End If
                ' n records that an opening row has already been written. When the first row's
                ' OpBal is zero and nothing was brought forward, no opening row appears at that
                ' point.
                If (objFun.CheckNullSetValue(dt.Rows(i).Item("OpBal"), "N") <> 0 And n = 0) Or lPreviousOpening <> 0 Then
                    ' A balance brought forward from GetBalBetween2Dates already holds the year's
                    ' opening balance, which is then not added a second time.
                    OpBal = IIf(dtpkFrom.Value > lFyStartDate, 0, objFun.CheckNullSetValue(dt.Rows(i).Item("OpBal"), "N")) + lPreviousOpening
                    lPreviousOpening = 0
                    ' A zero opening counts as Dr. For example, OpBal 1000 gives Dr 1000, and
                    ' OpBal -250 gives Cr with CrAmt -250, shown as 250.
                    If OpBal >= 0 Then
                        DrAmt = OpBal
                        CrAmt = 0
                        balanceAmt = DrAmt
                        pBalCrDr = "Dr"
                    Else
                        pBalCrDr = "Cr"
                        DrAmt = 0
                        CrAmt = OpBal
                        balanceAmt = CrAmt
                    End If
                    Call FillGridItems("", "", "", "", "Opening Balance", Math.Abs(DrAmt), Math.Abs(CrAmt), Math.Abs(balanceAmt), pBalCrDr)
                    n = 1
                End If
                'Transaction amounts
                DrAmt = objFun.CheckNullSetValue(dt.Rows(i).Item("DrAmt"), "N")
                CrAmt = objFun.CheckNullSetValue(dt.Rows(i).Item("CrAmt"), "N")
                ' DrAmt and CrAmt were just overwritten from the row, so the opening amounts never
                ' reach these totals.
                lDrTotal = lDrTotal + DrAmt
                lCrTotal = lCrTotal + CrAmt
                ' Debits raise the balance and credits lower it. For example, a balance of 1000
                ' followed by a credit of 1500 gives -500, shown as Cr 500.
                balanceAmt = balanceAmt + DrAmt - CrAmt
                If balanceAmt < 0 Then
                    pBalCrDr = "Cr"
                Else
                    pBalCrDr = "Dr"
                End If
                Call FillGridItems(i + 1, dt.Rows(i).Item("Vtype").ToString, dt.Rows(i).Item("VoucherNo").ToString, dt.Rows(i).Item("VDate").ToString, dt.Rows(i).Item("Description").ToString, DrAmt, CrAmt, Math.Abs(balanceAmt), pBalCrDr)
            Next
            ' pBalCrDr still holds the side of the last voucher row, so the totals row shows the
            ' closing balance side.
            Call FillGridItems("", "", "", "", "Total ", Math.Abs(lDrTotal), Math.Abs(lCrTotal), Math.Abs(balanceAmt), pBalCrDr)
            ' Widths are percentages of the grid width; the nine columns here add up to 97
            ' percent.
            DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
            DataGridView1.Columns(1).Width = DataGridView1.Width * 7 / 100
            DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(4).Width = DataGridView1.Width * 32 / 100
            DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(6).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(7).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(8).Width = DataGridView1.Width * 3 / 100
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(6).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(7).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(8).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Else
            ' With no vouchers in the range, a single row shows only the brought-forward balance;
            ' a zero balance is labelled Cr.
            If lPreviousOpening > 0 Then
                Call FillGridItems("", "", "", "", "Transaction upto " & dtpkFrom.Value, Math.Abs(lPreviousOpening), 0, Math.Abs(lPreviousOpening), "Dr")
            Else
                Call FillGridItems("", "", "", "", "Transaction upto " & dtpkFrom.Value, 0, Math.Abs(lPreviousOpening), Math.Abs(lPreviousOpening), "Cr")
            End If
            DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
            DataGridView1.Columns(1).Width = DataGridView1.Width * 7 / 100
            DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(4).Width = DataGridView1.Width * 30 / 100
            DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(6).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(7).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(8).Width = DataGridView1.Width * 3 / 100
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(6).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(7).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(8).DefaultCellStyle.Alignment = Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        End If

    End Sub
    ''' <summary>
    ''' Adds one row. The column count, names and styling are reapplied on every call, so the first
    ''' call after Columns.Clear creates the columns. The Double amounts, and the Double callers
    ''' pass for pbalanceAmt, are converted to strings implicitly.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As String, ByVal VType As String, ByVal pVoucherNo As String, ByVal pVDate As String, ByVal VDesc As String, _
                              ByVal pDrAmt As Double, ByVal pCrAmt As Double, ByVal pbalanceAmt As String, ByVal pBalCrDr As String)
        ' Any failing step below is skipped and execution continues with the next statement.
        On Error Resume Next
        DataGridView1.ColumnCount = 9
        DataGridView1.Columns(0).Name = "Sr."
        DataGridView1.Columns(1).Name = "VType"
        DataGridView1.Columns(2).Name = "Voucher No"
        DataGridView1.Columns(3).Name = "Date"
        DataGridView1.Columns(4).Name = "Description"
        DataGridView1.Columns(5).Name = "Debit"
        DataGridView1.Columns(6).Name = "Credit"
        DataGridView1.Columns(7).Name = "Balance"
        ' This untitled column holds the Dr or Cr side of the balance.
        DataGridView1.Columns(8).Name = ""
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AutoSizeRowsMode = Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        ' Set on the row template before the row is added, so the padding applies to new rows.
        Dim p As New Padding(10, 10, 2, 10)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = p
        Dim row() As String = {lSr, VType, pVoucherNo, pVDate, VDesc, pDrAmt, pCrAmt, pbalanceAmt, pBalCrDr}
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

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub DataGridView1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter is turned into Tab so the key moves to the next cell, and the original keypress is
        ' suppressed.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub txtName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtName.KeyUp
        Dim frm As frmSearchSingleItem
        On Error Resume Next
        ' The search dialog opens only when the box is empty on key up. After the dialog closes,
        ' the chosen id is read from lSingleSearchId and focus moves to Button3, which runs the
        ' ledger.
        If Len(txtName.Text) = 0 Then
            frm = New frmSearchSingleItem
            frm.lTag = "ACH" : frm.lStartChar = Trim(txtName.Text)
            frm.txtName.Focus() : frm.ShowDialog()
            frm.Dispose()
            lAccountId = lSingleSearchId
            txtName.Text = lSingleSearchId
            Button3.Focus()

        End If
    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub frmACLedger_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' The form fits the main form's height minus its header and Panel9; "- +" subtracts a
        ' unary-plus value, so both heights are removed.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - +frmMain.Panel9.Height
        Panel1.Width = Me.Width
        Panel2.Width = Panel1.Width - 20
        ' The grid sits inside Panel2 with a 30-pixel margin on width and height.
        Panel2.Height = Me.Height - lblHdr.Height - Panel3.Height - Panel1.Height - 40
        DataGridView1.Width = Panel2.Width - 30
        DataGridView1.Height = Panel2.Height - 30
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call ShowOpeningBalances()
    End Sub

    Private Sub Button1_Click_2(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged

    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        ' Exports whatever rows the grid currently holds, so the ledger must have been run first.
        ExportDataGridviewToPDf(DataGridView1, 0, 0)
    End Sub
End Class
