''' <summary>
''' Builds a contra voucher as a grid of debit and credit lines and saves it as voucher rows of type
''' J, category T. New lines enter through the search dialog, the amount box and cmdAddToGrid, which
''' pass them to FillGridItems. CalListTotal recomputes the two totals after every add, delete or
''' cell leave. ValidData reads those totals back from the labels before cmdOK_Click writes the
''' rows. MODE selects the path: 1 generates a new voucher number, and 2 loads lVoucherNo through
''' ShowRecord and later replaces its stored rows.
''' </summary>
Public Class frmContraVoucher
    ''' <summary>
    ''' Column indexes into DataGridView1 as FillGridItems lays them out; Col_HeadID is hidden and
    ''' Col_SrNo is the delete-image column added last.
    ''' </summary>
    Const Col_DrCr As Integer = 0
    Const Col_HeadName As Integer = 1
    Const Col_DrAmt As Integer = 2
    Const Col_CrAmt As Integer = 3
    Const Col_Narration As Integer = 4
    Const Col_HeadID As Integer = 5
    Const Col_SrNo As Integer = 6

    ''' <summary>
    ''' Running totals written only by CalListTotal and shown on lblDrTotal and lblCrTotal.
    ''' </summary>
    Dim lDrTotal As Double
    Dim lCrTotal As Double
    ''' <summary>
    ''' Account id picked in the search dialog, used by the next cmdAddToGrid click.
    ''' </summary>
    Dim lAcHeadId As Long
    Public lAccountId As Long
    Dim lVoucherNo As Long
    Dim lVoucherDesc As String
    ''' <summary>
    ''' 1 creates a new voucher, 2 edits an existing one; Load turns any value other than 2 into 1.
    ''' </summary>
    Public MODE As Int32
    Private Sub frmContraVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is replaced by the keystroke string objFun.KeyPressed returns for the active
        ' control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub
    Private Sub frmContraVoucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Edit mode fills the grid from the database and then totals it, so the labels match the
        ' loaded lines before any validation.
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
    Private Sub ShowRecord()
        Dim dtRecord As DataTable
        Dim lQry As String
        Dim i As Int32
        ' Columns are cleared so that the first FillGridItems call rebuilds the layout from
        ' nothing.
        DataGridView1.Columns.Clear()
        ' Rows are sorted by DRCR descending, so 'D' lines come before 'C' lines; the account name
        ' comes from joining the ledger query on account and branch.
        lQry = "SELECT DRCR,VOUCHERNO,DATE_FORMAT(VOUCHERDATE,'%d-%m-%Y') AS DATE, P.ACCOUNTHEAD,  " & _
            " VOUCHERAMOUNT AS Amount, " & _
         " DESCRIPTION as Narration,V.ACCOUNTID, LINENO" & _
         " FROM VOUCHER V, " & _
         " ( " & GetQueryAllLedgers() & " )  as P " & _
         " WHERE V.BRANCHID=" & Boid & " AND V.ACCOUNTID=P.ACCOUNTID AND V.BRANCHID=P.BRANCHID " & _
         " AND V.VOUCHERTYPE='J' And VoucherCategory='T'  " & _
         " AND VOUCHERNO=" & lVoucherNo & " ORDER BY DRCR DESC "
        dtRecord = objFun.GetDataTable(lQry)
        If dtRecord.Rows.Count > 0 Then
            ' The voucher date is taken from the first row, because all lines of one voucher share
            ' it.
            dtpkStartDate.Value = dtRecord.Rows(0).Item("Date")
            For i = 0 To dtRecord.Rows.Count - 1
                ' The stored amount goes into the debit column for D rows and into the credit
                ' column for other rows; the opposite column gets 0.
                If dtRecord.Rows(i).Item("DrCr") = "D" Then
                    FillGridItems(dtRecord.Rows(i).Item("DrCr"), dtRecord.Rows(i).Item("AccountID"), dtRecord.Rows(i).Item("AccountHead"), dtRecord.Rows(i).Item("Amount"), 0, dtRecord.Rows(i).Item("Narration"))
                Else
                    FillGridItems(dtRecord.Rows(i).Item("DrCr"), dtRecord.Rows(i).Item("AccountID"), dtRecord.Rows(i).Item("AccountHead"), 0, dtRecord.Rows(i).Item("Amount"), dtRecord.Rows(i).Item("Narration"))
                End If
            Next
        End If
    End Sub
    Private Sub addGridcols()
        DataGridView1.ColumnCount = 6
        DataGridView1.Columns(0).HeaderText = "Dr/Cr"
        DataGridView1.Columns(1).HeaderText = "Account Head"
        DataGridView1.Columns(2).HeaderText = "Debit Amount"
        DataGridView1.Columns(3).HeaderText = "Credit Amount"
        DataGridView1.Columns(4).HeaderText = "Narration"
        ' Widths are percentages of the grid width; for example a 1000-pixel grid gives the Dr/Cr
        ' column 50 pixels and the head column 400.
        DataGridView1.Columns(0).Width = (DataGridView1.Width) * 5 / 100
        DataGridView1.Columns(1).Width = (DataGridView1.Width) * 40 / 100
        DataGridView1.Columns(2).Width = (DataGridView1.Width) * 10 / 100
        DataGridView1.Columns(3).Width = (DataGridView1.Width) * 10 / 100
        DataGridView1.Columns(4).Width = (DataGridView1.Width) * 33 / 100
        'change alignment
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(5).Visible = False 'hide this column
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.PeachPuff
        DataGridView1.RowTemplate.Height = 35 'change row height on other way
        DataGridView1.DefaultCellStyle.Font = New Font("Lucida Sans", 10) 'change font of cell(contents)

    End Sub
    Private Sub frmContraVoucher_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Once a voucher number is set, the form also fills the frmMain area beside Panel1 and
        ' below PanelHeader. In either case its height is frmMain's height minus the header and
        ' Panel9; for example 800 - 100 - 50 = 650.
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
        ' Panel2 takes what is left below the header and Panel3, less a 70-pixel margin, and the
        ' grid then sits 30 wide and 70 high inside it.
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
        Dim str As String
        Dim tb As TextBox
        Dim auto As AutoCompleteStringCollection
        ' The test reads column 0's header, not the column being edited, so when it passes, every
        ' text editor shown in the grid gets the Dr/Cr suggestions.
        str = DataGridView1.Columns(0).HeaderText
        If str.Equals("Dr/Cr") Then
            tb = TryCast(e.Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                auto = New AutoCompleteStringCollection()
                addItems(auto) 'this method will add items
                tb.AutoCompleteCustomSource = auto
            End If
        End If
    End Sub
    Sub addItems(ByVal col As AutoCompleteStringCollection)
        col.Add("Dr")
        col.Add("Cr")
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter acts as Tab so that editing moves across the row; SuppressKeyPress stops the
            ' grid's own Enter handling from moving down as well.
            System.Windows.Forms.SendKeys.Send("{tab}")
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Function PopulateDataGridView() As DataTable
        Dim selectSQL As String
        Dim adapter As MySql.Data.MySqlClient.MySqlDataAdapter = Nothing
        Dim command As MySql.Data.MySqlClient.MySqlCommand = Nothing
        Dim table As DataTable

        ' The shared connection adocn is opened on demand and is not closed here.
        If adocn.State = ConnectionState.Closed Then adocn.Open()

        selectSQL = "SELECT accountid, AccountHead " & _
                   "  FROM AccountHeads "
        selectSQL = selectSQL & " WHERE (groupid =" & lBankGroupId & "  OR AccountId=" & lCashAccountId & ")  And " & _
                  "  AccountHead LIKE @AcName  OR ''"
        command = New MySql.Data.MySqlClient.MySqlCommand(selectSQL, adocn)
        ' The typed name is wrapped in % on both sides and passed as a parameter, so it matches
        ' anywhere in the account head.
        command.Parameters.AddWithValue("@AcName", "%" & txtName.Text.Trim() & "%")

        Try
            adapter = New MySql.Data.MySqlClient.MySqlDataAdapter(command)
            table = New DataTable()
            adapter.Fill(table)

            Return table
        Finally
            If adapter IsNot Nothing Then adapter.Dispose()
            If command IsNot Nothing Then command.Dispose()
        End Try
    End Function

    Private Sub CalListTotal()
        Dim i As Int32
        ' Totals are rebuilt from zero on each call, so deleted or edited rows leave no stale
        ' amounts behind.
        lDrTotal = 0
        lCrTotal = 0

        ' Every row counts, because AllowUserToAddRows is off and the grid has no blank new-row
        ' entry.
        For i = 0 To DataGridView1.Rows.Count - 1
            lDrTotal = lDrTotal + objFun.CurConv(DataGridView1.Rows(i).Cells(2).Value)
            lCrTotal = lCrTotal + objFun.CurConv(DataGridView1.Rows(i).Cells(3).Value)
        Next
        lblDrTotal.Text = "Total Dr " & objFun.FCurrency(lDrTotal)
        lblCrTotal.Text = "Total Cr " & objFun.FCurrency(lCrTotal)
    End Sub
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        ' Each key release opens the search dialog, seeded with the text typed so far. The picked
        ' id and name are read from lSingleSearchId and lSingleSearchName after it closes. On
        ' Error Resume Next skips any failing step.
        On Error Resume Next
        Dim frmSearch As New frmSearchSingleItem
        frmSearch.lTag = "CB"
        frmSearch.lStartChar = Trim(txtName.Text)
        frmSearch.txtName.Focus()
        frmSearch.ShowDialog()
        frmSearch.Dispose()
        lAcHeadId = lSingleSearchId
        txtName.Text = lSingleSearchName
        txtAmount.Focus()
    End Sub

    Private Sub DataGridView1_CellLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave

        ' Totals refresh on every cell leave, so the labels follow manual edits to the amount
        ' columns.
        CalListTotal()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = Col_SrNo Then
            Dim result As Integer = MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo)
            If result = DialogResult.Yes Then
                ' The removed row is the first selected row, not e.RowIndex; with FullRowSelect
                ' set in FillGridItems, clicking the image cell selects its row.
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If
        End If
    End Sub
    Private Sub FillGridItems(ByVal pDrCr As String, ByVal pAcNo As String, ByVal pAcName As String, ByVal pDrAmt As String, ByVal pCrAmount As String, ByVal pNarration As String)
        ' On Error Resume Next skips any failing step, so a bad value or layout call still lets
        ' the remaining rows and styles apply.
        On Error Resume Next
        Dim str As String()
        Dim column As DataGridViewImageColumn
        ' Setting ColumnCount to 6 drops the image column added by the previous call, and a new
        ' one is added after the row. As a result the grid ends each call with seven columns and
        ' the image at index 6 (Col_SrNo).
        DataGridView1.ColumnCount = 6
        DataGridView1.Columns(0).Name = "Dr/Cr"
        DataGridView1.Columns(1).Name = "A/c Head"
        DataGridView1.Columns(2).Name = "Debit"
        DataGridView1.Columns(3).Name = "Credit"
        DataGridView1.Columns(4).Name = "Narration"
        DataGridView1.Columns(5).Name = "AcID"
        DataGridView1.Columns(5).Visible = False

        DataGridView1.AllowUserToAddRows = False 'handling adding via code
        DataGridView1.RowTemplate.Height = 45
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells 'resize autosize
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True 'true for wrapmode for column
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = New Padding(10, 10, 2, 10) 'padding for column
        ' Values are placed in grid order; the account id goes last into the hidden column 5.
        str = New String() {pDrCr, pAcName, pDrAmt, pCrAmount, pNarration, pAcNo}
        DataGridView1.Rows.Add(str)
        column = New DataGridViewImageColumn
        column.Image = My.Resources.dels
        DataGridView1.Columns.Add(column)
        column.ImageLayout = DataGridViewImageCellLayout.Zoom 'zoom image
        DataGridView1.CellBorderStyle = DataGridViewCellBorderStyle.None         'formatting for none cell borders
        DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke      'set background color
        DataGridView1.DefaultCellStyle.WrapMode = DataGridViewTriState.True  'allow wordwrap
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect 'fullrowselect for whole row selection
        DataGridView1.AllowUserToResizeColumns = False        'disable column resize
        DataGridView1.DefaultCellStyle.Font = New Font("Segoe UI", 10) 'set font of gridview
        objFun.SetGridRowHeight(DataGridView1)
        DataGridView1.RowsDefaultCellStyle.BackColor = System.Drawing.Color.White 'set color
        DataGridView1.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.Gold  'color when cell is selected
        DataGridView1.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.White 'foreground color when cell is selected
        DataGridView1.EnableHeadersVisualStyles = False       'disable default
        DataGridView1.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None 'borderstyle for column header
        DataGridView1.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        DataGridView1.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)

        ' Width percentages sum to 95, leaving room for the image column and row headers.
        DataGridView1.Columns(Col_DrCr).Width = (DataGridView1.Width) * 5 / 100
        DataGridView1.Columns(Col_HeadName).Width = (DataGridView1.Width) * 30 / 100
        DataGridView1.Columns(Col_DrAmt).Width = (DataGridView1.Width) * 10 / 100
        DataGridView1.Columns(Col_CrAmt).Width = (DataGridView1.Width) * 10 / 100
        DataGridView1.Columns(Col_Narration).Width = (DataGridView1.Width) * 35 / 100
        DataGridView1.Columns(Col_HeadID).Width = (DataGridView1.Width) * 5 / 100

        DataGridView1.Columns(Col_DrCr).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(Col_DrAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(Col_CrAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(Col_Narration).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    End Sub

    Private Sub cmbDrCr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDrCr.GotFocus
        ' F4 opens the combo's drop-down as soon as it gets focus.
        System.Windows.Forms.SendKeys.Send("{F4}")
    End Sub

    Private Sub cmdAddToGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToGrid.Click
        ' A line is added only for an amount above zero and a name longer than two characters;
        ' otherwise the click does nothing.
        If Val(txtAmount.Text) > 0 And Len(txtName.Text) > 2 Then

            ' For example, choosing D with amount 500 puts FCurrency(500) in the debit cell and 0
            ' in the credit cell; any other choice puts the amount in the credit cell.
            If Trim(cmbDrCr.Text) = "D" Then
                FillGridItems(Trim(cmbDrCr.Text), lAcHeadId, txtName.Text, objFun.FCurrency(txtAmount.Text), 0, Trim(txtNarration.Text))
            Else
                FillGridItems(Trim(cmbDrCr.Text), lAcHeadId, txtName.Text, 0, objFun.FCurrency(txtAmount.Text), Trim(txtNarration.Text))
            End If
            txtName.Text = ""
            txtAmount.Text = ""
            txtNarration.Text = ""
            txtName.Focus()
            CalListTotal()
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim i As Int32
        Dim DeleteQry As String
        If Not ValidData() Then Exit Sub
        If MODE = 1 Then
            VoucherFilter = " VoucherType='J' And VoucherCategory='T' "
            ' New mode asks FAModule for the J/T voucher type id and a fresh number for the chosen
            ' date, passed as dd-MM-yyyy.
            lVtypeId = FAModule.FindVoucherTypeID("J", "T", True)
            lVoucherNo = FAModule.GenerateVoucherno(VoucherFilter, lVtypeId, dtpkStartDate.Value.ToString("dd-MM-yyyy"), "J", "X")
        Else
            ' In edit mode every Voucher row with this branch, voucher type and number is deleted, and the loop
            ' below inserts the grid lines again. The saved voucher is whatever the grid holds at
            ' that moment.
            DeleteQry = "Delete from Voucher Where Branchid=" & Boid _
                & " And VoucherType='J' And VoucherCategory='T'" _
                & " And VoucherNo=" & lVoucherNo
            objFun.SaveStrSqlFun(DeleteQry)
            lVoucherNo = lVoucherNo
        End If
        ' Each line stores one amount, the debit and credit cells added together; because one of
        ' them is 0, a D line of 500 is saved as 500 with DrCr "D".
        For i = 0 To DataGridView1.RowCount - 1
            Call SaveVoucherEntry(Val(DataGridView1.Rows(i).Cells(Col_HeadID).Value), lVoucherNo, dtpkStartDate.Value, "J", Trim(DataGridView1.Rows(i).Cells(Col_DrCr).Value), _
                objFun.CurConv(DataGridView1.Rows(i).Cells(Col_DrAmt).Value) + objFun.CurConv(DataGridView1.Rows(i).Cells(Col_CrAmt).Value), _
                Trim(DataGridView1.Rows(i).Cells(Col_Narration).Value), "T", 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, 0, "N", 0, "N", 0, 0, 0, 0, 0, 0)
        Next
        MsgBox("Voucher Number " & lVoucherNo & " Created  Sucessfully")

        Me.Close()
    End Sub
    Private Function ValidData() As Boolean
        Dim bReturn As Boolean
        Dim lMsg As String
        bReturn = True
        lMsg = "Following Actions are required " & vbCrLf
        ' The totals are compared as read back from the two labels through objFun.CurConv, so
        ' CalListTotal must have run after the last change.
        If objFun.CurConv(lblDrTotal.Text) <> objFun.CurConv(lblCrTotal.Text) Then
            bReturn = False
            lMsg = lMsg & "Un-Balanced Voucher Entry" & vbCrLf
        End If
        ' At least two grid rows are required, as a single line cannot hold both a debit and a
        ' credit.
        If DataGridView1.RowCount <= 1 Then
            bReturn = False
            lMsg = lMsg & "Voucher Entry not found" & vbCrLf
        End If
        ' All failed checks are gathered into one message and shown together in frmDisplayMsg.
        If bReturn = False Then
            Dim frmMsg As New frmDisplayMsg
            frmMsg.Label1.Text = lMsg
            frmMsg.ShowDialog()
            frmMsg.Dispose()
        End If
        Return bReturn
    End Function

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged

    End Sub
End Class
