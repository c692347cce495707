' Shows the current branch's room types in a grid, with each type's wing name, and opens an add or
' edit dialog for them. Load and the show button both rebuild the grid through ShowUserList. That
' method appends a button column after the query columns, so the button lands at index 3. The
' click handler relies on this to pass the hidden ID in column 0 to the dialog in edit mode (frmId
' 2); the add button opens it in mode 1.
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Windows.Forms
Public Class frmRoomTypeList
    Dim StrSql As String
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter
    Private Sub frmRoomTypeList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ShowUserList()
    End Sub

    ''' <summary>
    ''' Clears all columns before filling, so each reload yields the same layout: query columns at
    ''' indices 0 to 2 and the button at 3. Any error jumps to L0 and shows its description rather
    ''' than propagating.
    ''' </summary>
    Private Sub ShowUserList()
        On Error GoTo L0
        Dim btn As DataGridViewButtonColumn
        Dim dat As New DataTable
        DataGridView1.Columns.Clear()
        StrSql = " Select ROOMTYPEID,ROOMTYPE,"
        ' The wing comes from a correlated subquery on the room type's hospital unit within the
        ' same branch, so a type with no matching unit gets a null wing.
        StrSql &= "  (Select HunitName From HospitalUnits Where branchid=" & Boid & " "
        StrSql &= " And HospitalUnits.HunitID=RoomtypeMaster.HOSPITALUNITID) as 'Wing'"
        StrSql &= " from roomtypemaster where branchid=" & Boid & ""
        objFun.FillGridView(StrSql, DataGridView1, 0)
        btn = New DataGridViewButtonColumn
        DataGridView1.Columns.Add(btn)
        btn.HeaderText = " Action "
        btn.Text = "Edit Record"
        btn.Name = "Edit Record"
        btn.UseColumnTextForButtonValue = True
        DataGridView1.Columns(0).Visible = False
        ' Widths are percentages of the grid width: a 1000-pixel grid gives 500, 300 and 100
        ' pixels.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 50 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 30 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        ' Header clicks report row index -1.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then
            Exit Sub
        End If
        ' Val turns a non-numeric ID cell into 0.
        If e.ColumnIndex = 3 Then
            Dim frm As New frmRoomTypeAdd
            frm.frmId = 2
            frm.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frm.ShowDialog()
            frm.Dispose()
        End If
    End Sub

    Private Sub cmdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser.Click
        Dim frm As New frmRoomTypeAdd
        frm.frmId = 1
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub frmRoomTypeList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Fills the main form's height minus its PanelHeader and Panel9: 800 - 100 - 50 gives 650.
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
