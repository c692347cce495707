' Builds a stock ledger for one item over a date range. Typing at least two characters in txtName
' fills the suggestion grid DataGridView2 from ITEMSMASTER, and picking a row there stores the
' item's ID in lItemId. Button3 then calls ShowOpeningBalances, which unions inward receipts, sale
' quantities and requisition issues for that item between the two date pickers. It walks those
' rows keeping a running balance and passes each one to FillGridItems, which adds it as a row of
' DataGridView1. Resize fits the form inside frmMain's header, side and bottom panels.
Imports MySql.Data.MySqlClient

Public Class frmStockLedger
    ''' <summary>
    ''' Public so a caller can set it before the form loads; the load handler reads it.
    ''' </summary>
    Public lAccountId As Long
    Dim StrSql As String
    Dim bitmap As Bitmap
    Dim lItemId As Long
#Region "MyRegion"
    ''' <summary>
    ''' Runs the ledger at once only when lAccountId is above zero, after copying it into txtName.
    ''' </summary>
    Private Sub frmStockLedger_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If lAccountId > 0 Then
            txtName.Text = lAccountId
            ShowOpeningBalances()
        End If
    End Sub

    ''' <summary>
    ''' The balance starts at 0 (a VB local's default) and is carried across rows, so each row's
    ''' Balance includes every earlier row.
    ''' </summary>
    Private Sub ShowOpeningBalances()
        Dim dOpBalAmt As Double
        Dim dDrAmt As Double
        Dim dbalanceAmt As Double
        Dim dCrAmt As Double
        Dim sParticulars As String
        Dim sDrCrFlag As String
        Dim dTotDrAmt As Double
        Dim dTotCrAmt As Double
        Dim lCnt As Integer
        Dim MyView As DataTable
        Dim ssql As String
        Dim i As Integer, k As Integer
        ' Clearing the columns also removes the rows of an earlier run; FillGridItems recreates
        ' the seven columns on its first call.
        DataGridView1.Columns.Clear()
        ' Each of the three SELECTs returns one row per voucher with a summed quantity, in either
        ' DrAmt (receipt) or CrAmt (issue).
        ssql = "SELECT Sh.InwardID AS ACCOUNTID,0 As OpBal,Billno AS VoucherNo,DATE_FORMAT(Billdate , '%d-%m-%Y') as VDate ,qty AS DrAmt,0 AS CrAmt FROM STITEMSINWARDHEADER Sh, "
        ssql = ssql & " ( SELECT InwardID,SUM(Quantity) AS Qty FROM  STITEMSINWARDDETAIL Where   itemid=" & lItemId & " GROUP BY INWARDID) AS SD  "
        ' A cancelled receipt (CancelKOT=1) brings nothing into stock.
        ssql = ssql & " WHERE Sh.InwardId = SD.InwardID AND Sh.CancelKOT=0 "
        ' Zero-padded year-month-day strings sort like the dates, so both end days are included
        ' whatever the time of day. Receipts are filtered on InwardDate but show Billdate.
        ssql = ssql & " AND DATE_FORMAT(InwardDate,'%Y-%m-%d')>='" & Format(dtpkStartDate.Value, "yyyy-MM-dd") & "' "
        ssql = ssql & " AND DATE_FORMAT(InwardDate,'%Y-%m-%d')<='" & Format(dtpkEndDate.Value, "yyyy-MM-dd") & "'"
        ' UNION ALL takes its column names from the first SELECT, which is why the unnamed columns
        ' of the requisition query are later read as VoucherNo, VDate and CrAmt.
        ssql = ssql & "        UNION ALL "
        ssql = ssql & " SELECT Sh.InvoiceId AS AccountId, 0 As OpBal,InvoiceNo AS VoucherNo,DATE_FORMAT(InvoiceDate , '%d-%m-%Y') AS Vdate,0 AS DrAmt,tqty AS CrAmt "
        ssql = ssql & " FROM SALEHEADER Sh, "
        ssql = ssql & " ( SELECT InvoiceID,SUM(qty) AS tQty FROM  SALEDETAIL Where itemid=" & lItemId & " GROUP BY InvoiceID) AS SD  "
        ssql = ssql & " WHERE Sh.InvoiceID = SD.InvoiceID  "
        ssql = ssql & " AND DATE_FORMAT(InvoiceDate,'%Y-%m-%d')>='" & Format(dtpkStartDate.Value, "yyyy-MM-dd") & "' "
        ssql = ssql & " AND DATE_FORMAT(InvoiceDate,'%Y-%m-%d')<='" & Format(dtpkEndDate.Value, "yyyy-MM-dd") & "'"
        ssql = ssql & "        UNION ALL "
        ' Requisition lines join to their header on both ReqId and BranchId; the issued quantities
        ' are summed per requisition.
        ssql = ssql & " SELECT sh.ReqId,0 As OpBal,ReqNo,DATE_FORMAT(ReqDate , '%d-%m-%Y'),0,SUM(sd.QuantityIssued) AS Qty"
        ssql = ssql & " FROM strequisitionheader sh,strequisitiondetail sd"
        ssql = ssql & " WHERE(sh.reqid = sd.reqid And sh.branchid = sd.branchid) AND sd.itemid=" & lItemId
        ssql = ssql & " AND DATE_FORMAT(ReqDate,'%Y-%m-%d')>='" & Format(dtpkStartDate.Value, "yyyy-MM-dd") & "' "
        ssql = ssql & " AND DATE_FORMAT(ReqDate,'%Y-%m-%d')<='" & Format(dtpkEndDate.Value, "yyyy-MM-dd") & "' GROUP BY sh.ReqId"

        MyView = Nothing
        MyView = objFun.GetDataTable(ssql)
        lCnt = 0
        If MyView.Rows.Count > 0 Then
            For i = 0 To MyView.Rows.Count - 1
                dOpBalAmt = 0
                dDrAmt = 0
                dCrAmt = 0
                If dbalanceAmt > 0 Then
                    sDrCrFlag = "Dr"
                Else
                    sDrCrFlag = "Cr"
                End If
                ' At most one opening-balance row is written, guarded by lCnt, and only for a row
                ' whose OpBal is non-zero.
                If objFun.CheckNullSetValue(MyView.Rows(i)("OpBal"), "N") <> 0 And lCnt = 0 Then
                    dOpBalAmt = objFun.CheckNullSetValue(MyView.Rows(i)("OpBal"), "N")
                    If dOpBalAmt > 0 Then
                        dOpBalAmt = "Dr"
                        dDrAmt = dOpBalAmt
                        dCrAmt = 0
                        dbalanceAmt = dDrAmt
                    Else
                        sDrCrFlag = "Cr"
                        dDrAmt = 0
                        dCrAmt = dOpBalAmt
                        dbalanceAmt = dCrAmt
                    End If
                    Call FillGridItems("", "", "Opening Balance", "", Math.Abs(dDrAmt), Math.Abs(dCrAmt), Math.Abs(dbalanceAmt))
                    lCnt = 1
                End If
                ' CheckNullSetValue with "N" is used for the numeric columns.
                dDrAmt = objFun.CheckNullSetValue(MyView.Rows(i)("DrAmt"), "N")
                dCrAmt = objFun.CheckNullSetValue(MyView.Rows(i)("CrAmt"), "N")
                ' Receipts add and issues subtract: receipt 10, sale 4, then requisition 3 gives
                ' balances 10, 6 and 3.
                dbalanceAmt = dbalanceAmt + dDrAmt - dCrAmt

                ' A positive DrAmt can only come from the inward query, so it is labelled as a
                ' receipt; every other row is labelled as an issue.
                If dDrAmt > 0 Then
                    sParticulars = "Receipt Against MRN " & objFun.CheckNullSetValue(MyView.Rows(i)("VoucherNo"), "N") & " Dated " & objFun.CheckNullSetValue(MyView.Rows(i)("VDate"), "S")
                Else
                    sParticulars = "Issued vide Transaction. No. " & objFun.CheckNullSetValue(MyView.Rows(i)("VoucherNo"), "N") & " Dated " & objFun.CheckNullSetValue(MyView.Rows(i)("VDate"), "S")

                End If
                ' Sr. counts from 1. Balance is shown as an absolute value, so a running balance
                ' of -2 appears as 2.
                Call FillGridItems(i + 1, MyView.Rows(i)("VDate").ToString, sParticulars, "", dDrAmt, dCrAmt, Math.Abs(dbalanceAmt))
            Next
            ' Widths are set only when rows were added, because the columns exist only after
            ' FillGridItems has run. With a 1000-pixel grid the columns get 50, 100, 320, 200,
            ' 100, 100 and 100 pixels.
            DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
            DataGridView1.Columns(1).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(2).Width = DataGridView1.Width * 32 / 100
            DataGridView1.Columns(3).Width = DataGridView1.Width * 20 / 100
            DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(6).Width = DataGridView1.Width * 10 / 100
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
    End Sub
    ''' <summary>
    ''' Called once per ledger row. It reapplies the column layout and grid styling each time, then
    ''' appends one row of seven strings.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As String, ByVal pVDate As String, ByVal pParticulars As String, ByVal pPartName As String, ByVal pDrAmt As Double, ByVal pCrAmt As Double, ByVal pbalanceAmt As String)

        ' Setting ColumnCount to 7 when it is already 7 keeps the rows added earlier.
        DataGridView1.ColumnCount = 7
        DataGridView1.Columns(0).Name = "Sr."
        DataGridView1.Columns(1).Name = "Date"
        DataGridView1.Columns(2).Name = "Particulars"
        DataGridView1.Columns(3).Name = "Party Name"
        DataGridView1.Columns(4).Name = "Receipt"
        DataGridView1.Columns(5).Name = "Issued"
        DataGridView1.Columns(6).Name = "Balance"

        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        ' A WrapMode of 1 is DataGridViewTriState.True, so long Particulars text wraps onto more
        ' lines.
        DataGridView1.RowsDefaultCellStyle.WrapMode = 1
        DataGridView1.RowTemplate.DefaultCellStyle.Padding() = New Padding(10, 10, 2, 10)
        ' Define the array
        Dim row As String() = New String(6) {lSr, pVDate, pParticulars, pPartName, pDrAmt, pCrAmt, pbalanceAmt}

        DataGridView1.Rows.Add(row)
        ' SetGridRowHeight measures DefaultCellStyle's font: given the rows' own (Segoe UI 9.75),
        ' the rows are tall enough for their padding and text, which Mono otherwise leaves blank.
        DataGridView1.DefaultCellStyle.Font = DataGridView1.RowsDefaultCellStyle.Font
        objFun.SetGridRowHeight(DataGridView1)

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.DefaultCellStyle.WrapMode = 1
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False

    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Button1_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Enter is turned into Tab so it moves along the row instead of down to the next row.
        If e.KeyCode = Keys.Return Then
            SendKeys.Send("{tab}")
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        On Error Resume Next

        ' Up or Down moves focus into the suggestion list so a match can be picked with Enter.
        If e.KeyCode = System.Windows.Forms.Keys.Down Or e.KeyCode = System.Windows.Forms.Keys.Up Then
            DataGridView2.Focus()
        ElseIf e.KeyCode = System.Windows.Forms.Keys.Enter Then


        End If
    End Sub
    ''' <summary>
    ''' Rebinds the suggestion grid on every key release once txtName holds two or more characters,
    ''' so the list follows what is typed.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next
        Dim dtbl As DataTable
        Dim Dsrno As Integer

        If Len(txtName.Text) < 2 Then Exit Sub
        DataGridView2.Visible = True
        DataGridView2.RowTemplate.Height = 45
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.DataSource = PopulateDataGridView()
        ' Column 0 holds ItemID. It is hidden but kept, because the click and Enter handlers read
        ' the ID from it.
        DataGridView2.Columns(0).Visible = False
        DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView2.BackgroundColor = Color.WhiteSmoke
        DataGridView2.DefaultCellStyle.SelectionBackColor = Color.SkyBlue
        DataGridView2.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView2.DefaultCellStyle.WrapMode = 1
        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.PeachPuff
        DataGridView2.Columns(1).Width = DataGridView2.Width * 90 / 100
    End Sub
    ''' <summary>
    ''' Opens the shared adocn connection if it is closed and leaves it open afterwards.
    ''' </summary>
    Private Function PopulateDataGridView() As DataTable
        Dim dt As DataTable
        If adocn.State = ConnectionState.Closed Then
            adocn.Open()
        End If

        StrSql = "SELECT ItemID, ItemName  from  ITEMSMASTER "
        StrSql = StrSql & " Where ItemName  LIKE @ItemName  OR ''"
        Using sqlcom As New MySqlCommand(StrSql, adocn)
            ' The trimmed text is wrapped in % so it matches anywhere in ItemName, and it is
            ' passed as a parameter rather than joined into the SQL.
            sqlcom.Parameters.AddWithValue("@ItemName", "%" & txtName.Text.Trim & "%")
            Using da As New MySqlDataAdapter(sqlcom)
                dt = New DataTable
                da.Fill(dt)
                Return dt
            End Using
        End Using
    End Function
#End Region

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub frmStockLedger_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Any line that fails is skipped, and sizing goes on with the next one.
        On Error Resume Next
        ' The form fills frmMain below PanelHeader, above Panel9 and right of Panel1. For example,
        ' a height of 800 with a 60-pixel header and a 40-pixel Panel9 gives 700.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height

        Panel1.Width = Me.Width
        Panel2.Width = Me.Width - 20
        ' Panel2 takes the height left after the header label, Panel1, Panel3 and a 10-pixel
        ' margin. DataGridView1 sits 20 pixels inside it on each axis.
        Panel2.Height = Me.Height - lblHdr.Height - Panel1.Height - Panel3.Height - 10
        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20

    End Sub

    ''' <summary>
    ''' Only clicks on the hidden ID column or the name column pick an item. Other columns just hide
    ''' the list.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        On Error Resume Next

        DataGridView2.Visible = False
        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Then
            ' lItemId, which filters the ledger query, is set here when a suggestion row is clicked,
            ' and in DataGridView2_KeyDown when one is picked with Enter. Until then it stays 0.
            lItemId = Val(DataGridView2.Rows(e.RowIndex).Cells(0).Value)
            txtName.Text = Trim(DataGridView2.SelectedCells(1).Value)
            DataGridView2.Visible = False

        End If

    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        On Error Resume Next

        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter, like a click, takes the highlighted row's ItemID into lItemId and copies its
            ' name back into txtName.
            lItemId = Val(DataGridView2.SelectedCells(0).Value)
            txtName.Text = Trim(DataGridView2.SelectedCells(1).Value)
            ' Moves the selection in the ledger grid to its Particulars column.
            DataGridView1.Columns(2).Selected = True
            DataGridView2.Visible = False
        End If
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Rebuilds the ledger for the item in lItemId and the current start and end dates.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Call ShowOpeningBalances()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
