' Records a refund against a registration, OPD bill or IPD admission as a PaymentDetail row with
' prefix REF. The three option buttons set a one-letter tag (R, O, I). The tag picks the table
' ShowDetail reads the entry from, the TRANSNAME the refund is saved under, and the entry whose
' earlier refunds Validata adds up. In new mode (frmId 1), ShowDetail finds the entry from its
' number and fills lOPDId and the amount boxes. In edit mode (frmId 2), ShowRecord reloads an
' existing refund. Saving validates first, then either draws fresh identifiers or deletes the old
' row, and finally inserts the refund row.
Imports MySql.Data.MySqlClient
Public Class frmOPDREFUND
    Private StrSql As String
    ''' <summary>
    ''' PaymentID of the refund that ShowRecord reloads when frmId is 2.
    ''' </summary>
    Public ID As Long
    ''' <summary>
    ''' 2 means edit an existing refund; at load any other value becomes 1, a new refund.
    ''' </summary>
    Public frmId As Integer
    ''' <summary>
    ''' Internal id of the chosen entry (RegID, OPDID or IPDID), saved as TRANSID; ShowDetail resets
    ''' it to 0 before each lookup.
    ''' </summary>
    Public lOPDId As Long
    Public lPaymentID As Long
    Private lPaymentNo As Long
    ''' <summary>
    ''' Text serial shown to the user: "REF" followed by the receipt number, padded by objFun.Pad to
    ''' width 5.
    ''' </summary>
    Private lRefundSrno As String
    ''' <summary>
    ''' "R", "O" or "I", set by the option handlers; empty until one of them fires.
    ''' </summary>
    Private lSelectionTag As String
    Private lPatientID As Long
    Public lPaidAmt As Double

    Private Sub frmOPDREFUND_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ''//TO Fill Payment Mode Combo
        StrSql = "SELECT      PYTMODEID,  PYTTYPE " & _
        "FROM    paymentmode "
        ' The combo is filled before ShowRecord runs, so the stored payment mode id has an item to
        ' select.
        objFun.FillCombo(StrSql, cmbPayMode, "PYTTYPE", "PYTMODEID")
        If frmId = 2 Then
            frmId = 2
            Call ShowRecord(Val(ID))
        Else
            frmId = 1
            ' A number already in txtOPDNo at load is looked up at once, but only when it has more
            ' than two characters.
            If Len(txtOPDNo.Text) > 2 Then
                Call ShowDetail(txtOPDNo.Text)
            End If
        End If
    End Sub

    Private Sub ShowRecord(ByVal pItemID As Long)
        On Error GoTo err1

        Dim dtItem As DataTable
        ' Loads the refund's own PaymentDetail row: the values the save writes again.
        StrSql = " SELECT "
        StrSql = StrSql & "  PaymentID, RECEIPTNO, OLDRECEIPTNO, TRANSID, TRANSNAME,"
        StrSql = StrSql & "  PaidAmount, PYTREMARKS, RECEIPTDATE, PAYMENTMODEID"
        StrSql = StrSql & "  FROM PaymentDetail "
        StrSql = StrSql & "  Where PaymentID=@p0 AND BRANCHID=@p1"

        dtItem = GetTableP(StrSql, pItemID, Val(Boid))
        If dtItem.Rows.Count > 0 Then
            With dtItem.Rows(0)
                lPaymentID = .Item("PaymentID")
                lPaymentNo = .Item("RECEIPTNO")
                lRefundSrno = .Item("OLDRECEIPTNO").ToString
                lOPDId = .Item("TRANSID")
                ' Checking the option sets lSelectionTag, as a click does.
                Select Case .Item("TRANSNAME").ToString
                    Case "REG" : optReg.Checked = True
                    Case "OPD" : optOPD.Checked = True
                    Case "IPD" : opdIPD.Checked = True
                End Select
                txtRefundAmt.Text = objFun.CheckNullSetValue(.Item("PaidAmount"), "N")
                txtRemarks.Text = .Item("PYTREMARKS").ToString
                dtpkRefundDate.Value = .Item("RECEIPTDATE")
                SelectComboValue(cmbPayMode, .Item("PAYMENTMODEID"))
            End With
        End If
        Exit Sub
err1:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Nothing is written unless Validata passes; the refund row is then built from the form fields
    ''' and the kept identifiers.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        On Error GoTo err1
        If Validata() = False Then Exit Sub
        StrSql = ""
        If frmId = 1 Then
            ' New mode only: the row gets a new PaymentID.
            lPaymentID = objFun.GetNextIdbyTable("PaymentID", "PAYMENTDETAIL", "")
            ' PaymentID comes from the whole table, but the receipt number is counted only among
            ' refund rows (RPREFIX 'REF') of this branch and financial year.
            lPaymentNo = objFun.GetNextIdbyTable("ReceiptNo", "PAYMENTDETAIL", " Where RPREFIX='REF' AND Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
            lRefundSrno = "REF" & Trim(objFun.Pad(lPaymentNo, 5, "L", "0"))
        ElseIf frmId = 2 Then
            ' Edit mode removes the old row and the insert below writes it again with the
            ' PaymentID, receipt number and REF serial loaded by ShowRecord, so an edited refund
            ' keeps its receipt number.
            StrSql = " DELETE FROM PAYMENTDETAIL WHERE PaymentID=" & Val(lPaymentID) & " AND BRANCHID=" & Boid & ""
            objFun.SaveStrSqlFun(StrSql)
        End If
        StrSql = " Insert into PaymentDetail(TRANSID,PAYMENTTYPEID,"
        StrSql = StrSql & " PAIDAMOUNT, BRANCHID, CompanyID, userId, "
        StrSql = StrSql & " EDATE, CHQNO, "
        StrSql = StrSql & " CHQDT,TRANSNAME,"
        StrSql = StrSql & " RECEIPTNO,PAYMENTMODEID,Paymentid,"
        StrSql = StrSql & " RPREFIX,OLDRECEIPTNO,"
        StrSql = StrSql & " PYTREMARKS ,RECEIPTDATE   "
        StrSql = StrSql & " ) Values ( "
        ' PAYMENTTYPEID is the same constant for every refund this form saves.
        StrSql = StrSql & " " & Val(lOPDId) & "," & Val(20000006) & ", "
        StrSql = StrSql & " " & Val(txtRefundAmt.Text) & "," & Val(Boid) & ", "
        StrSql = StrSql & " " & Val(CompanyID) & "," & Val(lUserId) & ","
        ' EDATE is today's date, while both CHQDT and RECEIPTDATE take the refund date picker;
        ' CHQNO is stored as '0'.
        StrSql = StrSql & " '" & Format(Now.Date, DateFormatMySqlSave) & "','0',"
        StrSql = StrSql & " '" & Format(dtpkRefundDate.Value, DateFormatMySqlSave) & "',"
        If lSelectionTag = "R" Then
            StrSql = StrSql & " 'REG',"
        ElseIf lSelectionTag = "O" Then
            StrSql = StrSql & " 'OPD',"
        ElseIf lSelectionTag = "I" Then
            StrSql = StrSql & " 'IPD',"
        End If
        ' The receipt number goes in unquoted as a number; the payment mode is the combo's
        ' selected id.
        StrSql = StrSql & " " & lPaymentNo & "," & Val(cmbPayMode.SelectedValue) & " ,"
        StrSql = StrSql & " " & lPaymentID & ",'REF',"
        StrSql = StrSql & " '" & lRefundSrno & "','" & MySqlHelper.EscapeString(txtRemarks.Text) & "','" & Format(dtpkRefundDate.Value, DateFormatMySqlSave) & "')"
        ' SaveStrSqlFun's return is kept in StrSql and read as a status: a non-empty result keeps
        ' the form open.
        StrSql = objFun.SaveStrSqlFun(StrSql)
        If Len(StrSql) > 0 Then
            MsgBox(Err.Description)
        Else
            MsgBox("Refund Receipt Number " & lRefundSrno & " Generated", MsgBoxStyle.Information)
            ' The form closes only after the insert reports success.
            Me.Close()
        End If

        Exit Sub
err1:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Every check runs and each failure adds a line, so the user sees all problems in one message
    ''' box; the result is False if any check failed.
    ''' </summary>
    Private Function Validata() As Boolean
        Dim lMessage As String
        Validata = True
        lMessage = "Please resolve following errors" & vbCrLf
        If Len(Trim(txtOPDNo.Text)) = 0 Then
            Validata = False
            lMessage = lMessage & " OPD No Can't be blank" & vbCrLf
        End If

        If Len(Trim(txtRefundAmt.Text)) = 0 Then
            Validata = False
            lMessage = lMessage & " Refund Amount Can't be blank" & vbCrLf
        End If
        ' Val reads digits only up to the first character it cannot parse, so "1,200" counts as 1.
        ' An empty paid box counts as 0, so any refund above zero fails here. The entry's earlier
        ' refunds that are not cancelled are taken off the paid amount; in edit mode the refund
        ' being rewritten (lPaymentID) is not one of them.
        StrSql = "Select ifnull(sum(PaidAmount),0) From PaymentDetail Where RPREFIX='REF' And TransID=@p0 And TRANSNAME=@p1"
        StrSql = StrSql & " And BRANCHID=@p2 And ifnull(cancelstatus,'N')<>'C' And PaymentID<>@p3"
        ' Any tag other than R or O is searched as IPD. Example: paid 1000 and an earlier
        ' uncancelled refund of 300 leave 700, so a refund of 700 passes and 800 fails.
        Dim lRefunded As Double = Val(GetTableP(StrSql, lOPDId, If(lSelectionTag = "R", "REG", If(lSelectionTag = "O", "OPD", "IPD")), Val(Boid), If(frmId = 2, lPaymentID, 0)).Rows(0)(0).ToString)
        If Val(txtRefundAmt.Text) > Val(txtPaid.Text) - lRefunded Then
            Validata = False
            lMessage = lMessage & " Refund Amount Can't be more than Paid Amount" & vbCrLf
        End If
        ' A reason must be given; it is stored as PYTREMARKS.
        If Len(Trim(txtRemarks.Text)) = 0 Then
            Validata = False
            lMessage = lMessage & " Reason for Refund Can't be blank" & vbCrLf
        End If
        If Validata = False Then
            MsgBox(lMessage)
        End If
    End Function

    Private Sub cmdClose_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Declares its own StrSql, so the form-level query text is left unchanged.
    ''' </summary>
    Private Sub ShowDetail(ByVal pOPDSrNo As String)
        ''//To show already entered OPD Detail
        Dim dtItem As DataTable
        Dim StrSql As String
        ' Without a chosen option the entry type is unknown, so no lookup is tried.
        If lSelectionTag = "" Then
            MsgBox("Please select Registration / OPD /IPD Option", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' The previous lookup's entry, patient and amounts are cleared first, so a number that
        ' matches no row leaves nothing to refund against.
        lOPDId = 0
        lPatientID = 0
        txtTotalAmount.Text = ""
        txtPaid.Text = ""
        txtBal.Text = ""
        lblPatient.Text = ""
        If lSelectionTag = "R" Then
            ' For a registration, total and paid are both RegAmount, so the balance shown is 0;
            ' the join with PaymentDetail means only a registration that has its payment row is
            ' found.
            StrSql = " Select R.RegID,PatientID,RegAmount as SAmt,0,RegAmount as DAMT,RegAmount as NAMT,RegAmount as paidamount"
            StrSql = StrSql & " FROM Registration R,PaymentDetail p"
            StrSql = StrSql & "  Where R.BRANCHID=" & Boid & "  AND REGSRNO='" & MySqlHelper.EscapeString(pOPDSrNo) & "' "
            StrSql = StrSql & " and R.paymentid=p.paymentid and R.branchid=p.branchid "
            dtItem = objFun.GetDataTable(StrSql)
            If dtItem.Rows.Count > 0 Then
                lOPDId = dtItem.Rows(0).Item("RegID")
                txtTotalAmount.Text = objFun.CheckNullSetValue(dtItem.Rows(0).Item("SAmt"), "N")
                txtPaid.Text = objFun.CheckNullSetValue(dtItem.Rows(0).Item("paidamount"), "N")
                ' Balance is total less paid, e.g. 800 - 600 = 200.
                txtBal.Text = Val(txtTotalAmount.Text) - Val(txtPaid.Text)
                lPatientID = dtItem.Rows(0).Item("PatientID")
            End If
        ElseIf lSelectionTag = "O" Then
            ' The total is the bill's whole service total. Paid is the sum of all its receipts
            ' (a bill can be paid in several), less refund (RPREFIX 'REF') and cancelled rows.
            StrSql = " Select OD.OPDID,OD.PatientID,sum(Amount) as SAmt,0,sum(DISCAMT) as DAMT, sum(NETAMT) as NAMT,"
            StrSql = StrSql & " (Select ifnull(sum(p.PaidAmount),0) From PaymentDetail p Where p.TransID=OD.OPDID and p.branchid=OD.branchid"
            ' Receipts recorded under LAB for the same TransID count toward the bill as well.
            StrSql = StrSql & " and p.TRANSNAME in ('OPD','LAB') and ifnull(p.RPREFIX,'')<>'REF' and ifnull(p.cancelstatus,'N')<>'C') as paidamount"
            StrSql = StrSql & " FROM OPDDETAIL ID,SERVICEMASTER S,OPDHeader OD "
            StrSql = StrSql & "  Where id.SERVICEID = s.SERVICEID And id.BRANCHID = s.BRANCHID "
            StrSql = StrSql & " AND ID.BRANCHID=@p0  AND oD.OPDSRNO=@p1 "
            StrSql = StrSql & " and od.opdid=id.opdid and od.branchid=id.branchid "
            StrSql = StrSql & " group by OD.OPDID,OD.PatientID,OD.branchid"
            dtItem = GetTableP(StrSql, Val(Boid), pOPDSrNo)
            If dtItem.Rows.Count > 0 Then
                lOPDId = dtItem.Rows(0).Item("OPDID")
                txtTotalAmount.Text = objFun.CheckNullSetValue(dtItem.Rows(0).Item("SAmt"), "N")
                txtPaid.Text = objFun.CheckNullSetValue(dtItem.Rows(0).Item("paidamount"), "N")
                txtBal.Text = Val(txtTotalAmount.Text) - Val(txtPaid.Text)
                lPatientID = dtItem.Rows(0).Item("PatientID")
                StrSql = "Select Pa"
            End If
        ElseIf lSelectionTag = "I" Then
            ' For an admission, total and paid come straight from IPDHeader, matched on OLDIPDNO.
            StrSql = " Select OD.IPDID,PatientID,IPDAMT SAmt,OD.PAIDAMT AS paidamount"
            StrSql = StrSql & " FROM  IPDHeader OD "
            StrSql = StrSql & "  Where  OD.BRANCHID=" & Boid & "  AND OD.OLDIPDNO='" & MySqlHelper.EscapeString(pOPDSrNo) & "' "
            dtItem = objFun.GetDataTable(StrSql)
            If dtItem.Rows.Count > 0 Then
                lOPDId = dtItem.Rows(0).Item("IPDID")
                txtTotalAmount.Text = objFun.CheckNullSetValue(dtItem.Rows(0).Item("SAmt"), "N")
                txtPaid.Text = objFun.CheckNullSetValue(dtItem.Rows(0).Item("paidamount"), "N")
                txtBal.Text = Val(txtTotalAmount.Text) - Val(txtPaid.Text)
                lPatientID = dtItem.Rows(0).Item("PatientID")
            End If
        End If
        ' When no row matches, the amount boxes and the patient details stay empty.
        If lPatientID > 0 Then
            ' Patient details are fetched only when a lookup found a row.
            lblPatient.Text = GetPatientInfoStr(lPatientID)
        End If


    End Sub

    ''' <summary>
    ''' Runs the lookup when focus leaves the number box with more than two characters; an error
    ''' here ends the handler without a message.
    ''' </summary>
    Private Sub txtOPDNo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOPDNo.Validated
        On Error GoTo err1
        If Len(txtOPDNo.Text) > 2 Then
            Call ShowDetail(txtOPDNo.Text)
        End If
        Exit Sub
err1:

    End Sub

    Private Sub frmOPDREFUND_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is replaced by whatever key sequence objFun.KeyPressed returns for the active
            ' control.
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    ''' <summary>
    ''' The handler does not test Checked, so it sets the tag whenever this option's state changes.
    ''' </summary>
    Private Sub optReg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optReg.CheckedChanged
        lSelectionTag = "R"
    End Sub

    Private Sub optOPD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOPD.CheckedChanged
        lSelectionTag = "O"
    End Sub

    Private Sub opdIPD_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles opdIPD.CheckedChanged
        lSelectionTag = "I"
    End Sub

    Private Sub frmOPDREFUND_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Only the height is fitted, to the main window less its header panel and Panel9; the
        ' width is left as it is.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
    End Sub
End Class
