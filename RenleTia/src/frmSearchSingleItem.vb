''' <summary>
''' A search popup that lists rows matching the typed text from one of several lookup tables, chosen
''' by lTag, and hands the picked row back to the code that opened it. Before showing the form, the
''' caller sets lTag and whichever of lStartChar, lWhereStr, lSearchFilterGroupId or lQuery that tag
''' needs. Load sets the header and seeds the text box. Each key released in the text box reruns
''' PopulateDataGridView and rebinds the grid. Picking a row by click or Enter copies its three
''' columns into the shared lSingleSearchId, lSingleSearchName and lSingleSearchName1, raises
''' OptionSelected and closes the form.
''' </summary>
Public Class frmSearchSingleItem

    ''' <summary>
    ''' Carries the trimmed second column as text and the first column as id of the picked row, the
    ''' same values FillGridItems stores.
    ''' </summary>
    Public Event OptionSelected(TextData As String, PartyId As Long)
    ''' <summary>
    ''' Full SQL text run as is when lTag is "Q"; no other tag reads it.
    ''' </summary>
    Public lQuery As String
    ''' <summary>
    ''' Picks both the header in Load and the query in PopulateDataGridView; "LS", "LP", "Q", "CB"
    ''' and "ACG" have queries but no header branch, so Load leaves the header text unchanged for
    ''' them.
    ''' </summary>
    Public lTag As String
    Public lWhereStr As String
    ''' <summary>
    ''' Text placed in the search box on load, with the caret moved after it.
    ''' </summary>
    Public lStartChar As String
    ''' <summary>
    ''' Read only for tag "SD", where it becomes the STATEID filter on districts; 0 gives STATEID=
    ''' 0.
    ''' </summary>
    Public lSearchFilterGroupId As Long
    ''' <summary>
    ''' Escape closes the form with the cleared result values; Enter passes the active control and
    ''' key to objFun.KeyPressed and sends whatever it returns as keystrokes.
    ''' </summary>
    Private Sub frmSearchSingleItem_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub frmSearchSingleItem_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If lTag = "I" Then
            lblHdr.Text = "Search Items"
        ElseIf lTag = "S" Then
            lblHdr.Text = "Search Suppliers"
        ElseIf lTag = "SM" Then
            lblHdr.Text = "Search State"
        ElseIf lTag = "SD" Then
            lblHdr.Text = "Search District"
        ElseIf lTag = "P" Then
            lblHdr.Text = "Search Product"
        ElseIf lTag = "C" Then
            lblHdr.Text = "Search Parties"
        ElseIf lTag = "T" Then
            lblHdr.Text = "Search Taxes"
        ElseIf lTag = "D" Then
            lblHdr.Text = "Search Departments"
        ElseIf lTag = "CC" Then
            lblHdr.Text = "Cost Centres"
        ElseIf lTag = "SC" Then
            lblHdr.Text = "Sub-Cost Centres"
        ElseIf lTag = "A" Then
            lblHdr.Text = "Levis"
        ElseIf lTag = "ACH" Then
            lblHdr.Text = "Account Heads"
        ElseIf lTag = "U" Then
            lblHdr.Text = "User List"
        ElseIf lTag = "SL" Then
            lblHdr.Text = "Service List"
        ElseIf lTag = "PL" Then
            lblHdr.Text = "Package List"
        ElseIf lTag = "RT" Then
            lblHdr.Text = "Room Type List"
        ElseIf lTag = "RN" Then
            lblHdr.Text = "Room/Beds List"
        ElseIf lTag = "SP" Then
            lblHdr.Text = "Search Patients"
        End If
        ' Clearing the shared results on each load means a form closed without a pick leaves id 0
        ' and empty names instead of the previous search's result.
        lSingleSearchId = 0
        lSingleSearchName = ""
        lSingleSearchName1 = ""
        txtName.Text = lStartChar
        txtName.GetPositionFromCharIndex(Len(lStartChar) + 1)
        ' Setting SelectionStart to the text length with zero selection puts the caret after the
        ' seeded text, e.g. "ab" gives position 2, so the next key appends rather than replacing
        ' it.
        txtName.SelectionStart = txtName.Text.Length
        txtName.SelectionLength = 0
        txtName.Focus()
    End Sub

    ''' <summary>
    ''' Runs on every key release, arrows included, so each one requeries and rebinds the grid; any
    ''' error in the block is skipped by On Error Resume Next.
    ''' </summary>
    Private Sub txtName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next
        ' For tag "I" the grid refreshes only once the box holds at least one character; other
        ' tags also refresh when it is empty, and the pattern then becomes '%%', matching every
        ' non-null name.
        If lTag = "I" And Len(txtName.Text) >= 1 Then
            DataGridView2.DataSource = PopulateDataGridView()  'fill the datagridview
            DataGridView2.Visible = True
            DataGridView2.RowTemplate.DefaultCellStyle.Padding = New Padding(2, 5, 2, 5)
            DataGridView2.RowTemplate.Height = 45
            DataGridView2.AllowUserToAddRows = False
            ' Columns 0 and 2 hold the id and secondary value, so only the name column shows; it
            ' takes 95% of the grid width, e.g. 570 pixels of a 600-pixel grid.
            DataGridView2.Columns(0).Visible = False
            DataGridView2.Columns(2).Visible = False
            DataGridView2.Columns(1).Width = (DataGridView2.Width * 95) / 100
            DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
            DataGridView2.BackgroundColor = Color.WhiteSmoke

            DataGridView2.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Black
            DataGridView2.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
            DataGridView2.DefaultCellStyle.WrapMode = Windows.Forms.DataGridViewTriState.True
            DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView2.AllowUserToResizeColumns = False
            DataGridView2.AllowUserToResizeRows = True
            DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
            DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            DataGridView2.DefaultCellStyle.Font = New Font("Century Gothic", 11)
        ElseIf lTag <> "I" Then
            DataGridView2.DataSource = PopulateDataGridView()  'fill the datagridview
            DataGridView2.Visible = True
            DataGridView2.RowTemplate.DefaultCellStyle.Padding = New Padding(2, 5, 2, 5)
            DataGridView2.RowTemplate.Height = 45
            DataGridView2.AllowUserToAddRows = False
            DataGridView2.Columns(0).Visible = False
            DataGridView2.Columns(2).Visible = False
            DataGridView2.Columns(1).Width = (DataGridView2.Width * 95) / 100
            DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
            DataGridView2.BackgroundColor = Color.WhiteSmoke

            DataGridView2.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Black
            DataGridView2.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White
            DataGridView2.DefaultCellStyle.WrapMode = Windows.Forms.DataGridViewTriState.True
            DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            DataGridView2.AllowUserToResizeColumns = False
            DataGridView2.AllowUserToResizeRows = True
            DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
            DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            DataGridView2.DefaultCellStyle.Font = New Font("Century Gothic", 11)
        End If
    End Sub
    Private Function PopulateDataGridView() As DataTable 'Function to populate dgview
        Dim sql As String = ""
        If lTag = "I" Then
            lblHdr.Text = "Search Items"
            sql = "SELECT ITEMID, ITEMNAME,ItemCode   FROM ITEMSMASTER "
            sql = sql & " WHERE BRANCHID=" & Boid & " And ITEMNAME LIKE CONCAT('%', @SearchText, '%') "
        ElseIf lTag = "P" Then
            sql = "SELECT ProductID, ProductName,ProductCode   FROM ProductMaster "
            sql = sql & " WHERE BRANCHID=" & Boid & " And ProductName LIKE CONCAT('%', @SearchText, '%') "
        ElseIf lTag = "SL" Then
            sql = " Select ServiceID,ServiceName,OPDRate,IPDRate  From ServiceMaster  "
            sql = sql & "  Where  NOtinUse=0 and deptid<>" & lLabGroupId & ""
            sql = sql & " And BRANCHID=" & Boid & " And ServiceName LIKE CONCAT('%', @SearchText, '%') "
            If Val(lServiceGroupId) > 0 Then
                sql = sql & "  And DeptID=" & Val(lServiceGroupId) & "  "
            End If
            sql = sql & "   Order by  ServiceName "
        ElseIf lTag = "LS" Then
            sql = " Select ServiceID,ServiceName,OPDRate,IPDRate  From ServiceMaster  "
            sql = sql & "  Where  NOtinUse=0 and deptid=" & lLabGroupId & ""
            sql = sql & " And BRANCHID=" & Boid & " And ServiceName LIKE CONCAT('%', @SearchText, '%') "
            sql = sql & "   Order by  ServiceName "
        ElseIf lTag = "S" Then
            ' Tables with no secondary value select '' or 0 as the third column, so every result
            ' still has the three positions the grid and FillGridItems use.
            sql = "SELECT PartyId, Name,''   FROM Supplier "
            sql = sql & " WHERE BRANCHID=" & Boid & " And Name LIKE CONCAT('%', @SearchText, '%') "
        ElseIf lTag = "C" Then
            sql = "SELECT PartyId, Name,''   FROM PartyMaster "
            sql = sql & " WHERE BRANCHID=" & Boid & " And  Name LIKE CONCAT('%', @SearchText, '%') "
        ElseIf lTag = "T" Then
            sql = " Select levisid,levis,TAXCHARGE "
            sql = sql & "  from LevisMaster"
            sql = sql & "  Where (levis LIKE CONCAT('%', @SearchText, '%') or levis LIKE ' ') And IsGST=1 And BRANCHID=" & Boid & "  Order by levis "
        ElseIf lTag = "D" Then
            lblHdr.Text = "Search Departments"
            sql = " Select    DeptId , DeptName,''   From Departmentmaster   "
            sql = sql & "  Where  (DeptName LIKE CONCAT('%', @SearchText, '%')  or DeptName LIKE ' ') " & " And BRANCHID=" & Boid & "  Order by DeptName "
        ElseIf lTag = "CC" Then
            sql = " SELECT   CostCenterID,  CostCentre, 0 as AccountID FROM   Costcentermaster   "
            sql = sql & "  Where  (CostCentre LIKE CONCAT('%', @SearchText, '%') OR CostCentre LIKE ' ') " & "  And BRANCHID=" & Boid & "  Order by CostCentre "
        ElseIf lTag = "SC" Then
            sql = " SELECT   SUBCOSTCENTREID,  SUBCOSTCENTRE,  COSTCENTERID FROM   SubCostcentreMaster   "
            ' Sub-cost centres must also match COSTCENTERID=@CostCentreId, which is bound from
            ' lWhereStr only for this tag.
            sql = sql & "  Where  (SUBCOSTCENTRE LIKE  CONCAT('%', @SearchText, '%')  or SUBCOSTCENTRE like '' ) " & "  And BRANCHID=" & Boid & "  And COSTCENTERID=@CostCentreId  Order by SUBCOSTCENTRE "
        ElseIf lTag = "A" Then
            sql = " Select levisid,levis,TAXCHARGE "
            sql = sql & "  from LevisMaster"
            sql = sql & "  Where levis LIKE CONCAT('%', @SearchText, '%')  " & " And BRANCHID=" & Boid & "  Order by levis "
        ElseIf lTag = "U" Then
            sql = " Select UserId,UserName,EmpName "
            sql = sql & "  from UserMaster"
            sql = sql & "  Where (UserName LIKE  CONCAT('%', @SearchText, '%')  or UserName like '' )   "
            sql = sql & "      Order by UserName "
        ElseIf lTag = "Q" Then
            ' The caller's query runs unchanged; @SearchText is still added below but has effect
            ' only if lQuery refers to it.
            sql = lQuery

        ElseIf lTag = "ACH" Then
            ' "ACH" and "CB" wrap the text from GetQueryAllLedgers as derived table A; "CB" keeps
            ' only rows in group lBankGroupId or with account lCashAccountId.
            sql = " Select Accountid,AccountHead,0 as GroupID  from  (" & GetQueryAllLedgers() & ") A Where    (AccountHead LIKE  CONCAT('%', @SearchText, '%')  or AccountHead like '' ) "
        ElseIf lTag = "CB" Then
            sql = " Select Accountid,AccountHead,0 as GroupID  from  (" & GetQueryAllLedgers() & ") A Where  (a.groupid=" & lBankGroupId & " or a.accountid=" & lCashAccountId & " ) and    (AccountHead LIKE  CONCAT('%', @SearchText, '%')  or AccountHead like '' ) "
        ElseIf lTag = "ACG" Then
            sql = " Select GroupID,GroupName,ParentGroupID  from  AccountGroups A Where Branchid=" & Boid & " And  (GroupName LIKE  CONCAT('%', @SearchText, '%')  or GroupName like '' ) "
        ElseIf lTag = "PL" Then
            sql = " Select PACKAGEID,PACKAGEDESC,PACKAGECOST  From packagemaster  "
            sql = sql & "  Where  (NOtinUse=0 OR notinuse IS NULL) and Packagedeptid<>" & lLabGroupId & " "
            sql = sql & " And BRANCHID=" & Boid & " And PACKAGEDESC LIKE CONCAT('%', @SearchText, '%') "
            sql = sql & "   Order by  PACKAGEDESC "

        ElseIf lTag = "LP" Then
            sql = " Select PACKAGEID,PACKAGEDESC,PACKAGECOST  From packagemaster  "
            sql = sql & "  Where  (NOtinUse=0 OR notinuse IS NULL)  and Packagedeptid=" & lLabGroupId & " "
            sql = sql & " And BRANCHID=" & Boid & " And PACKAGEDESC LIKE CONCAT('%', @SearchText, '%') "
            sql = sql & "   Order by  PACKAGEDESC "
        ElseIf lTag = "RT" Then
            sql = " Select RoomTypeID,RoomType,''  From RoomTypeMaster  "
            sql = sql & "  Where  (NOtinUse=0 OR notinuse IS NULL)  "
            sql = sql & " And BRANCHID=" & Boid & " And RoomType LIKE CONCAT('%', @SearchText, '%') "
            sql = sql & "   Order by  RoomType "

        ElseIf lTag = "RN" Then
            sql = " Select ROOMID,ROOMNAME,ROOMRATE  From RoomMaster  "
            sql = sql & "  Where  (NOtinUse=0 OR notinuse IS NULL)  "
            sql = sql & " And BRANCHID=" & Boid & " And ROOMNAME LIKE CONCAT('%', @SearchText, '%') "
            sql = sql & "   Order by  ROOMNAME "
        ElseIf lTag = "SP" Then
            ' Patients come back in the same Accountid, AccountHead, GroupID shape, built over
            ' GetQueryPatientWithDetail.
            sql = " Select Accountid,AccountHead, 0 as GroupID  from  (" & GetQueryPatientWithDetail() & ") A Where    (AccountHead LIKE  CONCAT('%', @SearchText, '%')  or AccountHead like '' ) "
        ElseIf lTag = "SM" Then
            sql = " Select StateID,StateName ,'' From statemaster   "
            sql = sql & " where StateName LIKE CONCAT('%', @SearchText, '%')     Order by  StateName"
        ElseIf lTag = "SD" Then
            sql = "Select " & vbTab & "DistrictID,Name,''  From DISTRICTMASTER "
            sql = sql & "  WHERE STATEID= " & Val(lSearchFilterGroupId) & " and Name LIKE CONCAT('%', @SearchText, '%')   Order by Name "
        End If

        ' The command and adapter are disposed when their blocks end, but the filled DataTable is
        ' returned to the grid; Fill opens adocn itself if it is closed.
        Using command As New MySql.Data.MySqlClient.MySqlCommand(sql, adocn)
            ' Trimming means "  ab " searches for "ab".
            command.Parameters.AddWithValue("@SearchText", txtName.Text.Trim)
            If lTag = "SC" Then
                command.Parameters.AddWithValue("@CostCentreId", lWhereStr)
            End If
            Using dataAdapter As New MySql.Data.MySqlClient.MySqlDataAdapter(command)
                Dim table As New DataTable
                dataAdapter.Fill(table)
                Return table
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Hides the grid first, then acts only on a click in the name column of a data row (RowIndex
    ''' &gt;= 0 excludes the header); any other click leaves the grid hidden until the next key
    ''' release rebinds it.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        DataGridView2.Visible = False
        If e.ColumnIndex = 1 AndAlso e.RowIndex >= 0 Then
            ' SelectedCells 0, 1 and 2 are taken as id, name and secondary value; here
            ' FillGridItems runs before the event, so handlers already see the new shared values.
            FillGridItems(1, Val(DataGridView2.SelectedCells(0).Value), Trim(DataGridView2.SelectedCells(1).Value), Trim(Convert.ToString(DataGridView2.SelectedCells(2).Value)))
            RaiseEvent OptionSelected(Trim(DataGridView2.SelectedCells(1).Value), Val(DataGridView2.SelectedCells(0).Value))
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Enter raises the event before FillGridItems runs, so a handler reading lSingleSearchId at
    ''' that moment still sees the value from before the pick.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            RaiseEvent OptionSelected(Trim(DataGridView2.SelectedCells(1).Value), Val(DataGridView2.SelectedCells(0).Value))
            FillGridItems(1, Val(DataGridView2.SelectedCells(0).Value), Trim(DataGridView2.SelectedCells(1).Value), Trim(Convert.ToString(DataGridView2.SelectedCells(2).Value)))
            Me.Close()
        End If
    End Sub

    Private Sub txtName_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Down OrElse e.KeyCode = Keys.Up Then
            ' Down or Up moves into the result list; Enter picks the current grid selection without
            ' leaving the text box.
            DataGridView2.Focus()
        ElseIf e.KeyCode = Keys.Enter Then
            ' With no row bound, reading SelectedCells fails and On Error Resume Next skips both
            ' calls, so the form still closes with the values cleared in Load.
            RaiseEvent OptionSelected(Trim(DataGridView2.SelectedCells(1).Value), Val(DataGridView2.SelectedCells(0).Value))
            FillGridItems(1, Val(DataGridView2.SelectedCells(0).Value), Trim(DataGridView2.SelectedCells(1).Value), Trim(Convert.ToString(DataGridView2.SelectedCells(2).Value)))
            Me.Close()

        End If

    End Sub
    ''' <summary>
    ''' Copies the picked id, name and secondary value into the shared variables the caller reads
    ''' once the form closes.
    ''' </summary>
    Private Sub FillGridItems(ByVal lSr As Integer, pItemId As Integer, ItemName As String, PSecondField As String)
        lSingleSearchId = pItemId
        lSingleSearchName = ItemName
        lSingleSearchName1 = PSecondField

    End Sub

    ''' <summary>
    ''' Closes without a pick, leaving the values reset in Load.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub txtName_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtName.TextChanged

    End Sub

    ''' <summary>
    ''' Fits the form to frmMain: height is PanelContenar's height minus Panel9's, the left edge
    ''' sits at Panel1's width, and the top aligns with PanelContenar. The grid takes the rest below
    ''' the header and text box, less 20 pixels, e.g. form 700, header 40, box 30 gives a 610-pixel
    ''' grid.
    ''' </summary>
    Private Sub frmSearchSingleItem_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Me.Height = frmMain.PanelContenar.Height - frmMain.Panel9.Height
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelContenar.Top
        DataGridView2.Height = Me.Height - lblHdr.Height - txtName.Height - 20
        DataGridView2.Width = Me.Width - 10
    End Sub
End Class
