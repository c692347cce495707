' Lists the services of the current branch (boid) in DataGridView1, optionally narrowed by
' department and by part of the service name. Load fills the department combo and then calls
' ShowUserList, as does the Show button. ShowUserList builds and runs the query, then passes each
' result row to FillGridItems, which sets up the columns and appends one grid row. Clicking a
' row's Edit button opens frmServiceAdd for that service's ID.
Imports MySql.Data.MySqlClient
Public Class frmServiceList
    Dim StrSql As String
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter

    Private Sub frmServiceList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo shows DeptName and carries DeptId as its value, which ShowUserList reads back
        ' as the department filter.
        StrSql = "Select DeptId,DeptName From DepartmentMaster Where Branchid=" & boid & "  order by DeptName"
        objFun.FillCombo(StrSql, cmbUserRole, "DeptName", "DeptId")
        setcontrol()
        ShowUserList()
    End Sub
   
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowUserList()
    End Sub
    Private Sub ShowUserList()
        On Error GoTo L0
        Dim dttemp As New DataTable
        Dim i As Integer


        ' Clearing first leaves the grid with no columns when the query returns no rows, since
        ' only FillGridItems creates them.
        DataGridView1.Columns.Clear()
        StrSql = " SELECT   SERVICEID,DeptName,  SERVICENAME,   OPDRATE,  IPDRATE,  DRREQ,"
        StrSql = StrSql & "  SPLID,  s.NOTINUSE "
        StrSql = StrSql & "  FROM       servicemaster s,departmentmaster d "
        StrSql = StrSql & "  Where   s.Branchid=" & boid & "  and s.deptid=d.deptid and s.branchid=d.branchid"
        ' A value of 0, or one that Val cannot parse, applies no department filter and lists every
        ' department of the branch.
        If Val(cmbUserRole.SelectedValue) > 0 Then
            StrSql = StrSql & "  And s.deptID=" & Val(cmbUserRole.SelectedValue)
        End If
        If Len(Trim(txtServiceName.Text)) > 0 Then
            ' Backslashes are doubled and single quotes doubled so the typed text stays inside the
            ' MySQL string literal.
            StrSql = StrSql & "  And s.SERVICENAME like'%" & Replace(Replace(Trim(txtServiceName.Text), "\", "\\"), "'", "''") & "%'"
        End If
        StrSql = StrSql & " Order by DeptName,s.SERVICENAME "
        dttemp = objFun.GetDataTable(StrSql)
        If dttemp.Rows.Count > 0 Then
            For i = 0 To dttemp.Rows.Count - 1
                ' Each row goes to FillGridItems separately, so the grid fills in DeptName,
                ' ServiceName order.
                FillGridItems(0, dttemp.Rows(i)("SERVICEID"), dttemp.Rows(i)("DeptName"), objFun.CheckNullSetValue(dttemp.Rows(i)("ServiceName"), "N"), objFun.CheckNullSetValue(dttemp.Rows(i)("OPDRATE"), "N"), objFun.CheckNullSetValue(dttemp.Rows(i)("IPDRate"), "N"))
            Next
        End If
        objFun.SetGridFormatting(DataGridView1, 0, 0)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Called once per row, so the column setup is repeated on every call. The lSr argument is not
    ''' used; the Sr. column comes from the grid's row count instead.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As String, _
                              ByVal pServiceID As String, _
                              ByVal pDeptName As String, _
                              ByVal pServiceName As String, _
                              ByVal pOPRate As String, _
                               ByVal pIPRate As String)
        On Error Resume Next

        Dim obj As DataGridViewButtonColumn
        ' Setting ColumnCount to 6 removes any extra column at the end, including the Edit button
        ' column added by the previous call. The grid therefore ends up with exactly one button
        ' column, at index 6.
        DataGridView1.ColumnCount = 6

        DataGridView1.Columns(0).HeaderText = "UserID"
        DataGridView1.Columns(1).HeaderText = "Sr."
        DataGridView1.Columns(2).HeaderText = "Department"
        DataGridView1.Columns(3).HeaderText = "Service Name"
        DataGridView1.Columns(4).HeaderText = "OPD Rate"
        DataGridView1.Columns(5).HeaderText = "IPD Rate"

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)

        ' Element order must match the column order: the hidden ID goes first, followed by the row
        ' count before this add.
        Dim arrRowdata As String() = _
                                     New String(5) {pServiceID, DataGridView1.Rows.Count, pDeptName, pServiceName, pOPRate, pIPRate}
        DataGridView1.Rows.Add(arrRowdata)

        ' The button column is added after the row, and the new row gets an empty button cell in
        ' it. UseColumnTextForButtonValue shows "Edit Record" on every button.
        obj = New DataGridViewButtonColumn
        DataGridView1.Columns.Add(obj)
        obj.HeaderText = "Edit Record"
        obj.Text = "Edit Record"
        obj.Name = "Edit Record"
        obj.UseColumnTextForButtonValue = True
        DataGridView1.Columns(0).Visible = False
        ' The widths add up to 91% of the grid. For example, a 1000-pixel grid gives columns 1 to
        ' 6 widths of 50, 200, 340, 100, 100 and 120, while column 0 stays hidden.
        DataGridView1.Columns(1).Width = CInt(DataGridView1.Width * 5 / 100)
        DataGridView1.Columns(2).Width = CInt(DataGridView1.Width * 20 / 100)
        DataGridView1.Columns(3).Width = CInt(DataGridView1.Width * 34 / 100)
        DataGridView1.Columns(4).Width = CInt(DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(5).Width = CInt(DataGridView1.Width * 10 / 100)
        DataGridView1.Columns(6).Width = CInt(DataGridView1.Width * 12 / 100)

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New System.Drawing.Font("Segoe UI", 10)



    End Sub

   

    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub setcontrol()
    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        On Error Resume Next

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then Exit Sub
        ' Column 6 is the Edit button. The service ID is read from hidden column 0 and handed to
        ' frmServiceAdd with frmId 2, and the dialog is disposed once it closes.
        If e.ColumnIndex = 6 AndAlso e.RowIndex >= 0 Then
            Dim frm As New frmServiceAdd
            frm.frmId = 2
            frm.ID = CLng(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value))
            frm.ShowDialog()
            frm.Dispose()
        ElseIf e.ColumnIndex = 7 Then
            Dim str As String
            str = "Dear Sir, Your Login id is " & DataGridView1.Rows(e.RowIndex).Cells(1).Value & ""
            str = str + " Thanks & Regards"
            objFun.SendSMS(DataGridView1.Rows(e.RowIndex).Cells(4).Value, str)
        End If
    End Sub

    ''' <summary>
    ''' Opens frmServiceAdd without setting frmId or ID, unlike the edit path, which sets frmId to
    ''' 2.
    ''' </summary>
    Private Sub cmdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser.Click
        Dim frm As New frmServiceAdd
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub frmServiceList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' The height is tied to the main form minus its header and Panel9. The grid is then sized
        ' to 20 pixels less than Panel2 in each direction.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = lblHdr.Width
        Panel2.Height = Me.Height - Panel1.Height - Panel3.Height - 30
        Panel2.Width = Me.Width - 20
        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20
    End Sub
   
End Class
