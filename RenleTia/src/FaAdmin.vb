' Edits one branch's voucher settings row in FAVOUCHERSETTING. On load, combo boxes are filled
' with account groups, account heads, parties, suppliers and voucher types for branch Boid, and
' then the stored row is read and its IDs are selected in those combos. Saving replaces the
' branch's row by a delete and an insert inside one transaction on the shared connection adocn,
' then reloads the form. The form's height follows the main window.
Imports MySql.Data.MySqlClient
Public Class FaAdmin
    ''' <summary>
    ''' cmd and Transaction are shared by the save steps. lBeginTrn tells the error handler whether
    ''' a transaction is open and must be rolled back.
    ''' </summary>
    Dim cmd As MySqlCommand
    Dim Transaction As MySqlTransaction
    Dim StrSql As String
    Dim lBeginTrn As Boolean
    ''' <summary>
    ''' Holds the one-letter numbering code "D", "M" or "Y", which maps to the three option buttons
    ''' in both LoadData and cmdSave_Click.
    ''' </summary>
    Dim lVoucherNumbing As String

    ''' <summary>
    ''' Binds each combo with a display column and a value column. One query string is reused for
    ''' every combo of the same kind, so every group combo lists the same rows.
    ''' </summary>
    Private Sub PopulateCombo()
        Dim SqlStr As String
        SqlStr = "Select GroupId,GroupName from AccountGroups Where Branchid=" & Boid & " Order by GroupName"
        objFun.FillCombo(SqlStr, cmbDebtor, "GroupName", "GroupID")
        objFun.FillCombo(SqlStr, cmbCreditor, "GroupName", "GroupID")
        objFun.FillCombo(SqlStr, cmbSales, "GroupName", "GroupID")
        objFun.FillCombo(SqlStr, cmbPurchase, "GroupName", "GroupID")
        objFun.FillCombo(SqlStr, cmbIncome, "GroupName", "GroupID")
        objFun.FillCombo(SqlStr, cmbExpense, "GroupName", "GroupID")
        objFun.FillCombo(SqlStr, cmbSales, "GroupName", "GroupID")
        objFun.FillCombo(SqlStr, cmbTDS, "GroupName", "GroupID")
        objFun.FillCombo(SqlStr, cmbBankGp, "GroupName", "GroupID")
        ' Account-head combos show AccountHead and use AccountID as their value, which is what the
        ' settings row stores.
        SqlStr = "Select AccountID,AccountHead from AccountHeads Where Branchid=" & Boid & " Order by AccountHead"
        objFun.FillCombo(SqlStr, cmbDefBankAcID, "AccountHead", "AccountID")
        objFun.FillCombo(SqlStr, cmbRebate, "AccountHead", "AccountID")
        objFun.FillCombo(SqlStr, cmbImprestAc, "AccountHead", "AccountID")
        objFun.FillCombo(SqlStr, cmbDefBankAcID, "AccountHead", "AccountID")
        objFun.FillCombo(SqlStr, cmbDefPurAcID, "AccountHead", "AccountID")
        objFun.FillCombo(SqlStr, cmbRndoff, "AccountHead", "AccountID")
        objFun.FillCombo(SqlStr, cmbRebate, "AccountHead", "AccountID")
        objFun.FillCombo(SqlStr, cmbDefSaleAc, "AccountHead", "AccountID")
        objFun.FillCombo(SqlStr, cmbCashAc, "AccountHead", "AccountID")
        ' The cash-sale party comes from PartyMaster, but the self party comes from Supplier.
        SqlStr = "Select PartyId,Name from PartyMaster Where Branchid=" & Boid & " Order by Name "
        objFun.FillCombo(SqlStr, cboCashSaleParty, "Name", "PartyId")
        SqlStr = "Select PartyId,Name from Supplier Where Branchid=" & Boid & " Order by Name "
        objFun.FillCombo(SqlStr, cmbSelfParty, "Name", "PartyId")
        ' Voucher types are not limited to the branch, unlike the other lists.
        objFun.FillCombo("Select VtypeID,VType from VoucherTypeMaster Order by VType", cmbImprestVoucher, "VType", "VtypeID")
    End Sub

    Private Sub FaAdmin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Combos must be filled before LoadData, because setting SelectedValue on an empty list
        ' selects nothing.
        PopulateCombo()
        LoadData()
    End Sub
    ''' <summary>
    ''' Reads the settings for branch Boid and copies them into the controls.
    ''' </summary>
    Private Sub LoadData()
        StrSql = " Select   debitorGpID,CreditorGpID,"
        StrSql = StrSql & " PurchaseGpID,SaleGpID,"
        StrSql = StrSql & " IncomeGroupID, ExpenseGroupID,"
        StrSql = StrSql & " BankGPID,TDSGroupId, "
        StrSql = StrSql & " RndOffAcID,RebateAcID, "
        StrSql = StrSql & " BRANCHID,CompanyID, USERID,edate,"
        StrSql = StrSql & " ImprestAcID, ImprestVcID, "
        StrSql = StrSql & "  VoucherNumbering,"
        StrSql = StrSql & " PONUMBERS,SONUMBERS,RGPNUMBERS,DefSaleAcId,"
        StrSql = StrSql & " NRGPNUMBERS,StoreMRNNo,SaleBillNo,DefPurchaseAcId,DefSaleAcId,CashAccountId "
        StrSql = StrSql & " From FAVOUCHERSETTING Where Branchid=" & Boid
        Dim dt As DataTable
        dt = objFun.GetDataTable(StrSql)
        ' Only the first row is used. When the branch has no row, the controls are left unchanged.
        If dt.Rows.Count > 0 Then
            txtPONumbering.Text = objFun.CheckNullSetValue(dt.Rows(0)("PONUMBERS"), "N")
            txtSONumberingNo.Text = objFun.CheckNullSetValue(dt.Rows(0)("SONUMBERS"), "N")
            txtRGPNumbering.Text = objFun.CheckNullSetValue(dt.Rows(0)("RGPNUMBERS"), "N")
            txtNRGPNumbering.Text = objFun.CheckNullSetValue(dt.Rows(0)("NRGPNUMBERS"), "N")
            txtStoreMRNNo.Text = objFun.CheckNullSetValue(dt.Rows(0)("StoreMRNNo"), "N")
            txtSaleBillNumbering.Text = objFun.CheckNullSetValue(dt.Rows(0)("SaleBillNo"), "N")
            cmbBankGp.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("BankGPID"), "N")
            cmbDefPurAcID.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("DefPurchaseAcId"), "N")
            cmbDefSaleAc.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("DefSaleAcId"), "N")
            cmbCashAc.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("CashAccountId"), "N")
            cmbDebtor.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("debitorGpID"), "N")
            cmbCreditor.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("CreditorGpID"), "N")
            cmbSales.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("SaleGpID"), "N")
            cmbPurchase.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("PurchaseGpID"), "N")
            cmbIncome.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("IncomeGroupID"), "N")
            cmbExpense.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("ExpenseGroupID"), "N")
            cmbTDS.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("TDSGroupId"), "N")
            cmbRndoff.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("RndOffAcID"), "N")
            cmbRebate.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("RebateAcID"), "N")
            cmbImprestAc.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("ImprestAcID"), "N")
            cmbImprestVoucher.SelectedValue = objFun.CheckNullSetValue(dt.Rows(0)("ImprestVcID"), "N")
            ' Any code other than D, M or Y leaves the option buttons as they were.
            lVoucherNumbing = objFun.CheckNullSetValue(dt.Rows(0)("VoucherNumbering"), "S")
            If lVoucherNumbing = "D" Then
                optVD.Checked = True
            ElseIf lVoucherNumbing = "M" Then
                optVM.Checked = True
            ElseIf lVoucherNumbing = "Y" Then
                optVY.Checked = True
            End If
        End If

    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Cleared before any work starts, so an error raised before BeginTransaction does not try
        ' to roll back.
        lBeginTrn = False
        On Error GoTo L0
        If optVD.Checked = True Then
            lVoucherNumbing = "D"
        ElseIf optVM.Checked = True Then
            lVoucherNumbing = "M"
        ElseIf optVY.Checked = True Then
            lVoucherNumbing = "Y"
        Else
            ' With no option checked, monthly-style "M" is saved as the default.
            lVoucherNumbing = "M"
        End If
        cmd = New MySqlCommand
        ' The delete and the insert run in this one transaction, so a failed insert rolls back the
        ' delete and the old row stays.
        Transaction = adocn.BeginTransaction
        cmd.Connection = adocn
        cmd.Transaction = Transaction
        lBeginTrn = True
        StrSql = "delete from FAVOUCHERSETTING WHERE BRANCHID=" & Boid
        cmd.CommandText = StrSql
        cmd.ExecuteNonQuery()
        StrSql = " Insert into FAVOUCHERSETTING ( "
        StrSql = StrSql & " debitorGpID,CreditorGpID,"
        StrSql = StrSql & " PurchaseGpID,SaleGpID,"
        StrSql = StrSql & " IncomeGroupID, ExpenseGroupID,"
        StrSql = StrSql & " BankGPID,TDSGroupId, "
        StrSql = StrSql & " RndOffAcID,RebateAcID, "
        StrSql = StrSql & " BRANCHID,CompanyID, USERID,edate,"
        StrSql = StrSql & " ImprestAcID, ImprestVcID, "
        StrSql = StrSql & " VoucherNumbering,"
        StrSql = StrSql & " PONUMBERS, SONUMBERS, RGPNUMBERS, "
        StrSql = StrSql & " NRGPNUMBERS, StoreMRNNo, SaleBillNo,DefPurchaseAcId,"
        StrSql = StrSql & "  DefSaleAcId,CashAccountID)"
        StrSql = StrSql & " Values ("
        ' Val turns each combo's SelectedValue into a number. A value with no leading digits gives
        ' 0, so a combo with no selection stores 0 (for example, "12" gives 12 and "" gives 0).
        StrSql = StrSql & Val(cmbDebtor.SelectedValue) & ","
        StrSql = StrSql & Val(cmbCreditor.SelectedValue) & ","
        StrSql = StrSql & " " & Val(cmbPurchase.SelectedValue) & ","
        StrSql = StrSql & Val(cmbSales.SelectedValue) & ","
        StrSql = StrSql & "  " & Val(cmbIncome.SelectedValue) & ","
        StrSql = StrSql & Val(cmbExpense.SelectedValue) & ","
        StrSql = StrSql & "  " & Val(cmbBankGp.SelectedValue) & ","
        StrSql = StrSql & Val(cmbTDS.SelectedValue) & ","
        StrSql = StrSql & "  " & Val(cmbRndoff.SelectedValue) & ","
        StrSql = StrSql & Val(cmbRebate.SelectedValue) & ","
        StrSql = StrSql & "  " & Boid & ","
        StrSql = StrSql & CompanyID & ","
        StrSql = StrSql & lUserId & ","
        ' Today's date is written through objFun.FDate straight into the SQL text.
        StrSql = StrSql & objFun.FDate(Now.Date) & ","
        StrSql = StrSql & "  " & Val(cmbImprestAc.SelectedValue) & ","
        StrSql = StrSql & Val(cmbImprestVoucher.SelectedValue) & ","
        ' The numbering code is written as a quoted string literal.
        StrSql = StrSql & "  '" & Trim(lVoucherNumbing) & "', "
        ' The six numbering text fields are named parameters here, and their values are bound
        ' below from the trimmed text boxes.
        StrSql = StrSql & "  @PONumbers,@SONumbers,"
        StrSql = StrSql & "  @RGPNumbers,@NRGPNumbers,"
        StrSql = StrSql & "  @StoreMRNNo,@SaleBillNo,"
        StrSql = StrSql & " " & Val(cmbDefPurAcID.SelectedValue) & ","
        StrSql = StrSql & Val(cmbDefSaleAc.SelectedValue) & ","
        StrSql = StrSql & "   " & Val(cmbCashAc.SelectedValue) & ")"
        cmd.CommandText = StrSql
        cmd.Parameters.AddWithValue("@PONumbers", Trim(txtPONumbering.Text))
        cmd.Parameters.AddWithValue("@SONumbers", Trim(txtSONumberingNo.Text))
        cmd.Parameters.AddWithValue("@RGPNumbers", Trim(txtRGPNumbering.Text))
        cmd.Parameters.AddWithValue("@NRGPNumbers", Trim(txtNRGPNumbering.Text))
        cmd.Parameters.AddWithValue("@StoreMRNNo", Trim(txtStoreMRNNo.Text))
        cmd.Parameters.AddWithValue("@SaleBillNo", Trim(txtSaleBillNumbering.Text))
        cmd.ExecuteNonQuery()
        ' The flag is cleared right after commit, so an error in SetAccountGroupID or LoadData
        ' does not try to roll back a transaction that is already committed.
        Transaction.Commit()
        lBeginTrn = False
        SetAccountGroupID()
        ' Re-reads the stored row, so the form shows what was actually saved (unselected combos
        ' come back as 0).
        LoadData()
        MsgBox("Information Updated")

        Exit Sub
L0:
        ' Rolls back only when BeginTransaction has succeeded. The error text is then shown to the
        ' user.
        If lBeginTrn = True Then Transaction.Rollback()
        MsgBox(Err.Description)
    End Sub

    Private Sub FaAdmin_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error GoTo L0
        ' Fits the form between the main window's header panel and Panel9. Any error in this
        ' handler is ignored by the On Error jump.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Panel2.Width = Me.Width
        ' Panel2 fills the space left under the header label and above Panel3, less a 40-pixel
        ' margin.
        Panel2.Height = Me.Height - lblHdr.Height - Panel3.Height - 40
        Exit Sub
L0:

    End Sub

    Private Sub cmbRebate_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRebate.SelectedIndexChanged

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Closes the form without saving.
        Me.Close()
    End Sub
End Class
