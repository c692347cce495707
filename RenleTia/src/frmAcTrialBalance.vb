' Builds a group-wise trial balance for the current branch and lets the user look up an account
' group by name. Button3 runs ShowOpeningBalances, which fetches one row per account group: its
' opening balance for the financial year, plus its debit and credit voucher sums from the year
' start up to the picked date. It then fills DataGridView1 through FillGridItems and ends the grid
' with a Grand Total row. CalListTotal then re-adds the grid cells into the two total labels, so
' it must run after the grid is filled. Typing in txtName fills DataGridView2 with matching
' groups, and choosing one sets lGroupID and txtName.
Imports MySql.Data.MySqlClient
Imports ZenleRio
Public Class frmAcTrialBalance
    ''' <summary>
    ''' Set from the group lookup list by Enter or a click. Val turns a non-numeric cell into 0.
    ''' </summary>
    Public lGroupID As Int64
    ''' <summary>
    ''' Used by PopulateDataGridView. ShowOpeningBalances declares a local of the same name, so its
    ''' query text never lands here.
    ''' </summary>
    Dim StrSql As String
    Dim bmpReport As Bitmap
    ''' <summary>
    ''' Running totals written by both ShowOpeningBalances and CalListTotal. CalListTotal resets and
    ''' recomputes them, so the labels reflect the grid as read back.
    ''' </summary>
    Dim lDrTotal As Double
    Dim lCrTotal As Double

    Private Sub frmAcTrialBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Clears the grid's columns so that the first FillGridItems call recreates them. One query
    ''' returns every group, with three correlated subqueries per group row.
    ''' </summary>
    Private Sub ShowOpeningBalances()
        DataGridView1.Columns.Clear()
        Dim dt As DataTable
        Dim i As Integer
        Dim lDrAmt, lCrAmt As Double
        Dim J As Integer
        Dim StrSql As String

        ' OpBal unions AccountHeads and PartyMaster for this branch to get each account with its
        ' group, then sums yob for the year lFyId over that group's accounts. When no account
        ' matches, SUM yields NULL rather than 0.
        StrSql = " SELECT AG.GROUPID,AG.GROUPNAME,"
        StrSql = StrSql & " ("
        StrSql = StrSql & " SELECT  SUM(IFNULL(yob,0))  AS yob  FROM AccountOpbalance O ,"
        StrSql = StrSql & " ("
        StrSql = StrSql & " SELECT  a.accountid,a.GroupId, GroupName,a.branchid  FROM AccountHeads a,AccountGroups G WHERE A.GroupID=G.GroupId AND A.BRANCHID=" & Boid & ""
        StrSql = StrSql & " UNION  "
        StrSql = StrSql & "  SELECT  a.accountid,a.GroupId, GroupName,a.branchid    FROM PartyMaster a,AccountGroups G WHERE A.GroupID=G.GroupId  AND A.BRANCHID=" & Boid & ""
        StrSql = StrSql & " )Ah   "
        StrSql = StrSql & " WHERE Ah.AccountId = O.AccountID  AND AH.Branchid=o.branchid AND FYID=" & lFyId & ""
        StrSql = StrSql & " AND AH.GROUPID=AG.`groupid` AND AH.BRANCHID=AG.`BRANCHID`"
        StrSql = StrSql & " ) AS OpBal,"

        StrSql = StrSql & " ("
        ' DrAmt sums voucher amounts marked 'D' dated from lFyStartDate through dtpkStartDate for
        ' the same group and branch. Both dates are written as yyyy/MM/dd text inside the SQL.
        StrSql = StrSql & " SELECT SUM(IF(drcr='D', voucheramount,0))     FROM voucher O ,"
        StrSql = StrSql & " ("
        StrSql = StrSql & " SELECT  a.accountid,a.GroupId, GroupName,a.branchid  FROM AccountHeads a,AccountGroups G WHERE A.GroupID=G.GroupId AND A.BRANCHID=" & Boid & ""
        StrSql = StrSql & " UNION  "
        StrSql = StrSql & "  SELECT  a.accountid,a.GroupId, GroupName,a.branchid    FROM PartyMaster a,AccountGroups G WHERE A.GroupID=G.GroupId  AND A.BRANCHID=" & Boid & ""
        StrSql = StrSql & " )Ah   "
        StrSql = StrSql & " WHERE Ah.AccountId = O.AccountID  AND AH.Branchid=o.branchid "
        StrSql = StrSql & " AND  O.VoucherDate >='" & Format(lFyStartDate, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " AND  O.VoucherDate <='" & Format(dtpkStartDate.Value, "yyyy/MM/dd") & "'"
        StrSql = StrSql & " AND AH.GROUPID=AG.`groupid` AND AH.BRANCHID=AG.`BRANCHID`"
        StrSql = StrSql & " ) AS DrAmt,"

        StrSql = StrSql & " ("
        ' CrAmt is the same sum for vouchers marked 'C', over the same date range.
        StrSql = StrSql & " SELECT SUM(IF(drcr='C', voucheramount,0))     FROM voucher O ,"
        StrSql = StrSql & " ("
        StrSql = StrSql & " SELECT  a.accountid,a.GroupId, GroupName,a.branchid  FROM AccountHeads a,AccountGroups G WHERE A.GroupID=G.GroupId AND A.BRANCHID=" & Boid & ""
        StrSql = StrSql & " UNION  "
        StrSql = StrSql & "  SELECT  a.accountid,a.GroupId, GroupName,a.branchid    FROM PartyMaster a,AccountGroups G WHERE A.GroupID=G.GroupId  AND A.BRANCHID=" & Boid & ""
        StrSql = StrSql & " )Ah   "
        StrSql = StrSql & " WHERE Ah.AccountId = O.AccountID  AND AH.Branchid=o.branchid "
        StrSql = StrSql & " AND  O.VoucherDate >='" & Format(lFyStartDate, "yyyy/MM/dd") & "' "
        StrSql = StrSql & " AND  O.VoucherDate <='" & Format(dtpkStartDate.Value, "yyyy/MM/dd") & "'"
        StrSql = StrSql & " AND AH.GROUPID=AG.`groupid` AND AH.BRANCHID=AG.`BRANCHID`"
        StrSql = StrSql & " ) AS CrAmt"
        ' Every AccountGroups row is returned, ordered by parentgroupid. Groups of another branch,
        ' or groups with no activity, come back with NULL sums, because the subqueries require
        ' both AH.BRANCHID = Boid and AH.BRANCHID = AG.BRANCHID.
        StrSql = StrSql & " FROM ACCOUNTGROUPS AG"
        StrSql = StrSql & " ORDER BY parentgroupid"
        lDrTotal = 0
        lCrTotal = 0

        Dim lAmt As Double
        lCrAmt = 0
        lDrAmt = 0

        dt = objFun.GetDataTable(StrSql)
        J = 0


        ' On an empty result nothing is added and the width settings are skipped. They must stay
        ' inside this block because the columns only exist after FillGridItems has run.
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                lAmt = 0
                lDrAmt = 0
                lCrAmt = 0
                lAmt = objFun.CheckNullSetValue(dt.Rows(i).Item("OpBal"), "N")
                lDrAmt = objFun.CheckNullSetValue(dt.Rows(i).Item("DrAmt"), "N")
                lCrAmt = objFun.CheckNullSetValue(dt.Rows(i).Item("CrAmt"), "N")
                ' A positive opening balance counts as debit, a negative one as credit. For
                ' example, OpBal 300 with DrAmt 1000 shows debit 1300, and OpBal -300 with CrAmt
                ' 1000 shows credit 1300.
                If lAmt > 0 Then
                    lDrAmt = lDrAmt + lAmt
                Else
                    lCrAmt = lCrAmt - lAmt
                End If

                lDrTotal = lDrTotal + lDrAmt
                lCrTotal = lCrTotal + Math.Abs(lCrAmt)
                ' The Double amounts go to FillGridItems' String parameters by implicit
                ' conversion, and are formatted there.
                FillGridItems(dt.Rows(i).Item("GroupID").ToString(), dt.Rows(i).Item("GroupName").ToString, Math.Abs(lDrAmt), Math.Abs(lCrAmt))
            Next
            ' Appended last. CalListTotal relies on this row sitting at the end of the grid.
            FillGridItems("", "Grand Total", Math.Abs(lDrTotal), Math.Abs(lCrTotal))
            ' Column 0 holds the hidden group id. The visible columns take 67%, 15% and 15% of the
            ' grid width. For example, an 1000-pixel grid gives 670, 150 and 150.
            DataGridView1.Columns(1).Width = CInt(DataGridView1.Width * 67 / 100)
            DataGridView1.Columns(2).Width = CInt(DataGridView1.Width * 15 / 100)
            DataGridView1.Columns(3).Width = CInt(DataGridView1.Width * 15 / 100)
            DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End If

    End Sub
    ''' <summary>
    ''' Called once per row. Every call reapplies the column names and all styling; after the first
    ''' call, only the row add changes anything. Because of On Error Resume Next, any failing step
    ''' is skipped silently and the rest still run.
    ''' </summary>
    Private Sub FillGridItems(ByVal pGroupID As String,
                           ByVal pGroupName As String,
                          ByVal pDrAmt As String,
                          ByVal pCrAmt As String)
        On Error Resume Next
        DataGridView1.ColumnCount = 4
        DataGridView1.Columns(0).Name = "Group ID"
        DataGridView1.Columns(1).Name = "Group Name."
        DataGridView1.Columns(2).Name = "Debit"
        DataGridView1.Columns(3).Name = "Credit"
        DataGridView1.Columns(0).Visible = False

        ' Amounts are stored as FCurrency text, so CalListTotal has to convert them back with
        ' CurConv.
        Dim row As String() = New String() {pGroupID, pGroupName, objFun.FCurrency(pDrAmt), objFun.FCurrency(pCrAmt)}
        DataGridView1.Rows.Add(row)

        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(4, 4, 2, 4)
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Gold
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
    End Sub
    ''' <summary>
    ''' KeyCode 40 is the Down arrow key. It moves focus into the lookup list so the user can pick a
    ''' group with the keyboard.
    ''' </summary>
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        On Error Resume Next
        If e.KeyCode = 40 Then
            DataGridView2.Focus()

        ElseIf e.KeyCode = 13 Then
        End If
    End Sub

    Private Sub txtName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        On Error Resume Next
        If e.KeyChar = ChrW(38) Then
            DataGridView2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Does nothing until the text is at least two characters long. After that, every key release
    ''' re-queries the groups and restyles the list, with 30% of its width for the id and 70% for
    ''' the name.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next
        If Len(txtName.Text) < 2 Then Exit Sub
        DataGridView2.Visible = True
        DataGridView2.RowTemplate.Height = 45
        DataGridView2.AllowUserToAddRows = False
        DataGridView2.DataSource = PopulateDataGridView()
        DataGridView2.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView2.DefaultCellStyle.SelectionBackColor = Color.SkyBlue
        DataGridView2.DefaultCellStyle.SelectionForeColor = Color.Black
        DataGridView2.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView2.AllowUserToResizeColumns = False
        DataGridView2.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.PeachPuff
        DataGridView2.DefaultCellStyle.Font = New Font("Lucida Sans", 10)

        DataGridView2.Columns(0).Width = CInt(DataGridView2.Width * 30 / 100)
        DataGridView2.Columns(1).Width = CInt(DataGridView2.Width * 70 / 100)
    End Sub
    ''' <summary>
    ''' Opens the shared adocn if it is closed and leaves it open afterwards. The typed text is
    ''' trimmed and wrapped in % on both sides, so the LIKE matches it anywhere in GroupName. The
    ''' Using blocks dispose the command and adapter once the filled table is returned.
    ''' </summary>
    Private Function PopulateDataGridView() As DataTable

        If adocn.State = ConnectionState.Closed Then adocn.Open()
        StrSql = "SELECT GroupId, GroupName from AccountGroups "
        StrSql = StrSql & " Where GroupName LIKE @GroupName  OR ''"
        Dim cmd As MySqlCommand = New MySqlCommand(StrSql, adocn)
        Using cmd
            cmd.Parameters.AddWithValue("@GroupName", "%" & txtName.Text.Trim & "%")
            Dim da As MySqlDataAdapter = New MySqlDataAdapter(cmd)

            Using da
                Dim table As DataTable = New DataTable()
                da.Fill(table)

                Return table
            End Using
        End Using
    End Function
    ''' <summary>
    ''' Fits the form to frmMain's height minus its header and Panel9. For example, 800 − 60 − 40
    ''' gives 700. Panel2 takes what remains below lblHdr, Panel3 and Panel1, less a 20-pixel
    ''' margin, and the grid sits 30 pixels inside Panel2 in each direction.
    ''' </summary>
    Private Sub frmAcTrialBalance_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel1.Width = Me.Width
        Panel2.Width = Panel1.Width
        Panel2.Height = Me.Height - lblHdr.Height - Panel3.Height - Panel1.Height - 20

        DataGridView1.Width = Panel2.Width - 30
        DataGridView1.Height = Panel2.Height - 30
    End Sub
    ''' <summary>
    ''' On Enter (KeyCode 13), the id comes from the first selected cell and the name from the
    ''' second, which relies on full-row selection. The list is then hidden.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        On Error Resume Next
        If e.KeyCode = 13 Then
            lGroupID = Val(DataGridView2.SelectedCells(0).Value)
            DataGridView2.Visible = False
            txtName.Text = Trim(DataGridView2.SelectedCells(1).Value)
        End If
    End Sub

    ''' <summary>
    ''' The list is hidden on any click, but the pick is taken only for the id or name column and a
    ''' real row. A header row has RowIndex −1. The id comes from the clicked row, while the name is
    ''' read from SelectedCells.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        DataGridView2.Visible = False
        If (e.ColumnIndex = 0 Or e.ColumnIndex = 1) AndAlso e.RowIndex >= 0 Then
            lGroupID = Val(DataGridView2.Rows(e.RowIndex).Cells(0).Value)
            txtName.Text = Trim(DataGridView2.SelectedCells(1).Value)
        End If
    End Sub

    ''' <summary>
    ''' The order matters: CalListTotal reads the rows that ShowOpeningBalances has just written.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ShowOpeningBalances()
        CalListTotal()
    End Sub
    ''' <summary>
    ''' The loop stops at Rows.Count − 3, which leaves out the last two grid rows; the Grand Total
    ''' row is one of them. For example, with 7 rows J runs from 0 to 4. With an empty grid the loop
    ''' body never runs, and the labels show the formatted zero totals.
    ''' </summary>
    Private Sub CalListTotal()
        Dim J As Integer
        lDrTotal = 0
        lCrTotal = 0

        For J = 0 To DataGridView1.Rows.Count - 3
            lDrTotal = lDrTotal + objFun.CurConv(DataGridView1.Rows(J).Cells(2).Value)
            lCrTotal = lCrTotal + objFun.CurConv(DataGridView1.Rows(J).Cells(3).Value)
        Next
        lblDrTotal.Text = "Total Dr " & objFun.FCurrency(lDrTotal)
        lblCrTotal.Text = "Total Cr " & objFun.FCurrency(lCrTotal)

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub cmdExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExport.Click
        ' Exports the trial balance grid as it currently stands, including the Grand Total row.
        PdfReports.ExportDataGridviewToPDf(DataGridView1, 0, 0)
    End Sub

End Class
