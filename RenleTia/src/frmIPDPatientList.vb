''' <summary>
''' Shows a filterable list of inpatient admissions that are not discharged, joined with patient,
''' department and doctor data, and lets the user open an admission's details or its admission form
''' from the grid. Load fills the department combo, selects the preset department in lAcCatId, loads
''' that department's doctors and selects lAcTypeId before the first query. ShowInvoiceList builds
''' the SQL from the current combo selections, binds the result and appends two image columns whose
''' positions (8 and 9) the cell-click handler relies on. After each child dialog closes, the list
''' is re-queried. The form's height follows the main form's layout on every resize.
''' </summary>
Public Class frmIPDPatientList
    Dim StrSql As String
    ''' <summary>
    ''' Set by the caller before the form loads, because Load reads it to preselect the department
    ''' and load its doctors.
    ''' </summary>
    Public lAcCatId As Long
    ''' <summary>
    ''' Set by the caller before the form loads, because Load reads it to preselect the doctor.
    ''' </summary>
    Public lAcTypeId As Long
    Private Sub cmdShow_Click(sender As System.Object, e As System.EventArgs)

        ShowInvoiceList()

    End Sub
    Private Sub PoplateCombos()
        StrSql = "Select DeptID,DeptName From DepartmentMaster ORDER BY DeptName "
        objFun.FillCombo(StrSql, CmbAcCat, "DeptName", "DeptID")
    End Sub
    Private Sub CmbAcCat_GotFocus(sender As Object, e As System.EventArgs)
        ' Sending F4 drops the combo list open as soon as it gets focus.
        SendKeys.Send("{F4}")
    End Sub
    Private Sub PoplateAcType(pCatID As Long)
        ' The display text is the prefix and name joined by a space, and the value is
        ' CONSULTANTID. Rows are limited to the given department and sorted by that display text.
        StrSql = "SELECT  CONSULTANTID,CONCAT( Prefix ,' ',CONSULTANTNAME) AS CName"
        StrSql = StrSql & " FROM consultantmaster  "
        StrSql = StrSql & " Where deptid=" & Val(pCatID) & " Order by CName"
        objFun.FillCombo(StrSql, cmbAcType, "CName", "CONSULTANTID")
    End Sub

    Private Sub CmbAcCat_LostFocus(sender As Object, e As System.EventArgs)
        ' Doctors are reloaded only when a department is chosen, so leaving the combo empty keeps
        ' the current doctor list.
        If Val(CmbAcCat.SelectedValue) > 0 Then
            PoplateAcType(Val(CmbAcCat.SelectedValue))
        End If
    End Sub

    Private Sub ShowInvoiceList(Optional ByVal pAcCatId As Long = 0, Optional ByVal pAcTypeId As Long = 0)
        Dim dt As New DataTable

        DataGridView1.Columns.Clear()
        ' Selected columns come back in this order: IPDID, IPDNO, Date, PName, Guardian,
        ' ContactNo, Department, Dr_Name. They take grid indices 0 to 7, and the width and click
        ' code below depend on that order.
        StrSql = " SELECT IH.IPDID,IH.IPDNO,concat( DATE_FORMAT(IH.IPDDATE,'%d-%m-%Y'),' ',IH.IPDTIME) as Date, CONCAT_WS( ' ',P.`AGEYRS`,   p.prefix  ,Patientname) AS PName, "
        StrSql = StrSql & " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS Guardian, mobileno as ContactNo,D.deptname AS Department,CONCAT( c.Prefix ,' ',CONSULTANTNAME) AS Dr_Name"
        StrSql = StrSql & " FROM  ipdheader IH,PatientMaster P,departmentmaster D,"
        StrSql = StrSql & " consultantmaster C "
        ' Each join also matches branchid, so a patient, department or doctor is linked only
        ' within the admission's own branch.
        StrSql = StrSql & " WHERE IH.Patientid=P.`PatientID` AND IH.branchid=P.Branchid"
        StrSql = StrSql & " AND IH.deptid=D.deptid AND IH.branchid=D.branchid"
        StrSql = StrSql & " AND IH.`DRINCHARGEID`=C.`CONSULTANTID` AND IH.Branchid=C.Branchid"

        ' Filters come from the combos' current values rather than the optional parameters. A
        ' value of 0 or less adds no condition, so an empty selection lists all departments or
        ' doctors.
        If Val(CmbAcCat.SelectedValue) > 0 Then
            StrSql = StrSql & " AND IH.deptid=" & Val(CmbAcCat.SelectedValue) & ""
        End If
        If Val(cmbAcType.SelectedValue) > 0 Then
            StrSql = StrSql & " AND IH.drinchargeid=" & Val(cmbAcType.SelectedValue) & ""
        End If
        ' Only admissions whose discharge flag is null or 'N' are listed.
        StrSql = StrSql & " and (DISCHARGEFLAG is null or DISCHARGEFLAG='N')"
        StrSql = StrSql & "  ORDER BY IH.IPDNO"

        dt = objFun.GetDataTable(StrSql)

        ' This is turned off before binding, so Rows.Count below counts data rows only and no
        ' blank new-row line.
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dt
        lblCount.Text = "Total Count : " & DataGridView1.Rows.Count

        ' IPDID stays in the hidden column 0 so the click handler can read it from the selected
        ' row.
        DataGridView1.Columns(0).Visible = False

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim pad As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = pad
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
        DataGridView1.DefaultCellStyle.Font = (New Font("Segoe UI", 10))
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.RowHeadersVisible = False
        DataGridView1.BorderStyle = BorderStyle.None
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(2, 150, 169)
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)

        ' These two image columns are added after the eight bound columns and land at indices 8
        ' and 9, which the CellContentClick handler tests.
        Dim column_edit As New DataGridViewImageColumn
        DataGridView1.Columns.Add(column_edit)
        column_edit.HeaderText = "IPD Details"
        column_edit.Name = "IPD Details"
        column_edit.Image = My.Resources.edit
        column_edit.FillWeight = 10
        column_edit.Width = 10
        column_edit.ToolTipText = "View Details"
        column_edit.ImageLayout = DataGridViewImageCellLayout.Zoom

        Dim column_IPd As New DataGridViewImageColumn
        DataGridView1.Columns.Add(column_IPd)
        column_IPd.HeaderText = "IPD"
        column_IPd.Name = "IPD"
        column_IPd.Image = My.Resources.details
        column_IPd.ToolTipText = "View IPD"
        column_IPd.ImageLayout = DataGridViewImageCellLayout.Zoom


        ' Widths are percentages of the current grid width and add up to 92 percent. With a
        ' 1000-pixel grid, column 1 gets 70 pixels and columns 4, 6 and 7 get 150 pixels each.
        DataGridView1.Columns(1).Width = (DataGridView1.Width * 7 / 100)
        DataGridView1.Columns(2).Width = (DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(3).Width = (DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(4).Width = (DataGridView1.Width * 15 / 100)
        DataGridView1.Columns(5).Width = (DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(6).Width = (DataGridView1.Width * 15 / 100)
        DataGridView1.Columns(7).Width = (DataGridView1.Width * 15 / 100)
        DataGridView1.Columns(8).Width = (DataGridView1.Width * 5 / 100)
        DataGridView1.Columns(9).Width = (DataGridView1.Width * 5 / 100)

        CalListTotal()

    End Sub

    ''' <summary>
    ''' Builds a grid by hand, one row per call, from the given values converted to strings, and
    ''' applies the same styling as ShowInvoiceList but with a narrower font.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pInvoceID As Integer, ByVal pInvoiceNo As Integer, ByVal pInvoiceDate As Date, ByVal pInvAmt As Integer)

        DataGridView1.ColumnCount = 4
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim pad As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = pad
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
        DataGridView1.DefaultCellStyle.Font = (New Font("Arial Narrow", 10))

        DataGridView1.Columns(0).Width = (DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(1).Width = (DataGridView1.Width * 20 / 100)
        DataGridView1.Columns(2).Width = (DataGridView1.Width * 20 / 100)
        DataGridView1.Columns(3).Width = (DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(4).Width = (DataGridView1.Width * 10 / 100)

    End Sub
    Private Sub CalListTotal()
        ' Any runtime error in the loop is ignored and execution carries on with the next
        ' statement.
        On Error Resume Next
        Dim nAmt As Double
        Dim iIndex As Integer
        nAmt = 0

        For iIndex = 1 To DataGridView1.Rows.Count
            ' Val reads only the leading number of the cell text, so a cell like "45 Mr A" adds 45
            ' and text with no leading number adds 0.
            nAmt = nAmt + Val(DataGridView1.Rows.Item(iIndex).Cells(3).Value)
        Next

    End Sub
    Private Sub cmdSendAlert_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        ' Opens the details dialog without setting lIPDID, unlike the grid handler.
        Dim frmDetails As New frmIPDDetails
        frmDetails.ShowDialog()
        frmDetails.Dispose()
    End Sub

    Private Sub CmbAcCat_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub cmdShow_Click_1(sender As System.Object, e As System.EventArgs) Handles cmdShow.Click
        ShowInvoiceList()

    End Sub
    Private Sub frmIPDPatientList_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        ' Height is taken from the main form minus its header panel and Panel9, so the list fills
        ' the space between them.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        DataGridView1.Width = Me.Width - 20
        ' Grid height is what remains after the two panels, the header label and a 20-pixel
        ' margin.
        DataGridView1.Height = Me.Height - Panel1.Height - Panel2.Height - lblHdr.Height - 20

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        On Error Resume Next
        ' Column 9 is the "IPD" image column and column 8 is "IPD Details". Both read the
        ' admission id from hidden column 0 and re-query the list after the dialog closes.
        If e.ColumnIndex = 9 Then
            Dim frmIpdAddMissionForm As New frmIPDAddmission
            ' Mode 2 is used together with an existing IPDID taken from the grid.
            frmIpdAddMissionForm.frmMode = 2
            frmIpdAddMissionForm.lIPDID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frmIpdAddMissionForm.ShowDialog()
            frmIpdAddMissionForm.Dispose()
            ShowInvoiceList()
        ElseIf e.ColumnIndex = 8 Then
            Dim frmIpdDetailForm As New frmIPDDetails
            frmIpdDetailForm.lIPDID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frmIpdDetailForm.ShowDialog()
            frmIpdDetailForm.Dispose()
            ShowInvoiceList()
        End If
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdNewVisit_Click(sender As System.Object, e As System.EventArgs) Handles cmdNewVisit.Click
        Dim frmIpdAddMissionForm As New frmIPDAddmission
        ' Mode 1 is used with no IPDID set, and the list is not re-queried after this dialog
        ' closes.
        frmIpdAddMissionForm.frmMode = 1
        frmIpdAddMissionForm.ShowDialog()
        frmIpdAddMissionForm.Dispose()
    End Sub

    Private Sub frmIPDPatientList_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        PoplateCombos()
        ' The department must be selected before PoplateAcType so the doctor list matches it.
        ' ShowInvoiceList then filters by both combos.
        CmbAcCat.SelectedValue = lAcCatId
        PoplateAcType(lAcCatId)
        If lAcTypeId = 0 Then
            cmbAcType.Enabled = True
        Else
            cmbAcType.SelectedValue = lAcTypeId
        End If
        cmbAcType.SelectedValue = lAcTypeId
        ShowInvoiceList()
    End Sub
End Class
