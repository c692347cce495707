Imports MySql.Data.MySqlClient
Public Class frmIPDDischargedPatients
    ''' <summary>
    ''' Shared query-text buffer. Each query-building method overwrites it before use, so no value
    ''' carries over from one call to the next.
    ''' </summary>
    Dim StrSql As String
    Public lAcCatId As Long
    Public lAcTypeId As Long

    ''' <summary>
    ''' Read only in Load, so the caller must set it before the form is shown. Zero means the list
    ''' opens on today's date alone. Any other value takes the range from lFromDate and lToDate
    ''' instead.
    ''' </summary>
    Public lCalledFromDashboard As Short


    Private Sub frmIPDDischargedPatients_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PoplateCombos()

        ' The date pickers must be filled before ShowInvoiceList runs, because the query reads its
        ' range straight from dtpkFrom and dtpkTo.
        If lCalledFromDashboard = 0 Then
            dtpkFrom.Value = Now.Date
            dtpkTo.Value = Now.Date
        Else
            dtpkFrom.Value = lFromDate
            dtpkTo.Value = lToDate

        End If

        ShowInvoiceList()

    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowInvoiceList()
    End Sub

    Private Sub PoplateCombos()
        StrSql = "Select DeptID,DeptName From DepartmentMaster ORDER BY DeptName "

    End Sub


    Private Sub CmbAcCat_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' F4 opens a ComboBox's drop-down, so the list opens as soon as the combo receives focus.
        SendKeys.Send("{F4}")
    End Sub

    Private Sub PoplateAcType(ByVal pCatID As Long)
        StrSql = "SELECT  CONSULTANTID,CONCAT( Prefix ,' ',CONSULTANTNAME) AS CName"
        StrSql = StrSql & " FROM consultantmaster  "
        StrSql = StrSql & " Where deptid=" & Val(pCatID) & " Order by CName"
    End Sub

    Private Sub CmbAcCat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Rebuilds the whole grid from the database. It selects discharged admissions in the picker
    ''' date range, joining patient, department and consultant rows on both their ids and branchid.
    ''' It binds the result, styles the grid and then appends two clickable image columns. It runs
    ''' on Load, on the Show button and after the details dialog closes. The optional parameters are
    ''' not used in the query.
    ''' </summary>
    Private Sub ShowInvoiceList(Optional ByVal pAcCatId As Long = 0, Optional ByVal pAcTypeId As Long = 0)

        Dim DataGridViewImg As DataGridViewImageColumn
        Dim DataGridViewDeleteImg As DataGridViewImageColumn
        Dim dtInvoiceListDt As DataTable
        dtInvoiceListDt = New DataTable

        ' Clearing first stops each reload from adding another pair of image columns. Extra
        ' columns would push Details and Print off indices 12 and 13, which CellContentClick
        ' relies on.
        DataGridView1.Columns.Clear()


        ' The twelve selected fields become grid columns 0 to 11 in this order. IPDID at index 0
        ' is the key the click handler reads back.
        StrSql = " SELECT IH.IPDID,IH.OLDIPDNO,billno,concat( DATE_FORMAT(IH.IPDDATE,'%d-%m-%Y'),' : ',IH.IPDTIME) as Date, CONCAT_WS( ' ',P.`AGEYRS`,   p.prefix  ,Patientname) AS PName, " & _
        " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS Guardian, mobileno as ContactNo,D.deptname AS Department,CONCAT( c.Prefix ,' ',CONSULTANTNAME) AS Dr_Name," & _
        " IPDAmt,PaidAmt,IPDBalAmt"
        StrSql = StrSql + " FROM  ipdheader IH,PatientMaster P,departmentmaster D,"
        StrSql = StrSql + " consultantmaster C "
        StrSql = StrSql + " WHERE IH.Patientid=P.`PatientID` AND IH.branchid=P.Branchid"
        StrSql = StrSql + " AND IH.deptid=D.deptid AND IH.branchid=D.branchid"
        StrSql = StrSql + " AND IH.`DRINCHARGEID`=C.`CONSULTANTID` AND IH.Branchid=C.Branchid"
        ' Both sides are zero-padded year/month/day text, so string order matches calendar order.
        ' Because the time of day is dropped, the whole of the To day is included.
        StrSql = StrSql + " AND  DATE_FORMAT(IPDDATE,'%Y/%m/%d')>='" & dtpkFrom.Value.ToString("yyyy/MM/dd") & "'"
        StrSql = StrSql + " AND DATE_FORMAT(IPDDATE,'%Y/%m/%d')<='" & dtpkTo.Value.ToString("yyyy/MM/dd") & "'"
        ' Only admissions whose DISCHARGEFLAG is 'Y' are listed, whatever the date range.
        StrSql = StrSql + " and  DISCHARGEFLAG='Y' "

        StrSql = StrSql + "  ORDER BY IH.IPDNO"

        dtInvoiceListDt = objFun.GetDataTable(StrSql)

        ' Turning off the new-row placeholder keeps Rows.Count equal to the number of fetched
        ' records, so the total label below is exact.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dtInvoiceListDt

        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count

        ' IPDID stays in the bound data but is hidden from view. The click handler still reads it
        ' from Cells(0).
        DataGridView1.Columns(0).Visible = False

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Gold
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Century Gothic", 11)
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.RowHeadersVisible = False
        DataGridView1.BorderStyle = BorderStyle.None
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169)
        ' This later assignment replaces the WhiteSmoke alternating colour set a few lines above.
        ' The last value set is the one that shows.
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
        '-------- Add Edit and Delete Images

        DataGridViewImg = New DataGridViewImageColumn
        ' Added after binding, this column takes index 12. The Print column added next takes index
        ' 13. Both indices are hard-coded in DataGridView1_CellContentClick.
        DataGridView1.Columns.Add(DataGridViewImg)
        DataGridViewImg.HeaderText = "IPD Details"
        DataGridViewImg.Name = "IPD Details"
        DataGridViewImg.Image = My.Resources.edit
        DataGridViewImg.FillWeight = 100
        DataGridViewImg.MinimumWidth = 5
        DataGridViewImg.ToolTipText = "View Details"
        DataGridViewImg.Width = 80
        DataGridViewImg.ImageLayout = DataGridViewImageCellLayout.Zoom

        DataGridViewDeleteImg = New DataGridViewImageColumn
        DataGridView1.Columns.Add(DataGridViewDeleteImg)
        DataGridViewDeleteImg.HeaderText = "Print"
        DataGridViewDeleteImg.Name = "Print"
        DataGridViewDeleteImg.Image = My.Resources.print
        DataGridViewDeleteImg.FillWeight = 100
        DataGridViewDeleteImg.MinimumWidth = 5
        DataGridViewDeleteImg.ToolTipText = "Print Bill"
        DataGridViewDeleteImg.Width = 80
        DataGridViewDeleteImg.ImageLayout = DataGridViewImageCellLayout.Zoom

        ' Widths are percentages of the grid's width at the moment of loading. For example, a
        ' 1000-pixel grid gives column 1 a width of 1000 * 7 / 100 = 70 pixels. Resizing the form
        ' does not recompute them until the next reload.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns(10).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns(11).Width = DataGridView1.Width * 3 / 100
        DataGridView1.Columns(12).Width = DataGridView1.Width * 3 / 100
        DataGridView1.Columns(13).Width = DataGridView1.Width * 3 / 100

        Call CalListTotal()

    End Sub
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pInvoceID As Integer, ByVal pInvoiceNo As Integer, _
                                ByVal pInvoiceDate As Date, ByVal pInvAmt As Integer)

        ' Switches the grid to unbound text columns. Each call adds one row built from the
        ' arguments, each turned into a string.
        DataGridView1.ColumnCount = 4

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)
        Dim row As String() = New String() {lSr, pInvoceID, pInvoiceNo, pInvoiceDate, pInvAmt}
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
        DataGridView1.DefaultCellStyle.Font = New Font("Arial Narrow", 10)


        DataGridView1.Columns(0).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100


    End Sub
    Private Sub CalListTotal()

        On Error Resume Next
        Dim i As Integer
        Dim lTotal As Double
        lTotal = 0
        ' Walks the grid rows and adds up the numeric value of column 3. On Error Resume Next
        ' makes any failing step continue silently instead of raising.
        For i = 1 To DataGridView1.Rows.Count
            lTotal = lTotal + Val(DataGridView1.Rows(i).Cells(3).Value)
        Next
    End Sub

    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmObj As New frmIPDDetails

        frmObj.ShowDialog()
        frmObj.Dispose()
    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdShow_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowInvoiceList()
    End Sub

    Private Sub frmIPDDischargedPatients_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The form's height is derived from the main window minus its header and bottom panel. For
        ' example, 900 - 80 - 40 gives 780. The grid then fills the height left after Panel1,
        ' Panel2, the header label and a 20-pixel margin.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        ' A 20-pixel gap is left on the right of the grid inside the form's width.
        DataGridView1.Width = Me.Width - 20
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - lblHdr.Height - 20
    End Sub

    ''' <summary>
    ''' Dispatches clicks on the two image columns by hard-coded index: 13 prints the bill and 12
    ''' opens the admission details. Any runtime error jumps to L0 and ends the handler without a
    ''' message.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        On Error GoTo L0
        If e.ColumnIndex = 13 Then
            ' The bill is looked up by the IPDID held in the hidden first cell of the clicked row.
            ' Val turns it into a number.
            PdfReports.PrintHtmlIPDBill(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value), 0)
        ElseIf e.ColumnIndex = 12 Then

            Dim frmObj As New frmIPDDetails
            frmObj.lIPDID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)

            frmObj.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' once it returns.
            frmObj.Dispose()
            ' Reloading after the dialog closes makes the grid show the current state of the
            ' record. Any change that takes the admission out of the filter drops it from the
            ' list.
            Call ShowInvoiceList()
        End If
        Exit Sub
L0:
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdNewVisit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewVisit.Click
        ' Opens the admission form as a modal dialog with frmMode set to 1. The discharged list is
        ' not reloaded afterwards.
        Dim frmObj As New frmIPDAddmission
        frmObj.frmMode = 1
        frmObj.ShowDialog()
        frmObj.Dispose()
    End Sub

End Class
