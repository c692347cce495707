''' <summary>
''' Lists stock inward receipts for a date range in a grid and shows the sums of their amount, GST
''' and bill amount in three labels. On load the form fits itself into the free area of frmMain
''' through setcontrol and shows today's receipts, and the Show button reloads the list for the
''' picked dates. ShowInvoiceList builds a SQL query, binds the returned table to DataGridView1 and
''' styles the grid, then calls CalListTotal. CalListTotal reads the bound cells by column position,
''' so the order of the query's columns and the totals code must change together. The three total
''' fields are shared between these steps and are reset on each recalculation.
''' </summary>
Public Class frmPurchaseList
    Dim StrSql As String

    Dim lListAmtTotal As Double
    Dim lListGSTTotal As Double
    Dim lListSubTotal As Double

    Private Sub frmPurchaseList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Both pickers start at today, so the first list holds only receipts dated today.
        dtpkFrom.Value = Now.Date
        dtpkTo.Value = Now.Date

        Call setcontrol()
        Call ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)

    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)
    End Sub

    Private Sub ShowInvoiceList(pFromDate As Date, pToDate As Date)

        Dim oDT As New DataTable
        ' Clearing the columns before binding lets the grid rebuild them from the new table, so a
        ' reload does not keep the old column set.
        DataGridView1.Columns.Clear()

        StrSql = "SELECT Sh.InwardID,InwardNo as MRN_No,InwardDate as MRN_Date,'' AS NAME,Billno,Billdate,Amt as Amount,GST,GrandTotal as Bill_Amt"
        StrSql = StrSql & " FROM STITEMSINWARDHEADER Sh,"
        ' Detail lines are summed once per InwardID and inner-joined to the header, so a receipt
        ' with no detail lines is not listed. Nor is a cancelled one (CancelKOT=1).
        StrSql = StrSql & " ( SELECT InwardID,sum(Amount) as Amt,SUM(GSTamt) AS GSt FROM  STITEMSINWARDDETAIL GROUP BY INWARDID) AS SD"
        StrSql = StrSql & "  WHERE Sh.InwardId = SD.InwardID AND Sh.CancelKOT=0 "
        ' The date is formatted as yyyy-MM-dd text on both sides, so the string comparison follows
        ' calendar order and ignores the time of day; both ends are inclusive, e.g. from 2 to 5
        ' takes receipts of days 2, 3, 4 and 5.
        StrSql = StrSql & " AND DATE_FORMAT(InwardDate,'%Y-%m-%d')>='" & Format(dtpkFrom.Value, "yyyy-MM-dd") & "' "
        StrSql = StrSql & " AND DATE_FORMAT(InwardDate,'%Y-%m-%d')<='" & Format(dtpkTo.Value, "yyyy-MM-dd") & "'"

        StrSql = StrSql & " Order by InwardNo "

        oDT = objFun.GetDataTable(StrSql)

        ' Without the blank new row, Rows.Count in CalListTotal counts only data rows.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = oDT

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim Pad As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = Pad
        objFun.SetGridRowHeight(DataGridView1)

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke

        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        DataGridView1.AllowUserToResizeColumns = False

        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke

        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10F)

        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView1.ColumnHeadersHeight = 45
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised

        ' Totals are recalculated only after binding, so they always match the rows just loaded.
        Call CalListTotal()

    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick

    End Sub

    ''' <summary>
    ''' Appends one row of values, turned into text, to the grid and reapplies the same styling that
    ''' ShowInvoiceList uses.
    ''' </summary>
    Private Sub FillGridItems(lSr As Integer, pInvoceID As Integer, pInvoiceNo As Integer, pInvoiceDate As Date, pInvAmt As Integer)

        DataGridView1.ColumnCount = 4
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim Pad As New Padding(4, 4, 2, 4)

        DataGridView1.RowTemplate.DefaultCellStyle.Padding = Pad
        objFun.SetGridRowHeight(DataGridView1)

        Dim row() As String = {lSr, pInvoceID, pInvoiceNo, pInvoiceDate, pInvAmt}
        DataGridView1.Rows.Add(row)

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke

        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False

        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke


    End Sub

    Private Sub CalListTotal()
        ' Any failing statement is skipped, so a bad cell leaves the running totals as they were
        ' rather than stopping the form.
        On Error Resume Next

        lListAmtTotal = 0
        lListSubTotal = 0
        lListGSTTotal = 0

        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            ' Cells 6, 7 and 8 are Amount, GST and Bill_Amt by their place in the SELECT list; Val
            ' turns text that is not numeric into 0, e.g. amounts 100 and 250 give a subtotal of
            ' 350.
            lListSubTotal = lListSubTotal + Val(DataGridView1.Rows(i).Cells(6).Value)
            lListGSTTotal = lListGSTTotal + Val(DataGridView1.Rows(i).Cells(7).Value)
            lListAmtTotal = lListAmtTotal + Val(DataGridView1.Rows(i).Cells(8).Value)
        Next
        lblSubTotal.Text = CStr(lListSubTotal)
        lblGST.Text = CStr(lListGSTTotal)
        lblTotalAmt.Text = CStr(lListAmtTotal)

    End Sub

    ''' <summary>
    ''' Handles cmdClose.Click, so this and btnClose_Click both just close the form.
    ''' </summary>
    Private Sub cmdSendAlert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub setcontrol()
        ' If frmMain or one of its panels cannot be read, that line is skipped and the form keeps
        ' its previous size or position.
        On Error Resume Next

        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        ' The grid takes the form's height less the header label, the bottom button panel and a 90
        ' pixel margin, and the width less 20 pixels.
        DataGridView1.Height = Me.Height - lblHdr.Height - pnlBtmBtn.Height - 90
        DataGridView1.Width = Me.Width - 20

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    Private Sub lblSubTotal_Click(sender As Object, e As EventArgs) Handles lblSubTotal.Click

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
