''' <summary>
''' Cash payment and receipt voucher, built as frmBankVoucher is built for banks: each head line
''' is saved with its own balancing line on the cash account lCashAccountId.
''' </summary>
Public Class frmCashVoucher
    ''' <summary>
    ''' Grid column positions, as SetupGrid builds them.
    ''' </summary>
    Private Const Col_DrCr = 0
    Private Const Col_HeadName = 1
    Private Const Col_DrAmt = 2
    Private Const Col_CrAmt = 3
    Private Const Col_Narration = 4
    Private Const Col_HeadID = 5
    Private Const Col_Delete = 6
    Private lAcHeadId As Long
    Public lVoucherNo As Long
    ''' <summary>
    ''' 1 means a new voucher and 2 means editing lVoucherNo.
    ''' </summary>
    Public Mode As Integer

    Private Sub frmCashVoucher_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetupGrid()
        ' Mode 2 loads the existing voucher lVoucherNo; any other value is forced to 1, which
        ' makes cmdOK generate new numbers.
        If Mode = 2 Then
            ShowRecord()
        Else
            Mode = 1
        End If
        CalListTotal()
    End Sub

    Private Sub SetupGrid()
        Dim cDelete As New DataGridViewButtonColumn
        DataGridView1.ColumnCount = 6
        DataGridView1.Columns(Col_DrCr).HeaderText = "Dr/Cr"
        DataGridView1.Columns(Col_HeadName).HeaderText = "A/c Head"
        DataGridView1.Columns(Col_DrAmt).HeaderText = "Debit"
        DataGridView1.Columns(Col_CrAmt).HeaderText = "Credit"
        DataGridView1.Columns(Col_Narration).HeaderText = "Narration"
        DataGridView1.Columns(Col_HeadID).Visible = False
        cDelete.HeaderText = "Delete"
        cDelete.Text = "Delete"
        cDelete.UseColumnTextForButtonValue = True
        DataGridView1.Columns.Add(cDelete)
        objFun.SetGridFormatting(DataGridView1, 0, 0)
        DataGridView1.Columns(Col_DrAmt).DefaultCellStyle.Format = "N2"
        DataGridView1.Columns(Col_CrAmt).DefaultCellStyle.Format = "N2"
        DataGridView1.Columns(Col_DrAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(Col_CrAmt).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(Col_DrCr).FillWeight = 5
        DataGridView1.Columns(Col_HeadName).FillWeight = 35
        DataGridView1.Columns(Col_DrAmt).FillWeight = 12
        DataGridView1.Columns(Col_CrAmt).FillWeight = 12
        DataGridView1.Columns(Col_Narration).FillWeight = 26
        cDelete.FillWeight = 10
    End Sub

    ''' <summary>
    ''' The amount goes into the Debit or the Credit column by pDrCr, and the other gets 0.
    ''' </summary>
    Private Sub AddLine(ByVal pDrCr As String, ByVal pHeadId As Long, ByVal pHeadName As String, ByVal pAmount As Double, ByVal pNarration As String)
        If pDrCr = "D" Then
            DataGridView1.Rows.Add(pDrCr, pHeadName, pAmount, 0, pNarration, pHeadId)
        Else
            DataGridView1.Rows.Add(pDrCr, pHeadName, 0, pAmount, pNarration, pHeadId)
        End If
    End Sub

    Private Sub ShowRecord()
        On Error GoTo L0
        Dim dt As DataTable
        Dim StrSql As String
        StrSql = "SELECT DRCR,VOUCHERDATE,P.ACCOUNTHEAD,VOUCHERAMOUNT,DESCRIPTION,V.ACCOUNTID FROM VOUCHER V,"
        StrSql += " ( " & FAModule.GetQueryAllLedgers() & " ) AS P WHERE V.ACCOUNTID=P.ACCOUNTID AND V.BRANCHID=P.BRANCHID"
        ' The cash account's own lines are left out: saving adds one back for every head line.
        StrSql += " AND V.BRANCHID=@p0 AND V.VOUCHERTYPE='C' AND V.VOUCHERNO=@p1 AND V.ACCOUNTID<>@p2 ORDER BY DRCR DESC"
        dt = GetTableP(StrSql, Boid, lVoucherNo, lCashAccountId)
        If dt.Rows.Count > 0 Then
            dtpkStartDate.Value = dt.Rows(0).Item("VOUCHERDATE")
        End If
        For Each dr As DataRow In dt.Rows
            AddLine(dr.Item("DRCR"), dr.Item("ACCOUNTID"), dr.Item("ACCOUNTHEAD").ToString, dr.Item("VOUCHERAMOUNT"), dr.Item("DESCRIPTION").ToString)
        Next
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub CalListTotal()
        Dim lDrTotal As Double
        Dim lCrTotal As Double
        For iCtr = 0 To DataGridView1.Rows.Count - 1
            lDrTotal = lDrTotal + DataGridView1.Rows(iCtr).Cells(Col_DrAmt).Value
            lCrTotal = lCrTotal + DataGridView1.Rows(iCtr).Cells(Col_CrAmt).Value
        Next
        lblDrTotal.Text = "Total Dr " & Format(lDrTotal, "#,##0.00")
        lblCrTotal.Text = "Total Cr " & Format(lCrTotal, "#,##0.00")
    End Sub

    Private Sub cmbVoucherType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVoucherType.SelectedIndexChanged
        ' A payment debits the head lines and credits cash; a receipt does the reverse.
        If cmbVoucherType.Text = "Payment" Then
            cmbDrCr.Text = "D"
        ElseIf cmbVoucherType.Text = "Receipt" Then
            cmbDrCr.Text = "C"
        End If
    End Sub

    ''' <summary>
    ''' Every key release in the head box opens the account search, seeded with the typed text.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        Dim lForm As New frmSearchSingleItem
        lForm.lTag = "ACH"
        lForm.lStartChar = Trim(txtName.Text)
        lForm.ShowDialog()
        lForm.Dispose()
        lAcHeadId = lSingleSearchId
        txtName.Text = lSingleSearchName
        txtAmount.Focus()
    End Sub

    Private Sub cmdAddToGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddToGrid.Click
        If Val(txtAmount.Text) <= 0 Or lAcHeadId = 0 Or Len(Trim(cmbDrCr.Text)) = 0 Then
            MsgBox("Incomple entry,Please complete all the inputs", MsgBoxStyle.Critical)
            Exit Sub
        End If
        AddLine(Trim(cmbDrCr.Text), lAcHeadId, txtName.Text, Val(txtAmount.Text), Trim(txtNarration.Text))
        ' The Dr/Cr side is kept, so the next line goes on the same side.
        lAcHeadId = 0
        txtName.Text = "" : txtAmount.Text = "" : txtNarration.Text = ""
        CalListTotal()
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        If e.RowIndex >= 0 And e.ColumnIndex = Col_Delete Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = DialogResult.Yes Then
                DataGridView1.Rows.RemoveAt(e.RowIndex)
                CalListTotal()
            End If
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Dim lDrCr As String
        Dim lCategory As String
        Dim lHeadId As Long
        Dim lAmount As Double
        If ValidData() = False Then Exit Sub
        ' An edited voucher is written again from the grid under the same number.
        If Mode = 2 Then
            SaveSqlP("Delete From Voucher Where BranchID=@p0 And VoucherType='C' And VoucherNo=@p1", Boid, lVoucherNo)
        End If
        For iCtr = 0 To DataGridView1.RowCount - 1
            With DataGridView1.Rows(iCtr)
                lDrCr = .Cells(Col_DrCr).Value
                lHeadId = .Cells(Col_HeadID).Value
                lAmount = .Cells(Col_DrAmt).Value + .Cells(Col_CrAmt).Value
                ' A debited head is a payment out of cash (P), a credited head a receipt (R).
                lCategory = IIf(lDrCr = "D", "P", "R")
                ' As in frmBankVoucher, a new voucher takes a number for each line, so every
                ' line is a voucher of its own, balanced by its cash line. The number comes from
                ' the journal series that the other voucher forms share, because the voucher list
                ' and the edits find and delete vouchers by number alone.
                If Mode = 1 Then
                    VoucherFilter = IIf(lDrCr = "D", " VoucherType='C' And VoucherCategory='P' ", " VoucherType='C' And VoucherCategory='R' ")
                    lVtypeId = FAModule.FindVoucherTypeID("C", lCategory, True)
                    lVoucherNo = FAModule.GenerateVoucherno(VoucherFilter, lVtypeId, dtpkStartDate.Value.ToString("dd-MM-yyyy"), "J", "X")
                End If
                FAModule.SaveVoucherEntry(lHeadId, lVoucherNo, dtpkStartDate.Value, "C", lDrCr, lAmount, .Cells(Col_Narration).Value, lCategory, pOppositeAccountid:=lCashAccountId)
                FAModule.SaveVoucherEntry(lCashAccountId, lVoucherNo, dtpkStartDate.Value, "C", IIf(lDrCr = "D", "C", "D"), lAmount, .Cells(Col_Narration).Value, lCategory, pOppositeAccountid:=lHeadId)
            End With
        Next
        MsgBox("Voucher Number " & lVoucherNo & " Created  Sucessfully")
        Me.Close()
    End Sub

    Private Function ValidData() As Boolean
        Dim objform As frmDisplayMsg
        Dim lMsg As String
        ValidData = True
        lMsg = "Following Actions are required " & vbCrLf
        If DataGridView1.RowCount < 1 Then
            ValidData = False
            lMsg = lMsg & "Voucher Entry not found" & vbCrLf
        End If
        ' The balancing lines go to the cash account set in FA Settings.
        If lCashAccountId = 0 Then
            ValidData = False
            lMsg = lMsg & "Cash Account not set" & vbCrLf
        End If
        If ValidData = False Then
            objform = New frmDisplayMsg
            objform.Label1.Text = lMsg
            objform.ShowDialog()
            objform.Dispose()
        End If
    End Function

    Private Sub frmCashVoucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
