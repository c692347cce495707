' Shows a stock summary grid with one row per item: its receipt total, its issue total and a
' computed balance, all read from MySQL. ShowOpeningBalances runs one aggregate query and passes
' each result row to FillGridItems, which appends the row and styles the grid. A name picker works
' alongside it: typing in txtName fills DataGridView2 with matching items, and choosing one writes
' the name back into txtName. Most UI handlers use On Error Resume Next, so a failing step is
' skipped and the handler carries on.
Imports MySql.Data.MySqlClient

Public Class frmStockSummary
    ''' <summary>
    ''' Set by the caller before the form loads; the load handler acts only when it is above zero.
    ''' </summary>
    Public lAccountId As Long
    ''' <summary>
    ''' Holds the query text for PopulateDataGridView only, since ShowOpeningBalances declares its
    ''' own local strSql.
    ''' </summary>
    Dim StrSql As String
    Dim bitmap As Bitmap
    ''' <summary>
    ''' Holds the ItemID of the row last clicked in the picker grid.
    ''' </summary>
    Dim lItemId As Long


    Private Sub frmStockSummary_Load(sender As Object, e As EventArgs)
        If lAccountId > 0 Then
            txtName.Text = lAccountId
            ShowOpeningBalances()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds DataGridView1 from nothing. Columns are cleared first so that the first
    ''' FillGridItems call creates a fresh set of six.
    ''' </summary>
    Private Sub ShowOpeningBalances()
        Dim strSql As String
        Dim opqty, issueQty, ReceiptQty, balSTK As Double
        Dim rowIndex As Integer
        DataGridView1.Columns.Clear()
        Dim dt As DataTable
        ' The opening quantity comes from a correlated subquery matched on both item and branch,
        ' so it is read once per item and not added up across the unioned rows.
        strSql = " SELECT i.ITEMID,i.ITEMNAME,"
        strSql = strSql & " (SELECT OpeningStockQty FROM storeopeningstock  "
        strSql = strSql & " WHERE storeopeningstock.ItemID=I.Itemid "
        strSql = strSql & " AND storeopeningstock.Branchid=I.Branchid) AS opQty,"
        strSql = strSql & " sum(a.rqty) as rt,sum(a.iqty) as Isuue"
        strSql = strSql & " FROM "
        strSql = strSql & " Itemsmaster i,"
        strSql = strSql & "  ("
        ' UNION ALL keeps both rows even when an item's receipt and sale totals happen to be
        ' equal. Each side puts 0 in the other column, so the outer SUM keeps receipts and issues
        ' apart.
        ' The lines of a cancelled receipt (CancelKOT=1) are not received.
        strSql = strSql & " SELECT ID.ITEMID,SUM(Quantity) AS rQty,0 AS IQty FROM  STITEMSINWARDDETAIL ID "
        strSql = strSql & " WHERE ID.InwardID NOT IN (SELECT InwardID FROM STITEMSINWARDHEADER WHERE CancelKOT=1) GROUP BY ID.ITEMID"
        strSql = strSql & "          UNION ALL "
        strSql = strSql & "          SELECT SD.ITEMID,0,SUM(qty) AS IQty FROM  SALEDETAIL SD "
        strSql = strSql & "         GROUP BY SD.ITEMID   "
        strSql = strSql & "           ) A "
        ' This implicit join is an inner join, so only items with at least one inward or sale line
        ' appear in the grid.
        strSql = strSql & " WHERE i.ITEMID=A.itemid"
        strSql = strSql & " Group by i.ITEMID,i.ITEMNAME"
        strSql = strSql & " Order by I.ItemName"
        dt = objFun.GetDataTable(strSql)

        Dim rIndex As Integer = 0
        If dt.Rows.Count > 0 Then
            For rowIndex = 0 To dt.Rows.Count - 1
                opqty = objFun.CheckNullSetValue(dt.Rows(rowIndex).Item("opQty").ToString, "N")
                ReceiptQty = objFun.CheckNullSetValue(dt.Rows(rowIndex).Item("rt").ToString, "N")
                issueQty = objFun.CheckNullSetValue(dt.Rows(rowIndex).Item("Isuue").ToString, "N")
                ' Example: opening 10, received 5, issued 3 gives a balance of 10 + 5 - 3 = 12.
                balSTK = opqty + ReceiptQty - issueQty

                ' rowIndex + 1 becomes the 1-based serial shown in the "Sr." column.
                FillGridItems(rowIndex + 1, objFun.CheckNullSetValue(dt.Rows(rowIndex).Item("ItemID").ToString, "N"), _
                              objFun.CheckNullSetValue(dt.Rows(rowIndex).Item("ITemName").ToString, "N"), opqty, ReceiptQty, issueQty, balSTK)
            Next
            ' Column 0 holds the ItemID, which is kept for lookups but hidden from view.
            DataGridView1.Columns(0).Visible = False
            ' The visible widths add up to 95% of the grid. On a 1000-pixel grid they come to 50,
            ' 450, 150, 150 and 150. This block runs only when there were rows, because before
            ' that FillGridItems has not created the columns.
            DataGridView1.Columns(1).Width = DataGridView1.Width * 5 / 100
            DataGridView1.Columns(2).Width = DataGridView1.Width * 45 / 100
            DataGridView1.Columns(3).Width = DataGridView1.Width * 15 / 100
            DataGridView1.Columns(4).Width = DataGridView1.Width * 15 / 100
            DataGridView1.Columns(5).Width = DataGridView1.Width * 15 / 100
            DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End If

    End Sub
    ''' <summary>
    ''' Runs once per result row. It sets the column count, names and styling again on every call,
    ''' so the grid's layout is the same no matter which row is added last.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As String, ByVal pItemID As Long, ByVal pItemName As String, ByVal poPBal As String, _
                              ByVal pDrAmt As String, ByVal pCrAmt As String, ByVal pbalanceAmt As String)

        Dim row As String()
        ' After the Columns.Clear in ShowOpeningBalances this creates six columns, and later calls
        ' leave the existing six in place.
        DataGridView1.ColumnCount = 6
        DataGridView1.Columns(0).Name = "ItemId"
        DataGridView1.Columns(1).Name = "Sr."
        DataGridView1.Columns(2).Name = "Product "
        DataGridView1.Columns(3).Name = "Receipt"
        DataGridView1.Columns(4).Name = "Issued"
        DataGridView1.Columns(5).Name = "Balance"
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(10, 10, 2, 10)
        ' The order of the array values must match the order of the columns: hidden id, serial,
        ' name, receipt, issued, balance.
        row = New String() {pItemID, lSr, pItemName, pDrAmt, pCrAmt, pbalanceAmt}
        DataGridView1.Rows.Add(row)

        '' formating DataGrid property
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Crimson
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        ' Applied after each row is added, so the new row receives the shared row height as well.
        objFun.SetGridRowHeight(DataGridView1)
    End Sub

    Private Sub cmdClose_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub


    Private Sub Button1_Click_1(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter is changed into Tab, so it moves to the next cell. SuppressKeyPress stops the grid's
    ''' own Enter handling, which would move down a row.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' The Down arrow passes focus to the picker list so the user can choose from it with the
    ''' keyboard.
    ''' </summary>
    Private Sub txtName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtName.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Down Then
            DataGridView2.Focus()
        ElseIf e.KeyCode = Keys.Enter Then

        End If
    End Sub

    Private Sub txtName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtName.KeyPress
        On Error Resume Next
        ' Typing "&" also moves focus to the picker list.
        If e.KeyChar = "&" Then
            DataGridView2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The lookup waits for at least two characters and then runs the query again on every key
    ''' release, so the list follows what is typed.
    ''' </summary>
    Private Sub txtName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next
        If Len(txtName.Text) >= 2 Then
            DataGridView2.Visible = True
            DataGridView2.RowTemplate.Height = 45
            DataGridView2.AllowUserToAddRows = False
            DataGridView2.DataSource = PopulateDataGridView()
            ' Column 0 is the ItemID, which stays hidden. Column 1, the name, gets 90% of the
            ' width.
            DataGridView2.Columns(0).Visible = False
            DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
            DataGridView2.BackgroundColor = Color.WhiteSmoke
            DataGridView2.DefaultCellStyle.SelectionBackColor = Color.SkyBlue
            DataGridView2.DefaultCellStyle.SelectionForeColor = Color.Black
            DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView2.AllowUserToResizeColumns = False
            DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
            DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.PeachPuff
            DataGridView2.DefaultCellStyle.Font = New Font("Lucida Sans", 10)
            DataGridView2.Columns(1).Width = DataGridView2.Width * 90 / 100
        End If
    End Sub
    Private Function PopulateDataGridView() As DataTable

        ' Uses the shared connection adocn and opens it only if it is closed.
        If adocn.State = ConnectionState.Closed Then adocn.Open()
        StrSql = "SELECT ItemID, ItemName  from  ITEMSMASTER "
        StrSql = StrSql & " Where ItemName  LIKE @ItemName  OR ''"
        Using cmd As MySqlCommand = New MySqlCommand(StrSql, adocn)
            ' Wrapping the trimmed text in % makes this a substring match, so "ric" matches
            ' "Rice". The text is passed as a parameter and is not pasted into the SQL.
            cmd.Parameters.AddWithValue("@ItemName", "%" & txtName.Text.Trim() & "%")

            Using da As MySqlDataAdapter = New MySqlDataAdapter(cmd)
                Dim dt As DataTable = New DataTable()
                da.Fill(dt)

                Return dt

            End Using
        End Using
    End Function


    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub

    Private Sub frmStockSummary_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error Resume Next

        ' Fits the form into the main window's client area: below PanelHeader, above Panel9 and to
        ' the right of Panel1.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height


        Panel1.Width = Me.Width

        Panel2.Width = Me.Width - 20
        ' Panel2 takes the height left after the header label, Panel1, Panel3 and a 10-pixel
        ' margin. The grid inside it then keeps a 20-pixel margin.
        Panel2.Height = Me.Height - lblHdr.Height - Panel1.Height - Panel3.Height - 10

        DataGridView1.Height = Panel2.Height - 20
        DataGridView1.Width = Panel2.Width - 20

    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        On Error Resume Next
        Me.DataGridView2.Visible = False
        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Then
            ' The ItemID is read from hidden column 0 of the clicked row. The name, however, is
            ' taken from the grid's current selection.
            lItemId = Val(DataGridView2.Rows(e.RowIndex).Cells(0).Value)
            txtName.Text = Trim(DataGridView2.SelectedCells(1).Value)
            Me.DataGridView2.Visible = False
        End If
    End Sub

    Private Sub DataGridView2_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView2.KeyDown
        On Error Resume Next
        ' Enter picks the selected picker row in the same way a click does, then hides the list.
        If e.KeyCode = Keys.Enter Then
            Dim ledID As Long = Val(DataGridView2.SelectedCells(0).Value)
            txtName.Text = Trim(DataGridView2.SelectedCells(1).Value)
            DataGridView1.Columns(2).Selected = True
            Me.DataGridView2.Visible = False
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' Reruns the full query, so the grid shows the current database totals.
        Call ShowOpeningBalances()
    End Sub

    Private Sub Button1_Click_2(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
