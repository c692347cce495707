''' <summary>
''' Builds a trial balance as of the chosen start date, optionally limited to one account group, and
''' shows it in a grid that can be exported to PDF. Pressing Button3 runs ShowOpeningBalances, which
''' gets its SQL from GetSQLStr, adds one grid row per ledger through FillGridItems and ends with a
''' grand total row. CalListTotal then re-sums the grid into the footer labels. The fields lGroupID,
''' lDrTotal and lCrTotal are shared by these steps. The group search sets lGroupID, and clearing
''' the name box resets it to 0, which means all groups.
''' </summary>
Public Class frmLedgersTrial
    Public lGroupID As Long
    Private StrSql As String
    Dim bitmap As Bitmap
    Private lDrTotal, lCrTotal As Double

    Private Sub frmLedgersTrial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub ShowOpeningBalances()
        Dim dtTemp As DataTable
        Dim Indx As Integer
        Dim Y1, Y2, OpenBal As Double
        Dim lGrpName, strGrpID As String
        Dim Y0 As Double
        Dim lRowCount As Integer
        Dim strQuery As String
        Dim lSRNo As Integer
        DataGridView1.Columns.Clear()
        ' An empty group name drops any earlier group choice, so GetSQLStr adds no GROUPID filter.
        If Len(txtName.Text) = 0 Then lGroupID = 0
        lDrTotal = 0
        lCrTotal = 0

        Y1 = 0
        Y2 = 0

        strQuery = GetSQLStr()
        ' The start picker's date is passed with the query, whose only parameter is @p0, the
        ' cutoff for voucher dates.
        dtTemp = GetTableP(strQuery, dtpkStartDate.Value.Date)
        lSRNo = 0
        If dtTemp.Rows.Count > 0 Then
            For Indx = 0 To dtTemp.Rows.Count - 1
                Y0 = 0
                Y1 = 0
                Y2 = 0
                Y0 = objFun.CheckNullSetValue(dtTemp.Rows(Indx).Item("OpBal"), "N")
                Y1 = objFun.CheckNullSetValue(dtTemp.Rows(Indx).Item("DrAmt"), "N")
                Y2 = objFun.CheckNullSetValue(dtTemp.Rows(Indx).Item("CrAmt"), "N")
                ' A positive opening balance is added to the debit side. Zero or negative goes to
                ' credit as its absolute value. For example, OpBal -500, DrAmt 200 and CrAmt 100
                ' give Dr 200, Cr 600 and a Balance column of -400.
                If Y0 > 0 Then ' if opening balance is debit type
                    Y1 = Y1 + Y0
                Else ' if opening balance is credit type
                    Y2 = Y2 + Math.Abs(Y0)
                End If
                lDrTotal = lDrTotal + Y1
                lCrTotal = lCrTotal + Math.Abs(Y2)
                FillGridItems("", "", dtTemp.Rows(Indx).Item("AccountHead").ToString(), CStr(Math.Abs(Y1)), CStr(Math.Abs(Y2)))
            Next
            ' The total row reuses FillGridItems, so it also gets a Balance cell of Dr minus Cr.
            FillGridItems("", "Grand Total ", "", objFun.FCurrency(CStr(lDrTotal)), objFun.FCurrency(CStr(lCrTotal)))
            DataGridView1.Columns(1).Width = DataGridView1.Width * 30 / 100
            DataGridView1.Columns(2).Width = DataGridView1.Width * 35 / 100
            DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
    End Sub
    Private Function GetSQLStr() As String
        StrSql = "  SELECT ah.ACCOUNTID,ah.ACCOUNTHEAD,"
        StrSql = StrSql & " ( "
        ' This gives one opening balance figure (YOB) per account, taken from AccountOpbalance.
        StrSql = StrSql & " SELECT  YOB FROM AccountOpbalance   "
        StrSql = StrSql & "  WHERE AccountOpbalance.ACCOUNTID=ah.`ACCOUNTID`   "
        StrSql = StrSql & " ) AS opBal,"
        StrSql = StrSql & "      v.dramt, v.cramt"
        StrSql = StrSql & "         FROM "
        ' This is a left join on the voucher totals, so an account with an opening balance but
        ' no voucher rows still appears in the list; a ledger with neither is left out.
        StrSql = StrSql & " ( " & GetQueryAllLedgers() & " )  as ah LEFT JOIN "
        StrSql = StrSql & " ( "
        ' Conditional sums give one row per account, with debits and credits in separate columns.
        StrSql = StrSql & " SELECT ACCOUNTID, SUM(IF(drcr='D', voucheramount,0)) AS DrAmt,SUM(IF(drcr='C', voucheramount,0)) AS CrAmt    "
        StrSql = StrSql & " FROM(voucher)"
        ' DATE() drops the time part, so vouchers dated on the cutoff day itself are counted.
        StrSql = StrSql & " WHERE DATE(VoucherDate)<=@p0"
        StrSql = StrSql & " GROUP BY ACCOUNTID"
        StrSql = StrSql & " ) AS v"
        StrSql = StrSql & " ON ah.`ACCOUNTID`=v.accountid WHERE (v.accountid Is Not Null Or ah.ACCOUNTID In (Select ACCOUNTID From AccountOpbalance))"
        ' The group id is appended as a number. Zero means no group restriction.
        If Val(lGroupID) > 0 Then
            StrSql = StrSql & " AND ah.GROUPID=" & lGroupID
        End If
        Return StrSql
    End Function
    Private Sub FillGridItems(ByVal pGroupID As String, ByVal pGroupName As String, ByVal pACHead As String, ByVal pDrAmt As String, ByVal pCrAmt As String)
        ' With this in effect, a failing statement is skipped and the row is still added where
        ' possible.
        On Error Resume Next
        ' Setting the column count on every call is harmless once the six columns exist. On the
        ' first call after a clear, it creates them.
        DataGridView1.ColumnCount = 6
        DataGridView1.Columns(0).Name = "Group ID"
        DataGridView1.Columns(1).Name = "Group Name."
        DataGridView1.Columns(2).Name = "A/c Head"
        DataGridView1.Columns(3).Name = "Debit"
        DataGridView1.Columns(4).Name = "Credit"
        DataGridView1.Columns(5).Name = "Balance"
        DataGridView1.Columns(0).Visible = False
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True 'Makes the individual cells wrap text
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(6, 4, 2, 4)
        ' Balance is worked out from the debit and credit strings before formatting, as debit
        ' minus credit, so a credit-heavy account shows a negative figure.
        Dim row() As String = {pGroupID, pGroupName, pACHead, objFun.FCurrency(pDrAmt), objFun.FCurrency(pCrAmt), objFun.FCurrency(CStr(CDbl(pDrAmt) - CDbl(pCrAmt)))}
        DataGridView1.Rows.Add(row)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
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

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
    End Sub

    ''' <summary>
    ''' Every key release opens the account group search. The chosen group id and name are then
    ''' read back from the shared search results.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next
        Dim frmSearchSingle = New frmSearchSingleItem
        frmSearchSingle.lTag = "ACG"
        frmSearchSingle.lStartChar = Trim(txtName.Text)
        frmSearchSingle.txtName.Focus()
        frmSearchSingle.ShowDialog()
        frmSearchSingle.Dispose()
        lGroupID = lSingleSearchId
        txtName.Text = lSingleSearchName
        Button3.Focus()
    End Sub

    Private Sub frmLedgersTrial_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The form's height fills the main window, less its header and bottom panels. The grid is
        ' then sized to stay 30 pixels inside Panel2.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height

        Panel1.Width = Me.Width
        Panel2.Width = Panel1.Width
        Panel2.Height = Me.Height - lblHdr.Height - Panel3.Height - Panel1.Height - 20
        DataGridView1.Width = Panel2.Width - 30
        DataGridView1.Height = Panel2.Height - 30
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ShowOpeningBalances()

        ' This runs after the grid is filled, so the footer labels reflect exactly what is
        ' displayed.
        CalListTotal()
    End Sub

    Private Sub CalListTotal()
        Dim Indx As Integer
        lDrTotal = 0
        lCrTotal = 0
        ' The loop stops before the last row, which is the Grand Total row, so amounts are not
        ' counted twice. Users cannot add rows, so no blank new row sits at the end. If the grid
        ' is empty, the loop does not run and both totals stay 0.
        For Indx = 0 To DataGridView1.Rows.Count - 2
            ' Cell values are formatted currency strings, so CurConv turns them back into numbers
            ' before they are added.
            lDrTotal = lDrTotal + objFun.CurConv(DataGridView1.Rows(Indx).Cells(3).Value)
            lCrTotal = lCrTotal + objFun.CurConv(DataGridView1.Rows(Indx).Cells(4).Value)
        Next Indx
        lblDrTotal.Text = "Total Dr " & objFun.FCurrency(CStr(lDrTotal))
        lblCrTotal.Text = "Total Cr " & objFun.FCurrency(CStr(lCrTotal))
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click

        ' The grid as currently shown, including the total row, is what gets exported.
        PdfReports.ExportDataGridviewToPDf(DataGridView1, 0, 0)

    End Sub
End Class
