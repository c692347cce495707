''' <summary>
''' Lists the voucher lines of one editable voucher type for the current branch and a date range,
''' and lets the user view or delete them from button columns in a grid. Load fills the type combo
''' and preselects lAcCatId. Show Data then builds and runs the query, binds the grid, lays it out
''' and appends four button columns. CellClick reads the clicked row's voucher number and acts on
''' it. Delete uses lListedVTypeId, which is set on each accepted Show Data, so it always targets
''' the type the grid was filled with.
''' </summary>
Public Class frmVoucherList
    ''' <summary>
    ''' Shared SQL text, rebuilt from scratch by PoplateCombos and ShowInvoiceList before each use.
    ''' </summary>
    Dim StrSql As String
    ''' <summary>
    ''' Voucher type id the caller sets before showing the form; Load preselects it in CmbAcCat.
    ''' </summary>
    Public lAcCatId As Long
    Public lAcTypeId As Long
    ''' <summary>The voucher type the grid was last filled with; Delete removes only that type's lines.</summary>
    Dim lListedVTypeId As Long
    Private Sub frmVoucherList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        dtpkFrom.Value = Now.Date
        dtpkTo.Value = Now.Date
        PoplateCombos()
        ' This must follow PoplateCombos, because the combo has values to match against only after
        ' it has been filled.
        CmbAcCat.SelectedValue = lAcCatId

    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)
    End Sub
    Private Sub PoplateCombos()
        ' Only types flagged VEDITABLE='Y' are offered, sorted by name; VTYPEID becomes each
        ' item's value and VType its displayed text.
        StrSql = "SELECT   VTYPEID,VType FROM  vouchertypemaster WHERE VEDITABLE='Y' Order by  VType"
        objFun.FillCombo(StrSql, CmbAcCat, "VType", "VTYPEID")
    End Sub
    Private Sub CmbAcCat_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        SendKeys.Send("{F4}")
    End Sub

    ''' <summary>
    ''' The date filter reads dtpkFrom and dtpkTo directly; the type filter reads CmbAcCat's current
    ''' value.
    ''' </summary>
    Private Sub ShowInvoiceList(ByVal pFromDate As Date, ByVal pToDate As Date, Optional ByVal pAcCatId As Long = 0, Optional ByVal pAcTypeId As Long = 0)
        Dim dtInvoiceList As New DataTable
        Dim cView, cApprove, cPrint, cDelete As DataGridViewButtonColumn
        ' Clearing the columns first drops the button columns from the previous Show, so the new
        ' ones land at the same indices again.
        DataGridView1.Columns.Clear()
        ' A type counts as unselected when its value is numerically 0 and shorter than two
        ' characters. For example, Nothing gives Val 0 and Len 0, so the user gets the message and
        ' the grid stays empty.
        If Val(CmbAcCat.SelectedValue) = 0 And Len(Trim(CmbAcCat.SelectedValue)) < 2 Then
            MsgBox("Vouhcer Type not selected", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Remembered for Delete, so a later change of the combo does not change which type gets
        ' deleted.
        lListedVTypeId = Val(CmbAcCat.SelectedValue)
        StrSql = "SELECT V.ACCOUNTID,DRCR,VOUCHERNO,DATE_FORMAT(VOUCHERDATE,'%d-%m-%Y') AS DATE, P.ACCOUNTHEAD,  "
        StrSql = StrSql & " VOUCHERAMOUNT AS Amount,  DESCRIPTION as Narration, LINENO"
        StrSql = StrSql & " FROM VOUCHER V, "
        ' All ledgers are joined in as P to supply ACCOUNTHEAD; rows match on both account and
        ' branch.
        StrSql = StrSql & " ( " & GetQueryAllLedgers() & " )  as P "
        StrSql = StrSql & " WHERE V.BRANCHID=" & Boid & " AND V.ACCOUNTID=P.ACCOUNTID AND V.BRANCHID=P.BRANCHID "
        ' DATE() drops any time part and both bounds are inclusive, so From = To = today lists
        ' just today's vouchers.
        StrSql = StrSql & " AND DATE(VOUCHERDATE)>='" & Format(dtpkFrom.Value, "yyyy-MM-dd") & "' "
        StrSql = StrSql & " AND DATE(VOUCHERDATE)<='" & Format(dtpkTo.Value, "yyyy-MM-dd") & "'"
        ' Each known type id maps to a VOUCHERTYPE/VoucherCategory pair. Journal and bank types
        ' keep only one side (D or C), and cash types 2 and 3 drop the cash account's line
        ' instead. An id not listed here adds no type filter, so every voucher type in the range
        ' is shown.
        If Val(CmbAcCat.SelectedValue) = 1 Then  'Category is A/c JOURNAL
            StrSql = StrSql & " AND V.VOUCHERTYPE='J' And VoucherCategory='V' And DRCR='D'"
        ElseIf Val(CmbAcCat.SelectedValue) = 10 Then 'Category is Fees JOURNAL
            StrSql = StrSql & " AND V.VOUCHERTYPE='J' And VoucherCategory='F' And DRCR='D'"
        ElseIf Val(CmbAcCat.SelectedValue) = 2 Then 'Category is A/c RECEIPT 
            StrSql = StrSql & " AND V.VOUCHERTYPE='C' And VoucherCategory='R' And V.ACCOUNTID<>" & Val(lCashAccountId)
        ElseIf Val(CmbAcCat.SelectedValue) = 3 Then 'Category is A/c PAYMENT
            StrSql = StrSql & " AND V.VOUCHERTYPE='C' And VoucherCategory='P' And V.ACCOUNTID<>" & Val(lCashAccountId)
        ElseIf Val(CmbAcCat.SelectedValue) = 4 Then 'Category is  RECEIPT 
            StrSql = StrSql & " AND V.VOUCHERTYPE='B' And VoucherCategory='R' And DRCR='D'"
        ElseIf Val(CmbAcCat.SelectedValue) = 5 Then 'Category is  PAYMENT
            StrSql = StrSql & " AND V.VOUCHERTYPE='B' And VoucherCategory='P' And DRCR='C'"
        ElseIf Val(CmbAcCat.SelectedValue) = 6 Then 'Category is JOURNAL
            StrSql = StrSql & " AND V.VOUCHERTYPE='J' And VoucherCategory='T' And DRCR='C'"
        End If


        ' Sorting by date, then number, keeps each voucher's lines together in date order.
        StrSql = StrSql & "  ORDER BY V.VOUCHERDATE, V.VOUCHERNO"
        dtInvoiceList = objFun.GetDataTable(StrSql)
        ' Without the blank new-row, Rows.Count on the next lines equals the number of fetched
        ' lines.
        DataGridView1.AllowUserToAddRows = False   'Do not show addrow sign on dgv
        ' Binding generates columns 0 to 7 in the SELECT order: ACCOUNTID, DRCR, VOUCHERNO, DATE,
        ' ACCOUNTHEAD, Amount, Narration, LINENO.
        DataGridView1.DataSource = dtInvoiceList
        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect      'highlight the full row
        DataGridView1.AllowUserToResizeColumns = False                          'prevent user to resize column
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Gold
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.EnableHeadersVisualStyles = False                             'for giving css style to header of datagrid
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None 'remove the border of datagrid header
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White        'Color of text in header
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147) 'Color the Header
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147) ' Color of left downthe header

        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
        'Set View
        cView = New DataGridViewButtonColumn()
        ' Button columns are appended after the eight data columns, so View, Approve, Print and
        ' Delete get indices 8, 9, 10 and 11, the numbers CellClick tests.
        Me.DataGridView1.Columns.Add(cView)
        cView.HeaderText = " View "
        cView.Text = " View "
        cView.Name = " View "
        cView.UseColumnTextForButtonValue = True
        'Set Approve
        cApprove = New DataGridViewButtonColumn()
        Me.DataGridView1.Columns.Add(cApprove)
        cApprove.HeaderText = "Approve"
        cApprove.Text = "Approve"
        cApprove.Name = "Approve"
        cApprove.UseColumnTextForButtonValue = True
        'Set Print
        cPrint = New DataGridViewButtonColumn()
        Me.DataGridView1.Columns.Add(cPrint)
        cPrint.HeaderText = "Print"
        cPrint.Text = "Print"
        cPrint.Name = "Print"
        cPrint.UseColumnTextForButtonValue = True

        ' Delete Button Column

        cDelete = New DataGridViewButtonColumn()
        Me.DataGridView1.Columns.Add(cDelete)
        cDelete.HeaderText = "Delete"
        cDelete.Text = "Delete"
        cDelete.Name = "Delete"
        cDelete.UseColumnTextForButtonValue = True

        'Column Width
        On Error GoTo L0
        ' ACCOUNTID and DRCR stay in the row but are hidden. If any of these column settings
        ' raises an error, control jumps to L0 and the routine ends without calling CalListTotal.
        DataGridView1.Columns.Item(0).Visible = False
        DataGridView1.Columns.Item(1).Visible = False
        ' Widths are percentages of the grid's width; on a 1000 px grid this column gets 100 px
        ' and Narration (column 6) gets 190 px.
        DataGridView1.Columns.Item(2).Width = ((DataGridView1.Width * 10) / 100)
        DataGridView1.Columns.Item(3).Width = ((DataGridView1.Width * 10) / 100)
        DataGridView1.Columns.Item(4).Width = ((DataGridView1.Width * 15) / 100)
        DataGridView1.Columns.Item(5).Width = ((DataGridView1.Width * 8) / 100)
        DataGridView1.Columns.Item(6).Width = ((DataGridView1.Width * 19) / 100)
        DataGridView1.Columns.Item(7).Width = ((DataGridView1.Width * 5) / 100)
        ' LINENO is given a width but then hidden, like the first two columns.
        DataGridView1.Columns.Item(7).Visible = False
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

        CalListTotal()
        Exit Sub
L0:
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A click on the header row gives RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 8 is View. The form opened depends on the combo's value at click time, and types
        ' without a branch here (such as 6) open nothing.
        If e.ColumnIndex = 8 Then

            If Val(CmbAcCat.SelectedValue) = 1 Then 'JOURNAL


                Dim JV As New frmJournalVoucher
                JV.MODE = 2
                ' Column 2 holds VOUCHERNO; the form is opened in MODE 2 with that number.
                JV.lVoucherNo = Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value)
                ' ShowDialog blocks until the voucher form closes; Dispose then releases it, since
                ' a modal form is not disposed on close.
                JV.ShowDialog()
                JV.Dispose()

            ElseIf Val(CmbAcCat.SelectedValue) = 10 Then 'fEES JOURNAL


                Dim JV As New frmJournalVoucher
                JV.MODE = 2
                JV.lVoucherNo = Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value)
                JV.ShowDialog()
                JV.Dispose()

            ElseIf Val(CmbAcCat.SelectedValue) = 2 Or Val(CmbAcCat.SelectedValue) = 3 Then 'CASH RECEIPT/PAYMENT

                Dim CV As New frmCashVoucher
                CV.Mode = 2
                CV.lVoucherNo = Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value)
                CV.ShowDialog()
                CV.Dispose()


            ElseIf Val(CmbAcCat.SelectedValue) = 4 Or Val(CmbAcCat.SelectedValue) = 5 Then 'BANK RECEIPT/PAYMENT

                Dim CV As New frmBankVoucher
                CV.Mode = 2
                CV.lVoucherNo = Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value)
                CV.ShowDialog()
                CV.Dispose()

            End If

        ElseIf e.ColumnIndex = 11 Then
            ' Both prompts default to No (DefaultButton2), so pressing Enter twice does not
            ' delete.
            If MsgBox("Sure to delete this voucher No: " & Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value) & "", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                If MsgBox("After deletion of Voucher, You will not be able to recover it,Please be sure to delete this voucher", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                    ' This removes every line stored under that voucher number in the branch and of
                    ' the listed voucher type. The grid keeps showing the row until Show Data is
                    ' pressed again.
                    SaveSqlP("Delete From Voucher Where VoucherNO=@p0 And Branchid=@p1" &
                             " And (VoucherType,VoucherCategory)=(Select VtypeChar,VCategory From VoucherTypeMaster Where VtypeID=@p2)",
                             Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value), Boid, lListedVTypeId)
                    ' Clears the shared query text; the grid is not reloaded here.
                    StrSql = ""
                    MsgBox("Voucher  deleted", MsgBoxStyle.Information)
                Else
                    MsgBox("Voucher Not deleted", MsgBoxStyle.Information)
                End If
            Else
                MsgBox("Voucher Not deleted", MsgBoxStyle.Information)
            End If

        ElseIf e.ColumnIndex = 9 Then

            ' Column 9 is Approve and asks for the same two No-defaulted confirmations before
            ' reporting the result.
            If MsgBox("Sure to Approve this voucher No: " & Val(DataGridView1.Rows(e.RowIndex).Cells(2).Value) & "", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                If MsgBox("After Approve of Voucher, You will not be able to Edit it,Please be sure to Approve this voucher", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then

                    MsgBox("Voucher  Approveed", MsgBoxStyle.Information)
                Else
                    MsgBox("Voucher Not Approveed", MsgBoxStyle.Information)
                End If
            Else
                MsgBox("Voucher Not Approveed", MsgBoxStyle.Information)
            End If

        End If

    End Sub

    Private Sub DeleVoucher(ByVal pVouchernO As Long)

    End Sub


    ''' <summary>
    ''' Appends one text row of serial, id, number, date and amount, then reapplies the grid styling
    ''' that ShowInvoiceList uses.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pInvoceID As Integer, ByVal pInvoiceNo As Integer, ByVal pInvoiceDate As Date, ByVal pInvAmt As Integer)
        DataGridView1.ColumnCount = 4
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)

        ' New String(4) has five elements, indices 0 to 4, filled in argument order.
        Dim InvoiceAddRow() As String = New String(4) {CStr(lSr), CStr(pInvoceID), CStr(pInvoiceNo), CStr(pInvoiceDate), CStr(pInvAmt)}
        Me.DataGridView1.Rows.Add(InvoiceAddRow)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect      'highlight the full row
        DataGridView1.AllowUserToResizeColumns = False                          'prevent user to resize column
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Gold
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.EnableHeadersVisualStyles = False                             'for giving css style to header of datagrid
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None 'remove the border of datagrid header
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White        'Color of text in header
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147) 'Color the Header
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147) ' Color of left downthe header

        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
        ' Widths are again percentages of the grid's current width.
        DataGridView1.Columns.Item(0).Width = ((DataGridView1.Width * 10) / 100)
        DataGridView1.Columns.Item(1).Width = ((DataGridView1.Width * 20) / 100)
        DataGridView1.Columns.Item(2).Width = ((DataGridView1.Width * 20) / 100)
        DataGridView1.Columns.Item(3).Width = ((DataGridView1.Width * 10) / 100)
        DataGridView1.Columns.Item(4).Width = ((DataGridView1.Width * 10) / 100)

    End Sub


    Private Sub CalListTotal()
        ' Any runtime error in this routine is passed over and execution resumes with the next
        ' statement.
        On Error Resume Next
        Dim bal As Double
        Dim i As Integer
        bal = 0
        ' Val turns each cell's text into a number, taking 0 when the text does not start with a
        ' number.
        For i = 1 To DataGridView1.Rows.Count
            bal = bal + Val(DataGridView1.Rows(i).Cells(3).Value)
        Next i
    End Sub

    ''' <summary>
    ''' Although the name suggests otherwise, this handles cmdClose and only closes the form.
    ''' </summary>
    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmVoucherList_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        ' The form's height is fitted to the main form minus its header panel and Panel9. For
        ' example, 800 − 60 − 40 gives 700.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        Panel3.Width = Me.Width
        DataGridView1.Width = Me.Width - 20
        ' The grid takes what is left after the three panels, the header label and a 20 px margin.
        ' For example, 700 − 50 − 40 − 30 − 30 − 20 = 530.
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - Panel3.Height - lblHdr.Height - 20
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub CmbAcCat_GotFocus1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAcCat.GotFocus
        ' Sending F4 opens the combo's drop-down list as soon as it gets focus.
        SendKeys.Send("{F4}")
    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAcCat.SelectedIndexChanged
    End Sub
End Class
