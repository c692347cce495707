''' <summary>
''' Lists patient registrations for a date range in a grid. The list can be narrowed by department,
''' consultant, mobile number, UHID and consultation status. Load sets the dates and fills the
''' combos, then calls ShowInvoiceList, which rebuilds the grid from a MySQL query and adds Label,
''' View and Print button columns. SetColWidth and CalListTotal run after each rebuild. Grid clicks
''' and the toolbar buttons open registration, IPD admission, billing and print routines by
''' registration id, and each registration dialog reruns the list when it closes. Every query is
''' built in the shared StrSql field.
''' </summary>
Public Class frmRegList

    ''' <summary>
    ''' Scratch buffer for SQL text, reused by each query method, so its content only matters within
    ''' one call.
    ''' </summary>
    Dim StrSql As String
    ''' <summary>
    ''' Department id chosen before the form is shown; Load uses it to preselect the department
    ''' combo and load its consultants.
    ''' </summary>
    Public lAcCatId As Long
    Public lAcTypeId As Long
    ''' <summary>
    ''' When zero, both date pickers start at today; any other value takes the range from lFromDate
    ''' and lToDate.
    ''' </summary>
    Public lCalledFromDashboard As Short
    ''' <summary>
    ''' Read once in Load from the NewERAOPDLabel setting; a value above zero sends label clicks to
    ''' PrintHtmlRegLableNEWERA.
    ''' </summary>
    Dim lNewERAFormat As Integer

    Private Sub frmRegList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If lCalledFromDashboard = 0 Then
            dtpkFrom.Value = Now.Date
            dtpkTo.Value = Now.Date
        Else
            dtpkFrom.Value = lFromDate
            dtpkTo.Value = lToDate

        End If

        ' The department combo must be filled before its SelectedValue is set, and the consultant
        ' list is then built for that department.
        Call PoplateCombos()
        CmbAcCat.SelectedValue = lAcCatId

        Call PoplateAcType(lAcCatId)

        ' A nonzero consultant id preselects that consultant; a zero id leaves the combo enabled
        ' for the user to choose.
        If lAcTypeId = 0 Then
            cmbAcType.Enabled = True
        Else
            cmbAcType.SelectedValue = lAcTypeId
        End If

        cmbAcType.SelectedValue = (lAcTypeId)
        ' Val turns a missing or non-numeric setting into 0, which selects the standard label
        ' format.
        lNewERAFormat = Val(IPDDEFAULTValue("NewERAOPDLabel"))

        Call ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)

    End Sub
    Private Sub PoplateCombos()
        StrSql = "Select DeptID,DeptName From DepartmentMaster ORDER BY DeptName "
        objFun.FillCombo(StrSql, CmbAcCat, "DeptName", "DeptID")

    End Sub

    Private Sub CmbAcCat_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        SendKeys.Send("{F4}")
    End Sub

    ''' <summary>
    ''' Fills the consultant combo with consultants of one department, shown as prefix plus name and
    ''' keyed by consultant id. A department id of 0 matches no rows in a normal key column, so the
    ''' list comes back empty.
    ''' </summary>
    Private Sub PoplateAcType(ByVal pCatID As Long)

        StrSql = "SELECT  CONSULTANTID,CONCAT( Prefix ,' ',CONSULTANTNAME) AS CName"
        StrSql = StrSql & " FROM consultantmaster  "
        StrSql = StrSql & " Where deptid=" & Val(pCatID) & " Order by CName"

        objFun.FillCombo(StrSql, cmbAcType, "CName", "CONSULTANTID")

    End Sub

    ''' <summary>
    ''' Rebuilds the grid from scratch. The query takes its filters from the combos, text boxes and
    ''' date pickers on the form. Rows are copied into ten named text columns, and the three action
    ''' columns are then appended.
    ''' </summary>
    Private Sub ShowInvoiceList(ByVal pFromDate As Date, ByVal pToDate As Date, Optional ByVal pAcCatId As Long = 0, Optional ByVal pAcTypeId As Long = 0)

        On Error GoTo L0
        Dim DtFaxMaster As New DataTable

        ' Clearing the columns first keeps repeated calls from stacking extra button columns.
        Me.DataGridView1.Columns.Clear()

        DataGridView1.ColumnCount = 10

        DataGridView1.Columns(0).Name = "RegID"
        DataGridView1.Columns(1).Name = "OPD No"
        DataGridView1.Columns(2).Name = "Date"
        DataGridView1.Columns(3).Name = "UHID "
        DataGridView1.Columns(4).Name = "Patient Name"
        DataGridView1.Columns(5).Name = "Mobile No."
        DataGridView1.Columns(6).Name = "Dept."
        DataGridView1.Columns(7).Name = "Consultant"
        DataGridView1.Columns(8).Name = "Amount"
        DataGridView1.Columns(9).Name = "OPD Billing"


        StrSql = "SELECT RegId,RegSrNo  ,DATE_FORMAT(regdate,'%d-%m-%Y') as OPDate,P.PatientID as UHID,CONCAT(p.prefix ,' ',Patientname) AS 'PName',"
        StrSql = StrSql & "  mobileno as 'Mobile',d.deptname,CONCAT( c.Prefix ,' ',CONSULTANTNAME) AS 'Consultant',RegAmount as Amount, "
        ' The OPD Billing column is a correlated subquery that sums the patient's paid amounts in
        ' the same branch. It counts only OPD bills dated today, whatever date range is chosen.
        StrSql = StrSql & " ( SELECT SUM(paidamt) FROM opdheader WHERE opdheader.patientid=r.patientid and opdheader.branchid=r.branchid"
        StrSql = StrSql & " AND opddate='" & Format(Now.Date.ToString("yyyy/MM/dd"), "") & "'"
        StrSql = StrSql & " GROUP BY patientid ) As 'OPD Billing'"
        StrSql = StrSql & " FROM registration  r,patientmaster p,consultantmaster c,departmentmaster d"
        StrSql = StrSql & " WHERE r.patientid = p.PatientID And r.branchid = p.branchid "
        StrSql = StrSql & " And r.deptid=d.deptid and r.drinchargeid=c.consultantid"
        ' A null cancel flag is treated as not cancelled, so those rows stay in the list.
        StrSql = StrSql & " And (R.REGCANCEL=0 OR R.REGCANCEL is null) "


        ' A selection of zero or none adds no filter, so all departments or all consultants are
        ' listed.
        If Val(CmbAcCat.SelectedValue) > 0 Then
            StrSql = StrSql & " AND r.deptid=" & Val(CmbAcCat.SelectedValue) & ""
        End If
        If Val(cmbAcType.SelectedValue) > 0 Then
            StrSql = StrSql & " AND r.drinchargeid=" & Val(cmbAcType.SelectedValue) & ""
        End If
        ' The mobile filter applies only from four characters up, and the UHID filter from two.
        ' Both are escaped and matched as substrings with LIKE.
        If Len(txtMobile.Text) > 3 Then
            StrSql = StrSql & " And mobileno like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtMobile.Text)) & "%'"
        End If


        If Len(txtUHID.Text) > 1 Then
            StrSql = StrSql & " And P.PATIENTID like '%" & MySql.Data.MySqlClient.MySqlHelper.EscapeString(Trim(txtUHID.Text)) & "%'"
        End If

        ' Only the first letter of the status text matters: P lists pending consultations (flag
        ' 0), C lists completed ones (flag 1), and anything else lists both.
        If Mid(cmbStatus.Text, 1, 1) = "P" Then
            StrSql = StrSql & " AND r.Consultationdone=0 "
        ElseIf Mid(cmbStatus.Text, 1, 1) = "C" Then
            StrSql = StrSql & " AND r.Consultationdone=1 "
        End If

        ' Both bounds are inclusive and formatted as yyyy/MM/dd. Picking the same day for From and
        ' To lists that single day.
        StrSql = StrSql & " AND RegDate >='" & Format(dtpkFrom.Value, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " And RegDate <='" & Format(dtpkTo.Value, "yyyy/MM/dd") & "'"

        StrSql = StrSql & "  ORDER BY RegNo desc"

        Dim lCnt As Integer

        DtFaxMaster = objFun.GetDataTable(StrSql)
        If DtFaxMaster.Rows.Count > 0 Then
            For lCnt = 0 To DtFaxMaster.Rows.Count - 1
                ' Values are added in the same order as the ten column names above, so column 0
                ' holds RegId, which every click handler reads.
                DataGridView1.Rows.Add(DtFaxMaster.Rows(lCnt)("RegId"), DtFaxMaster.Rows(lCnt)("RegSrNo"), DtFaxMaster.Rows(lCnt)("OPDate"), DtFaxMaster.Rows(lCnt)("UHID"), DtFaxMaster.Rows(lCnt)("PName"), DtFaxMaster.Rows(lCnt)("Mobile"), DtFaxMaster.Rows(lCnt)("DeptName"), DtFaxMaster.Rows(lCnt)("Consultant"), DtFaxMaster.Rows(lCnt)("Amount"), DtFaxMaster.Rows(lCnt)("OPD Billing"))
            Next

        End If


        ' The three action columns land at indexes 10, 11 and 12, and
        ' DataGridView1_CellContentClick relies on those positions.
        Dim dateCol As System.Windows.Forms.DataGridViewButtonColumn = New System.Windows.Forms.DataGridViewButtonColumn()

        Me.DataGridView1.Columns.Add(dateCol)

        dateCol.HeaderText = "Print Label"

        dateCol.Text = "Label"
        dateCol.Name = "Label"
        dateCol.UseColumnTextForButtonValue = True
        dateCol.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells

        dateCol.FlatStyle = FlatStyle.Flat

        dateCol.CellTemplate.Style.BackColor = Color.Crimson
        dateCol.CellTemplate.Style.ForeColor = Color.White
        dateCol.DisplayIndex = 10
        dateCol.UseColumnTextForButtonValue = True
        Dim dateCol1 As System.Windows.Forms.DataGridViewButtonColumn = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridView1.Columns.Add(dateCol1)

        dateCol1.HeaderText = " View "

        dateCol1.Text = " View  "
        dateCol1.Name = " View "
        dateCol1.DisplayIndex = 11
        dateCol1.UseColumnTextForButtonValue = True

        Dim dateCol2 As New DataGridViewImageColumn()
        Me.DataGridView1.Columns.Add(dateCol2)

        dateCol2.HeaderText = "Print"
        dateCol2.Name = "Print"
        dateCol2.Image = My.Resources.print

        dateCol2.FillWeight = 100


        dateCol2.MinimumWidth = 5
        dateCol2.ToolTipText = "Print Bill"
        dateCol2.Width = 80
        dateCol2.DisplayIndex = 12
        dateCol2.ImageLayout = DataGridViewImageCellLayout.Zoom


        ' Width and total are set only after all thirteen columns exist, because SetColWidth
        ' addresses index 12.
        Call objFun.SetGridFormatting(Me.DataGridView1, 0, 0)

        Call SetColWidth()
        Call CalListTotal()


        Exit Sub
L0:
        ' Any failure while querying or filling the grid is shown as a message box, and the rest
        ' of the method is skipped.
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Sizes columns as percentages of the grid width and hides the RegId column. The percentages
    ''' add up to 94. With a grid 1000 pixels wide, Patient Name gets 130 and Print gets 40. If the
    ''' action columns are missing, the error jumps to L0 and the method exits silently.
    ''' </summary>
    Private Sub SetColWidth()
        On Error GoTo L0

        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 7 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 13 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 9 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(10).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(11).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(12).Width = DataGridView1.Width * 4 / 100

        Exit Sub
