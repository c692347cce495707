''' <summary>
''' Lists outpatient bill payments for a date range in a grid, with a total count and amount, and
''' lets the user print or create bills. On load, the caller's public fields choose the dates and
''' the preselected department and consultant. ShowList builds and runs the query, styles the grid,
''' appends a Print button column and then calls CalListTotal, which reads the grid it has just
''' filled. Clicking Print passes the hidden payment id of that row to the bill printer. After
''' either billing dialog closes, ShowList runs again so the list reflects what was saved.
''' </summary>
Public Class frmOPDBillList

    ''' <summary>
    ''' Shared scratch buffer for SQL text, overwritten by each method that builds a query.
    ''' </summary>
    Dim StrSql As String
    ''' <summary>
    ''' Department id the caller sets before showing the form; it is selected in the department
    ''' combo and filters the consultant combo.
    ''' </summary>
    Public lAcCatId As Long
    ''' <summary>
    ''' Consultant id the caller may set; 0 leaves the consultant combo enabled with nothing
    ''' preselected.
    ''' </summary>
    Public lAcTypeId As Long
    ''' <summary>
    ''' Zero means the date pickers start at today; any other value makes them take lFromDate and
    ''' lToDate instead.
    ''' </summary>
    Public lCalledFromDashboard As Int16

    Private Sub frmOPDBillList_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        If lCalledFromDashboard = 0 Then
            dtpkFrom.Value = Now.Date
            dtpkTo.Value = Now.Date
        Else
            dtpkFrom.Value = lFromDate
            dtpkTo.Value = lToDate

        End If
        ' The department combo must be filled before its SelectedValue can match lAcCatId.
        PoplateCombos()
        CmbAcCat.SelectedValue = lAcCatId
        ' Fills the consultants for the caller's department so that the lAcTypeId selection below
        ' can find its item.
        PoplateAcType(lAcCatId)
        If lAcTypeId = 0 Then
            cmbAcType.Enabled = True
        Else
            cmbAcType.SelectedValue = lAcTypeId

        End If
        cmbAcType.SelectedValue = lAcTypeId

        ' The first load shows data at once, using the dates chosen above.
        ShowList(dtpkFrom.Value, dtpkTo.Value)
    End Sub

    Private Sub cmdShow_Click(sender As System.Object, e As System.EventArgs) Handles cmdShow.Click
        ShowList(dtpkFrom.Value, dtpkTo.Value)
    End Sub
    Private Sub PoplateCombos()


        StrSql = "Select DeptID,DeptName From DepartmentMaster ORDER BY DeptName "
        objFun.FillCombo(StrSql, CmbAcCat, "DeptName", "DeptID")


    End Sub

    Private Sub CmbAcCat_GotFocus(sender As System.Object, e As System.EventArgs)
        SendKeys.Send("{F4}")
    End Sub
    Private Sub PoplateAcType(ByVal pCatID As Long)
        ' Prefix and name are joined with a single space into CName, which is both the displayed
        ' text and the sort key.
        StrSql = "SELECT  CONSULTANTID,CONCAT( Prefix ,' ',CONSULTANTNAME) AS CName"
        StrSql = StrSql & " FROM consultantmaster  "
        ' The department id is concatenated into the SQL text as a number through Val.
        StrSql = StrSql & " Where deptid=" & Val(pCatID) & " Order by CName"
        objFun.FillCombo(StrSql, cmbAcType, "CName", "CONSULTANTID")
    End Sub

    Private Sub CmbAcCat_LostFocus(sender As System.Object, e As System.EventArgs)
        If Val(CmbAcCat.SelectedValue) > 0 Then
            PoplateAcType(Val(CmbAcCat.SelectedValue))
        End If
    End Sub

    ''' <summary>
    ''' The date range applied in the query comes from the two pickers themselves.
    ''' </summary>
    Private Sub ShowList(ByVal pFromDate As Date, pToDate As Date, Optional ByVal pAcCatId As Long = 0, Optional pAcTypeId As Long = 0)
        Dim dt As New DataTable
        Dim bt As DataGridViewButtonColumn
        ' Clearing first removes the Print button column added by the previous call, so exactly
        ' one Print column follows the data columns at index 8.
        DataGridView1.Columns.Clear()

        StrSql = " select PD.PAYMENTID,opdsrno as OPDNo,OLDRECEIPTNO as ReceiptNo,opddate as OP_Date,PatientName, "
        StrSql = StrSql & " P.address1 as Address ,ConsultantName as Dr_Name,PaidAmount  "
        StrSql = StrSql & " from OPDHeader OH,PaymentDetail PD,PatientMaster P,"
        StrSql = StrSql & " ConsultantMaster C,DEPARTMENTMASTER D "
        ' Each join also matches BranchID, so a header only pairs with patient, department,
        ' consultant and payment rows of its own branch.
        StrSql = StrSql & "  where OH.PatientID = P.PatientID And OH.Branchid = P.Branchid"
        StrSql = StrSql & "  AND OH.DEPTID=D.DEPTID AND OH.BRANCHID=D.BRANCHID "
        StrSql = StrSql & "  and OH.drinchargeid=C.consultantid and oh.branchid=c.branchid "
        ' Cancelled visits are dropped; a null status counts as not cancelled, and the same holds
        ' for lab billing below.
        StrSql = StrSql & " AND  ( OH.OPDCANCELSTATUS=0 or OH.OPDCANCELSTATUS is null )  "
        StrSql = StrSql & "  and Oh.OPdID=Pd.transid and Oh.branchid=PD.branchid   "
        StrSql = StrSql & "  and ( IsLabBilling = 0 or IsLabBilling is null) "
        ' Both bounds are inclusive and are compared as yyyy/MM/dd text, so a one-day range shows
        ' that single day's bills.
        StrSql = StrSql & " AND OH.opddate >='" & Format(dtpkFrom.Value, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " And OH.opddate <='" & Format(dtpkTo.Value, "yyyy/MM/dd") & "'"

        StrSql = StrSql & "  ORDER BY OLDRECEIPTNO"

        dt = objFun.GetDataTable(StrSql)


        ' With no blank new-row, Rows.Count equals the number of fetched records, which the totals
        ' rely on.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dt

        ' Column 0 is PAYMENTID; it is hidden but still read when Print is clicked.
        DataGridView1.Columns(0).Visible = False

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim rowPadding As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = rowPadding
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False 'make column width non resizable 
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.RowHeadersVisible = False
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)

        bt = New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(bt)
        bt.HeaderText = "Print"
        bt.Text = "Print"
        bt.Name = "Print"
        bt.UseColumnTextForButtonValue = True

        ' Widths are percentages of the current grid width. For example, a 1000-pixel grid gives
        ' columns 1 to 3 a width of 100 each, column 4 a width of 150 and column 5 a width of 200.
        ' They are set only here, so a later resize does not rescale them until the list is shown
        ' again.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 10 / 100



        ' Runs after binding because it sums the cells of the grid, not the DataTable.
        CalListTotal()
    End Sub
    Private Sub FillGridItems(lSr As Integer, pInvoceID As Integer, pInvoiceNo As Integer, pInvoiceDate As Date, pInvAmt As Integer)


        ' Builds rows by hand instead of binding, with its own column widths and font.
        DataGridView1.ColumnCount = 4

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim rowPadding As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = rowPadding
        objFun.SetGridRowHeight(DataGridView1)

        Dim row As String() = New String() {lSr, pInvoceID, pInvoiceNo, pInvoiceDate, pInvAmt}
        ' Add the row to the grid view
        DataGridView1.Rows.Add(row)


        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False 'make column width non resizable 
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Arial Narrow", 10)

        DataGridView1.Columns(0).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100

    End Sub

    ''' <summary>
    ''' Sums column 7 (PaidAmount) over every row. Val turns empty or non-numeric cells into 0, so
    ''' amounts of 150 and 200.5 plus an empty cell total 350.5. On Error Resume Next lets the label
    ''' still be set if a cell read fails.
    ''' </summary>
    Private Sub CalListTotal()
        On Error Resume Next
        Dim lAmt As Double = 0
        Dim j As Integer
        For j = 0 To DataGridView1.Rows.Count - 1
            lAmt += Val(DataGridView1.Rows(j).Cells(7).Value())
        Next


        lblCount.Text = "Total Count :  " & DataGridView1.Rows.Count & "   Total Amount :   " & objFun.FCurrency(CStr(lAmt))
    End Sub



    ''' <summary>
    ''' Bound to the Close button, so it closes the list.
    ''' </summary>
    Private Sub cmdSendAlert_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' A negative row index is a header click, which has no payment to print.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 9 Then

            ' The hidden PAYMENTID in column 0 identifies the bill to print.
            PrintHtmlOPDBill(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value), 0)

        ElseIf e.ColumnIndex = 8 AndAlso e.RowIndex >= 0 Then
            PrintHtmlOPDBill(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value), 0)
        End If

    End Sub

    Private Sub frmOPDBillList_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        ' Fits the form between the main window's header panel and Panel9, then sizes the grid to
        ' the space left after the panels and header label, with a 20-pixel margin.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        Panel3.Width = Panel1.Width
        DataGridView1.Width = Me.Width - 20
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - Panel3.Height - lblHdr.Height - 20
    End Sub

    ''' <summary>
    ''' Bound to the New Visit button. It opens the billing form modally in Mode 1 and reloads the
    ''' list once that form closes.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles cmdNewVisit.Click
        Dim pfrmOPDBilling As New frmOPDBillingNew
        pfrmOPDBilling.Mode = 1
        pfrmOPDBilling.ShowDialog()
        pfrmOPDBilling.Dispose()
        ShowList(dtpkFrom.Value, dtpkTo.Value)


    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub cmdRevisit_Click(sender As System.Object, e As System.EventArgs)
        Dim pRegistration As New frmRegistration
        pRegistration.REGTag = "O"
        pRegistration.lblHdr.Text = "Patient Re-Visit Entry"
        pRegistration.frmMode = 1
        pRegistration.ShowDialog()
        pRegistration.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the same billing form with IsLabBilling set to 1. The refresh reuses ShowList, whose
    ''' query keeps only rows with IsLabBilling 0 or null.
    ''' </summary>
    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim pfrmOPDBilling As New frmOPDBillingNew
        pfrmOPDBilling.IsLabBilling = 1
        pfrmOPDBilling.Mode = 1
        pfrmOPDBilling.ShowDialog()
        pfrmOPDBilling.Dispose()
        ShowList(dtpkFrom.Value, dtpkTo.Value)
    End Sub
End Class
