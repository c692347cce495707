Option Explicit On
Public Class frmbill_books
    ''' <summary>
    ''' Rows of the active bill books from the last query; DataGridView1 binds to it directly.
    ''' </summary>
    Dim dt As DataTable
    Dim StrSql As String
    Private Sub frmbill_books_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call LOADLISTITEMS()
      
        Call setcontrol()
    End Sub
    ''' <summary>
    ''' Queries active bill books and binds them to the grid, then styles it and appends a Modify
    ''' button column. It runs on form load and again from cmdShow.
    ''' </summary>
    Private Sub LOADLISTITEMS()

        ' Clearing first means a rerun does not stack a second Modify column, so the button stays
        ' at index 4.
        DataGridView1.Columns.Clear()
        StrSql = "  SELECT   id,  description,  CURRENTBILLNO, StartBILLNO"
        StrSql = StrSql & "  FROM billbook_master "
        ' A book counts as active when NotInUse is 0 or NULL; any other value hides it.
        StrSql = StrSql + " WHERE (NotInUse = 0 Or NotInUse Is NULL)"
        StrSql = StrSql & " ORDER BY description"
        dt = objFun.GetDataTable(StrSql)
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.DataSource = dt
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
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
        Dim dgvBtnEdit As New DataGridViewButtonColumn()
        ' The four query columns take indexes 0 to 3, so this button column lands at index 4,
        ' which is the index the CellClick handler tests.
        DataGridView1.Columns.Add(dgvBtnEdit)
        dgvBtnEdit.HeaderText = "Action"
        dgvBtnEdit.Text = "Modify"
        dgvBtnEdit.Name = "Modify"
        dgvBtnEdit.UseColumnTextForButtonValue = True
        ' Column 0 holds the id, which CellClick reads to pick the record to modify.
        DataGridView1.Columns(0).Visible = False
        ' Each sized column gets 30% of the grid width; for example, a 1000-pixel grid gives 300.
        ' On load this runs before setcontrol resizes the grid, so that first sizing uses the grid
        ' width as it is before setcontrol runs.
        DataGridView1.Columns(1).Width = (DataGridView1.Width * 30) / 100
        DataGridView1.Columns(2).Width = (DataGridView1.Width * 30) / 100


    End Sub

    Private Sub setcontrol()
        ' If any sizing line fails, it is skipped and the rest still run.
        On Error Resume Next
        ' Fits the form below frmMain's header, above Panel9 and to the right of Panel1.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        ' Leaves room for the header label, the bottom button panel and a further 90 pixels.
        DataGridView1.Height = Me.Height - lblHdr.Height - pnlBtmBtn.Height - 90
        DataGridView1.Width = Me.Width - 20
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Call LOADLISTITEMS()
    End Sub
   
    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Reacts only to the Modify button column on a data row; header clicks have RowIndex -1.
        If e.ColumnIndex = 4 AndAlso e.RowIndex >= 0 Then
            Dim frm As New frmItemCategoryAdd
            frm.frmId = 2
            frm.lblHdr.Text = "Modify Category"
            frm.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            ' Opened modelessly, so this list does not reload until cmdShow is pressed.
            frm.Show()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim frm As New frmItemCategoryAdd
        frm.frmId = 1
        ' frmId 1 opens the add mode modally; the form is disposed once it closes.
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnMaximize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaximize.Click
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        ' Restoring swaps which window button is visible.
        Me.WindowState = FormWindowState.Normal
        btnRestore.Visible = False
        btnMaximize.Visible = True
    End Sub

    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
End Class
