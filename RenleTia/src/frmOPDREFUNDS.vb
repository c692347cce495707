''' <summary>
''' Lists refund payments for a date range as one grid, drawing OPD visits, IPD admissions and
''' registrations into a single UNION query with optional department, consultant, mobile, UHID and
''' status filters. The caller may preset the department, consultant and dashboard flag before the
''' form loads. Load fills the department and consultant lists. Show then runs ShowInvoiceList,
''' which builds the SQL in the shared StrSql, binds the result, adds Print and View button columns,
''' sizes the columns and totals the refund amounts. Resizing the form re-applies the column widths,
''' and the other buttons open the refund entry form, export the grid to PDF or close.
''' </summary>
Public Class frmOPDREFUNDS
    ''' <summary>
    ''' Shared scratch buffer for every query this form builds; each builder overwrites it before
    ''' use.
    ''' </summary>
    Dim StrSql As String
    ''' <summary>
    ''' Department id chosen by the caller before the form is shown; Load selects it and loads its
    ''' consultants.
    ''' </summary>
    Public lAcCatId As Long
    Public lAcTypeId As Long
    ''' <summary>
    ''' Zero makes Load default both date pickers to today; any other value takes the range from
    ''' lFromDate and lToDate instead.
    ''' </summary>
    Public lCalledFromDashboard As Short
    Private Sub frmOPDREFUNDS_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If lCalledFromDashboard = 0 Then
            dtpkFrom.Value = Now.Date
            dtpkTo.Value = Now.Date
        Else
            dtpkFrom.Value = lFromDate
            dtpkTo.Value = lToDate
        End If
        PoplateCombos()
        CmbAcCat.SelectedValue = lAcCatId
        PoplateAcType(lAcCatId)
        ' A zero consultant id enables the consultant list so the user can pick one; otherwise the
        ' preset consultant is selected.
        If lAcTypeId = 0 Then
            cmbAcType.Enabled = True
        Else
            cmbAcType.SelectedValue = lAcTypeId
        End If
        cmbAcType.SelectedValue = lAcTypeId
    End Sub
    Private Sub PoplateCombos()
        ' Fills the department list, showing DeptName and keeping DeptID as the value that the
        ' filters and PoplateAcType read.
        StrSql = "Select DeptID,DeptName From DepartmentMaster ORDER BY DeptName "
        objFun.FillCombo(StrSql, CmbAcCat, "DeptName", "DeptID")

    End Sub
    Private Sub CmbAcCat_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' F4 opens the drop-down of a focused combo box, so the list appears as soon as it gets
        ' focus.
        SendKeys.Send("{F4}")
    End Sub
    Private Sub PoplateAcType(ByVal pCatID As Long)
        ' Each consultant is shown as prefix and name joined by a space, sorted on that text, with
        ' CONSULTANTID as the value used by the consultant filter.
        StrSql = "SELECT  CONSULTANTID,CONCAT( Prefix ,' ',CONSULTANTNAME) AS CName"
        StrSql = StrSql & " FROM consultantmaster  "
        StrSql = StrSql & " Where deptid=" & Val(pCatID) & " Order by CName"
        objFun.FillCombo(StrSql, cmbAcType, "CName", "CONSULTANTID")
    End Sub
    Private Function SqlText(ByVal pText As String) As String
        ' Doubles each backslash, then each single quote, so typed text stays inside a quoted SQL
        ' literal; for example a\b'c becomes a\\b''c.
        Return Replace(Replace(pText, "\", "\\"), "'", "''")
    End Function
    Private Sub ShowInvoiceList(ByVal pFromDate As Date, ByVal pToDate As Date, Optional ByVal pAcCatId As Long = 0, Optional ByVal pAcTypeId As Long = 0)
        ' Any error ends the listing with its message. The grid keeps whatever state it had
        ' reached.
        On Error GoTo L0
        Dim Col As DataGridViewButtonColumn
        Dim Col1 As DataGridViewButtonColumn

        Dim objRs As DataTable
        Dim lSrRefundTypeID As Long

        ' The refund payment type id comes from a stored default; Val turns a missing or
        ' non-numeric value into 0.
        lSrRefundTypeID = Val(IPDDEFAULTValue("REFUNDID"))
        objRs = New DataTable
        DataGridView1.Columns.Clear()

        ' Column aliases come from this first SELECT and name the columns of the whole UNION.
        ' Column 0 is the record id, hidden later, and column 4 holds the amount that CalListTotal
        ' sums.
        StrSql = " Select I.OPDID,OPDSRNO AS 'TRN No.',I.OPDdate as 'Date' ,concat(p.prefix,'-',PatientName) as 'Paitent Name', "
        StrSql = StrSql & " PaidAmount as 'Refund',OLDReceiptNo as 'Receipt No', concat(c.prefix,'-',consultantName) as 'Consultant',"
        StrSql = StrSql & " PANELNAME as Panel,username 'Login',IFNULL(cancelremarks,'N') as Remark "
        StrSql = StrSql & " from OPDHEADER I,PatientMaster P,PaymentDetail D,ConsultantMaster C,PAYMENTTYPEMASTER T ,"
        StrSql = StrSql & " PAYMENTMODE M,PANELMASTER N,UserMaster U "
        StrSql = StrSql & " where i.PatientID = p.PatientID And i.branchid = p.branchid "
        StrSql = StrSql & " and I.DRINCHARGEID=C.ConsultantID and I.BRANCHID=C.BRANCHID "
        StrSql = StrSql & " AND D.PAYMENTTYPEID=T.PYTTYPEID AND D.BRANCHID=T.BRANCHID AND D.PAYMENTMODEID=M.PYTMODEID  "
        StrSql = StrSql & " AND I.PANELID=N.PANELID AND I.BRANCHID=N.BRANCHID and d.userid=u.userid  "
        ' Dates are compared as yyyy/MM/dd text taken from the pickers, not from the parameters,
        ' and both ends are inclusive.
        StrSql = StrSql & " AND receiptdate >='" & Format(Me.dtpkFrom.Value, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " And receiptdate <='" & Format(Me.dtpkTo.Value, "yyyy/MM/dd") & "'"
        ' Payments are tied to the header through TransID, and cancelled rows (status C) are left
        ' out; a null status counts as not cancelled.
        StrSql = StrSql & " AND D.TransID=I.OPDID  and ifnull(cancelstatus,'N')<>'C' "
        StrSql = StrSql & " And d.PAYMENTTYPEID=" & lSrRefundTypeID & ""
        ' Plain UNION drops rows that are identical in every column across the three sources.
        StrSql = StrSql & " UNION Select I.IPDID,OLDIPDNO,I.IPDdate, concat(p.prefix,'-',PatientName) as 'Paitent Name', "
        StrSql = StrSql & " PaidAmount,OLDReceiptNo,concat(c.prefix,'-',consultantName) as 'Consultant',"
        StrSql = StrSql & " PANELNAME,username, IFNULL(cancelremarks,'N') as Remark "
        StrSql = StrSql & " from IPDHEADER I,PatientMaster P,PaymentDetail D,ConsultantMaster C,PAYMENTTYPEMASTER T ,"
        StrSql = StrSql & " PAYMENTMODE M,PANELMASTER N,UserMaster U "
        StrSql = StrSql & " where i.PatientID = p.PatientID And i.branchid = p.branchid "
        StrSql = StrSql & " and I.DRINCHARGEID=C.ConsultantID and I.BRANCHID=C.BRANCHID "
        StrSql = StrSql & " AND D.PAYMENTTYPEID=T.PYTTYPEID AND D.BRANCHID=T.BRANCHID AND D.PAYMENTMODEID=M.PYTMODEID  "
        StrSql = StrSql & " AND I.PANELID=N.PANELID AND I.BRANCHID=N.BRANCHID and d.userid=u.userid  "
        StrSql = StrSql & " AND receiptdate >='" & Format(Me.dtpkFrom.Value, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " And receiptdate <='" & Format(Me.dtpkTo.Value, "yyyy/MM/dd") & "'"
        StrSql = StrSql & " AND D.TransID=I.IPDID  and ifnull(cancelstatus,'N')<>'C' "
        StrSql = StrSql & "   And d.PAYMENTTYPEID=" & Val(lSrRefundTypeID) & ""

        StrSql = StrSql & " UNION"
        StrSql = StrSql & " Select I.REGID,REGSRNO,I.REGdate, concat(p.prefix,'-',PatientName) as 'Paitent Name', "
        StrSql = StrSql & " PaidAmount,OLDReceiptNo,concat(c.prefix,'-',consultantName) as 'Consultant',"
        StrSql = StrSql & " PANELNAME,username, IFNULL(cancelremarks,'N') as Remark "
        StrSql = StrSql & " from REGISTRATION I,PatientMaster P,PaymentDetail D,ConsultantMaster C,PAYMENTTYPEMASTER T ,"
        StrSql = StrSql & " PAYMENTMODE M,PANELMASTER N,UserMaster U "
        StrSql = StrSql & " where i.PatientID = p.PatientID And i.branchid = p.branchid "
        StrSql = StrSql & " and I.DRINCHARGEID=C.ConsultantID and I.BRANCHID=C.BRANCHID "
        StrSql = StrSql & " AND D.PAYMENTTYPEID=T.PYTTYPEID AND D.BRANCHID=T.BRANCHID AND D.PAYMENTMODEID=M.PYTMODEID  "
        StrSql = StrSql & " AND I.PANELID=N.PANELID AND I.BRANCHID=N.BRANCHID and d.userid=u.userid  "
        StrSql = StrSql & " AND receiptdate >='" & Format(Me.dtpkFrom.Value, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " And receiptdate <='" & Format(Me.dtpkTo.Value, "yyyy/MM/dd") & "'"
        StrSql = StrSql & " AND D.TransID=I.REGID  and ifnull(cancelstatus,'N')<>'C' "
        StrSql = StrSql & "   And d.PAYMENTTYPEID=" & Val(lSrRefundTypeID) & ""


        ' The department, consultant, mobile and UHID filters go into each of the three SELECTs.
        ' The status filter below follows the last SELECT, so it narrows only the registration
        ' refunds.
        Dim lFilter As String = ""
        ' Val reads 0 when nothing is selected, so the department and consultant filters apply
        ' only to positive ids.
        If Val(CmbAcCat.SelectedValue) > 0 Then
            lFilter = lFilter & " AND I.deptid=" & Val(CmbAcCat.SelectedValue) & ""
        End If
        If Val(cmbAcType.SelectedValue) > 0 Then
            lFilter = lFilter & " AND I.drinchargeid=" & Val(cmbAcType.SelectedValue) & ""
        End If
        ' Length is taken before trimming, so the mobile filter needs more than 3 characters and
        ' the UHID filter more than 1; both match anywhere in the value.
        If Len(txtMobile.Text) > 3 Then
            lFilter = lFilter & " And mobileno like '%" & SqlText(Trim(txtMobile.Text)) & "%'"
        End If
        If Len(txtUHID.Text) > 1 Then
            lFilter = lFilter & " And P.PATIENTID like '%" & SqlText(Trim(txtUHID.Text)) & "%'"
        End If
        ' The filter goes in front of each " UNION" and again at the end, so every SELECT receives
        ' it. For example, department 3 gives " AND I.deptid=3" three times, once per SELECT.
        StrSql = Replace(StrSql, " UNION", lFilter & " UNION") & lFilter
        ' Only the first letter of the status text counts: P keeps Consultationdone=0, C keeps 1,
        ' and anything else adds no condition.
        If Mid(cmbStatus.Text, 1, 1) = "P" Then
            StrSql = StrSql & " AND I.Consultationdone=0 "
        ElseIf Mid(cmbStatus.Text, 1, 1) = "C" Then
            StrSql = StrSql & " AND I.Consultationdone=1 "
        End If
        objRs = objFun.GetDataTable(StrSql)
        ' Disabling the blank new row keeps Rows.Count equal to the number of refunds shown.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = objRs
        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count
        DataGridView1.Columns(0).Visible = False
        objFun.SetGridFormatting(DataGridView1, 0, 0)


        ' Button columns are added after binding, so they sit after the ten data columns at
        ' indexes 10 and 11, which setColWidth sizes.
        Col = New DataGridViewButtonColumn
        DataGridView1.Columns.Add(Col)
        Col.HeaderText = " Print "
        Col.Text = " Print "
        Col.Name = " Print "
        Col.UseColumnTextForButtonValue = True

        Col.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        Col.FlatStyle = FlatStyle.Flat
        Col.CellTemplate.Style.BackColor = Color.Crimson
        Col.CellTemplate.Style.ForeColor = Color.White
        Col.UseColumnTextForButtonValue = True

        Col1 = New DataGridViewButtonColumn
        DataGridView1.Columns.Add(Col1)
        Col1.HeaderText = " View "
        Col1.Text = " View  "
        Col1.Name = " View "
        Col1.UseColumnTextForButtonValue = True

        setColWidth()
        ' Replaces the count-only label set above with the count plus the summed refund amount.
        CalListTotal()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    Private Sub setColWidth()
        ' Widths are percentages of the grid width and add up to 96 percent across columns 1 to
        ' 11, with hidden column 0 left out; at 1000 pixels, column 3 gets 150. If a column index
        ' is missing, for example when a resize comes before any listing, the first missing index
        ' jumps to L0 and the rest are skipped without a message.
        On Error GoTo L0
        DataGridView1.Columns(1).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(10).Width = DataGridView1.Width * 4 / 100
        DataGridView1.Columns(11).Width = DataGridView1.Width * 6 / 100
        Exit Sub
L0:

    End Sub
    ''' <summary>
    ''' Sets up a simple row layout with wrapping, padding and full-row selection, then adds one row
    ''' built from the five passed values.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pInvoceID As Integer, ByVal pInvoiceNo As Integer, ByVal pInvoiceDate As Date, ByVal pInvAmt As Integer)
        Dim items As String()

        DataGridView1.ColumnCount = 4
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        'Set the padding on all rows
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)

        ' The values are converted to strings to form the cell contents of the new row.
        items = New String() {lSr, pInvoceID, pInvoiceNo, pInvoiceDate, pInvAmt}

        DataGridView1.Rows.Add(items)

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

        DataGridView1.Columns.Item(0).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns.Item(1).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns.Item(2).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns.Item(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns.Item(4).Width = DataGridView1.Width * 10 / 100

    End Sub
    Private Sub CalListTotal()
        ' Resume Next lets a row that cannot be read be skipped while the loop carries on with the
        ' total.
        On Error Resume Next
        Dim TotalAmount As Double
        Dim i As Integer

        TotalAmount = 0

        For i = 0 To DataGridView1.Rows.Count
            ' Column 4 is the refund amount; Val reads an empty cell as 0, so refunds of 100 and
            ' 250.5 total 350.5.
            TotalAmount = TotalAmount + Val(DataGridView1.Rows(i).Cells(4).Value)
        Next i
        With lblCount
            .Text = "Total Count : " & DataGridView1.Rows.Count & " Total Amount: " & objFun.FCurrency(TotalAmount)
        End With
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub
    Private Sub frmOPDREFUNDS_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Height fills the main content panel minus the height of Panel9. The grid takes the space
        ' left after the three panels, the header and a 20-pixel margin, and the column widths are
        ' then worked out again for the new width.
        Me.Height = frmMain.PanelContenar.Height - frmMain.Panel9.Height
        Me.Panel1.Width = Me.Width
        Me.Panel3.Width = Me.Panel1.Width
        Me.DataGridView1.Width = Me.Width - 20
        Me.DataGridView1.Height = Me.Height - Me.Panel1.Height - Me.Panel2.Height - Me.Panel3.Height - lblHdr.Height - 20
        setColWidth()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewVisit.Click
        ' Opens the refund entry form as a modal dialog and disposes of it once closed. This list
        ' is not re-run, so Show must be pressed to see a new refund.
        Dim frmRefund As New frmOPDREFUND
        frmRefund.frmId = 1
        frmRefund.ShowDialog()
        frmRefund.Dispose()
    End Sub
    Private Sub btnClose_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ' The date arguments and zero ids are passed, but the query itself reads the pickers and
        ' combo boxes directly.
        ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value, 0, 0)
    End Sub

    Private Sub CmbAcCat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAcCat.LostFocus
        ' Reloads consultants only when a department with a positive id is chosen; otherwise the
        ' consultant list keeps its earlier items.
        If Val(CmbAcCat.SelectedValue) > 0 Then
            PoplateAcType(Val(CmbAcCat.SelectedValue))
        End If


    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbAcCat.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Exports whatever the grid currently holds, so the PDF matches the last listing shown.
        PdfReports.ExportDataGridviewToPDf(DataGridView1, 0, 1)
    End Sub
End Class
