''' <summary>
''' Records bank vouchers: account-head lines with a debit or credit amount are gathered in a grid,
''' and each one is paired with a bank account entry when saved. On load, the bank list is filled
''' from accounts in the bank group. When the caller has set MODE to 2, the voucher numbered
''' lVoucherNo is read back into the grid; otherwise MODE becomes 1 for a new entry. Lines reach the
''' grid from ShowRecord or from cmdAddToGrid, after a head is picked through the search dialog
''' opened from txtName, and both go through FillGridItems; CalListTotal refreshes the totals after
''' each change. cmdOK checks the entry with ValidData and then writes every grid row and its bank
''' counterpart through FAModule.SaveVoucherEntry.
''' </summary>
Public Class frmBankVoucher
    ''' <summary>
    ''' Cell positions in the grid rows built by FillGridItems; the head id is kept hidden at 5, and
    ''' the delete image column added by FillGridItems sits at 6.
    ''' </summary>
    Private Const Col_DrCr = 0
    Private Const Col_HeadName = 1
    Private Const Col_DrAmt = 2
    Private Const Col_CrAmt = 3
    Private Const Col_Narration = 4
    Private Const Col_HeadID = 5
    Private Const Col_SrNo = 6
    ''' <summary>
    ''' Debit and credit sums of the grid, recomputed from scratch by CalListTotal and shown in the
    ''' two total labels.
    ''' </summary>
    Private lDrTotal As Double
    Private lCrTotal As Double
    ''' <summary>
    ''' Id of the head chosen in the search dialog, kept until cmdAddToGrid stores it in the hidden
    ''' id cell of a new row.
    ''' </summary>
    Private lAcHeadId As Long
    Public lAccountId As Long
    ''' <summary>
    ''' Set by the caller to open an existing voucher; in MODE 1, cmdOK replaces it with each newly
    ''' generated number, and the Resize handler also uses it to pick the layout.
    ''' </summary>
    Public lVoucherNo As Long
    ''' <summary>
    ''' 2 means edit an existing voucher; any other value is turned into 1 (new voucher) when the
    ''' form loads.
    ''' </summary>
    Public MODE As Integer
    Private lVoucherDesc As String


    Private Sub frmBankVoucher_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim lStr As String
        ' Only heads whose GroupId matches the global bank group id are offered as banks.
        lStr = "Select AccountId,AccountHead From AccountHeads Where GroupId=" & lBankGroupId
        objFun.FillCombo(lStr, cmbBank, "AccountHead", "AccountId")
        ' Starts with no bank chosen; ValidData refuses to save while the bank value is 0.
        cmbBank.SelectedValue = 0
        ' ShowRecord has to fill the grid before CalListTotal runs, because the totals are read
        ' from the grid rows.
        If MODE = 2 Then
            ShowRecord()
            CalListTotal()
        Else
            MODE = 1
        End If

        dtpkStartDate.Focus()
    End Sub
    Private Sub cmdClose_Click(sender As System.Object, e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub


    Private Sub addGridcols()
        DataGridView1.ColumnCount = 6
        DataGridView1.Columns(Col_DrCr).HeaderText = "Dr/Cr"
        DataGridView1.Columns(Col_HeadName).HeaderText = "Account Head"
        DataGridView1.Columns(Col_DrAmt).HeaderText = "Debit Amount"
        DataGridView1.Columns(Col_CrAmt).HeaderText = "Credit Amount"
        DataGridView1.Columns(Col_Narration).HeaderText = "Narration"
        ' Widths are percentages of the grid width; for a 1000-pixel grid the Dr/Cr column gets 50
        ' pixels and the head column gets 400.
        DataGridView1.Columns(Col_DrCr).Width = (DataGridView1.Width * 5) / 100
        DataGridView1.Columns(Col_HeadName).Width = (DataGridView1.Width * 40) / 100
        DataGridView1.Columns(Col_DrAmt).Width = (DataGridView1.Width * 10) / 100
        DataGridView1.Columns(Col_CrAmt).Width = (DataGridView1.Width * 10) / 100
        DataGridView1.Columns(Col_Narration).Width = (DataGridView1.Width * 33) / 100
        DataGridView1.Columns(Col_CrAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(Col_Narration).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        DataGridView1.Columns(Col_HeadID).Visible = False
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.PeachPuff
        DataGridView1.RowTemplate.Height = 35
        DataGridView1.DefaultCellStyle.Font = New Font("Lucida Sans", 10)
    End Sub
    Private Sub ShowRecord()
        ' Removing all columns lets FillGridItems rebuild them from nothing for the loaded rows.
        DataGridView1.Columns.Clear()
        Dim lStr As String
        Dim lTable As DataTable

        ' Voucher lines are joined to the ledger query on account id and branch to get each head
        ' name, limited to the current branch Boid.
        lStr = "SELECT DRCR,VOUCHERNO,DATE_FORMAT(VOUCHERDATE,'%d-%m-%Y') AS DATE, P.ACCOUNTHEAD,  "
        lStr = lStr & " VOUCHERAMOUNT AS Amount,  DESCRIPTION as Narration,V.ACCOUNTID, LINENO"
        lStr = lStr & " FROM VOUCHER V, "
        lStr = lStr & " ( " & FAModule.GetQueryAllLedgers() & " )  as P "
        lStr = lStr & " WHERE V.BRANCHID=" & Boid & " AND V.ACCOUNTID=P.ACCOUNTID AND V.BRANCHID=P.BRANCHID "
        ' The bank's own line (credit of a payment, debit of a receipt) fills the bank box and is
        ' excluded, so only the head lines appear in the grid.
        lTable = GetTableP("SELECT ACCOUNTID FROM VOUCHER WHERE BRANCHID=@p0 AND VOUCHERNO=@p1 AND VOUCHERTYPE='B' AND DRCR=IF(VOUCHERCATEGORY='P','C','D')", Boid, lVoucherNo)
        ' The bank line's account id goes into the global lBranchAcId; when no such line exists it
        ' becomes 0.
        lBranchAcId = If(lTable.Rows.Count > 0, lTable.Rows(0)(0), 0)
        ' Shows the voucher's bank in the bank list, so a resave writes the bank entries against
        ' the same account.
        cmbBank.SelectedValue = CStr(lBranchAcId)
        lStr = lStr & " AND V.ACCOUNTID<>" & lBranchAcId & ""
        ' DRCR DESC lists the D lines before the C lines.
        lStr = lStr & " AND VOUCHERNO=" & Me.lVoucherNo & " ORDER BY DRCR DESC "

        lTable = objFun.GetDataTable(lStr)
        If lTable.Rows.Count > 0 Then

            ' The query gives the date as dd-mm-yyyy text, which is read by that pattern rather than
            ' by the machine's date format.
            dtpkStartDate.Value = Date.ParseExact(lTable.Rows(0).Item("Date"), "dd-MM-yyyy", Nothing)

            ' A D line puts its amount in the debit cell and 0 in the credit cell; every other
            ' line does the reverse, matching the layout that cmdAddToGrid produces.
            For iCtr = 0 To lTable.Rows.Count - 1
                If lTable.Rows(iCtr).Item("DrCr") = "D" Then
                    Call FillGridItems(lTable.Rows(iCtr).Item("DrCr"), lTable.Rows(iCtr).Item("AccountID"), lTable.Rows(iCtr).Item("AccountHead"), lTable.Rows(iCtr).Item("Amount"), 0, lTable.Rows(iCtr).Item("Narration"))
                Else
                    Call FillGridItems(lTable.Rows(iCtr).Item("DrCr"), lTable.Rows(iCtr).Item("AccountID"), lTable.Rows(iCtr).Item("AccountHead"), 0, lTable.Rows(iCtr).Item("Amount"), lTable.Rows(iCtr).Item("Narration"))
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' When a voucher number is set, the form is placed to fill the main window to the right of
    ''' Panel1 and below the header; otherwise only its height is adjusted. The inner panels and the
    ''' grid then follow, e.g. a 700-pixel form with a 40-pixel header label and a 100-pixel Panel3
    ''' gives Panel2 490 and the grid 420.
    ''' </summary>
    Private Sub frmBankVoucher_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        If lVoucherNo > 0 Then
            Me.Height = (frmMain.Height - frmMain.PanelHeader.Height) - frmMain.Panel9.Height
            Me.Width = (frmMain.Width - frmMain.Panel1.Width)
            Me.Left = frmMain.Panel1.Width
            Me.Top = frmMain.PanelHeader.Height
        Else
            Me.Height = (frmMain.Height - frmMain.PanelHeader.Height) - frmMain.Panel9.Height
        End If


        Panel1.Width = Me.Width
        Panel2.Width = Panel1.Width - 20

        Panel2.Height = Me.Height - lblHdr.Height - Panel3.Height - 70
        Panel3.Width = Panel3.Width
        DataGridView1.Width = Panel2.Width - 30
        DataGridView1.Height = Panel2.Height - 70
    End Sub

    Private Sub DataGridView1_CellBeginEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit

    End Sub
    Private Sub DataGridView1_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

    End Sub

    Private Sub DataGridView1_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter

    End Sub

    Private Sub DataGridView1_EditingControlShowing(ByVal sender As System.Object, _
                                                    ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        ' When a cell editor is a text box, it is given a suggestion list holding Dr and Cr from
        ' addItems.
        Dim headerText As String = DataGridView1.Columns(Col_DrCr).HeaderText
        If headerText.Equals("Dr/Cr") Then
            Dim tb As TextBox = TryCast(e.Control, TextBox)
            If tb IsNot Nothing Then
                tb.AutoCompleteMode = AutoCompleteMode.Suggest
                tb.AutoCompleteSource = AutoCompleteSource.CustomSource
                Dim col As New AutoCompleteStringCollection
                addItems(col)
                tb.AutoCompleteCustomSource = col
            End If

        End If

    End Sub
    Sub addItems(ByVal col As AutoCompleteStringCollection)
        col.Add("Dr")
        col.Add("Cr")
    End Sub

    ''' <summary>
    ''' Enter is changed into Tab so it moves to the next cell; suppressing the key stops the grid's
    ''' own move to the row below.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{tab}")
            e.SuppressKeyPress = True
        End If
    End Sub
    ''' <summary>
    ''' Both sums restart at 0 and add every row's debit and credit cells through CurConv; rows of
    ''' 100/0 and 0/40 give Total Dr 100 and Total Cr 40. ValidData later reads these label texts
    ''' back.
    ''' </summary>
    Private Sub CalListTotal()
        lDrTotal = 0
        lCrTotal = 0
        For iCtr = 0 To DataGridView1.Rows.Count - 1
            lDrTotal = lDrTotal + objFun.CurConv(DataGridView1.Rows(iCtr).Cells(Col_DrAmt).Value)
            lCrTotal = lCrTotal + objFun.CurConv(DataGridView1.Rows(iCtr).Cells(Col_CrAmt).Value)
        Next
        lblDrTotal.Text = "Total Dr " & objFun.FCurrency(lDrTotal)
        lblCrTotal.Text = "Total Cr " & objFun.FCurrency(lCrTotal)
    End Sub
    ''' <summary>
    ''' Each key release opens the head search dialog, seeded with the trimmed text typed so far.
    ''' The chosen id and name come back through the globals lSingleSearchId and lSingleSearchName.
    ''' Under On Error Resume Next, any failing step is skipped and the next one runs.
    ''' </summary>
    Private Sub txtName_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        On Error Resume Next


        Dim lForm As New frmSearchSingleItem
        lForm.lTag = "ACH"
        lForm.lStartChar = Trim(txtName.Text)
        lForm.txtName.Focus()
        lForm.ShowDialog()
        lForm.Dispose()
        lAcHeadId = lSingleSearchId
        txtName.Text = lSingleSearchName

        txtAmount.Focus()


    End Sub

    ''' <summary>
    ''' Recomputes the totals whenever a cell is left, so edits typed into the amount cells appear
    ''' in the labels.
    ''' </summary>
    Private Sub DataGridView1_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellLeave
        CalListTotal()
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 6 is the delete image column; after the user confirms, the first selected row is
        ' removed and the totals are recalculated.
        If e.ColumnIndex = 6 Then

            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(DataGridView1.SelectedRows(0).Index)
                CalListTotal()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Adds one row and applies the whole grid layout again on every call; all values arrive as
    ''' strings, and pAcNo goes into the hidden cell 5 that cmdOK reads as the head's account id.
    ''' </summary>
    Private Sub FillGridItems(ByVal pDrCr As String, ByVal pAcNo As String, ByVal pAcName As String, ByVal pDrAmt As String, ByVal pCrAmount As String, ByVal pNarration As String)

        On Error Resume Next
        Dim row As String()
        Dim col5 As DataGridViewImageColumn

        ' Setting the count back to six drops the image column added by the previous call, so
        ' after this call exactly one delete column sits at index 6.
        DataGridView1.ColumnCount = 6
        DataGridView1.Columns(0).Name = "Dr/Cr"
        DataGridView1.Columns(1).Name = "A/c Head"
        DataGridView1.Columns(2).Name = "Debit"
        DataGridView1.Columns(3).Name = "Credit"
        DataGridView1.Columns(4).Name = "Narration"
        DataGridView1.Columns(5).Name = "AcID"

        DataGridView1.Columns(5).Visible = False
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.RowTemplate.Height = 45
        DataGridView1.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        DataGridView1.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        Dim p As New Padding(10, 10, 2, 10)
        DataGridView1.RowTemplate.DefaultCellStyle.Padding = p


        ' Cell order here must match the Col_ constants and the cell indexes that cmdOK reads.
        row = New String() {pDrCr, pAcName, pDrAmt, pCrAmount, pNarration, pAcNo}
        DataGridView1.Rows.Add(row)

        '-----------add a image column for delete -------------------------------------------------------------------------
        col5 = New DataGridViewImageColumn()
        Dim img As Image = My.Resources.dels
        col5.Image = img

        ' Added after the six text columns, so it takes index 6, the column checked in
        ' CellContentClick.
        DataGridView1.Columns.Add(col5)
        col5.ImageLayout = DataGridViewImageCellLayout.Zoom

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
        ' The six widths add up to 95 percent of the grid; an 800-pixel grid gives 40, 240, 80,
        ' 80, 280 and 40 pixels, with column 5 hidden.
        DataGridView1.Columns(0).Width = (DataGridView1.Width * 5) / 100
        DataGridView1.Columns(1).Width = (DataGridView1.Width * 30) / 100
        DataGridView1.Columns(2).Width = (DataGridView1.Width * 10) / 100
        DataGridView1.Columns(3).Width = (DataGridView1.Width * 10) / 100
        DataGridView1.Columns(4).Width = (DataGridView1.Width * 35) / 100
        DataGridView1.Columns(5).Width = (DataGridView1.Width * 5) / 100

        DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
    End Sub

    Private Sub cmbDrCr_GotFocus(sender As Object, e As System.EventArgs) Handles cmbDrCr.GotFocus
        ' F4 opens the drop-down list as soon as the box gets focus.
        SendKeys.Send("{F4}")
    End Sub

    Private Sub cmdAddToGrid_Click(sender As System.Object, e As System.EventArgs) Handles cmdAddToGrid.Click

        ' Stops with a message when the amount is zero or no Dr/Cr value is given; a row is added
        ' only when the amount is positive and the head text is longer than two characters.
        If Val(txtAmount.Text) = 0 Or Len(Trim(txtName.Text)) = 2 Or Len(Trim(cmbDrCr.Text)) = 0 Then
            MsgBox("Incomple entry,Please complete all the inputs", MsgBoxStyle.Critical)
        ElseIf Val(txtAmount.Text) > 0 And Len(txtName.Text) > 2 Then

            ' Only D places the formatted amount in the debit cell; any other value places it in
            ' the credit cell.
            If Trim(cmbDrCr.Text) = "D" Then
                Call FillGridItems(Trim(cmbDrCr.Text), lAcHeadId, txtName.Text, objFun.FCurrency(txtAmount.Text), 0, Trim(txtNarration.Text))
            Else
                Call FillGridItems(Trim(cmbDrCr.Text), lAcHeadId, txtName.Text, 0, objFun.FCurrency(txtAmount.Text), Trim(txtNarration.Text))
            End If
            ' Clears the inputs and returns focus to the head box, ready for the next line.
            txtName.Text = "" : txtAmount.Text = "" : txtNarration.Text = ""
            txtName.Focus()
            CalListTotal()
        End If
    End Sub

    Private Sub cmdOK_Click(sender As System.Object, e As System.EventArgs) Handles cmdOK.Click
        Dim lStr As String
        ' Nothing is written unless ValidData passes.
        If ValidData() = False Then Exit Sub

        For iCtr = 0 To DataGridView1.RowCount - 1
            ' A D row is saved as a payment (category P), with the head debited and the chosen
            ' bank credited. Any other row is saved as a receipt (category R), with the bank
            ' debited and the head credited. Each entry's amount is debit cell plus credit cell,
            ' since one of the two is always 0 from FillGridItems.
            If Trim(DataGridView1.Rows(iCtr).Cells(0).Value) = "D" Then
                If MODE = 1 Then
                    VoucherFilter = " VoucherType='B' And VoucherCategory='P' "
                    lVtypeId = FAModule.FindVoucherTypeID("B", "P", True)
                    ' In MODE 1 every row gets its own number from GenerateVoucherno for the
                    ' payment type, passing the voucher date as dd-MM-yyyy text.
                    lVoucherNo = FAModule.GenerateVoucherno(VoucherFilter, lVtypeId, dtpkStartDate.Value.ToString("dd-MM-yyyy"), "J", "X")
                Else
                    ' In edit mode, the voucher's existing bank lines for this branch are deleted,
                    ' and the rows are written again under the same number.
                    lStr = "Delete from Voucher Where Branchid=" & Boid & " And VoucherNo=" & lVoucherNo & " And VoucherType='B'"
                    objFun.SaveStrSqlFun(lStr)
                    lVoucherNo = lVoucherNo
                End If

                'Find the head of debit voucher 
                'Id, Voucher no, Nature(group id)
                '--------------------------------

                FAModule.SaveVoucherEntry(Val(DataGridView1.Rows(iCtr).Cells(5).Value), lVoucherNo, dtpkStartDate.Value, "B", Trim(DataGridView1.Rows(iCtr).Cells(0).Value), _
                    objFun.CurConv(DataGridView1.Rows(iCtr).Cells(2).Value) + objFun.CurConv(DataGridView1.Rows(iCtr).Cells(3).Value), _
                        Trim(DataGridView1.Rows(iCtr).Cells(4).Value), "P", 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, Val(DataGridView1.Rows(iCtr).Cells(5).Value), "N", 0, "N", 0, 0, 0, 0, 0, 0)

                'Find the head of debit voucher
                '--------------------------------

                FAModule.SaveVoucherEntry(Val(cmbBank.SelectedValue), lVoucherNo, dtpkStartDate.Value, "B", "C", objFun.CurConv(DataGridView1.Rows(iCtr).Cells(2).Value) + objFun.CurConv(DataGridView1.Rows(iCtr).Cells(3).Value), _
                         Trim(DataGridView1.Rows(iCtr).Cells(4).Value), "P", 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, lCashAccountId, "N", 0, "N", 0, 0, 0, 0, 0, 0)
            Else
                ' Receipt rows take their number from the receipt voucher type in MODE 1, in the
                ' same way as payment rows above.
                If MODE = 1 Then
                    VoucherFilter = " VoucherType='B' And VoucherCategory='R' "
                    lVtypeId = FAModule.FindVoucherTypeID("B", "R", True)
                    lVoucherNo = FAModule.GenerateVoucherno(VoucherFilter, lVtypeId, dtpkStartDate.Value.ToString("dd-MM-yyyy"), "J", "X")
                Else
                    lStr = "Delete from Voucher Where Branchid=" & Boid & " And VoucherNo=" & lVoucherNo & " And VoucherType='B'"
                    objFun.SaveStrSqlFun(lStr)
                    lVoucherNo = lVoucherNo
                End If

                'Find the head of debit voucher 
                'Id, Voucher no, Nature(group id)
                '--------------------------------

                FAModule.SaveVoucherEntry(Val(cmbBank.SelectedValue), lVoucherNo, dtpkStartDate.Value, "B", "D", objFun.CurConv(DataGridView1.Rows(iCtr).Cells(2).Value) + objFun.CurConv(DataGridView1.Rows(iCtr).Cells(3).Value), _
                    Trim(DataGridView1.Rows(iCtr).Cells(4).Value), "R", 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, lCashAccountId, "N", 0, "N", 0, 0, 0, 0, 0, 0)

                'Find the head of debit voucher
                '--------------------------------

                FAModule.SaveVoucherEntry(Val(DataGridView1.Rows(iCtr).Cells(5).Value), lVoucherNo, dtpkStartDate.Value, "B", "C", objFun.CurConv(DataGridView1.Rows(iCtr).Cells(2).Value) + objFun.CurConv(DataGridView1.Rows(iCtr).Cells(3).Value), _
                         Trim(DataGridView1.Rows(iCtr).Cells(4).Value), "R", 0, 0, 0, 0, 1, 0, 0, 0, 0, 0, 0, Val(DataGridView1.Rows(iCtr).Cells(5).Value), "N", 0, "N", 0, 0, 0, 0, 0, 0)


            End If
        Next
        ' Reports lVoucherNo as it stands after the loop, which in MODE 1 is the number given to
        ' the last row.
        MsgBox("Voucher Number " & lVoucherNo & " Created  Sucessfully")
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs every check before reporting, so one frmDisplayMsg dialog lists all the problems found;
    ''' the return value stays True only if no check fails.
    ''' </summary>
    Private Function ValidData() As Boolean
        ValidData = True
        Dim objform As frmDisplayMsg
        Dim lMsg As String
        lMsg = "Following Actions are required " & vbCrLf

        If objFun.CurConv(lblDrTotal.Text) + objFun.CurConv(lblCrTotal.Text) < 0 Then
            ValidData = False
            lMsg = lMsg & "Un-Balanced Voucher Entry" & vbCrLf
        End If

        ' An empty grid cannot be saved.
        If DataGridView1.RowCount < 1 Then
            ValidData = False
            lMsg = lMsg & "Voucher Entry not found" & vbCrLf
        End If

        ' Val turns an empty or missing selection into 0, which counts as no bank chosen.
        If Val(cmbBank.SelectedValue) = 0 Then
            ValidData = False
            lMsg = lMsg & "Bank Name required" & vbCrLf
        End If
        If ValidData = False Then
            objform = New frmDisplayMsg
            objform.Label1.Text = lMsg
            objform.ShowDialog()
            objform.Dispose()
        End If

    End Function

    Private Sub cmbBank_GotFocus(sender As Object, e As System.EventArgs) Handles cmbBank.GotFocus
        ' Drops the bank list open on focus, in the same way as the Dr/Cr box.
        SendKeys.Send("{F4}")
    End Sub

    Private Sub txtName_MouseHover(sender As Object, e As System.EventArgs) Handles txtName.MouseHover

    End Sub

    Private Sub txtName_TextChanged(sender As Object, e As System.EventArgs) Handles txtName.TextChanged

    End Sub

    Private Sub cmbBank_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles cmbBank.KeyDown
        ' Enter in the bank list moves straight on to the Dr/Cr box.
        If e.KeyCode = Keys.Enter Then
            cmbDrCr.Focus()
        End If
    End Sub

    Private Sub cmbBank_Leave(sender As Object, e As System.EventArgs) Handles cmbBank.Leave

    End Sub

    Private Sub cmbBank_LostFocus(sender As Object, e As System.EventArgs) Handles cmbBank.LostFocus

    End Sub

    Private Sub cmbBank_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbBank.SelectedIndexChanged

    End Sub

    Private Sub ComboBox1_GotFocus(sender As Object, e As System.EventArgs) Handles ComboBox1.GotFocus
        SendKeys.Send("{F4}")
    End Sub

    Private Sub ComboBox1_LostFocus(sender As Object, e As System.EventArgs) Handles ComboBox1.LostFocus
        ' The first letter sets the Dr/Cr box: D gives C, W gives D, and anything else clears it.
        ' Focus then moves to the bank list.
        If Mid(ComboBox1.Text, 1, 1) = "D" Then
            cmbDrCr.Text = "C"
        ElseIf Mid(ComboBox1.Text, 1, 1) = "W" Then
            cmbDrCr.Text = "D"
        Else
            cmbDrCr.Text = ""
        End If
        cmbBank.Focus()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

    Private Sub frmBankVoucher_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' On Enter, sends whatever keystroke objFun.KeyPressed returns for the active control.
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If

    End Sub

   
End Class