L0:
    End Sub

    ''' <summary>
    ''' Totals column 9 (OPD Billing) over the grid rows and shows the sum with a row count. Val
    ''' turns empty or null cells into 0, and On Error Resume Next lets the loop continue past a
    ''' failing row index.
    ''' </summary>
    Private Sub CalListTotal()
        On Error Resume Next

        Dim lTotal As Double
        Dim lCnt As Integer

        lTotal = 0

        For lCnt = 0 To Me.DataGridView1.Rows.Count
            lTotal = lTotal + Val(DataGridView1.Rows(lCnt).Cells(9).Value)
        Next


        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count - 1 & " Total Amount: " & objFun.FCurrency(lTotal)

    End Sub

    
    ''' <summary>
    ''' Routes button clicks by column index using the RegId in hidden column 0. Clicks on header
    ''' cells (row index below 0) are ignored.
    ''' </summary>
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = 10 Then
            If lNewERAFormat > 0 Then
                Call PrintHtmlRegLableNEWERA(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value), 0)
            Else
                Call PrintHtmlRegLable(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value), 0)
            End If
        End If

        If e.ColumnIndex = 11 Then
            Dim frmRegistration As New frmRegistration

            frmRegistration.REGTag = "N"
            frmRegistration.lRegID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frmRegistration.frmMode = 2
            frmRegistration.ShowDialog()
            frmRegistration.Dispose()

            ' The list is rebuilt after the modal view closes, so edits made there appear in the
            ' grid.
            Call ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)

        End If

        ' Clicking either the Print image or the Date cell prints the registration receipt.
        If e.ColumnIndex = 12 Or e.ColumnIndex = 2 Then

            Call PrintHtmlRegReceipt(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value), 0)

        End If
    End Sub

    
    ''' <summary>
    ''' Fits the form to the main container minus Panel9, then resizes the grid to leave room for
    ''' the panels and header. Column widths are recomputed each time. Errors, such as a resize
    ''' before the grid has columns, go to L0 and are ignored.
    ''' </summary>
    Private Sub frmRegList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error GoTo L0
        Me.Height = frmMain.PanelContenar.Height - frmMain.Panel9.Height

        Panel1.Width = Me.Width
        Panel3.Width = Panel1.Width

        DataGridView1.Width = Me.Width - 20
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - Panel3.Height - lblHdr.Height - 20

        Call SetColWidth()


        Exit Sub
