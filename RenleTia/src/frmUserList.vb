' Lists every user account from the Usermaster table in a grid and lets the operator edit a user
' or send that user their login name by SMS. Loading the form first sizes it into the main
' window's content area, then fills the grid. The refresh button also fills it. ShowUserList
' clears the grid and passes each query row to FillGridItems, which builds the columns and appends
' one row. CellContentClick reads the hidden user id, the user name and the mobile number back out
' of those rows by column index, so the column layout and the click handler must change together.
Imports MySql.Data.MySqlClient
Public Class frmUserList
    Private StrSql As String
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter
    Private Sub frmUserList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        setcontrol()
        ShowUserList()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowUserList()
    End Sub

    Private Sub ShowUserList()
        ' Any error jumps to L0 and only shows its message, so rows added before the failure stay
        ' in the grid.
        On Error GoTo L0
        Dim Dt As New DataTable
        Dim i As Integer
        ' Removing all columns here lets FillGridItems rebuild the layout from scratch on each
        ' refresh.
        DataGridView1.Columns.Clear()
        ' The query computes Status from the suspended flag, with 1 giving Suspended and anything
        ' else Active. It fetches the role text with a subquery on UserRoleID, and sorts by user
        ' name.
        StrSql = " SELECT UserId,Username,EmpName,'' as Mobile,"
        StrSql += "  UserMobile,UserEmail,if(suspended=1,'Suspended','Active') as Status, "
        StrSql += "  (Select description from userrole where userrole.id=usermaster.UserRoleID) as UserRole"
        StrSql += "  FROM Usermaster ORDER BY username "
        Dt = objFun.GetDataTable(StrSql)
        ' With no rows the grid is left with no columns at all.
        If Dt.Rows.Count > 0 Then
            For i = 0 To Dt.Rows.Count - 1
                FillGridItems(0, Dt.Rows(i).Item("UserID"), Dt.Rows(i).Item("UserName"), objFun.CheckNullSetValue(Dt.Rows(i).Item("EmpName"), "N"), objFun.CheckNullSetValue(Dt.Rows(i).Item("UserMobile"), "N"), objFun.CheckNullSetValue(Dt.Rows(i).Item("Useremail"), "N"), objFun.CheckNullSetValue(Dt.Rows(i).Item("Status"), "N"), objFun.CheckNullSetValue(Dt.Rows(i).Item("UserRole"), "S"))
            Next
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub FillGridItems(ByVal lSr As String, ByVal pUserID As String, ByVal pUserName As String, ByVal pEmpName As String, ByVal pMobile As String, ByVal pEmail As String, ByVal pStatus As String, ByVal pRole As String)
        ' Failing statements are skipped, so a bad column index or width does not stop the row
        ' from being added.
        On Error Resume Next
        ' Setting ColumnCount to 8 recreates the eight text columns after the clear in
        ' ShowUserList.
        DataGridView1.ColumnCount = 8
        DataGridView1.Columns(0).HeaderText = "UserID"
        DataGridView1.Columns(1).HeaderText = "Sr."
        DataGridView1.Columns(2).HeaderText = "User Name"
        DataGridView1.Columns(3).HeaderText = "Emp Name"
        DataGridView1.Columns(4).HeaderText = "Mobile "
        DataGridView1.Columns(5).HeaderText = "Email"
        DataGridView1.Columns(6).HeaderText = "Status"
        DataGridView1.Columns(7).HeaderText = "Role"

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)


        ' The Sr. cell takes the grid's row count just before this row is added, so numbering
        ' follows insertion order.
        Dim fullname() As String = New String() {pUserID, DataGridView1.Rows.Count, pUserName, pEmpName, pMobile, pEmail, pStatus, pRole}
        DataGridView1.Rows.Add(fullname)

        ' The Edit Record and Send to User button columns come after the eight text columns.
        ' CellContentClick tests for their positions with indexes 8 and 9.
        Dim btnEditRec As New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(btnEditRec)
        btnEditRec.HeaderText = "Edit Record"
        btnEditRec.Text = "Edit Record"
        btnEditRec.Name = "Edit Record"
        btnEditRec.UseColumnTextForButtonValue = True

        Dim btnSendSMS As New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(btnSendSMS)
        btnSendSMS.HeaderText = "Send to User"
        btnSendSMS.Text = "Send to User"
        btnSendSMS.Name = "Send to User"
        btnSendSMS.UseColumnTextForButtonValue = True


        DataGridView1.Columns(0).Visible = False
        ' Widths are percentages of the grid width. For a 1000-pixel grid, Sr. gets 1000*5/100 =
        ' 50 pixels and User Name gets 120.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 10 / 100

        objFun.SetGridFormatting(DataGridView1, 0, 0)

    End Sub

    ''' <summary>
    ''' This handler is wired to cmdClose and only closes the form.
    ''' </summary>
    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub setcontrol()
        On Error Resume Next
        ' Fits the form into the frmMain area right of Panel1 and below its top panels. Failing
        ' lines are skipped.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        Panel1.Width = lblHdr.Width
        Panel2.Height = Me.Height - lblHdr.Height - Panel1.Height - Panel3.Height - 30
        Panel2.Width = Me.Width - 20
        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20
    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        On Error Resume Next
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim frmNewUser As frmAddNewUser
        Dim lMsg As String
        ' A click on a header has RowIndex -1 and is ignored.
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = 10 Then
            Exit Sub
        End If
        If e.ColumnIndex = 8 Then
            frmNewUser = New frmAddNewUser
            frmNewUser.frmId = 2
            ' Column 0 is the hidden UserID. Val turns its text into a number before the dialog
            ' opens, and frmId is set to 2.
            frmNewUser.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frmNewUser.ShowDialog()
            frmNewUser.Dispose()
        ElseIf e.ColumnIndex = 9 Then
            ' The message is built from column 2, the user name. It is sent to the number in
            ' column 4, which holds UserMobile.
            lMsg = "Dear Sir, Your Login id is " & DataGridView1.Rows(e.RowIndex).Cells(2).Value & ""
            lMsg += " Thanks & Regards"
            objFun.SendSMS(DataGridView1.Rows(e.RowIndex).Cells(4).Value, lMsg)

        End If

    End Sub

    Private Sub cmdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser.Click

        ' Opened without setting frmId or ID, unlike the edit path above.
        Dim frmNewUser As New frmAddNewUser
        frmNewUser.ShowDialog()
        frmNewUser.Dispose()
    End Sub

    Private Sub frmUserList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Only the height is recomputed on resize, from the main window's content panel minus
        ' Panel9.
        Me.Height = frmMain.PanelContenar.Height - frmMain.Panel9.Height
    End Sub
End Class
