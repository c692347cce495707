' Lists the current branch's specialities in a grid with an added "Edit Record" button column. It
' opens frmSpecialityAdd either blank (frmId 1, from cmdUser) or for the clicked row's SPLID
' (frmId 2). The grid is rebuilt on load and on cmdShow, not when the add form closes. Resize fits
' the panels and grid to the main form.
Imports MySql.Data.MySqlClient

Public Class frmSpecialityList
    Dim StrSql As String
    Private sqlcon As MySqlConnection
    Private adp As MySqlDataAdapter
    
    Private Sub frmSpecialityList_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ShowUserList()
    End Sub

    Private Sub ShowUserList()
        On Error GoTo L0
        Dim dt As New DataTable
        ' Clearing columns first stops each reload from adding another button column.
        DataGridView1.Columns.Clear()
        StrSql = " SELECT SPLID,SPLNAME from SPECIALITYMASTER "
        StrSql = StrSql & "  Where Branchid=" & Boid & " ORDER BY SPLNAME "
        objFun.FillGridView(StrSql, DataGridView1, 0)
        Dim btcol As New DataGridViewButtonColumn()

        ' The button column goes after the filled columns, so with SPLID and SPLNAME filled it
        ' sits at index 2, which the click handler tests for.
        Me.DataGridView1.Columns.Add(btcol)
        btcol.HeaderText = " Action "
        btcol.Text = "Edit Record"
        btcol.Name = "Edit Record"

        btcol.UseColumnTextForButtonValue = True
        Me.DataGridView1.Columns(0).Visible = False
        ' Widths are shares of the grid width, e.g. a 500 px grid gives 400 for the name and 75
        ' for the button.
        Me.DataGridView1.Columns(1).Width = Me.DataGridView1.Width * 80 / 100
        Me.DataGridView1.Columns(2).Width = Me.DataGridView1.Width * 15 / 100
        Exit Sub
L0:
        ' On any error the message is shown and the grid may be left half built.
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSendAlert_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Header clicks report row -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then
            Exit Sub
        End If
        If e.ColumnIndex = 2 Then
            Dim frmold As New frmSpecialityAdd
            frmold.frmId = 2
            ' Val reads the hidden SPLID cell, giving 0 if it is not numeric.
            frmold.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frmold.ShowDialog()
            frmold.Dispose()
        End If
    End Sub

    Private Sub cmdUser_Click(sender As System.Object, e As System.EventArgs) Handles cmdUser.Click
        Dim frm As New frmSpecialityAdd
        frm.frmId = 1
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub frmSpecialityList_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        ' The form fills the main form's height minus its header and Panel9.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height

        Panel1.Width = lblHdr.Width

        Panel2.Height = Me.Height - Panel1.Height - Panel3.Height - 30

        Panel2.Width = Me.Width - 20
        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20
    End Sub

    Private Sub cmdShow_Click(sender As System.Object, e As System.EventArgs) Handles cmdShow.Click
        ShowUserList()
    End Sub

    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
