''' <summary>
''' Lists in-patient admissions whose admission date falls in a chosen range, and lets the user
''' print a bill, open an admission's details or start a new admission. On load, the range is either
''' today or lFromDate to lToDate. ShowInvoiceList then queries through objFun, binds the rows to
''' DataGridView1, appends a Print button column and calls SetColWidth, which Resize also calls. The
''' click handler relies on that fixed layout: column 0 is the hidden IPDID, column 12 is Status and
''' column 13 is Print. StrSql is a shared buffer that each query builder overwrites before use.
''' </summary>
Public Class frmIPDRegister
    Dim StrSql As String
    Public lAcCatId As Long
    Public lAcTypeId As Long
    ''' <summary>
    ''' Zero means the form starts on today's date; any other value makes Load use the lFromDate to
    ''' lToDate range instead.
    ''' </summary>
    Public lCalledFromDashboard As Short

    Private Sub frmIPDRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        PoplateCombos()

        ' Both pickers are set before ShowInvoiceList runs, because that query reads them
        ' directly.
        If lCalledFromDashboard = 0 Then
            dtpkFrom.Value = Now.Date
            dtpkTo.Value = Now.Date
        Else
            dtpkFrom.Value = lFromDate
            dtpkTo.Value = lToDate
        End If
        Call ShowInvoiceList()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ShowInvoiceList()

    End Sub

    Private Sub PoplateCombos()
        StrSql = "Select DeptID,DeptName From DepartmentMaster ORDER BY DeptName "


    End Sub

    Private Sub CmbAcCat_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        SendKeys.Send("{F4}")
    End Sub

    ''' <summary>
    ''' Builds a query listing the consultants of department pCatID, each shown as prefix plus name
    ''' and sorted by that combined name.
    ''' </summary>
    Private Sub PoplateAcType(ByVal pCatID As Long)
        StrSql = "SELECT  CONSULTANTID,CONCAT( Prefix ,' ',CONSULTANTNAME) AS CName"
        StrSql = StrSql & " FROM consultantmaster  "
        StrSql = StrSql & " Where deptid=" & Val(pCatID) & " Order by CName"


    End Sub

    Private Sub CmbAcCat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub ShowInvoiceList(Optional ByVal pAcCatId As Long = 0, Optional ByVal pAcTypeId As Long = 0)
        Dim rsGrid As DataTable = New DataTable
        ' Clearing also removes the designer's Edit image column, so after binding the grid holds
        ' only the 13 query columns, indices 0 to 12, in SELECT order; the Print button follows at 13.
        DataGridView1.Columns.Clear()
        ' Every admission must match a patient, a department and a consultant in the same branch.
        ' An admission missing any of these matches is left out of the list.
        StrSql = " SELECT IH.IPDID,IH.OLDIPDNO,billno,concat( DATE_FORMAT(IH.IPDDATE,'%d-%m-%Y'),' : ',IH.IPDTIME) as Date, CONCAT_WS( ' ',P.`AGEYRS`,   p.prefix  ,Patientname) AS PName, "
        StrSql = StrSql & " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS Guardian, mobileno as ContactNo,D.deptname AS Department,CONCAT( c.Prefix ,' ',CONSULTANTNAME) AS Dr_Name,"
        ' A DISCHARGEFLAG other than 'Y', including NULL, falls to the else branch of IF.
        StrSql = StrSql & " IPDAmt,PaidAmt,IPDBalAmt,if(DISCHARGEFLAG='Y','Discharged','Addmitted') as Status "
        StrSql = StrSql & " FROM  ipdheader IH,PatientMaster P,departmentmaster D,"
        StrSql = StrSql & " consultantmaster C "
        StrSql = StrSql & " WHERE IH.Patientid=P.`PatientID` AND IH.branchid=P.Branchid"
        StrSql = StrSql & " AND IH.deptid=D.deptid AND IH.branchid=D.branchid"
        StrSql = StrSql & " AND IH.`DRINCHARGEID`=C.`CONSULTANTID` AND IH.Branchid=C.Branchid"
        ' Both sides are zero-padded year/month/day strings, so comparing them as text follows
        ' date order. The range includes both ends, and the time of day is ignored.
        StrSql = StrSql & " AND  DATE_FORMAT(IPDDATE,'%Y/%m/%d')>='" & dtpkFrom.Value.ToString("yyyy/MM/dd") & "'"
        StrSql = StrSql & " AND DATE_FORMAT(IPDDATE,'%Y/%m/%d')<='" & dtpkTo.Value.ToString("yyyy/MM/dd") & "'"
        StrSql = StrSql & "  ORDER BY IH.IPDNO"
        rsGrid = objFun.GetDataTable(StrSql)
        ' Turning off the blank new-row before binding keeps it out of Rows.Count. For example,
        ' five matching admissions show "Total Count : 5".
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = rsGrid
        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count

        ' IPDID stays in the row while hidden, and the click handler reads it from cell 0.
        DataGridView1.Columns(0).Visible = False
        Dim colPrint As New DataGridViewButtonColumn
        colPrint.HeaderText = "Print"
        colPrint.Text = "Print"
        colPrint.UseColumnTextForButtonValue = True
        ' This appended column takes index 13. UseColumnTextForButtonValue shows "Print" on every
        ' row, whatever the cell's value.
        DataGridView1.Columns.Add(colPrint)
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Century Gothic", 11)
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Gold
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.RowHeadersVisible = False
        DataGridView1.BorderStyle = BorderStyle.None
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169)
        ' This later assignment replaces the WhiteSmoke set above, so alternate rows use this
        ' color.
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)


        ' Column widths can only be set once binding has created the columns.
        Call SetColWidth()
        Call CalListTotal()
    End Sub
    ''' <summary>
    ''' Sizes each column as a percentage of the grid width; for a 1000-pixel grid, column 4 gets
    ''' 150 and column 1 gets 70. The twelve shares add up to 97 percent. Hidden column 0 and the
    ''' Print column keep their own widths.
    ''' </summary>
    Private Sub SetColWidth()
        ' If any column index is missing, the error jumps to L0, and the columns after it keep
        ' their current widths.
        On Error GoTo L0
        DataGridView1.Columns(1).Width = (DataGridView1.Width * 7) / 100
        DataGridView1.Columns(2).Width = (DataGridView1.Width * 5) / 100
        DataGridView1.Columns(3).Width = (DataGridView1.Width * 12) / 100
        DataGridView1.Columns(4).Width = (DataGridView1.Width * 15) / 100
        DataGridView1.Columns(5).Width = (DataGridView1.Width * 8) / 100
        DataGridView1.Columns(6).Width = (DataGridView1.Width * 8) / 100
        DataGridView1.Columns(7).Width = (DataGridView1.Width * 8) / 100
        DataGridView1.Columns(8).Width = (DataGridView1.Width * 7) / 100
        DataGridView1.Columns(9).Width = (DataGridView1.Width * 7) / 100
        DataGridView1.Columns(10).Width = (DataGridView1.Width * 7) / 100
        DataGridView1.Columns(11).Width = (DataGridView1.Width * 5) / 100
        DataGridView1.Columns(12).Width = (DataGridView1.Width * 8) / 100
L0:
    End Sub
    ''' <summary>
    ''' Each call fills an unbound grid: it fixes the column count, adds one row built from the five
    ''' arguments converted to strings, and reapplies the row styling and widths.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pInvoceID As Integer, ByVal pInvoiceNo As Integer, ByVal pInvoiceDate As Date, ByVal pInvAmt As Integer)
        DataGridView1.ColumnCount = 4

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)
        Dim s As String()
        s = {lSr, pInvoceID, pInvoiceNo, pInvoiceDate, pInvAmt}
        DataGridView1.Rows.Add(s)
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

        DataGridView1.Columns(0).Width = (DataGridView1.Width * 10) / 100
        DataGridView1.Columns(1).Width = (DataGridView1.Width * 20) / 100
        DataGridView1.Columns(2).Width = (DataGridView1.Width * 20) / 100
        DataGridView1.Columns(3).Width = (DataGridView1.Width * 10) / 100
        DataGridView1.Columns(4).Width = (DataGridView1.Width * 10) / 100
    End Sub
    ''' <summary>
    ''' Adds Val of each row's column 3 into the local lTotal. Val returns 0 for text that does not
    ''' start with a number.
    ''' </summary>
    Private Sub CalListTotal()
        On Error Resume Next
        Dim lTotal As Double
        lTotal = 0
        Dim I As Integer
        For I = 1 To DataGridView1.Rows.Count
            lTotal = lTotal + Val(DataGridView1.Rows(I).Cells(3).Value)
        Next

    End Sub
    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()

    End Sub
    ''' <summary>
    ''' Opens the details form without setting lIPDID, and disposes of it once the modal dialog
    ''' closes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objForm As New frmIPDDetails
        objForm.ShowDialog()
        objForm.Dispose()
    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Reruns the query with the current picker range.
    ''' </summary>
    Private Sub cmdShow_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Call ShowInvoiceList()
    End Sub

    ''' <summary>
    ''' Fits the form into frmMain's height minus its header and Panel9, stretches the grid to fill
    ''' what remains, and then rescales the columns to the new grid width.
    ''' </summary>
    Private Sub frmIPDRegister_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Any failure here skips the remaining resize steps rather than raising an error.
        On Error GoTo L0
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        DataGridView1.Width = Me.Width - 20
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - lblHdr.Height - 20
        Call SetColWidth()
L0:
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' A negative row index means the header was clicked, so there is no admission to act on.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 13 Then
            ' The IPDID comes from hidden column 0; Val turns a missing or non-numeric value into
            ' 0.
            PdfReports.PrintHtmlIPDBill(CLng(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)), 0)

            Exit Sub
        End If

        ' Clicking the Status cell opens the details form modally for that admission. The list is
        ' then reloaded so changed amounts or status show up.
        If e.ColumnIndex = 12 Then
            Dim objfrm As New frmIPDDetails
            objfrm.lIPDID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            objfrm.ShowDialog()
            objfrm.Dispose()
            Call ShowInvoiceList()
        End If

    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the admission form in frmMode 1 as a modal dialog. The list is not reloaded
    ''' afterwards, so a new admission appears only after Show is pressed.
    ''' </summary>
    Private Sub cmdNewVisit_Click(sender As Object, e As EventArgs) Handles cmdNewVisit.Click
        Dim objfrm As New frmIPDAddmission
        objfrm.frmMode = 1
        objfrm.ShowDialog()
        objfrm.Dispose()
    End Sub
End Class
