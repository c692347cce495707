''' <summary>
''' Lists the consultants of the current branch in a grid and lets the user edit or deactivate each
''' one. On load it fills the department combo and then calls ShowUserList. ShowUserList builds one
''' SQL query from the branch, the Active/Not In Use options and the chosen department, and reads
''' the result into a DataTable. It passes each record to FillGridItems, which also lays out the
''' grid and its two button columns. The click handler reads the consultant id from hidden column 0.
''' Deactivation writes NotInUse=1 and reloads the list, while the class-level StrSql is reused as
''' scratch text for every query.
''' </summary>
Public Class frmDrList
    Dim StrSql As String
    Dim sqlcon As MySql.Data.MySqlClient.MySqlConnection
    Dim adp As MySql.Data.MySqlClient.MySqlDataAdapter

    Private Sub frmDrList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Departments are limited to the current branch and sorted by name. The combo shows
        ' DeptName and carries DeptId as its value, which ShowUserList reads back as its
        ' department filter.
        StrSql = "Select DeptId,DeptName From DepartmentMaster Where Branchid=" & Boid & "  order by DeptName"
        objFun.FillCombo(StrSql, cmbUserRole, "DeptName", "DeptId")

        setcontrol()
        ShowUserList()
    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        ShowUserList()
    End Sub

    Private Sub ShowUserList()
        ' Any error in the query or in filling the grid jumps to L0, which only shows the message,
        ' so the grid can be left partly filled.
        On Error GoTo L0

        Dim objdt As New DataTable

        ' Columns are cleared so that FillGridItems starts from an empty grid on each reload; it
        ' sets ColumnCount to 9 and then appends the button columns.
        DataGridView1.Columns.Clear()


        StrSql = " SELECT "
        StrSql = StrSql + "  CONSULTANTID,concat( Prefix,' ', CONSULTANTNAME) as CName,"
        ' Speciality and user name come from correlated subqueries, so an unmatched value shows as
        ' NULL rather than hiding the consultant. The department join is an inner join on both
        ' deptid and branchid, so a consultant without a matching department in the same branch is
        ' left out.
        StrSql = StrSql + "  (SELECT SPLNAME FROM  specialitymaster sp WHERE sp.splid=c.CONSULTANTSPECIALITY ) as SName,"
        StrSql = StrSql + "  CONSULTANTADDRESS, "
        StrSql = StrSql + "  CONSULTANTOPDRATE, CONSULTANTIPDRATE, "
        StrSql = StrSql + "  (Select UserName from UserMaster U Where U.Userid=c.empuserid) as UName,"

        StrSql = StrSql + "  c.DEPTID,d.deptname, c.NOTINUSE, REFERENCEONLY,"
        StrSql = StrSql + "  DrSpl1, DrSpl2, c.DispOrder, EmpUserId"
        StrSql = StrSql + "  FROM consultantmaster c,departmentmaster d "
        StrSql = StrSql + "  Where C.Branchid=" & Boid & " and  c.deptid=d.deptid and c.branchid=d.branchid"

        ' With Active, a NULL NotInUse counts as active. With Not In Use, only rows holding
        ' exactly 1 match. If neither option is checked, no NotInUse condition is added and all
        ' consultants are listed.
        If OptActive.Checked = True Then
            StrSql = StrSql + "  And (C.NotInUse=0 or C.NotInuse is null)"
        Else
            If OptNotInUse.Checked = True Then
                StrSql = StrSql + "  And  C.NotInUse=1  "
            End If
        End If

        ' Val gives 0 for an empty or non-numeric value, so the department filter applies only
        ' when a positive DeptId is selected.
        If Val(cmbUserRole.SelectedValue) > 0 Then
            StrSql = StrSql + "  And C.deptID=" & Val(cmbUserRole.SelectedValue)
        End If

        StrSql = StrSql + " Order by CONSULTANTNAME "

        objdt = objFun.GetDataTable(StrSql)


        ' Rows go to the grid in query order, sorted by name. Nullable columns pass through
        ' objFun.CheckNullSetValue first, while CONSULTANTID and CName are passed as read.
        If objdt.Rows.Count > 0 Then
            For i = 0 To objdt.Rows.Count - 1
                FillGridItems(0, objdt.Rows(i).Item("CONSULTANTID"), objFun.CheckNullSetValue(objdt.Rows(i).Item("DeptName"), "N"), objdt.Rows(i).Item("CName"), objFun.CheckNullSetValue(objdt.Rows(i).Item("SName"), "S"), objFun.CheckNullSetValue(objdt.Rows(i).Item("CONSULTANTOPDRATE"), "N"), objFun.CheckNullSetValue(objdt.Rows(i).Item("CONSULTANTIPDRATE"), "N"), objFun.CheckNullSetValue(objdt.Rows(i).Item("Uname"), "S"), objFun.CheckNullSetValue(objdt.Rows(i).Item("disporder"), "N"))

            Next
        End If
        ' Shared formatting is applied only after all rows have been added.
        objFun.SetGridFormatting(DataGridView1, 0, 0)
        Exit Sub

L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' The grid's column order differs from the parameter order: column 3 holds Speciality and
    ''' column 4 holds Department.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As String, ByVal pServiceID As String, ByVal pDeptName As String, ByVal pServiceName As String, ByVal pSpeciality As String, ByVal pOPRate As String, ByVal pIPRate As String, ByVal pLogin As String, ByVal pDispOrder As String)
        ' With Resume Next, any failing step, such as a width set on a missing column, is skipped
        ' silently.
        On Error Resume Next
        DataGridView1.ColumnCount = 9

        DataGridView1.Columns(0).HeaderText = "UserID"
        DataGridView1.Columns(1).HeaderText = "Sr."
        DataGridView1.Columns(2).HeaderText = "Name"
        DataGridView1.Columns(3).HeaderText = "Speciality"
        DataGridView1.Columns(4).HeaderText = "Department"
        DataGridView1.Columns(5).HeaderText = "OPD Rate"
        DataGridView1.Columns(6).HeaderText = "IPD Rate"
        DataGridView1.Columns(7).HeaderText = "Login ID"
        DataGridView1.Columns(8).HeaderText = "Order"

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        Dim cellPadding As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = cellPadding
        objFun.SetGridRowHeight(DataGridView1)

        ' Sr. is the grid's row count taken before this row is added, so numbering follows
        ' insertion order.
        Dim row As String() = New String() {pServiceID, DataGridView1.Rows.Count, pServiceName, _
                                            pSpeciality, pDeptName, pOPRate, pIPRate, pLogin, pDispOrder}

        DataGridView1.Rows.Add(row)

        Dim Editcol As DataGridViewButtonColumn
        Editcol = New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(Editcol)
        Editcol.HeaderText = "Edit Record"
        Editcol.Text = "Edit Record"
        Editcol.Name = "Edit Record"
        Editcol.UseColumnTextForButtonValue = True

        Dim Notinusecol As DataGridViewButtonColumn
        Notinusecol = New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(Notinusecol)
        Notinusecol.HeaderText = "Not In Use"
        Notinusecol.Text = "Not In Use"
        Notinusecol.Name = "Not In Use"
        Notinusecol.UseColumnTextForButtonValue = True

        ' The hidden column still holds the consultant id that the click handler reads.
        DataGridView1.Columns(0).Visible = False

        ' Widths are percentages of the grid width. On a 1000 px grid, Sr. gets 50, Name 120 and
        ' each button column 100; together they use 93%.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(10).Width = DataGridView1.Width * 10 / 100

        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Century Gothic", 11)
    End Sub

    ''' <summary>
    ''' Bound to cmdClose.Click, it simply closes the form.
    ''' </summary>
    Private Sub cmdSendAlert_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub setcontrol()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim Frm As frmDrAdd
        Dim lMsg As String
        ' Clicks on the header row have RowIndex -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub


        ' Column 10 is the first Not In Use button column and column 9 the first Edit column,
        ' following the nine text columns. Deactivation asks first, with No as the default answer,
        ' then reloads the list.
        If e.ColumnIndex = 10 Then
            If MsgBox("Sure to De-Activate this Consultant", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2) = MsgBoxResult.Yes Then
                StrSql = "Update ConsultantMaster Set NotInUse=1 Where Consultantid=" & Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
                objFun.SaveStrSqlFun(StrSql)
                ShowUserList()
            End If
        ElseIf e.ColumnIndex = 9 Then
            ' frmId 2 and the consultant id are set before the dialog opens. The list is not
            ' reloaded afterwards, so changes show only on the next Show.
            Frm = New frmDrAdd
            Frm.frmId = 2
            Frm.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            Frm.ShowDialog()
            Frm.Dispose()
        ElseIf (e.ColumnIndex = 71) Then
            lMsg = "Dear Sir, Your Login id is " & DataGridView1.Rows(e.RowIndex).Cells(1).Value & ""
            lMsg += " Thanks & Regards"
            objFun.SendSMS(DataGridView1.Rows(e.RowIndex).Cells(4).Value, lMsg)
        End If

    End Sub

    Private Sub cmdUser_Click(sender As Object, e As EventArgs) Handles cmdUser.Click
        ' Opens frmDrAdd without setting frmId or ID, and the list is not refreshed afterwards.
        Dim Frm As New frmDrAdd
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub frmDrList_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error Resume Next
        ' Fits the form to the main window's height minus its header and Panel9, and sizes the
        ' grid 20 px inside Panel2. Errors, such as those raised before the controls exist, are
        ' ignored.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = lblHdr.Width
        Panel2.Height = Me.Height - Panel1.Height - Panel3.Height - 30

        Panel2.Width = Me.Width - 20
        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20
    End Sub
End Class
