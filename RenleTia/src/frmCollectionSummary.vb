' Shows a collection summary for the range picked in dtpkFrom and dtpkTo. DataGridView1 lists the
' collected amount per payment mode, and DataGridView2 shows invoiced sales split into paid and
' pending. Loading the form and clicking cmdShow both run ShowInvoiceList and then ShowSale. Each
' one builds its SQL, fetches a DataTable through objFun, then binds and styles its grid.
' CalListTotal sums the amounts into the class totals and labels. setcontrol sizes the form and
' grids from frmMain's panels and must run before the grids are filled, because column widths are
' taken from the grid width at fill time.
Imports MySql.Data.MySqlClient
Public Class frmCollectionSummary
    ''' <summary>
    ''' Totals shown in the labels. CalListTotal resets all three to zero before each recount, and
    ''' only lTotalSale is built up from grid rows.
    ''' </summary>
    Dim lTotalSale As Double
    Dim lTotalDisc As Double
    Dim lTotalPaid As Double
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' Reruns both queries for the picked range. ShowInvoiceList goes first because
        ' CalListTotal reads DataGridView1.
        ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)
        ShowSale(dtpkFrom.Value, dtpkTo.Value)
    End Sub

    Private Sub ShowInvoiceList(ByVal pFromDate As Date, ByVal pToDate As Date)
        Dim rsList As New DataTable
        ' Clearing the columns before rebinding stops columns from an earlier bind from staying in
        ' the grid.
        DataGridView1.Columns.Clear()
        ' Refunds are paid out, so they count negative, as in the daily collection.
        Dim lSql As String = " SELECT PM.pytType as Payment_Mode,  SUM(CASE WHEN P.PaymentTypeId=" & lRefundID & " THEN -PAIDAMOUNT ELSE PAIDAMOUNT END) AS Amount  "
        lSql += " FROM PAYMENTDETAIL P, paymentmode PM  "
        lSql += " WHERE  "
        lSql += "   P.PaymentModeId=PM.pytmodeid AND P.BRANCHID=PM.BRANCHID "
        ' Dates are compared as zero-padded yyyy-MM-dd strings, which sort in calendar order. Both
        ' ends are inclusive whole days and the time part of ReceiptDate is ignored, so picking
        ' the same day in both pickers selects only that day.
        lSql += " AND DATE_FORMAT(ReceiptDate,'%Y-%m-%d')>='" & Format(dtpkFrom.Value, "yyyy-MM-dd") & "' "
        lSql += " AND DATE_FORMAT(ReceiptDate,'%Y-%m-%d')<='" & Format(dtpkTo.Value, "yyyy-MM-dd") & "'"
        lSql += " GROUP BY PM.pytType"
        lSql += " Order by PM.pytType "

        rsList = objFun.GetDataTable(lSql)
        DataGridView1.AllowUserToAddRows = False
        Dim padding As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = padding
        DataGridView1.DataSource = rsList
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)

        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView1.ColumnHeadersHeight = 45
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.[True]

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke

        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke

        ' Widths are shares of the grid's current width: a 400-pixel grid gives 220 for the mode
        ' and 80 for the amount. The guard skips sizing when the query returned fewer than two
        ' columns.
        If DataGridView1.Columns.Count > 1 Then
            DataGridView1.Columns(0).Width = (DataGridView1.Width * (55) / 100)
            DataGridView1.Columns(1).Width = (DataGridView1.Width * (20) / 100)
            DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
        CalListTotal()
    End Sub
    Private Sub ShowSale(ByVal pFromDate As Date, ByVal pToDate As Date)
        Dim rsList As New DataTable
        DataGridView2.Columns.Clear()

        ' With no GROUP BY the query returns a single row. Sale covers every invoiced row in
        ' range, while Paid and Pending split it by BillCollected: 300 collected plus 200
        ' uncollected gives Sale 500, Paid 300, Pending 200. Rows with any other BillCollected
        ' value count only in Sale.
        Dim lSql As String = " SELECT SUM(InvoiceAmt) AS Sale,"
        lSql += " SUM( CASE  WHEN BillCollected = 1 AND INVOICEID>0 THEN InvoiceAmt "
        lSql += "  ELSE 0  "
        lSql += "  END) AS Paid,"
        lSql += " SUM( CASE   WHEN BillCollected = 0 AND INVOICEID>0 THEN InvoiceAmt "
        lSql += "   ELSE 0  "
        lSql += "  END) AS Pending"
        lSql += " FROM  SALEHEADER S  "
        lSql += " WHERE invoiceid>0  "

        ' Same inclusive whole-day string comparison as in ShowInvoiceList, here on kotdate.
        lSql += " AND DATE_FORMAT(kotdate,'%Y-%m-%d')>='" & Format(dtpkFrom.Value, "yyyy-MM-dd") & "' "
        lSql += " AND DATE_FORMAT(kotdate,'%Y-%m-%d')<='" & Format(dtpkTo.Value, "yyyy-MM-dd") & "'"

        rsList = objFun.GetDataTable(lSql)
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.DataSource = rsList
        DataGridView2.DefaultCellStyle.Font = New Font("Segoe UI", 10)

        DataGridView2.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView2.ColumnHeadersHeight = 45

        DataGridView2.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised

        DataGridView2.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView2.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        Dim padding As New Padding(4, 4, 2, 4)
        DataGridView2.RowTemplate.DefaultCellStyle.Padding = padding
        objFun.SetGridRowHeight(DataGridView2)
        DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView2.BackgroundColor = Color.WhiteSmoke
        DataGridView2.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView2.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.[True]
        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView2.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        If DataGridView2.Columns.Count > 1 Then
            DataGridView2.Columns(0).Width = (DataGridView1.Width * (53) / 100)
            DataGridView2.Columns(1).Width = (DataGridView1.Width * (15) / 100)
            DataGridView2.Columns(2).Width = (DataGridView1.Width * (15) / 100)
        End If
        CalListTotal()
    End Sub

    Private Sub CalListTotal()

        lTotalSale = 0
        lTotalDisc = 0
        lTotalPaid = 0
        Dim i As Integer
        ' Adds column 1 (Amount) of every payment-mode row, so refunds, already negative, lower
        ' the total: rows of 500 and -120 show 380. Only DataGridView1 is read, so the call from
        ' ShowSale repeats the same sum.
        For i = 0 To DataGridView1.Rows.Count - 1
            lTotalSale = lTotalSale + Val(DataGridView1.Rows(i).Cells(1).Value)
        Next
        lblTotal.Text = lTotalSale
        lblDisc.Text = lTotalDisc
        lblPaid.Text = lTotalPaid

    End Sub

    Private Sub setcontrol()
        ' Any failing line is skipped and execution goes on with the next one, so a failed sizing
        ' step is left undone without stopping the form from loading.
        On Error Resume Next
        Me.Height = frmMain.Height - (frmMain.PanelHeader.Height + frmMain.Panel9.Height)
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        DataGridView1.Height = Me.Height - lblHdr.Height - pnlBtmBtn.Height - 90
        ' Each grid takes half the form width less 20, so a form 1000 wide gives two grids 480
        ' wide.
        DataGridView1.Width = Me.Width / 2 - 20
        DataGridView2.Height = Me.Height - lblHdr.Height - pnlBtmBtn.Height - 90
        DataGridView2.Width = Me.Width / 2 - 20
    End Sub

    Private Sub frmCollectionSummary_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers start at today, so the first display covers only today's collections.
        dtpkFrom.Value = Now.Date
        dtpkTo.Value = Now.Date

        Dim lSql As String = " Select DEPTID,DEPTNAME From DEPARTMENTMASTER Where Branchid=" & Boid & " "
        lSql += " Order by  DEPTNAME"

        objFun.FillCombo(lSql, tcDept, "DEPTNAME", "DEPTID")
        ' Clearing the text after filling leaves no department shown as chosen.
        tcDept.Text = ""

        setcontrol()
        ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)
        ShowSale(dtpkFrom.Value, dtpkTo.Value)
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub frmCollectionSummary_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Keeps Panel1 at the left edge and as wide as lblHdr whenever the form is resized.
        Panel1.Left = 0
        Panel1.Width = lblHdr.Width
    End Sub
End Class
