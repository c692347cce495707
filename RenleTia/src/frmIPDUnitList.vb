Imports System.Data.DataTable
Imports MySql.Data.MySqlClient
Public Class frmIPDUnitList
    Dim StrSql As String
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter

    Private Sub frmIPDUnitList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowUserList()
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from scratch. The widths and the click handler below rely on the query's
    ''' two columns sitting at indexes 0 and 1, so the button column appended after them lands at
    ''' index 2.
    ''' </summary>
    Private Sub ShowUserList()

        ' Any error jumps to L0, which only shows the message, so the grid can be left half built.
        On Error GoTo L0

        Dim dt As New DataTable

        Dim ds As DataSet
        Dim btnAcceptKOTID As DataGridViewButtonColumn

        ' Clearing the columns first stops repeated calls (on load and from cmdShow) from stacking
        ' extra button columns.
        DataGridView1.Columns.Clear()
        StrSql = " SELECT HUnitID,HUnitName "
        StrSql = StrSql & "  FROM HospitalUnits Where Branchid=" & Boid & "  ORDER BY HUnitName "

        objFun.FillGridView(StrSql, DataGridView1, 0)
        btnAcceptKOTID = New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(btnAcceptKOTID)
        btnAcceptKOTID.HeaderText = " Action "
        btnAcceptKOTID.Text = "Edit Record"
        btnAcceptKOTID.Name = "Edit Record"
        ' With this set, every cell in the column shows "Edit Record" instead of a bound value.
        btnAcceptKOTID.UseColumnTextForButtonValue = True

        DataGridView1.Columns(0).Visible = False
        ' For a 1000-pixel grid this gives 800 for the name and 150 for the button, leaving 50
        ' spare.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 80 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 15 / 100

        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub





    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.ColumnIndex = 10 Then
            Exit Sub
        ElseIf e.ColumnIndex = 2 AndAlso e.RowIndex >= 0 Then
            Dim ed As New frmIPDUnitAdd
            ed.frmId = 2
            ' The hidden column 0 holds HUnitID; Val gives 0 if it cannot be parsed.
            ed.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            ' The list is not reloaded after the dialog closes; cmdShow re-runs ShowUserList.
            ed.ShowDialog()
            ed.Dispose()
            Exit Sub
        End If

    End Sub

    Private Sub cmdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser.Click
        Dim ed As New frmIPDUnitAdd
        ed.frmId = 1
        ed.ShowDialog()
        ed.Dispose()
    End Sub

    Private Sub frmIPDUnitList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' With frmMain at 800, header 100 and Panel9 50, the form becomes 650 high; the inner
        ' panels and grid then shrink by fixed margins.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = lblHdr.Width
        Panel2.Height = Me.Height - lblHdr.Height - Panel1.Height - Panel3.Height - 30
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
