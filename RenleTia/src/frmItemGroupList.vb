''' <summary>
''' Shows the item groups of the current branch, each joined to its category, in a grid that the
''' user can filter by category and by part of the group description. On load, the category combo is
''' filled, the grid is built and the form is sized to fit the panels of frmMain. The Show button
''' rebuilds the grid using the current filters. Both the add button and each row's Modify button
''' open frmItemGroupAdd as a modal dialog with a different frmId, and Modify also passes that row's
''' ItemGroupId.
''' </summary>
Public Class frmItemGroupList
    Dim dt As DataTable
    Dim StrSql As String
    Private Sub frmItemGroupList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
     
        StrSql = "SELECT   ItemCategoryId,  ItemCategoryName, displayorder FROM  ITEMCATEGORYMASTER ORDER BY ItemCategoryName "

        ' The combo must be filled before LOADLISTITEMS runs, because that method reads the
        ' combo's SelectedValue to decide whether to filter by category.
        objFun.FillCombo(StrSql, ComboBox1, "ItemCategoryName", "ItemCategoryId")
        LOADLISTITEMS()

        setcontrol()
    End Sub

    Private Sub LOADLISTITEMS()
        ' Clearing the columns on every reload stops a second Modify button column from being
        ' added next to the first one.
        DataGridView1.Columns.Clear()

        StrSql = "SELECT "
        StrSql = StrSql & " I.ItemCategoryName,ItemGroupDesc, G.DISPLAYORDER,"
        StrSql = StrSql & "  G.ITEMCATEGORYID,G.ItemGroupId  "
        StrSql = StrSql & "  FROM  ITEMGROUPMASTER G,ITEMCATEGORYMASTER I"
        StrSql = StrSql & "  WHERE G.ITEMCATEGORYID = I.ITEMCATEGORYID And G.BRANCHID = I.BRANCHID "

        StrSql = StrSql & "  AND G.BRANCHID=" & Boid
        ' Val turns an empty or non-numeric SelectedValue into 0, so the category filter is only
        ' applied when a real id above zero is selected.
        If Val(ComboBox1.SelectedValue) > 0 Then
            StrSql = StrSql & " AND G.ITEMCATEGORYID=" & Val(ComboBox1.SelectedValue) & ""
        End If
        If Len(txtItemName.Text) > 0 Then
            ' Backslashes are doubled and single quotes are doubled inside the LIKE pattern, so an
            ' input of Tom's becomes '%Tom''s%'.
            StrSql = StrSql & " AND ItemGroupDesc LIKE '%" & Replace(Replace(Trim(txtItemName.Text), "\", "\\"), "'", "''") & "%'"
        End If
        StrSql = StrSql & "  ORDER BY ItemCategoryName,G.DISPLAYORDER"
        dt = objFun.GetDataTable(StrSql)
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dt
        ' The query returns the columns in the order name, description, display order, category id
        ' and group id (indexes 0 to 4), so these two lines hide both id columns.
        DataGridView1.Columns(3).Visible = False
        DataGridView1.Columns(4).Visible = False

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells

        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim p As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = p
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
        Dim dtgCol As DataGridViewButtonColumn
        dtgCol = New DataGridViewButtonColumn
        ' The button column is added after the five data columns, so it gets index 5, which the
        ' CellClick handler checks for.
        DataGridView1.Columns.Add(dtgCol)
        dtgCol.HeaderText = "Action"
        dtgCol.Text = "Modify"
        dtgCol.Name = "Modify"
        dtgCol.UseColumnTextForButtonValue = True
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns.Item(1).Width = DataGridView1.Width * 30 / 100
        DataGridView1.Columns.Item(2).Width = DataGridView1.Width * 30 / 100
        DataGridView1.Columns.Item(4).Width = DataGridView1.Width * 10 / 100
    End Sub
    Private Sub setcontrol()
        ' If any of the following assignments fail, they are skipped and the rest still run.
        On Error Resume Next
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        ' The grid height is what is left after the header label, the bottom button panel and a
        ' 90-pixel margin.
        DataGridView1.Height = Me.Height - lblHdr.Height - pnlBtmBtn.Height - 90
        DataGridView1.Width = Me.Width - 20
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        LOADLISTITEMS()
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Clicks on the header row (RowIndex -1) and on any column other than the Modify button
        ' are ignored.
        If e.ColumnIndex = 5 AndAlso e.RowIndex >= 0 Then
            Dim objItemGroupAdd As New frmItemGroupAdd
            objItemGroupAdd.frmId = 2
            ' Cell 4 holds ItemGroupId, so the dialog receives the id of the row that was clicked.
            objItemGroupAdd.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(4).Value)
            objItemGroupAdd.ShowDialog()
            ' ShowDialog blocks until the dialog closes, so it is safe to dispose of it here.
            objItemGroupAdd.Dispose()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim objItemGroupAdd As New frmItemGroupAdd
        objItemGroupAdd.frmId = 1
        objItemGroupAdd.ShowDialog()
        objItemGroupAdd.Dispose()
    End Sub

    Private Sub frmItemGroupList_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
