' Lists the item categories of the current branch in a grid, with an optional name filter and a
' Modify button on each row. On load, LOADLISTITEMS builds the query and configures the grid, then
' setcontrol sizes the form to fit inside the main window. The Show button reruns the query.
' Clicking Modify opens the edit form for that row's hidden id, and Button1 opens the same form
' modally in add mode.
Imports System.Data
Imports System.Math
Imports System.Drawing
Imports System.Windows.Forms
Imports ZenleRio.ClsFunc
Public Class frmItemCategoryList
    Dim dt As DataTable
    Dim StrSql As String

    Private Sub frmItemCategoryList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is built first, so the column widths in LOADLISTITEMS come from the grid's
        ' width before setcontrol resizes it.
        LOADLISTITEMS() : setcontrol()
    End Sub

    Private Sub LOADLISTITEMS()
        ' Any failure jumps to L0, which shows the message and leaves the grid as far as it had
        ' been configured.
        On Error GoTo L0
        ' Clearing first drops the Modify column from the previous load, so reloading does not add
        ' a second one.
        DataGridView1.Columns.Clear()

        StrSql = " SELECT   ItemCategoryId, (Select Stage_Desc from stage_master S Where S.SID=ITEMCATEGORYMASTER.sid ) as Stage,  ItemCategoryName, displayorder "
        StrSql &= "  FROM itemcategorymaster Where Branchid=" & Boid & ""

        If Len(txtItemName.Text) > 0 Then
            ' Backslashes and single quotes are doubled before the text goes into the LIKE
            ' pattern. For example, O'Neil becomes O''Neil.
            StrSql = StrSql & " AND ItemCategoryName LIKE '%" & Replace(Replace(Trim(txtItemName.Text), "\", "\\"), "'", "''") & "%'"
        End If

        StrSql &= " ORDER BY ItemCategoryName"

        dt = objFun.GetDataTable(StrSql)
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dt
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        Dim padd As New Padding(4, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = padd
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

        ' The four query columns bind at indexes 0 to 3, so this button column lands at index 4,
        ' which CellClick checks.
        Dim col1 As New DataGridViewButtonColumn
        DataGridView1.Columns.Add(col1)
        col1.HeaderText = "Action"
        col1.Text = "Modify"
        col1.Name = "Modify"
        col1.UseColumnTextForButtonValue = True
        ' The id column is hidden but still read by CellClick.
        DataGridView1.Columns(0).Visible = False
        ' With a 1000-pixel grid, Stage and ItemCategoryName each get 300 pixels.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 30 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 30 / 100
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    Private Sub setcontrol()
        On Error Resume Next
        ' Errors are ignored, so the form fills the main window below PanelHeader, above Panel9
        ' and to the right of Panel1.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        DataGridView1.Height = Me.Height - lblHdr.Height - pnlFotter.Height - 90
        DataGridView1.Width = Me.Width - 20
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        LOADLISTITEMS()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' A RowIndex of -1 means a header click, which is ignored.
        If e.ColumnIndex = 4 AndAlso e.RowIndex >= 0 Then
            Dim frm As New frmItemCategoryAdd
            frm.frmId = 2
            frm.lblHdr.Text = "Modify Category"
            ' Val turns the hidden id into a number, giving 0 if it is not numeric.
            frm.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            frm.Show()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As System.EventArgs) Handles Button1.Click
        Dim frm As New frmItemCategoryAdd
        frm.frmId = 1
        frm.ShowDialog()
        frm.Dispose()

    End Sub

    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnMaximize_Click(sender As System.Object, e As System.EventArgs) Handles btnMaximize.Click
    End Sub

    Private Sub btnRestore_Click(sender As System.Object, e As System.EventArgs) Handles btnRestore.Click
        Me.WindowState = FormWindowState.Normal
        ' Only one of the restore and maximize buttons is visible at a time.
        btnRestore.Visible = False
        btnMaximize.Visible = True
    End Sub

    Private Sub btnMinimize_Click(sender As System.Object, e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
