' Windows form for entering, editing and saving a journal voucher as a grid of debit and credit
' lines against account heads. A caller sets MODE and lVoucherNo before showing it: with MODE 2
' the stored lines are read back into the grid, and any other value starts a new voucher. Lines
' are added through the name search dialog, the amount box and the Dr/Cr combo, and totals are
' recomputed whenever the grid changes. On OK the voucher must balance and have more than one
' line. Its rows are then written to the Voucher table under a new or an existing number.
Imports MySql.Data.MySqlClient

Public Class frmJournalVoucher
    Private Const Col_DrCr As Integer = 0
    Private Const Col_HeadName As Integer = 1
    Private Const Col_DrAmt As Integer = 2
    Private Const Col_CrAmt As Integer = 3
    Private Const Col_Narration As Integer = 4
    Private Const Col_HeadID As Integer = 5
    Private Const Col_SrNo As Integer = 6

    ''' <summary>
    ''' Running sums of the debit and credit grid columns, rebuilt from scratch by CalListTotal each
    ''' time it runs.
    ''' </summary>
    Dim lDrTotal As Double
    Dim lCrTotal As Double
    ''' <summary>
    ''' Account id picked in the search dialog; cmdAddToGrid stores it in the hidden column 5 of the
    ''' next line.
    ''' </summary>
    Dim lAcHeadId As Long
    Public lAccountId As Long

    ''' <summary>
    ''' Set by the caller when editing. It is also the number generated for a new voucher when it is
    ''' saved, and Resize uses it to decide whether to fill the main window.
    ''' </summary>
    Public lVoucherNo As Long
    Dim lVoucherDesc As String
    ''' <summary>
    ''' 2 means edit an existing voucher; any other value is changed to 1 (new voucher) on load.
    ''' </summary>
    Public MODE As Integer
    Dim frmS As frmSearchSingleItem
    Private Sub frmJournalVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Editing loads the stored lines first, so the totals labels show real sums before the
        ' user changes anything.
        If MODE = 2 Then
            ShowRecord()
            CalListTotal()
        Else
            MODE = 1
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Clears all columns, then rebuilds them row by row through FillGridItems. Account names come
    ''' from a union of plain account heads and party bank accounts (name plus account type), both
    ''' limited to branch boid. ORDER BY DRCR DESC puts 'D' lines before 'C' lines.
    ''' </summary>
    Private Sub ShowRecord()
        DataGridView1.Columns.Clear()
        Dim SqlStr As String
        Dim dsList As DataTable
        Dim i As Integer

        SqlStr = "SELECT DRCR,VOUCHERNO,DATE_FORMAT(VOUCHERDATE,'%d-%m-%Y') AS DATE, P.ACCOUNTHEAD,  "
        SqlStr = SqlStr & " VOUCHERAMOUNT AS Amount,  DESCRIPTION as Narration,V.ACCOUNTID, LINENO"
        SqlStr = SqlStr & " FROM VOUCHER V, "
        SqlStr = SqlStr & " ( "
        SqlStr = SqlStr & " SELECT  AccountId, AccountHead,branchid From AccountHeads Where  accountid >0 AND BRANCHID=" & boid
        SqlStr = SqlStr & " UNION "
        SqlStr = SqlStr & " SELECT AccountId, CONCAT( NAME,' - ',BankAcType) AS AccountHead, partymaster.branchid FROM PartyMaster,bankaccounttype "
        SqlStr = SqlStr & " WHERE partymaster.AcTypeId = bankaccounttype.BankAcTypeID And AccountId > 0 AND PartyMaster.BRANCHID=" & boid
        SqlStr = SqlStr & " ) P "
        SqlStr = SqlStr & " WHERE V.BRANCHID=" & boid & " AND V.ACCOUNTID=P.ACCOUNTID AND V.BRANCHID=P.BRANCHID "
        SqlStr = SqlStr & " AND V.VOUCHERTYPE='J' And VoucherCategory='V'  "
        SqlStr = SqlStr & " AND VOUCHERNO=" & lVoucherNo & " ORDER BY DRCR DESC "
        dsList = objFun.GetDataTable(SqlStr)
        If dsList.Rows.Count > 0 Then

            ' The date comes back as a dd-mm-yyyy string and is taken from the first row only;
            ' every line of a voucher is saved with the same date.
            dtpkStartDate.Value = dsList.Rows(0)("Date")
            For i = 0 To dsList.Rows.Count - 1
                ' A debit line puts the amount in the Debit column and 0 in Credit; any other side
                ' does the reverse, so each grid row has exactly one non-zero amount.
                If dsList.Rows(i)("DrCr") = "D" Then

                    FillGridItems(dsList.Rows(i)("DrCr"), dsList.Rows(i)("AccountID"), dsList.Rows(i)("AccountHead"), dsList.Rows(i)("Amount"), 0, dsList.Rows(i)("Narration"))
                Else

                    FillGridItems(dsList.Rows(i)("DrCr"), dsList.Rows(i)("AccountID"), dsList.Rows(i)("AccountHead"), 0, dsList.Rows(i)("Amount"), dsList.Rows(i)("Narration"))
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Lays out a six-column grid with percentage widths, hiding column 5, which holds the account
    ''' id.
    ''' </summary>
    Private Sub addGridcols()

        DataGridView1.ColumnCount = 6
        DataGridView1.Columns(0).HeaderText = "Dr/Cr"
        DataGridView1.Columns(1).HeaderText = "Account Head"
        DataGridView1.Columns(2).HeaderText = "Debit Amount"
        DataGridView1.Columns(3).HeaderText = "Credit Amount"
        DataGridView1.Columns(4).HeaderText = "Narration"
        DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 40 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 33 / 100
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(5).Visible = False

        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.PeachPuff

        DataGridView1.RowTemplate.Height = 35
        DataGridView1.DefaultCellStyle.Font = New Font("Lucida Sans", 10)
    End Sub
   
    Private Sub frmJournalVoucher_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        ' An opened existing voucher fills the area right of the main window's side panel and
        ' below its header; a new one only takes that height. The inner panels and the grid are
        ' then sized from the form's size.
        If lVoucherNo > 0 Then
            Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
            Me.Width = frmMain.Width - frmMain.Panel1.Width
            Me.Left = frmMain.Panel1.Width
            Me.Top = frmMain.PanelHeader.Height
        Else
            Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height


        End If

        Panel1.Width = Me.Width
        Panel2.Width = Panel1.Width - 20
        Panel2.Height = Me.Height - lblHdr.Height - Panel3.Height - 70
        Panel3.Width = Panel3.Width
        DataGridView1.Width = Panel2.Width - 30
        DataGridView1.Height = Panel2.Height - 70
    End Sub
    
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit

    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Dim txtBox As System.Windows.Forms.TextBox
        Dim autoText As System.Windows.Forms.AutoCompleteStringCollection
        ' Every text editor in the grid gets the Dr/Cr autocomplete list, whichever column is
        ' being edited, as long as column 0's header reads "Dr/Cr".
        If (DataGridView1.Columns(0).HeaderText.Equals("Dr/Cr")) Then
            txtBox = TryCast(e.Control, TextBox)
            If Not (txtBox Is Nothing) Then
                txtBox.AutoCompleteMode = AutoCompleteMode.Suggest
                txtBox.AutoCompleteSource = AutoCompleteSource.CustomSource
                autoText = New AutoCompleteStringCollection()
                addItems(autoText)
                txtBox.AutoCompleteCustomSource = autoText
            End If
        End If
    End Sub

    Sub addItems(ByVal col As AutoCompleteStringCollection)
        col.Add("Dr")
        col.Add("Cr")
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' if enter key is pressed than send it as tab
        If e.KeyCode = Keys.Enter Then
            ' Enter is turned into Tab so data entry moves to the next cell instead of the next
            ' row; suppressing the key stops the grid's own Enter handling.
            SendKeys.Send("{tab}")
            e.SuppressKeyPress = True
        End If
    End Sub


    ''' <summary>
    ''' Wraps the all-ledger query as a subquery and matches account names containing the trimmed
    ''' search text, passed as a parameter. It opens the shared connection if it is closed and
    ''' returns the filled table.
    ''' </summary>
    Private Function PopulateDataGridView() As DataTable

        If adocn.State = ConnectionState.Closed Then
            adocn.Open()
        End If
        Dim strSQL As String
        strSQL = "SELECT accountid, AccountHead   FROM  "
        strSQL = strSQL & " ( " & GetQueryAllLedgers() & " )  as P "
        strSQL = strSQL & "   WHERE  p.AccountHead LIKE CONCAT('%', @Name, '%')  OR ''"

        Using cmd As New MySqlCommand(strSQL, adocn)
            cmd.Parameters.AddWithValue("@Name", txtName.Text.Trim())

            Using da As New MySqlDataAdapter(cmd)
                Dim dt As New DataTable()
                da.Fill(dt)
                Return dt
            End Using
        End Using

    End Function
    ''' <summary>
    ''' Sums columns 2 and 3 through CurConv, so formatted strings such as "1,500.00" add as
    ''' numbers. ValidData later compares the two labels this sets.
    ''' </summary>
    Private Sub CalListTotal()
        lDrTotal = 0
        lCrTotal = 0
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            lDrTotal = lDrTotal + objFun.CurConv(DataGridView1.Rows(i).Cells(2).Value)
            lCrTotal = lCrTotal + objFun.CurConv(DataGridView1.Rows(i).Cells(3).Value)
        Next
        lblDrTotal.Text = "" & objFun.FCurrency(lDrTotal)
        lblCrTotal.Text = "" & objFun.FCurrency(lCrTotal)
    End Sub
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        ' Every key release opens the search dialog seeded with the current text. The chosen id
        ' and name are read from the shared search results after the modal dialog closes, and
        ' focus then moves to the amount box.
        frmS = New frmSearchSingleItem
        frmS.lTag = "ACH"
        frmS.lStartChar = (Trim(txtName.Text))
        frmS.txtName.Focus()
        frmS.ShowDialog()
        lAcHeadId = lSingleSearchId
        txtName.Text = lSingleSearchName
        txtAmount.Focus()
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        ' Recomputed on every cell exit so the totals follow edits made directly in the grid.
        CalListTotal()
    End Sub


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 7 is the delete-image column that FillGridItems appends. With full-row selection
        ' the clicked row is the selected row, which is the one removed.
        If e.ColumnIndex = 7 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called once per line. It resets the column set and styling each time, then appends one row.
    ''' Its six values fill columns 0 to 5, so the hidden LineNo column stays empty. On Error Resume
    ''' Next means a failing step is skipped rather than stopping the row from being added.
    ''' </summary>
    Private Sub FillGridItems(ByVal pDrCr As String, ByVal pAcNo As String, ByVal pAcName As String, ByVal pDrAmt As String, ByVal pCrAmount As String, ByVal pNarration As String)
        On Error Resume Next
        Dim Row As String()
        Dim Column As New DataGridViewImageColumn
        Dim img As Image

        Dim imgPadding As New Padding(10, 10, 2, 10)

        ' If an earlier call left eight columns, this drops the old image column. The new one
        ' added below then lands at index 7 again, which the delete handler relies on.
        DataGridView1.ColumnCount = 7
        DataGridView1.Columns(0).Name = "Dr/Cr"
        DataGridView1.Columns(1).Name = "A/c Head"
        DataGridView1.Columns(2).Name = "Debit"
        DataGridView1.Columns(3).Name = "Credit"
        DataGridView1.Columns(4).Name = "Narration"

        DataGridView1.Columns(5).Name = "AcID"
        DataGridView1.Columns(6).Name = "LineNo"
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowTemplate.Height = 45
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = imgPadding

        Row = New String() {pDrCr, pAcName, pDrAmt, pCrAmount, pNarration, pAcNo}
        DataGridView1.Rows.Add(Row)

        Column = New DataGridViewImageColumn()
        img = My.Resources.Resources.dels
        Column.Image = img
        DataGridView1.Columns.Add(Column)
        Column.ImageLayout = DataGridViewImageCellLayout.Zoom
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None
        DataGridView1.BackgroundColor = Color.WhiteSmoke
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.AllowUserToResizeColumns = False
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10)
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.White
        DataGridView1.DefaultCellStyle.SelectionBackColor = Color.Gold
        DataGridView1.DefaultCellStyle.SelectionForeColor = Color.White
        DataGridView1.EnableHeadersVisualStyles = False
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(0).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 30 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 35 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    End Sub

    Private Sub cmbDrCr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDrCr.GotFocus
        ' F4 opens the combo's drop-down list as soon as it gets focus.
        SendKeys.Send("{F4}")
    End Sub

    Private Sub cmdAddToGrid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddToGrid.Click
        ' A line is added only with a positive amount and an account name longer than two
        ' characters. Example: amount 500, side "D" gives Debit "500.00" (as formatted by
        ' FCurrency) and Credit 0; any side other than "D" puts the amount in Credit.
        If Val(txtAmount.Text) > 0 And Len(txtName.Text) > 2 Then
            If Trim(cmbDrCr.Text) = "D" Then
                FillGridItems(Trim(cmbDrCr.Text), lAcHeadId, txtName.Text, objFun.FCurrency(txtAmount.Text), 0, Trim(txtNarration.Text))
            Else

                FillGridItems(Trim(cmbDrCr.Text), lAcHeadId, txtName.Text, 0, objFun.FCurrency(txtAmount.Text), Trim(txtNarration.Text))

            End If
            ' Inputs are cleared and focus returns to the name box for the next line; totals are
            ' refreshed for the new row.
            txtName.Text = ""
            txtAmount.Text = ""
            txtNarration.Text = ""
            txtName.Focus()
            CalListTotal()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim sqlstr As String
        Dim j As Integer
        If ValidData() = False Then
        Else

            ' A new voucher gets its number from GenerateVoucherno for journal type 'J', category
            ' 'V', using the picked date.
            If (MODE = 1) Then
                VoucherFilter = " VoucherType='J' And VoucherCategory='V' "
                lVtypeId = FindVoucherTypeID("J", "V", True)
                lVoucherNo = GenerateVoucherno(VoucherFilter, lVtypeId, dtpkStartDate.Value.ToString("dd-MM-yyyy"), "J", "X") 'VType, Category

            Else
                ' Editing replaces the voucher wholesale. All stored journal lines for this number are
                ' deleted, then every grid row is inserted again under the same number.
                sqlstr = "Delete from Voucher Where Branchid=" & boid & " And VoucherNo=" & lVoucherNo & " And VoucherType='J' And VoucherCategory='V'"
                objFun.SaveStrSqlFun(sqlstr)
                lVoucherNo = lVoucherNo
            End If

            For j = 0 To DataGridView1.RowCount - 1
                ' Stored amount is Debit plus Credit, which equals the single non-zero amount of
                ' the row. Example: Debit "500.00", Credit 0 gives 500, with the side taken from
                ' column 0. The account id comes from hidden column 5.
                SaveVoucherEntry(Val((DataGridView1.Rows(j).Cells(5).Value)), lVoucherNo, dtpkStartDate.Value, "J", Trim(DataGridView1.Rows(j).Cells(0).Value), objFun.CurConv(DataGridView1.Rows(j).Cells(2).Value) + objFun.CurConv(DataGridView1.Rows(j).Cells(3).Value), Trim(DataGridView1.Rows(j).Cells(4).Value), "V", 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, "N", 0, "N", 0, 0, 0, 0, 0, 0)
            Next
            MsgBox("Voucher Number " & lVoucherNo & " Created  Sucessfully")
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Returns False and shows every failed check together in one message dialog.
    ''' </summary>
    Private Function ValidData() As Boolean
        ValidData = True
        Dim Msg As String
        Msg = "Following Actions are required " & vbNewLine

        '//Checks.
        If objFun.CurConv(lblDrTotal.Text) <> objFun.CurConv(lblCrTotal.Text) Then
            ValidData = False
            Msg = Msg & "Un-Balanced Voucher Entry" & vbNewLine
        End If

        ' At least two grid rows are needed; a single line fails even before the balance check
        ' matters.
        If DataGridView1.RowCount <= 1 Then
            ValidData = False
            Msg = Msg & "Voucher Entry not found" & vbNewLine

        End If

        If ValidData = False Then

            Dim frmD As New frmDisplayMsg
            frmD.Label1.Text = Msg
            frmD.ShowDialog()
            frmD.Dispose()
        End If
    End Function

    Private Sub txtName_TextChanged(sender As Object, e As EventArgs) Handles txtName.TextChanged

    End Sub
    Private Sub frmJournalVoucher_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Enter on the form sends whatever keystroke string objFun.KeyPressed returns for the
            ' active control.
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub
End Class
