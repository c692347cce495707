Imports MySql.Data.MySqlClient

''' <summary>
''' OPD › Setup › Panel: the branch's panels (TPA/corporate); Add New and Edit Record open
''' frmPanelAdd.
''' </summary>
Public Class frmPanelList
    Dim StrSql As String

    Private Sub frmPanelList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowList()
    End Sub

    Private Sub ShowList()
        On Error GoTo L0
        ' Clearing the columns before rebinding stops each reload from adding another button
        ' column, which keeps the button at index 2.
        DataGridView1.Columns.Clear()
        StrSql = " SELECT PanelId, PanelName FROM PanelMaster Where BranchId=@BranchId ORDER BY PanelName "
        DataGridView1.DataSource = MySqlHelper.ExecuteDataset(objFun.conString, StrSql, New MySqlParameter("@BranchId", Boid)).Tables(0)
        objFun.SetGridFormatting(DataGridView1, 0, 0)
        ' The button column comes after PanelId and PanelName, at index 2.
        Dim btcol As New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(btcol)
        btcol.HeaderText = " Action "
        btcol.Text = "Edit Record"
        btcol.Name = "Edit Record"
        btcol.UseColumnTextForButtonValue = True
        ' PanelId stays hidden but is still read by the edit click.
        DataGridView1.Columns(0).Visible = False
        ' The widths are percentages of the grid; for example, a 500-pixel grid gives 400 and 75.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 80 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 15 / 100
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' RowIndex 0 or above skips clicks on the header row.
        If e.ColumnIndex = 2 AndAlso e.RowIndex >= 0 Then
            Dim frm As New frmPanelAdd
            frm.frmId = 2
            ' The id comes from the hidden column 0 of the clicked row.
            frm.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frm.ShowDialog()
            frm.Dispose()
            ' The list reloads after the dialog closes, whether or not anything was saved.
            ShowList()
        End If
    End Sub

    Private Sub cmdUser_Click(sender As Object, e As EventArgs) Handles cmdUser.Click
        Dim frm As New frmPanelAdd
        ' frmId 1 makes frmPanelAdd take a fresh PanelId and insert.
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
