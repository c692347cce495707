' Builds a product's bill of materials. The user searches items and units through one shared popup
' grid (DataGridView2), adds item, unit and quantity lines to DataGridView1, and saves a header
' plus one detail row per line in a single MySQL transaction. The field lSearchTag records which
' text box last filled the popup, so the click and Enter handlers know whether a pick goes to
' lUnitID and txtUnit or to lItemId and txtName. Callers set Mode and lProductID before the form
' loads. With Mode 2, existing lines are loaded, and saving replaces the old rows under the same
' Id.
Imports MySql.Data.MySqlClient

Public Class frmBOM

    Private cmd As MySqlCommand
    Private StrSql As String
    ''' <summary>
    ''' BOM key for every delete and insert in SaveKOT. In edit mode ShowRecord sets it from the
    ''' first loaded row. In new mode SaveKOT sets it from the next free bomid.
    ''' </summary>
    Public Id As Long
    ''' <summary>
    ''' 2 means edit. frmBOM_Load turns any other value into 1, which SaveKOT treats as a new BOM.
    ''' </summary>
    Public Mode As Short
    Dim lNoOfItemsRows As Double

    Private lSrNo As Integer = 1
    ''' <summary>
    ''' SaveKOT opens this connection if it is closed and leaves it open afterwards.
    ''' </summary>
    Dim sqlcon As MySqlConnection = adocn
    Dim Transaction As MySqlTransaction
    ''' <summary>
    ''' The product this BOM belongs to. ShowRecord filters on it, and SaveKOT writes it to the
    ''' header and to itemsmaster.
    ''' </summary>
    Public lProductID As Long
    ''' <summary>
    ''' Recomputed from the grid on each call to CalListTotal and shown in lblTotalQty and
    ''' lblTotalAmt.
    ''' </summary>
    Dim lListQtyTotal As Integer = 0
    Dim lListAmtTotal As Double = 0.0
    'GridListColNo
    Const Col_srno = 0
    Const Col_ItemName = 1
    Const Col_Unit = 2
    Const Col_Qty = 3
    Const Col_Rate = 4
    Const Col_Amount = 5
    Const Col_ItemID = 6  '6 ItemID
    Const Col_UnitID = 7  '7 UnitID
    Dim adp As MySqlDataAdapter

    Dim lUnitID As Long
    ''' <summary>
    ''' "U" or "I", set by the KeyUp search that last filled the popup.
    ''' </summary>
    Dim lSearchTag As String
    Dim lItemId As Long
    Dim lDeleteImg As Image

    Private Sub cmdclose_Click(sender As Object, e As EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub

    Private Sub txtUnit_KeyDown(sender As Object, e As KeyEventArgs) Handles txtUnit.KeyDown
        On Error Resume Next

        ' Up or Down moves focus into the popup so its selection can be changed. Enter takes the
        ' highlighted row's id and name, then hides the popup.
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Then
            DataGridView2.Focus()
        ElseIf (e.KeyCode = Keys.Enter) Then

            lUnitID = Val(DataGridView2.SelectedCells.Item(0).Value)
            txtUnit.Text = Trim(DataGridView2.SelectedCells.Item(1).Value)
            DataGridView2.Visible = False
        End If

    End Sub


    Private Sub txtName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtName.KeyDown
        On Error Resume Next


        ' The same keys as txtUnit_KeyDown, but the pick goes to lItemId and txtName.
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up) Then
            DataGridView2.Focus()
        ElseIf (e.KeyCode = Keys.Enter) Then

            lItemId = Val(DataGridView2.SelectedCells.Item(0).Value)
            txtName.Text = Trim(DataGridView2.SelectedCells.Item(1).Value)
            DataGridView2.Visible = False
        End If

    End Sub


    Private Sub txtUnit_KeyUp(sender As Object, e As KeyEventArgs) Handles txtUnit.KeyUp
        On Error Resume Next

        ' Enter is left to KeyDown, so the pick it has just made is not replaced by a fresh query
        ' that would show the popup again.
        If e.KeyCode = Keys.Enter Then Exit Sub
        DataGridView2.Visible = True
        DataGridView2.RowTemplate.Height = 35
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.DataSource = PopulateDataGridView("U")
        lSearchTag = "U"
        ' Column 0 is the id and column 2 the unit quantity. Only the name shows, at 90 percent of
        ' the popup width; for example, a 300 pixel popup gives a 270 pixel name column.
        DataGridView2.Columns(0).Visible = False
        DataGridView2.Columns(1).Width = DataGridView2.Width * 90 / 100
        DataGridView2.Columns(2).Visible = False
        DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView2.BackgroundColor = Color.White
        DataGridView2.DefaultCellStyle.SelectionBackColor = Color.SkyBlue
        DataGridView2.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCoral
        DataGridView2.DefaultCellStyle.Font = New Font("Segoe UI", 10)

    End Sub

    Private Sub txtName_KeyUp(sender As Object, e As KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next

        ' Searching starts only from the second character. The unit search in txtUnit_KeyUp has no
        ' such minimum and queries on every key release but Enter.
        If e.KeyCode = Keys.Enter Then Exit Sub
        If Len(txtName.Text) < 2 Then Exit Sub
        DataGridView2.Visible = True
        DataGridView2.RowTemplate.Height = 35
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.DataSource = PopulateDataGridView("I")
        lSearchTag = "I"
        ' Here the hidden columns are the item id and the item rate.
        DataGridView2.Columns(0).Visible = False
        DataGridView2.Columns(1).Width = DataGridView2.Width * 90 / 100
        DataGridView2.Columns(2).Visible = False
        DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView2.BackgroundColor = Color.White
        DataGridView2.DefaultCellStyle.SelectionBackColor = Color.SkyBlue
        DataGridView2.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightCoral
        DataGridView2.DefaultCellStyle.Font = New Font("Segoe UI", 10)

    End Sub

    Private Sub DataGridView2_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick

        ' The popup closes on any content click, but only a click in the name column of a data row
        ' copies a value; the header row reports RowIndex -1.
        DataGridView2.Visible = False

        If (e.ColumnIndex = 1) AndAlso e.RowIndex >= 0 Then

            If lSearchTag = "U" Then
                lUnitID = Val(DataGridView2.Rows(e.RowIndex).Cells.Item(0).Value)
                txtUnit.Text = Trim(DataGridView2.Rows(e.RowIndex).Cells.Item(1).Value)

            ElseIf lSearchTag = "I" Then
                lItemId = Val(DataGridView2.Rows(e.RowIndex).Cells.Item(0).Value)
                txtName.Text = Trim(DataGridView2.Rows(e.RowIndex).Cells.Item(1).Value)


            End If

        End If
    End Sub


    Private Sub DataGridView2_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView2.KeyDown
        On Error Resume Next


        ' The highlighted row goes into whichever box lSearchTag names, so one popup serves both
        ' searches. The popup closes whether or not the tag matched.
        If (e.KeyCode = Keys.Enter) Then
            e.Handled = True

            If lSearchTag = "U" Then
                lUnitID = Val(DataGridView2.SelectedCells.Item(0).Value)
                txtUnit.Text = Trim(DataGridView2.SelectedCells.Item(1).Value)

            ElseIf lSearchTag = "I" Then
                lItemId = Val(DataGridView2.SelectedCells.Item(0).Value)
                txtName.Text = Trim(DataGridView2.SelectedCells.Item(1).Value)


            End If
            DataGridView2.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Returns id, name and one extra column (rate for items, unit quantity for units) for rows
    ''' whose name contains the typed text. Callers hide the extra column.
    ''' </summary>
    Private Function PopulateDataGridView(ByVal pTag As String) As DataTable
        Dim StrSql As String
        Dim lSearchText As String
        If pTag = "I" Then
            StrSql = "SELECT ITEMID, ITEMNAME,ITEMRATE  FROM itemsmaster "
            StrSql += " WHERE ITEMNAME LIKE @SearchText  OR ''"
            ' The text is wrapped in % wildcards, so typing "sug" matches any name containing it
            ' anywhere, such as "Brown Sugar".
            lSearchText = "%" & txtName.Text.Trim & "%"
        ElseIf pTag = "U" Then
            StrSql = "SELECT UnitID, UnitNAME,UnitQty  FROM unitmaster "
            StrSql += " WHERE UnitNAME LIKE @SearchText  OR ''"
            lSearchText = "%" & txtUnit.Text.Trim & "%"
        End If

        Using cmd As New MySqlCommand(StrSql, sqlcon)
            ' The search text is sent as a parameter, so quotes typed in the box are matched as
            ' plain text.
            cmd.Parameters.AddWithValue("@SearchText", lSearchText)
            Using da As New MySqlDataAdapter(cmd)
                Dim dt As New DataTable()
                da.Fill(dt)
                ' The table is returned from inside the Using blocks. Disposing the command and
                ' adapter afterwards leaves the filled table usable.
                Return dt
            End Using
        End Using
    End Function

    Private Sub FillAttendantList(ByVal pItemID)

        Dim ImageList1 As New ImageList
        ImageList1.ImageSize = New Size(50, 50)

        Dim dt As DataTable
        Dim Strsql As String
        Strsql = " Select ItemId,ItemName,ItemRate,UnitId,GSTID,L.TAXCHARGE,GSTInclusive,BillOnMRP " _
                        & " from ITEMSMASTER I,LEVISMASTER L "
        Strsql += " Where I.GSTID=L.LEVISID AND I.BRANCHID=L.BRANCHID AND ItemID = @ItemID"
        adp = New MySqlDataAdapter(Strsql, sqlcon)
        adp.SelectCommand.Parameters.AddWithValue("@ItemID", pItemID)
        dt = New DataTable
        adp.Fill(dt)

        Dim lItemPath As String()
        ReDim lItemPath(-1)
        Dim i As Integer

        lSrNo = DataGridView1.RowCount + 1

        For i = 0 To dt.Rows.Count - 1
            FillGridItems(lSrNo, dt.Rows(i).Item("ItemID"), dt.Rows(i).Item("UnitID"), 1, dt.Rows(i).Item("ItemName"), 1, 0)

        Next


        dt.Dispose()
        Call CalListTotal()

    End Sub

    Private Sub SaveKOT()
        'this procedure is use to save table 

        cmd = New MySqlCommand
        cmd.Connection = sqlcon
        If sqlcon.State = ConnectionState.Closed Then sqlcon.Open()

        ' Every statement below runs on cmd inside this one transaction, so a failed detail insert
        ' also undoes the deletes and the header insert.
        Transaction = sqlcon.BeginTransaction
        cmd.Transaction = Transaction


        Try

            Dim Str As String

            ' Edit mode removes the old header and all its detail rows for this Id and branch,
            ' then inserts everything fresh from the grid below.
            If Mode = 2 Then 'edit mode
                Str = "Delete from " & _
                          "bomheader WHERE bomid=" _
                          & Id & " AND BRANCHID=" & Boid

                cmd.CommandText = Str
                Call cmd.ExecuteNonQuery()

                Str = "Delete from " & _
                          "bomdetail WHERE bomid=" _
                          & Id & " AND BRANCHID=" & Boid

                cmd.CommandText = Str
                Call cmd.ExecuteNonQuery()

            Else    'Mode = 1    

                ' New mode takes the next bomid before any row is written.
                Id = objFun.GetNextIdbyTable("bomid", "bomheader", "")
            End If


            Str = " Insert into bomheader ( "
            Str += "  BOMID,  BOMDATE,    PRODUCTID,"
            Str += "  NOOFITEMS,        BOMCOST,        BRANCHID,"
            Str += "  CompanyID,        UserID,      Edate "
            Str += "  ) values "
            Str += " (" & Val(Id) & _
                     ",  '" & Format(Now.Date, "yyyy/MM/dd") & _
                     "', " & Val(lProductID) & ","

            ' NOOFITEMS and BOMCOST are written as 0 here.
            Str += " " & Val(0) & ",0," & Boid & ","
            Str += "   " & CompanyID & "," & lUserId & "," _
                                & "'" & Format(Now.Date, "yyyy/MM/dd") & "'"

            Str += " )"

            cmd.CommandText = Str
            Call cmd.ExecuteNonQuery()


            Dim lRow As Short

            ' Only rows whose Qty cell parses above zero become detail rows. Val turns blank or
            ' non-numeric text into 0, so those rows are skipped.
            For lRow = 0 To DataGridView1.RowCount - 1

                If (Val(DataGridView1.Rows(lRow).Cells.Item(3).Value)) > 0 Then

                    Str = " Insert into  bomdetail("
                    Str += " BOMID,  ITEMID,ITEMQTY,"
                    Str += "  ITEMRATE, ITEMCOST, BRANCHID,"
                    Str += " CompanyID, UserID,Edate, "
                    Str += " UnitID"
                    Str += ") values "


                    ' Cells are read by index: 6 item id, 3 qty, 4 rate, 5 amount and 7 unit id,
                    ' matching the Col_ constants. Rows added in this form hold 0 for rate and
                    ' amount, so ITEMRATE and ITEMCOST are saved as 0.
                    Str += "(" & Val(Id) & _
                               "," & Val(DataGridView1.Rows(lRow).Cells.Item(6).Value) _
                               & "," & Val(DataGridView1.Rows(lRow).Cells.Item(3).Value) & ","
                    Str += "" & Val(DataGridView1.Rows(lRow).Cells.Item(4).Value) & "," _
                            & Val(DataGridView1.Rows(lRow).Cells.Item(5).Value) & "," _
                            & Boid & ","

                    Str += " " & Val(CompanyID) & ", '" & lUserId & "','" _
                         & Format(Now.Date, "yyyy/MM/dd") & "'," _
                         & Val(DataGridView1.Rows(lRow).Cells.Item(7).Value) _
                         & " "
                    Str += ")"

                    cmd.CommandText = Str
                    Call cmd.ExecuteNonQuery()

                End If

            Next

            ' The product's itemsmaster row is pointed at this BOM inside the same transaction.
            Str = "Update itemsmaster set BomID=" & Id _
                & " Where ItemId=" & lProductID _
                & " And Branchid=" & Boid


            cmd.CommandText = Str
            Call cmd.ExecuteNonQuery()

            ' The form closes only after the commit. On any error the message is shown, the
            ' transaction is rolled back and the form stays open with its grid, so the save can be
            ' tried again.
            Transaction.Commit()
            Me.Close()

        Catch myerror As Exception


            MsgBox(myerror.Message)
            Transaction.Rollback()

        End Try
    End Sub

    ''' <summary>
    ''' Appends one row and reapplies the whole grid layout on every call, so the first row added
    ''' also creates the columns.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, ByVal pItemId As Integer, ByVal pUnitId As Integer, _
                              ByVal ItemName As String, ByVal ItemUnit As String, _
                              ByVal pItemQty As Integer, ByVal pItemRATE As Integer)
        On Error Resume Next

        Dim padding As New Padding(5, 4, 2, 4)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = padding

        ' Setting ColumnCount to 8 drops any columns past the eighth, including the image column
        ' added by the previous call. After the Columns.Add below, exactly one delete column
        ' remains, at index 8.
        DataGridView1.ColumnCount = 8

        DataGridView1.Columns(0).Name = "Sr."
        DataGridView1.Columns(1).Name = "Item Name"
        DataGridView1.Columns(2).Name = "UOM"
        DataGridView1.Columns(3).Name = "Qty"
        DataGridView1.Columns(4).Name = "Rate"
        DataGridView1.Columns(5).Name = "Amt"
        DataGridView1.Columns(6).Name = "ItemID"
        DataGridView1.Columns(7).Name = "UnitID"

        ' The row is built from strings, so numbers are stored as text and read back later with
        ' Val. The amount always starts at 0.
        Dim row As String() = New String() _
                    {lSr, ItemName, ItemUnit, pItemQty, pItemRATE, 0, pItemId, pUnitId}

        DataGridView1.Rows.Add(row)

        Dim ImaColumn As New DataGridViewImageColumn
        Dim path As String
        Dim img As Image
        path = lImgFolderPath & "delete.png"
        ' The delete icon is loaded from disk only once. Copying it into a new Bitmap and
        ' disposing the loaded image releases the file, which Image.FromFile keeps open while that
        ' image lives.
        If lDeleteImg Is Nothing Then
            img = Image.FromFile(path)
            lDeleteImg = New Bitmap(img)
            img.Dispose()
        End If
        ImaColumn.Image = lDeleteImg
        DataGridView1.Columns.Add(ImaColumn)
        ImaColumn.HeaderText = "Image"
        ImaColumn.Name = "img"

        DataGridView1.Columns(Col_ItemID).Visible = False 'Item ID
        DataGridView1.Columns(Col_UnitID).Visible = False 'Unit ID
        DataGridView1.Columns(Col_Rate).Visible = False 'Item Rate
        DataGridView1.Columns(Col_Amount).Visible = False 'Item Amount


        DataGridView1.Columns(Col_ItemName).Visible = True 'Col 1 Item Name
        DataGridView1.Columns(Col_Unit).Visible = True 'Item Unit
        DataGridView1.Columns(Col_Qty).Visible = True 'Item Qty

        ' Widths are percentages of the grid width; for example, a 1000 pixel grid gives Sr. 80,
        ' Item Name 450, UOM 140 and Qty 140.
        DataGridView1.Columns(Col_srno).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(Col_ItemName).Width = DataGridView1.Width * 45 / 100
        DataGridView1.Columns(Col_Unit).Width = DataGridView1.Width * 14 / 100
        DataGridView1.Columns(Col_Qty).Width = DataGridView1.Width * 14 / 100
        DataGridView1.Columns(Col_Rate).Width = DataGridView1.Width * 14 / 100 'Item Rate
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None

        DataGridView1.BackgroundColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.MediumSeaGreen
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.Crimson
        DataGridView1.AlternatingRowsDefaultCellStyle.ForeColor = Color.White
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        objFun.SetGridRowHeight(DataGridView1)

    End Sub

    ''' <summary>
    ''' Sums the Qty and Amt cells of every row into the two total fields and labels. Blank or
    ''' non-numeric cells count as 0.
    ''' </summary>
    Private Sub CalListTotal()
        Dim i As Integer
        lListQtyTotal = 0
        lListAmtTotal = 0.0

        For i = 0 To DataGridView1.Rows.Count - 1
            ' The running quantity total is an Integer, so each partial sum is rounded as it is
            ' stored; for example, quantities 1.5 and 2.5 give 2 after the first row and 4 after
            ' the second.
            lListQtyTotal = lListQtyTotal + Val(DataGridView1.Rows(i).Cells.Item(Col_Qty).Value)
            lListAmtTotal = lListAmtTotal + Val(DataGridView1.Rows(i).Cells.Item(Col_Amount).Value)

        Next

        lblTotalQty.Text = lListQtyTotal
        lblTotalAmt.Text = lListAmtTotal
    End Sub

    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles cmdSave.Click
        ' An empty grid saves nothing, so an existing BOM cannot be emptied from this form.
        If DataGridView1.RowCount <= 0 Then
            Exit Sub
        End If

        SaveKOT()

    End Sub

    Private Sub frmBOM_Load(sender As Object, e As EventArgs) Handles MyBase.Load


        ' Edit mode loads the saved lines for lProductID into the grid before the user sees it.
        If Mode = 2 Then  'Edit Mode
            Mode = 2
            ShowRecord(lProductID)
        Else
            Mode = 1

        End If

    End Sub

    ''' <summary>
    ''' Loads every detail line of the product's BOM into DataGridView1, numbering rows from 1, and
    ''' takes Id from the result.
    ''' </summary>
    Private Sub ShowRecord(ByVal pProductID As Long)
        On Error GoTo L0

        ' IFNULL gives a blank unit name instead of DBNull, so it can be passed to FillGridItems'
        ' String parameter.
        StrSql = " SELECT BH.BOMID,BD.ITEMID,BD.UNITID,ITEMNAME,IFNULL(UM.UNITNAME,'') AS UNITNAME, UM.UNITQTY,BD.ITEMQTY,("
        StrSql += " SELECT U.UNITQTY FROM unitmaster U WHERE U.UNITID=I.INUNITID  "
        StrSql += " ) AS InUnitQty"
        ' A line saved with no unit picked (UNITID 0) is still shown, with a blank unit.
        StrSql += " FROM (bomheader BH,bomdetail BD,itemsmaster I) LEFT JOIN unitmaster UM ON BD.UNITID=UM.UNITID"
        StrSql += " WHERE(BH.BOMID = BD.BOMID And BH.BRANCHID = BD.BRANCHID)"
        StrSql += " AND BH.PRODUCTID=" & Val(pProductID) & ""
        StrSql += " AND BD.ITEMID=I.ITEMID AND BD.BRANCHID=I.BRANCHID "

        Dim dt As DataTable
        dt = objFun.GetDataTable(StrSql)

        If dt.Rows.Count > 0 Then
            ' Id comes from the first row, and SaveKOT uses it to delete and rewrite this BOM.
            Id = dt.Rows(0)("BomID")

            Dim k As Integer
            For k = 0 To dt.Rows.Count - 1

                FillGridItems(k + 1, dt.Rows(k).Item("ItemId"), dt.Rows(k).Item("UnitId"), _
                                dt.Rows(k).Item("ItemName"), dt.Rows(k).Item("UnitName"), _
                                dt.Rows(k).Item("ItemQty"), 0)
                DataGridView1.Rows(DataGridView1.RowCount - 1).Cells.Item(Col_Qty).Value = dt.Rows(k).Item("ItemQty")

            Next
        End If


        Exit Sub

