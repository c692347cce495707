''' <summary>
''' Shows the current branch's lab groups in a grid and opens frmLabGroupAdd to add or edit one.
''' ShowUserList rebuilds the grid from a fresh query each time it runs: on load, on the show button
''' and after the add dialog closes. The grid gets a button column that the cell-click handler
''' relies on. The add button passes frmId 1, and an edit click passes frmId 2 with the row's group
''' ID from hidden column 0. Resize fits the panels and grid to the main form's free height.
''' </summary>
Public Class frmLabGroups

    Dim StrSql As String
    Dim sqlcon As MySql.Data.MySqlClient.MySqlConnection
    Dim adp As MySql.Data.MySqlClient.MySqlDataAdapter


    Private Sub frmLabGroups_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowUserList()
    End Sub
    Private Sub ShowUserList()
        On Error GoTo L0
        Dim Rs As New DataTable
        DataGridView1.Columns.Clear()
        StrSql = " SELECT LabGroupID,LabGroupDesc "
        ' Only rows whose Branchid equals Boid are listed, sorted by description.
        StrSql = StrSql & "  FROM labgroupmaster Where Branchid=" & Boid & "  ORDER BY LabGroupDesc "
        objFun.FillGridView(StrSql, DataGridView1, 0)

        'now add button
        Dim btn As New DataGridViewButtonColumn
        ' Adding the column after the fill puts it at index 2, after the two query columns, which
        ' is the index the click handler tests.
        DataGridView1.Columns.Add(btn)
        btn.HeaderText = " Action "
        btn.Text = "Edit Record"
        btn.Name = "Edit Record"
        btn.UseColumnTextForButtonValue = True
        DataGridView1.Columns(0).Visible = False
        ' The widths are 80% and 15% of the grid, so a 1000-pixel grid gives 800 and 150.
        DataGridView1.Columns(1).Width = ((DataGridView1.Width * 80) / 100)
        DataGridView1.Columns(2).Width = ((DataGridView1.Width * 15) / 100)
        Exit Sub
' On any error the description is shown and the grid may be left partly built.
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' The header row reports index -1.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then Exit Sub
        If e.ColumnIndex = 2 Then
            Dim FrmEdit As New frmLabGroupAdd
            FrmEdit.frmId = 2
            ' Val turns a blank or non-numeric cell into 0.
            FrmEdit.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            FrmEdit.ShowDialog()
            FrmEdit.Dispose()
        End If
    End Sub

    Private Sub cmdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser.Click
        Dim FrmEdit As New frmLabGroupAdd
        FrmEdit.frmId = 1
        FrmEdit.ShowDialog()
        FrmEdit.Dispose()
        ShowUserList()
    End Sub

    Private Sub frmLabGroups_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The form takes the main form's height minus its header and Panel9.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = lblHdr.Width
        Panel2.Height = (Me.Height - (lblHdr.Height) - (Panel1.Height) - (Panel3.Height) - (30))
        Panel2.Width = Me.Width - 20
        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowUserList()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
