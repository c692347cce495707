' Lists the branch's rooms from MySQL in a grid, filtered by unit, room type and in-use status,
' with an Edit button on each row that opens frmRoomMasterAd for that room. Load fills both filter
' combos and then builds the list, and the Show button rebuilds it. The shared StrSql field holds
' each query in turn. The click handler depends on the query's column order, because the button is
' appended after the five query columns.
Imports MySql.Data.MySqlClient

Public Class frmRoomList
    Private StrSql As String
    Private sqlcon As MySqlConnection
    Private adp As MySqlDataAdapter

    Private Sub frmRoomList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        StrSql = " Select HUnitID,HUnitName From HospitalUnits Where Branchid= " & Boid & "    Order by  HUnitName "
        objFun.FillCombo(StrSql, tcWing, "HUnitName", "HUnitID")
        ' Sets each combo's selected value to 0 after it is filled.
        tcWing.SelectedValue = CInt(0)

        StrSql = " Select RoomTypeID,Roomtype From RoomTypeMaster Where Branchid= " & Boid & "    Order by  Roomtype "
        objFun.FillCombo(StrSql, tcRoomType, "Roomtype", "RoomTypeID")
        tcRoomType.SelectedValue = CInt(0)

        ShowUserList()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        ShowUserList()
    End Sub

    ''' <summary>
    ''' Clears and rebuilds every grid column on each call, including the button column, so repeated
    ''' calls never stack extra Edit buttons.
    ''' </summary>
    Private Sub ShowUserList()
        On Error GoTo L0

        Dim dt As New DataTable
        Dim btn As DataGridViewButtonColumn

        DataGridView1.Columns.Clear()


        StrSql = " SELECT RoomId,HunitName as 'Unit Name',roomtype as 'Room Type',RoomName as 'Bed/Room No',roomrate as 'Rate'"
        StrSql = StrSql & " FROM roommaster r,hospitalunits h,roomtypemaster rt"
        StrSql = StrSql & "  WHERE r.wingid = h.hunitId And r.branchid = h.branchid "
        StrSql = StrSql & " AND r.roomtypeid=rt.roomtypeid AND r.branchid=rt.branchid "
        StrSql = StrSql & "  And  r.Branchid= " & Boid & " "

        ' A filter is applied only when its combo shows text, so an empty combo lists every unit
        ' or room type.
        If Len(tcWing.Text) > 0 Then
            StrSql = StrSql & " and  r.WingID=" & Val(tcWing.SelectedValue) & ""
        End If
        If Len(tcRoomType.Text) > 0 Then
            StrSql = StrSql & " and  r.RoomTypeID=" & Val(tcRoomType.SelectedValue) & ""
        End If

        ' Active counts a null NotInUse as in use. If neither option is checked, no status filter
        ' is added.
        If OptActive.Checked = True Then
            StrSql = StrSql & "  And ( r.NotInUse=0 or  r.NotInuse is null)"
        ElseIf OptNotInUse.Checked = True Then
            StrSql = StrSql & "  And   NotInUse=1  "
        End If

        StrSql = StrSql & " Order by  ROOMNAME "

        objFun.FillGridView(StrSql, DataGridView1, 0)

        ' The query supplies columns 0 to 4 and this button becomes column 5, which is the index
        ' the click handler tests.
        btn = New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(btn)
        btn.HeaderText = " Action "
        btn.Text = "Edit Record"
        btn.Name = "Edit Record"
        btn.UseColumnTextForButtonValue = True

        DataGridView1.Columns(0).Visible = False
        ' The widths total 98% of the grid. A 1000-pixel grid gives widths of 200, 200, 280, 150
        ' and 150.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 28 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 15 / 100

        Exit Sub
L0:
        MsgBox(Err.Description)

    End Sub

    Private Sub cmdSendAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

        Dim fAdd As frmRoomMasterAd

        ' RowIndex is -1 for a header click. The room id is read from the hidden column 0.
        If e.ColumnIndex = 5 AndAlso e.RowIndex >= 0 Then
            fAdd = New frmRoomMasterAd
            fAdd.frmId = 2
            fAdd.ID = CLng(Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value))
            fAdd.ShowDialog()
            fAdd.Dispose()
        ElseIf e.ColumnIndex = 0 Then
            MsgBox("Please referesh and try again", MsgBoxStyle.Information)
        End If

    End Sub

 
    Private Sub cmdUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUser.Click
        Dim f As New frmRoomMasterAd
        ' Opens with frmId 1 and no ID, while the Edit button opens with frmId 2 and the selected
        ' room's ID.
        f.frmId = 1
        f.ShowDialog()
        f.Dispose()
    End Sub

    Private Sub frmRoomList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Any failing line is skipped and the rest still run.
        On Error Resume Next
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = lblHdr.Width
        Panel2.Height = Me.Height - Panel1.Height - Panel3.Height - 30
        Panel2.Width = Me.Width - 20

        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20
    End Sub
End Class