' Any error in the query or the grid fill jumps here. Rows already added stay in the grid.
L0:
        MsgBox(Err.Description)
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click


        ' Quantity must be positive and a name typed. Item and unit ids come from the last popup
        ' picks, and they are cleared after the row is added.
        If Val(txtQty.Text) > 0 And Len(txtName.Text) > 0 Then

            ' pItemQty is an Integer, so the typed quantity is written to the row after it is
            ' added.
            FillGridItems(DataGridView1.RowCount + 1, lItemId, lUnitID, Trim(txtName.Text), Trim(txtUnit.Text), (Val(txtQty.Text)), 0)
            DataGridView1.Rows(DataGridView1.RowCount - 1).Cells.Item(Col_Qty).Value = Val(txtQty.Text)

            txtName.Text = ""
            ' Qty is reset to 0, so the next line needs a new positive quantity before it is
            ' added.
            txtQty.Text = 0
            txtUnit.Text = ""
            lItemId = 0
            lUnitID = 0

        End If

    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 8 is the delete image column. After the row is removed, the totals are
        ' recomputed.
        If e.ColumnIndex = 8 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows.Item(0).Index)
                CalListTotal()
            End If
        End If

    End Sub

    Private Sub frmBOM_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' The form fills the frmMain area below PanelHeader, above Panel9 and right of
        ' Panel1.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height

        ' Panel1 leaves 20 pixels at the side and 30 below the header label and Panel4. The grid
        ' is 100 pixels shorter and 30 narrower than Panel1; for example, a 600 pixel high panel
        ' gives a 500 pixel high grid.
        Me.Panel1.Width = Me.Width - 20
        Me.Panel1.Height = Me.Height - Me.lblHdr.Height - Me.Panel4.Height - 30

        DataGridView1.Height = Panel1.Height - 100
        DataGridView1.Width = Panel1.Width - 30

    End Sub

End Class
