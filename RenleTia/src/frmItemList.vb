''' <summary>
''' Lists items with their group, inward and outward units, rate and whether a BOQ exists, filtered
''' by the group combo and a name fragment, in a grid that gains Modify and BOQ button columns. Load
''' fills the group combo, builds the grid and then sizes the form and grid to the area left inside
''' frmMain. Show rebuilds the list with the current filters. Clicking a button cell opens
''' frmItemsMaster or frmBOM as a modal dialog, then rebuilds the list. All SQL goes through objFun,
''' and each query text is built in the shared StrSql field.
''' </summary>
Public Class frmItemList
    ''' <summary>
    ''' Holds the latest query result, which stays bound to the grid until the next reload replaces
    ''' it.
    ''' </summary>
    Dim dt As DataTable
    Dim StrSql As String
    Private Sub frmItemList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        StrSql = "SELECT   ItemGroupId,  ItemGroupDesc,  DISPLAYORDER FROM   ITEMGROUPMASTER"
        objFun.FillCombo(StrSql, ComboBox1, "ItemGroupDesc", "ItemGroupId")
        Call LOADLISTITEMS()
        Call setcontrol()
    End Sub

    Private Sub LOADLISTITEMS()
        ' Clearing stops a second Modify and BOQ column being added on every reload.
        ' Under Mono, clearing the columns while a button cell is current raises an index error.
        DataGridView1.CurrentCell = Nothing
        DataGridView1.Columns.Clear()
        StrSql = "SELECT ITEMID,IG.ItemGroupDesc,ITEMNAME,"
        StrSql = StrSql & "  (Select UnitName from unitmaster where unitmaster.unitid=I.InUnitid ) As In_Uom,"
        StrSql = StrSql & "  (Select UnitName from unitmaster where unitmaster.unitid=I.Unitid ) As Out_Uom,ITEMRATE, "
        StrSql = StrSql & "   IF(bomid>0 ,'Yes','No') as BOQ,IFNULL(bomid,0) as bomid "
        StrSql = StrSql & "  FROM ITEMSMASTER I,ITEMGROUPMASTER IG"
        StrSql = StrSql & "  WHERE  I.GROUPID = IG.ItemGroupId And I.BRANCHID = IG.BRANCHID "
        ' A value that Val reads as 0 or less applies no group filter, so every group is listed.
        If Val(ComboBox1.SelectedValue) > 0 Then
            StrSql = StrSql & " AND IG.ItemGroupId=" & Val(ComboBox1.SelectedValue) & ""
        End If
        If Len(txtItemName.Text) > 0 Then
            ' Backslashes are doubled and single quotes are doubled, so a name such as O'Neil
            ' becomes O''Neil and stays inside the MySQL-style literal used with IF and IFNULL.
            StrSql = StrSql & " AND ITEMNAME LIKE '%" & Replace(Replace(Trim(txtItemName.Text), "\", "\\"), "'", "''") & "%'"
        End If
        StrSql = StrSql & " ORDER BY ItemGroupDesc"
        dt = objFun.GetDataTable(StrSql)
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dt
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New System.Windows.Forms.Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        DataGridView1.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridView1.ColumnHeadersHeight = 45
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.Raised
        Dim Client As DataGridViewButtonColumn = New DataGridViewButtonColumn()
        ' The query gives data columns 0 to 7 (ITEMID to bomid), so Modify lands at index 8 and
        ' BOQ at 9, which the CellClick handler relies on.
        DataGridView1.Columns.Add(Client)
        Client.HeaderText = "Action"
        Client.Text = "Modify"
        Client.Name = "Modify"
        Client.UseColumnTextForButtonValue = True
        ' Hides ITEMID, which is still read from cell 0 when a button is clicked.
        DataGridView1.Columns(0).Visible = False
        Dim BOQ As DataGridViewButtonColumn = New DataGridViewButtonColumn()
        DataGridView1.Columns.Add(BOQ)
        BOQ.HeaderText = "BOQ"
        BOQ.Text = "BOQ"
        BOQ.Name = "BOQ"
        BOQ.UseColumnTextForButtonValue = True
        ' Hides bomid, which CellClick reads to choose the BOQ dialog mode.
        DataGridView1.Columns(7).Visible = False

        ' Widths are percentages of the grid width. For example, a 1000 px grid gives 180 px for
        ' the group, 250 px for the name and 80 px for each of columns 3 to 6. On first load the
        ' grid still has its designer width, because setcontrol runs afterwards.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 18 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 25 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 8 / 100
    End Sub

    Private Sub setcontrol()

        ' Each sizing line that fails is skipped, and the rest still run.
        On Error Resume Next
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        ' Leaves room for the header label, the bottom button panel and a fixed 90 px margin.
        DataGridView1.Height = Me.Height - lblHdr.Height - pnlBtmBtn.Height - 90
        DataGridView1.Width = Me.Width - 20
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        LOADLISTITEMS()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A RowIndex of -1 means a header click, so it opens nothing.
        If e.ColumnIndex = 8 AndAlso e.RowIndex >= 0 Then
            Dim chil As New frmItemsMaster
            chil.frmId = 2
            chil.lblItemid.Text = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            chil.ShowDialog()
            chil.Dispose()
        ElseIf e.ColumnIndex = 9 AndAlso e.RowIndex >= 0 Then
            Dim BOQ As New frmBOM
            ' An item that already has a bomid above 0 opens in Mode 2, and any other item opens
            ' in Mode 1.
            If Val(DataGridView1.Rows(e.RowIndex).Cells(7).Value) > 0 Then
                BOQ.Mode = 2
            Else
                BOQ.Mode = 1
            End If
            BOQ.lblHdr.Text = "BOQ for :" & Trim(DataGridView1.Rows(e.RowIndex).Cells(2).Value)
            BOQ.lProductID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            BOQ.ShowDialog()
            BOQ.Dispose()
        End If
        ' Runs after every cell click, not only button clicks, so edits made in either dialog
        ' appear at once.
        LOADLISTITEMS()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim chil As New frmItemsMaster
        ' Mode 1 is used here with no item id set, whereas Modify uses Mode 2 with lblItemid
        ' filled. The list is not reloaded here.
        chil.frmId = 1
        chil.ShowDialog()
        chil.Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