L0:

    End Sub

    ''' <summary>
    ''' Opens a new registration in mode 1, then reloads the list so the new entry shows.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewVisit.Click
        Dim frm As New frmRegistration

        frm.REGTag = "N"
        frm.frmMode = 1
        frm.ShowDialog()
        frm.Dispose()

        Call ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)

    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmdRevisit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIPDAdmission.Click

        Dim frm As New frmIPDAddmission

        ' The registration id is taken from the first selected cell, and no zero check is made
        ' here.
        frm.lRegID = Val(DataGridView1.SelectedCells(0).Value)

        frm.frmMode = 1
        frm.ShowDialog()
        frm.Dispose()


    End Sub

    Private Sub btnClose_Click_2(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        Call ShowInvoiceList(dtpkFrom.Value, dtpkTo.Value)
    End Sub

    ''' <summary>
    ''' The consultant list is refreshed only when a department is chosen. Clearing the department
    ''' keeps the previous consultants.
    ''' </summary>
    Private Sub CmbAcCat_LostFocus(sender As Object, e As EventArgs) Handles CmbAcCat.LostFocus
        If Val(CmbAcCat.SelectedValue) > 0 Then
            Call PoplateAcType(Val(CmbAcCat.SelectedValue))
        End If
    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles CmbAcCat.SelectedIndexChanged

    End Sub

    Private Sub cmdOPBilling_Click(sender As Object, e As EventArgs) Handles cmdOPBilling.Click
        On Error GoTo L0

        ' A missing or zero id in the first selected cell stops the action before the billing form
        ' opens.
        If Val(DataGridView1.SelectedCells(0).Value) = 0 Then
            MsgBox("Please select Patient from List", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim frmOPDBillingNew As New frmOPDBillingNew
        frmOPDBillingNew.lRegId = Val(DataGridView1.SelectedCells(0).Value)
        frmOPDBillingNew.Mode = 1
        frmOPDBillingNew.ShowDialog()
        frmOPDBillingNew.Dispose()

        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Opens the same billing form as cmdOPBilling_Click, but with IsLabBilling set to 1. Any error
    ''' exits without a message.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click
        On Error GoTo L0

        If Val(DataGridView1.SelectedCells(0).Value) = 0 Then
            MsgBox("Please select Patient from List", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim frmOPDBillingNew As New frmOPDBillingNew

        frmOPDBillingNew.IsLabBilling = 1

        frmOPDBillingNew.lRegId = Val(DataGridView1.SelectedCells(0).Value)
        frmOPDBillingNew.Mode = 1
        frmOPDBillingNew.ShowDialog()
        frmOPDBillingNew.Dispose()

        Exit Sub
L0:

    End Sub
End Class
