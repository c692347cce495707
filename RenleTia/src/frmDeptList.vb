' Lists the current branch's departments in a grid and opens frmDeptAdd to add or edit one.
' Loading the form or clicking cmdShow runs ShowUserList, which builds a query from Boid and the
' option buttons, then calls FillGridItems once per returned row. Each row keeps its DeptID in a
' hidden column, so the Edit Record button can pass it to frmDeptAdd, after which the list is
' rebuilt. Resizing fits the panels and the grid to the space frmMain leaves.
Imports MySql.Data.MySqlClient

Public Class frmDeptList
    ''' <summary>
    ''' Holds the query text most recently built by ShowUserList.
    ''' </summary>
    Dim StrSql As String
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter

    Private Sub frmDeptList_Load(sender As Object, e As EventArgs) Handles Me.Load
        setcontrol()
        ShowUserList()
    End Sub

    Private Sub cmdShow_Click(sender As Object, e As EventArgs) Handles cmdShow.Click
        ShowUserList()
    End Sub

    Private Sub ShowUserList()
        ' Any error from the query or the grid is shown in a message box, and the rest of the load
        ' is skipped.
        On Error GoTo ErrHandler
        Dim dt As New DataTable
        Dim lSr As Integer

        ' Clearing the columns also drops all rows, so each reload starts from an empty grid.
        DataGridView1.Columns.Clear()

        StrSql = " SELECT DeptID,DeptName,DISPORDER "
        StrSql = StrSql & "  FROM DepartmentMaster Where Branchid=" & Boid & "  "
        ' Active departments include those whose Notinuse is null. When neither option is checked,
        ' no Notinuse filter is added and every department of the branch is listed.
        If optActive.Checked = True Then
            StrSql = StrSql & " And ( Notinuse=0 or notinuse is null)"
        Else
            If optNotinuse.Checked = True Then
                StrSql = StrSql & " And   Notinuse=1  "
            End If
        End If
        StrSql = StrSql & "  ORDER BY DISPORDER "
        dt = objFun.GetDataTable(StrSql)
        If dt.Rows.Count > 0 Then
            For lSr = 0 To dt.Rows.Count - 1
                'DeptID,DeptName,DISPORDER 
                FillGridItems(0, dt.Rows(lSr)("DeptID"), dt.Rows(lSr)("DeptName"), objFun.CheckNullSetValue(dt.Rows(lSr)("DISPORDER"), "N"))
            Next
        End If

        ' With no rows, FillGridItems never ran and the grid has no columns, so the column
        ' settings below would fail.
        If DataGridView1.Columns.Count = 0 Then Exit Sub
        objFun.SetGridFormatting(DataGridView1, 0, 0)

        DataGridView1.Columns(0).Visible = False
        ' Widths are percentages of the grid width, so a 1000-pixel grid gives 50, 650, 100 and
        ' 150.
        DataGridView1.Columns(1).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 65 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 15 / 100
        Exit Sub
ErrHandler:
        MsgBox(Err.Description)
    End Sub

    Private Sub FillGridItems(lSr As String, pDeptID As String, pDeptName As String, pDeptOrder As String)
        'DeptID,DeptName,DISPORDER 
        On Error Resume Next
        Dim row As String()
        ' Setting ColumnCount to 4 on every call removes the button column added by the previous
        ' call. After each row the grid ends with exactly five columns, and the button always sits
        ' at index 4.
        DataGridView1.ColumnCount = 4

        DataGridView1.Columns(0).HeaderText = "DeptID"
        DataGridView1.Columns(1).HeaderText = "Sr."
        DataGridView1.Columns(2).HeaderText = "Department"

        DataGridView1.Columns(3).HeaderText = "Order"
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)
        ' Sr. is the grid's row count just before this row is added, so it numbers rows in query
        ' order.
        row = New String() {pDeptID, DataGridView1.Rows.Count, pDeptName, pDeptOrder}
        DataGridView1.Rows.Add(row)

        Dim buttonClmn As New DataGridViewButtonColumn
        DataGridView1.Columns.Add(buttonClmn)
        buttonClmn.HeaderText = "Edit Record"
        buttonClmn.Text = "Edit Record"
        buttonClmn.Name = "Edit Record"

        buttonClmn.UseColumnTextForButtonValue = True

        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 65 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100

        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100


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
    End Sub


    Private Sub cmdSendAlert_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub setcontrol()
        On Error Resume Next
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        On Error Resume Next
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        Dim lForm As frmDeptAdd
        ' Header clicks have a row index of -1.
        If e.RowIndex < 0 Then Exit Sub
        If e.ColumnIndex = 10 Then
            Return
        End If

        ' Only clicks in the Edit Record button column, index 4, open the editor.
        If e.ColumnIndex = 4 Then
            lForm = New frmDeptAdd
            lForm.frmId = 2
            ' Val gives 0 if the hidden DeptID cell is empty or not numeric.
            lForm.ID = Val(DataGridView1.Rows(e.RowIndex).Cells(0).Value)
            lForm.ShowDialog()
            lForm.Dispose()
            ' The list is reloaded after the dialog closes so that edits appear.
            ShowUserList()
        End If

    End Sub

    Private Sub cmdUser_Click(sender As Object, e As EventArgs) Handles cmdUser.Click


        ' The dialog opens with no frmId or ID set. The list is not reloaded here, so a new
        ' department shows up only after cmdShow is clicked or the form loads again.
        Dim lForm As New frmDeptAdd
        lForm.ShowDialog()
        lForm.Dispose()


    End Sub

    Private Sub frmDeptList_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        ' The form takes the height of frmMain, less its header and Panel9.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = lblHdr.Width

        ' Panel2 takes the height left below lblHdr, Panel1 and Panel3, less a 30-pixel margin.
        ' The grid is then inset 20 pixels inside it.
        Panel2.Height = Me.Height - lblHdr.Height - Panel1.Height - Panel3.Height - 30

        Panel2.Width = Me.Width - 20

        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20

    End Sub
End Class
