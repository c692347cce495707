Imports MySql.Data.MySqlClient

''' <summary>
''' ACCOUNTS › Setup › Account Ledgers: the branch's account heads with their group; Add New and
''' Edit Record open frmAccountHeadAdd.
''' </summary>
Public Class frmAccountHeadList
    Dim StrSql As String

    Private Sub frmAccountHeadList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowList()
    End Sub

    ''' <summary>
    ''' Rebuilds the grid on every call; clearing the columns first stops a second Edit Record
    ''' column from being added when the list is reloaded after an add or edit.
    ''' </summary>
    Private Sub ShowList()
        On Error GoTo L0
        DataGridView1.Columns.Clear()
        StrSql = " SELECT A.AccountId, A.AccountHead, G.GroupName FROM AccountHeads A "
        ' The left join keeps heads whose group is missing for the branch, showing a blank group
        ' name.
        StrSql = StrSql & " LEFT JOIN AccountGroups G ON G.GroupId=A.GroupId AND G.BranchId=A.BranchId "
        StrSql = StrSql & " Where A.BranchId=@BranchId ORDER BY A.AccountHead "
        DataGridView1.DataSource = MySqlHelper.ExecuteDataset(objFun.conString, StrSql, New MySqlParameter("@BranchId", Boid)).Tables(0)
        objFun.SetGridFormatting(DataGridView1, 0, 0)
        ' The button column comes after AccountId, AccountHead and GroupName, at index 3.
        Dim btcol As New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(btcol)
        btcol.HeaderText = " Action "
        btcol.Text = "Edit Record"
        btcol.Name = "Edit Record"
        btcol.UseColumnTextForButtonValue = True
        ' AccountId stays as hidden column 0 because the edit click reads the id from it.
        DataGridView1.Columns(0).Visible = False
        ' Widths are shares of the grid's width: on an 800-pixel grid the columns get 400, 240 and
        ' 120 pixels.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 50 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 30 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 15 / 100
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Header clicks come with RowIndex -1, and only the button column opens the editor.
        If e.ColumnIndex = 3 AndAlso e.RowIndex >= 0 Then
            Dim frm As New frmAccountHeadAdd
            frm.frmId = 2
            frm.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frm.ShowDialog()
            frm.Dispose()
            ' The list is reloaded whether the dialog saved or was closed.
            ShowList()
        End If
    End Sub

    ''' <summary>
    ''' Opens the editor in add mode and refreshes the list once it closes.
    ''' </summary>
    Private Sub cmdUser_Click(sender As Object, e As EventArgs) Handles cmdUser.Click
        Dim frm As New frmAccountHeadAdd
        frm.frmId = 1
        frm.ShowDialog()
        frm.Dispose()
        ShowList()
    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        ShowList()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
