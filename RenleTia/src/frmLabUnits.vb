' Lists the current branch's lab units in a grid with an edit button column, and opens a
' frmLabUnitAdd dialog in add mode (frmId 1) or edit mode (frmId 2 with the row's ID). The list is
' rebuilt on load, after an add, and from the Show button.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Public Class frmLabUnits
    Dim StrSql As String
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter

    Private Sub frmLabUnits_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ShowUserList()
    End Sub

    Private Sub ShowUserList()
        On Error GoTo L0
        Dim btncolumndelete As DataGridViewButtonColumn
        Dim dt As New DataTable
        ' Columns are cleared first so repeated reloads do not stack extra button columns.
        DataGridView1.Columns.Clear()
        StrSql = " SELECT LABUNITID,LABUNITNAME "
        StrSql = StrSql & "  FROM labunitmaster Where Branchid=" & Boid & "  ORDER BY LABUNITNAME "
        objFun.FillGridView(StrSql, DataGridView1, 0)
        btncolumndelete = New DataGridViewButtonColumn()
        ' Added after the two query columns, so the button lands at index 2, the index the click
        ' handler checks.
        DataGridView1.Columns.Add(btncolumndelete)
        btncolumndelete.HeaderText = " Action "    'column  header text
        btncolumndelete.Text = "Edit Record"
        btncolumndelete.Name = "Edit Record"
        btncolumndelete.UseColumnTextForButtonValue = True
        ' The ID column is hidden but its value is still read when editing.
        DataGridView1.Columns(0).Visible = False
        ' With a 1000-pixel grid, the name gets 800 pixels and the button 150.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 80 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 15 / 100
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    Private Sub cmdSendAlert_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

   
    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.ColumnIndex = 10 Then Exit Sub
        If e.ColumnIndex = 2 AndAlso e.RowIndex >= 0 Then  'edit
            Dim sStock As New frmLabUnitAdd
            sStock.frmId = 2
            ' Reads the hidden ID from column 0 of the clicked row.
            sStock.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            sStock.ShowDialog()
            sStock.Dispose()
        End If
    End Sub


    Private Sub cmdUser_Click(sender As Object, e As EventArgs) Handles cmdUser.Click
        Dim frmUserCreationAdd As New frmLabUnitAdd()
        frmUserCreationAdd.frmId = 1
        frmUserCreationAdd.ShowDialog()
        frmUserCreationAdd.Dispose()
        ' Reloads so a newly added unit appears.
        ShowUserList()
    End Sub

    Private Sub frmLabUnits_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Fits the form between the main form's header and Panel9.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height

        Panel1.Width = lblHdr.Width
        Panel2.Height = Me.Height - lblHdr.Height - Panel1.Height - Panel3.Height - 30
        Panel2.Width = Me.Width - 20
        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20
    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        ShowUserList()
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
