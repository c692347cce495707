''' <summary>
''' Cancels a payment receipt. The user picks a receipt type with the radio buttons and types the
''' old receipt number. Leaving the number box looks up the matching PaymentDetail row and shows the
''' patient and amount. Saving marks the owning header row cancelled for types R, O/L and A. It then
''' copies PaidAmount into OriginalAmt, zeroes PaidAmount and sets CANCELSTATUS to 'C' with the
''' remarks. pTagType, lPaymentID and lTransID carry state from the lookup to the save, so a type
''' must be chosen and a lookup must match before saving.
''' </summary>
Public Class frmCancelReceipt

    ''' <summary>
    ''' One-letter receipt type, empty until a radio button is clicked: R uses Registration, I
    ''' IPDHeader, O and L OPDHeader, A IPDADVREG; it picks both the lookup table and the cancel
    ''' update.
    ''' </summary>
    Public pTagType As String
    ''' <summary>
    ''' PaymentDetail key found by ShowDetail; 0 means no receipt is loaded, and cmdSave_Click
    ''' refuses to run then.
    ''' </summary>
    Public lPaymentID As Long
    Public lTransID As Long

    ''' <summary>
    ''' Doubles backslashes and single quotes so the value stays literal inside a quoted SQL string,
    ''' e.g. O'Neil\ becomes O''Neil\\.
    ''' </summary>
    Private Function SqlText(ByVal pValue As String) As String
        SqlText = Replace(Replace(pValue, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Builds the same column list joined through the header table for pTagType. It matches header
    ''' id to PaymentDetail.transid, OldReceiptNo to the trimmed text box, and the header branch to
    ''' Boid. On no match, the fields and IDs are left as they were.
    ''' </summary>
    Private Sub ShowDetail(ByVal pOLDIPDNo)

        Dim SqlStr As String
        Dim dt As DataTable
        If pTagType = "" Then
            MsgBox("No Option selected", MsgBoxStyle.Critical)
            Exit Sub
        End If

        If pTagType = "R" Then
            SqlStr = " Select PD.TRANSID,PD.Paymentid,PatientName,GARDIANNAME,paidamount,CONCAT_WS(' ',address1,address2) address From REGISTRATION IH,PatientMaster Pm,PaymentDetail Pd " & _
                    "Where IH.PatientID=Pm.Patientid and ih.branchid=pm.branchid  And IH.REGID=pd.transid and OldReceiptNo='" & SqlText(Trim(txtReceiptno.Text)) & "'" & _
                    "And IH.Branchid=" & Boid & ""
        ElseIf pTagType = "I" Then
            SqlStr = " Select PD.TRANSID,PD.Paymentid,PatientName,GARDIANNAME,paidamount,CONCAT_WS(' ',address1,address2) address From IPDHeader IH,PatientMaster Pm,PaymentDetail Pd " & _
                     "Where IH.PatientID=Pm.Patientid and ih.branchid=pm.branchid  And IH.IPDId=pd.transid and OldReceiptNo='" & SqlText(Trim(txtReceiptno.Text)) & "'" & _
                     "And IH.Branchid=" & Boid & ""

        ElseIf pTagType = "O" Or pTagType = "L" Then
            ' A lab bill (LAB option) is an OPDHeader row too, with IsLabBilling=1.
            SqlStr = " Select PD.TRANSID,PD.Paymentid,PatientName,GARDIANNAME,paidamount,CONCAT_WS(' ',address1,address2) address From OPDHeader IH,PatientMaster Pm,PaymentDetail Pd " & _
                    "Where IH.PatientID=Pm.Patientid and ih.branchid=pm.branchid  And IH.OPDId=pd.transid and OldReceiptNo='" & SqlText(Trim(txtReceiptno.Text)) & "'" & _
                    "And IH.Branchid=" & Boid & ""
        ElseIf pTagType = "A" Then
            SqlStr = " Select PD.TRANSID,PD.Paymentid,PatientName,GARDIANNAME,paidamount,CONCAT_WS(' ',address1,address2) address From IPDADVREG IH,PatientMaster Pm,PaymentDetail Pd " & _
                     "Where IH.PatientID=Pm.Patientid and ih.branchid=pm.branchid  And IH.ADVREGID=pd.transid and OldReceiptNo='" & SqlText(Trim(txtReceiptno.Text)) & "'" & _
                     "And IH.Branchid=" & Boid & ""

        End If
        dt = objFun.GetDataTable(SqlStr)
        If dt.Rows.Count > 0 Then
            ' Only the first row is read if several payments share the receipt number.
            lPaymentID = dt.Rows(0).Item("Paymentid")
            lTransID = dt.Rows(0).Item("TRANSID")
            txtPName.Text = dt.Rows(0).Item("PatientName")
            ' Address, guardian and amount go through objFun.CheckNullSetValue with "S";
            ' PatientName is assigned as it comes.
            txtAdd.Text = objFun.CheckNullSetValue(dt.Rows(0).Item("Address"), "S")
            txtGName.Text = objFun.CheckNullSetValue(dt.Rows(0).Item("GARDIANNAME"), "S")
            txtTotalAmount.Text = objFun.CheckNullSetValue(dt.Rows(0).Item("paidamount"), "S")

        End If
    End Sub

    Private Sub optReg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReg.CheckedChanged
        pTagType = "R"
    End Sub

    Private Sub optOPD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOPD.CheckedChanged
        pTagType = "O"
    End Sub

    Private Sub opdIPD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opdIPD.CheckedChanged
        pTagType = "I"
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        pTagType = "L"
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim sSql As String
        Dim pReturnValue As String
        ' Stays 0 unless a lookup matched after the last edit of the number, because TextChanged
        ' resets it.
        If lPaymentID = 0 Then
            MsgBox("Receipt not found", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Len(Trim(txtRemarks.Text)) = 0 Then
            MsgBox("Reason for Cancellation not specified", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("Are you sure you want to Cancel", MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2) = MsgBoxResult.No Then
            Exit Sub
        End If
        If pTagType = "R" Then
            sSql = " Update Registration Set REGCANCEL=1    " & _
                   "Where RegID=" & Val(lTransID) & " And Branchid=" & Boid
            pReturnValue = objFun.SaveStrSqlFun(sSql)

        ElseIf pTagType = "O" Or pTagType = "L" Then
            sSql = " Update OPDHEADER Set OPDCANCELSTATUS=1   " & _
                   "Where OPDID=" & Val(lTransID) & " And Branchid=" & Boid
            pReturnValue = objFun.SaveStrSqlFun(sSql)

        ElseIf pTagType = "A" Then
            sSql = " Update IPDADVREG Set ADVCANCEL=1   " & _
                   "Where AdvRegId=" & Val(lTransID) & " And Branchid=" & Boid
            pReturnValue = objFun.SaveStrSqlFun(sSql)
        End If

        ' Must run before PaidAmount is zeroed, or OriginalAmt would receive 0; e.g. paid 500
        ' leaves OriginalAmt 500 and PaidAmount 0.
        sSql = " Update PaymentDetail set OriginalAmt=PaidAmount  "
        sSql = sSql & " Where PaymentID=" & Val(lPaymentID) & " And Branchid=" & Boid & ""
        pReturnValue = objFun.SaveStrSqlFun(sSql)

        sSql = " Update    PaymentDetail " & _
               "Set  PaidAmount=0, " & _
               "CANCELSTATUS='C' , CANCELREMARKS='" & SqlText(Trim(txtRemarks.Text)) & "' "
        sSql = sSql & " Where PaymentID=" & Val(lPaymentID) & " And Branchid=" & Boid & ""
        pReturnValue = objFun.SaveStrSqlFun(sSql)

        ' pReturnValue holds only the last SaveStrSqlFun result, and a non-empty value is treated
        ' as failure; on success the form closes.
        If Len(pReturnValue) > 0 Then
            MsgBox(Err.Description)
        Else
            MsgBox("Receipt Cancelled Successfully", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    Private Sub txtReceiptno_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtReceiptno.LostFocus
        ' Looks up only when the raw text is longer than two characters, e.g. "123" but not "12";
        ' length is measured before trimming.
        If Len(txtReceiptno.Text) > 2 Then
            Call ShowDetail(Trim(txtReceiptno.Text))
        End If

    End Sub

    Private Sub txtReceiptno_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReceiptno.TextChanged
        ' A changed number forgets the receipt looked up before; ShowDetail sets it again when the number matches.
        lPaymentID = 0

    End Sub

    Private Sub frmCancelReceipt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' On Enter, sends whatever keys objFun.KeyPressed returns for the active control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub frmCancelReceipt_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Fits the form's height to frmMain minus its PanelHeader and Panel9 heights.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
