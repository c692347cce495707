' Lists the current branch's packages in a grid, filtered by department and in-use status, and
' opens frmPackageMaster to add or edit a package. Load fills the department combo and then builds
' the grid, and the Show button rebuilds it with the current filters. Each rebuild appends an
' Update button column, whose click passes the row's hidden PackageID to the editor. Resize fits
' the panels and grid into the space frmMain leaves.
Option Explicit On

Imports MySql.Data.MySqlClient
Public Class frmPackageList
    Dim StrSql As String
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter

    Private Sub frmPackageList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        StrSql = "Select DeptId,DeptName From DepartmentMaster Where Branchid=" & boid & "  order by DeptName"
        ' The combo must be filled before ShowUserList runs, because the query reads
        ' cmbUserRole.SelectedValue.
        objFun.FillCombo(StrSql, cmbUserRole, "DeptName", "DeptId")
        Call ShowUserList()
    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Call ShowUserList()
    End Sub
    Private Sub ShowUserList()
        On Error GoTo L0
        Dim dt As New DataTable, DtBill As DataGridViewButtonColumn
        ' Clearing all columns drops the previous Update column, so repeated refreshes never stack
        ' button columns.
        DataGridView1.Columns.Clear()

        StrSql = " Select PackageID,DeptName as 'Department',PackageDesc,PackageCost From PackageMaster s,departmentmaster d "
        StrSql = StrSql & "  Where s.Packagedeptid=d.deptid and s.branchid=d.branchid and  s.Branchid= " & boid & "   "
        ' With neither option checked, no status filter is added. A null NotInUse counts as
        ' active.
        If OptActive.Checked = True Then
            StrSql = StrSql & "  And (S.NotInUse=0 or S.NotInuse is null)"
        ElseIf OptNotInUse.Checked = True Then
            StrSql = StrSql & "  And  S.NotInUse=1  "

        End If
        ' Val gives 0 for an empty or non-numeric value, which skips the department filter. A
        ' selected value of "3" adds Packagedeptid=3.
        If Val(cmbUserRole.SelectedValue) > 0 Then
            StrSql = StrSql & "  And S.Packagedeptid=" & Val(cmbUserRole.SelectedValue)
        End If
        StrSql = StrSql & " Order by  PackageDesc "
        objFun.FillGridView(StrSql, DataGridView1, 0)

        ' The button column lands at index 4, after the four query columns, which is the index
        ' CellContentClick tests.
        DtBill = New DataGridViewButtonColumn
        DataGridView1.Columns.Add(DtBill)
        DtBill.HeaderText = "Update"
        DtBill.Text = "Update"
        DtBill.Name = "Update"
        DtBill.UseColumnTextForButtonValue = True
        DtBill.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
        DtBill.FlatStyle = FlatStyle.Flat
        DtBill.CellTemplate.Style.BackColor = Color.Crimson
        DtBill.CellTemplate.Style.ForeColor = Color.White
        DtBill.UseColumnTextForButtonValue = True


        DataGridView1.Columns.Item(0).Visible = False
        ' For an 800-wide grid, the widths are 240, 360, 120 and 40.
        DataGridView1.Columns.Item(1).Width = DataGridView1.Width * 30 / 100
        DataGridView1.Columns.Item(2).Width = DataGridView1.Width * 45 / 100
        DataGridView1.Columns.Item(3).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns.Item(4).Width = DataGridView1.Width * 5 / 100
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' RowIndex >= 0 ignores clicks on the header row.
        If e.ColumnIndex = 4 AndAlso e.RowIndex >= 0 Then
            Dim f As frmPackageMaster = New frmPackageMaster
            f.fMode = 2
            f.lPackageID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)

            ' The grid is not reloaded here, so edits appear only after Show is pressed again.
            f.ShowDialog()
            f.Dispose()
        End If
    End Sub

    Private Sub cmdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser.Click
        ' With no fMode or ID set, the editor opens with its own defaults.
        Dim f As frmPackageMaster = New frmPackageMaster

        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub frmPackageList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resume Next skips any step that fails, so one sizing error leaves the rest applied.
        On Error Resume Next
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height

        Me.Panel1.Width = Me.lblHdr.Width
        Me.Panel2.Height = Me.Height - Me.Panel1.Height - Me.Panel3.Height - 30
        Me.Panel2.Width = Me.Width - 20
        Me.DataGridView1.Height = Me.Panel2.Height - 20
        Me.DataGridView1.Width = Me.Panel2.Width - 20

    End Sub

End Class
