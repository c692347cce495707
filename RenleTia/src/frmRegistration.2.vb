' Saves an outpatient registration and its payment rows in one MySQL transaction, and fills the
' form from an existing patient record. Button1_Click runs the save in a fixed order. It allocates
' IDs in add mode or deletes the old rows in edit mode, inserts the Registration row, inserts the
' PaymentDetail rows, back-links the payment onto the registration, commits, and then sends an SMS
' and prints. AddMode and ShowPatientInfoOnly set the form-level state that the save reads
' (lPatientId, lRegID, bOPNoExist, REGTag, lSearch, lCardIsNew). That state decides whether a
' patient is created and which serial prefix the registration gets.
Imports MySql.Data.MySqlClient

Partial Public Class frmRegistration
    Inherits Form

    ''' <summary>
    ''' The error handler is armed only after the command is bound to the transaction, so any
    ''' failure from the first delete or insert up to the commit lands in ErrHandller and rolls the
    ''' whole save back.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If validdata() = False Then Exit Sub

        ' Reuses the shared connection and opens it only when it is closed, so an already-open
        ' connection is left as it is.
        If adocn.State = ConnectionState.Closed Then adocn.Open()
        Transaction = adocn.BeginTransaction
        ' Stays True until the commit succeeds, so a failure in the SMS or printing steps shows
        ' its message without calling Rollback on a transaction that is already committed.
        Dim singleTrans As Boolean = True
        ' True once this save has assigned a new patient ID.
        Dim bNewPatient As Boolean = False
        cmd = New MySqlCommand
        cmd.Connection = adocn
        cmd.Transaction = Transaction
        On Error GoTo ErrHandller

        Dim strsql As String
        Dim i As Integer
        If Me.frmMode = RenleTia.frmMode.AddRecord Then
            lRegID = objFun.GetNextId("KeyIdValue")
            ' RegNo and ReceiptNo are numbered within the current branch and financial year, while
            ' PaymentID is taken over the whole PAYMENTDETAIL table.
            lRegNo = objFun.GetNextIdbyTable("RegNo", "Registration", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
            lPaymentID = objFun.GetNextIdbyTable("PaymentID", "PAYMENTDETAIL", "")
            lPaymentNo = objFun.GetNextIdbyTable("ReceiptNo", "PaymentDetail", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")


            ' A brand-new patient gets an OP serial built from the registration number; for
            ' example, RegNo 17 padded to 6 places becomes OP000017.
            If REGTag = "N" And lPatientId = 0 And bOPNoExist = False Then
                lRegSrNo = "OP" & Trim(objFun.Pad(lRegNo, 6, "L", "0"))
                txtRegNo.Text = lRegSrNo
                lCardIsNew = "Y"
                lPatientId = objFun.GetNextId("EmpID")
                ' Set before the patient row is written so that a rollback can reset lPatientId to
                ' 0, and a retried save then takes this new-patient branch again.
                bNewPatient = True
                ' The padded counter is appended to CompanyCode and read back as a number; if
                ' CompanyCode were "12" and the counter 7, the ID would be 120007.
                lPatientId = CLng(CompanyCode & Trim(objFun.Pad(lPatientId, 4, "L", "0")))
                ' The full name is the first and last names joined by a space, and sex is stored
                ' as the first character of the combo text.
                Call AddNewPatientID(lPatientId, tcPreFix.Text, txtFirstName.Text, txtLastName.Text, txtFirstName.Text & " " & txtLastName.Text, Val(txtAgeY.Text), Val(txtAgeM.Text), Val(txtAgeD.Text), Mid(cmbSex.Text, 1, 1), Trim(txtAdd.Text), "", Trim(txtCity.Text), 0, "", "-", txtMobile.Text, Trim(txtOcuupation.Text), cmbGradian.Text, Trim(txtGName.Text), "-", "_", "-", dtpkDob.Value, Val(lStateId), Val(lDistrictID), Val(txtAadharNo.Text))
            Else
                ' A patient who is already known but has no OP number yet still gets a new OP
                ' serial and is marked as a new card.
                If bOPNoExist = False And lPatientId > 0 Then
                    lRegSrNo = "OP" & Trim(objFun.Pad(lRegNo, 6, "L", "0"))
                    txtRegNo.Text = lRegSrNo
                    lCardIsNew = "Y"
                Else
                    ' When an OP number already exists (set by ShowPatientInfoOnly), the visit
                    ' gets a GE serial, the card is marked not new, and txtRegNo is left
                    ' unchanged.
                    lRegSrNo = "GE" & Trim(objFun.Pad(lRegNo, 6, "L", "0"))
                    lCardIsNew = "N"
                End If
            End If

        Else
            ' In edit mode the old registration and payment rows are deleted and then re-inserted
            ' under the same lRegID and lPaymentID. This relies on lRegID, lPaymentID, lRegNo,
            ' lPaymentNo and lRegSrNo still holding the loaded record's values.
            strsql = "Delete From Registration Where RegID=" & lRegID & " And Branchid=" & Boid
            cmd.CommandText = strsql
            cmd.ExecuteNonQuery()
            strsql = ""
            strsql = "Delete From PaymentDetail Where PaymentID=" & lPaymentID & " And Branchid=" & Boid
            cmd.CommandText = strsql
            cmd.ExecuteNonQuery()
        End If
        ' With Pad filling to 6 places on the left with "0", receipt 42 becomes R000042. An edit
        ' re-inserts its payment row under the same receipt number.
        lPaymentSrNo = "R" & objFun.Pad(lPaymentNo, "6", "L", "0")


        ' Every numeric field goes through Val, so a blank text box or an empty selection is
        ' stored as 0. CARDNO is stored as the registration number, and SRPREFIX is always 'REG'.
        strsql = " Insert into Registration ( REGID,RegDate,REGTIME,  REGNO,RegSrNo, PATIENTID, AGEYRS,"
        strsql = strsql & " PATIENTAGEMONTHS,PATIENTAGEDAYS,"
        strsql = strsql & " OPDTYPEID, REFDRID, PANELID, DRINCHARGEID, VISITTYPEID, "
        strsql = strsql & " REGAMOUNT, REGPAIDAMT, BRANCHID,"
        strsql = strsql & " CompanyId, userId, EDATE, SRPREFIX, REGBALAMT,"
        strsql = strsql & "    CARDNO, DEPTID, "
        strsql = strsql & " ISNEW,OPCARDPRINTEDNO,RFILENO,cfyid              "
        strsql = strsql & " ) values "
        strsql = strsql & " (" & Val(lRegID) & "," & objFun.FDate(dtpkRegDate.Value) & ",'" & Format(dtpkRegTime.Value, "HH:mm") & "',"
        strsql = strsql & " " & lRegNo & ",'" & Trim(lRegSrNo) & "'," & lPatientId & "," & Val(txtAgeY.Text) & ","
        strsql = strsql & "  " & Val(txtAgeM.Text) & ", " & Val(txtAgeD.Text) & "," & Val(tcOpdType.SelectedValue) & ","
        strsql = strsql & " " & Val(tcReferedBy.SelectedValue) & "," & Val(tcPanel.SelectedValue) & "," & Val(tcDr.SelectedValue) & "," & Val(tcVisitType.SelectedValue) & ", "
        strsql = strsql & " " & Val(txtConsultationFee.Text) & "," & Val(txtPaid.Text) & ","
        strsql = strsql & " " & Boid & "," & CompanyID & ","
        strsql = strsql & "   " & lUserId & ",'" & Format(Now.Date, DateFormatMySqlSave) & "' , "
        strsql = strsql & "  'REG'," & Val(txtBal.Text) & ","
        strsql = strsql & " " & Trim(lRegNo) & " ," & Val(tcDept.SelectedValue) & ","
        strsql = strsql & " '" & Trim(lCardIsNew) & "',0,"
        strsql = strsql & " '0'," & lFyId & " )"
        cmd.CommandText = strsql
        cmd.ExecuteNonQuery()

        ' One PaymentDetail row is written for each grid row whose amount (column 3) is above 0,
        ' with the payment mode taken from column 1. All of these rows share one PaymentID and
        ' receipt number. If the grid has rows but none of them has a positive amount, no payment
        ' row is written.
        If DataGridView3.Rows.Count > 0 Then
            For i = 0 To DataGridView3.RowCount - 1
                If Val(DataGridView3.Rows(i).Cells(3).Value) > 0 Then
                    strsql = " Insert into PaymentDetail(TRANSID,PAYMENTTYPEID,PAIDAMOUNT,"
                    strsql = strsql & " BRANCHID, CompanyID, userId, "
                    strsql = strsql & " EDATE, CHQNO,  CHQDT,"
                    strsql = strsql & " TRANSNAME,RECEIPTNO,PAYMENTMODEID,"
                    strsql = strsql & " Paymentid,RPREFIX ,RECEIPTDATE,"
                    strsql = strsql & " oldReceiptNo,PYTTime,cfyid) "
                    strsql = strsql & " Values ( "
                    strsql = strsql & " " & Val(lRegID) & ","
                    strsql = strsql & " " & Val(lDefaultPaymentTypteID) & ","
                    strsql = strsql & " " & Val(DataGridView3.Rows(i).Cells(3).Value) & ","
                    strsql = strsql & " " & Val(Boid) & ", " & Val(CompanyID) & "," & Val(lUserId) & ","
                    strsql = strsql & " '" & Format(Now.Date, DateFormatMySqlSave) & "','0', '" & Format(dtpkRegDate.Value, DateFormatMySqlSave) & "','REG',"
                    strsql = strsql & " " & lPaymentNo & "," & Val(DataGridView3.Rows(i).Cells(1).Value) & "," & lPaymentID & ","
                    strsql = strsql & " 'R','" & Format(dtpkRegDate.Value, DateFormatMySqlSave) & "',"
                    strsql = strsql & " '" & lPaymentSrNo & "', '" & Format(dtpkRegTime.Value, "HH:mm") & "'," & lFyId & ")"

                    cmd.CommandText = strsql
                    cmd.ExecuteNonQuery()
                End If
            Next
        Else

            ' With an empty grid, a single payment row records txtPaid under the default payment
            ' mode.
            strsql = " Insert into PaymentDetail(TRANSID,PAYMENTTYPEID,PAIDAMOUNT,"
            strsql = strsql & " BRANCHID, CompanyID, userId, "
            strsql = strsql & " EDATE, CHQNO, CHQDT,"
            strsql = strsql & " TRANSNAME,RECEIPTNO,PAYMENTMODEID,"
            strsql = strsql & " Paymentid,RPREFIX ,RECEIPTDATE,"
            strsql = strsql & " oldReceiptNo,PYTTime,cfyid"
            strsql = strsql & " ) Values ( "
            strsql = strsql & " " & Val(lRegID) & "," & Val(lDefaultPaymentTypteID) & "," & Val(txtPaid.Text) & "," & Val(Boid) & ", "
            strsql = strsql & " " & Val(CompanyID) & "," & Val(lUserId) & ",'" & Format(Now.Date, DateFormatMySqlSave) & "','0', "
            strsql = strsql & " '" & Format(dtpkRegDate.Value, DateFormatMySqlSave) & "',"
            strsql = strsql & " 'REG'," & lPaymentNo & "," & Val(lDefaultPaymentModeID) & "," & lPaymentID & ",'R'," & objFun.FDate(dtpkRegDate.Value) & ",'" & lPaymentSrNo & "', "
            strsql = strsql & " '" & Format(dtpkRegTime.Value, "HH:mm") & "'," & lFyId & ")"

            cmd.CommandText = strsql
            cmd.ExecuteNonQuery()
        End If

        ' Runs after the payment rows exist so that the registration points at the PaymentID and
        ' receipt number just used.
        strsql = " Update REGISTRATION Set PAYMENTID=" & lPaymentID & ",PaymentNo=" & lPaymentNo & "  Where REGID=" & lRegID & " And Branchid=" & Boid

        cmd.CommandText = strsql
        cmd.ExecuteNonQuery()
        MsgBox("Transaction Saved  Succesfully with Number " & lRegSrNo & "", MsgBoxStyle.Information)
        ' Once this succeeds, singleTrans is cleared, and later failures no longer touch the
        ' transaction.
        Transaction.Commit()
        singleTrans = False
        ' The SMS wording depends on the mode, a first registration in add mode or a re-visit in
        ' edit mode, and it reuses strsql as the message buffer.
        If Me.frmMode = RenleTia.frmMode.AddRecord Then
            strsql = "Welcome to " & lCompShortName & ", Your have been registered with our Hospital for OPD Consultation with Dr." & tcDr.Text & ". Your UHID is : " & lPatientId
        Else
            strsql = "Welcome to " & lCompShortName & ", Thanks for your Re-Visit as per schedule,Your Consultation with Dr." & tcDr.Text & " is booked. Your UHID is : " & lPatientId
        End If
        objFun.SendSMS(txtMobile.Text, strsql)

        ' The form is closed before printing; the print routines need only lRegID, which is still
        ' held.
        Me.Close()


        ' lNewERAFormat picks which label layout is used, while the receipt printer is the same in
        ' both branches. Each print step runs only when its auto-print setting is above 0.
        If lNewERAFormat > 0 Then
            If lPrintOPDLabelAuto > 0 Then
                Call PrintHtmlRegLableNEWERA(lRegID, 0)
            End If
            If lPrintOPDReceiptAuto > 0 Then
                Call PrintHtmlRegReceipt(lRegID, 0)
            End If

        Else
            If lPrintOPDLabelAuto > 0 Then
                Call PrintHtmlRegLable(lRegID, 0)
            End If

            If lPrintOPDReceiptAuto > 0 Then
                Call PrintHtmlRegReceipt(lRegID, 0)
            End If
        End If

        Exit Sub
' Shows the error and, if the commit has not happened, rolls back and forgets a patient ID
' allocated by this attempt, so the user can press save again.
ErrHandller:
        MsgBox(Err.Description)
        If singleTrans Then
            Transaction.Rollback()
            If bNewPatient Then lPatientId = 0
        End If

    End Sub
    ''' <summary>
    ''' Resets the IDs and the search flag so the next save takes the add path and the mobile-number
    ''' lookup is active again.
    ''' </summary>
    Private Sub AddMode()
        Call ClearTextBoxes()

        Me.frmMode = RenleTia.frmMode.AddRecord
        lSearch = True
        lPatientId = 0
        lPatientId = 0
        lPaymentNo = 0
        lRegID = 0
        Call SetDefaultValues()
        txtMobile.Focus()

    End Sub
    ''' <summary>
    ''' Clears text boxes recursively through nested containers, starting from the form's own
    ''' controls when no collection is passed in.
    ''' </summary>
    Sub ClearTextBoxes(Optional ByVal ctlcol As Control.ControlCollection = Nothing)
        If ctlcol Is Nothing Then ctlcol = Me.Controls
        For Each ctl As Control In ctlcol
            If TypeOf ctl Is TextBox Then
                CType(ctl, TextBox).Clear()
            ElseIf ctl.Controls IsNot Nothing OrElse ctl.Controls.Count <> 0 Then
                ClearTextBoxes(ctl.Controls)
            End If
        Next ctl
    End Sub

    ''' <summary>
    ''' Looks up the patient only while searching is enabled and the mobile number has exactly 10
    ''' characters. It counts PatientMaster rows for that number in this branch and loads the
    ''' patient only if at least one is found.
    ''' </summary>
    Private Sub txtMobile_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobile.LostFocus
        On Error GoTo ERRHANDLER

        Dim lccount As Long
        Dim strSql As String

        If lSearch = True And Len(txtMobile.Text) = 10 Then
            strSql = "Select Count(*) from PatientMaster  WHERE MobileNo =" & Val(txtMobile.Text) & " And Branchid=" & Boid
            lccount = objFun.GetTableRecordCountByQuery(strSql)
            If lccount > 0 Then
                Call ShowPatientData()
            End If
        End If
        Exit Sub
ERRHANDLER:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Loads one patient of the current branch into the form. If no row matches, the form and all
    ''' flags are left untouched.
    ''' </summary>
    Private Sub ShowPatientInfoOnly(ByVal pPatientId As Long)
        On Error GoTo ERRHANDLER

        Dim Sqlstr As String
        Dim Dtbtemp As DataTable

        Sqlstr = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        Sqlstr = Sqlstr & " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, "
        Sqlstr = Sqlstr & " P.SEX,P.PATIENTEMAIL,ADDRESS1,"
        Sqlstr = Sqlstr & " ADDRESS2, PHONE1,"
        Sqlstr = Sqlstr & " PHONE2,MOBILENO,P.RELIGIONID,"
        Sqlstr = Sqlstr & " P.COUNTRYID,OCCUPATION, "
        Sqlstr = Sqlstr & " CITYNAME,P.dob,"
        Sqlstr = Sqlstr & " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME,"
        Sqlstr = Sqlstr & " P.FIRSTNAME,P.LASTNAME"
        Sqlstr = Sqlstr & " from PatientMaster P"
        Sqlstr = Sqlstr & " Where Branchid=" & Boid & " And PatientID=" & pPatientId & " "

        Dtbtemp = objFun.GetDataTable(Sqlstr)

        If Dtbtemp.Rows.Count > 0 Then

            ' These flags make the next save use the GE serial with the card not new, and they
            ' turn off further mobile-number lookups.
            lCardIsNew = "N"
            bOPNoExist = True
            REGTag = "O"
            lSearch = False
            lPatientId = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("PatientID"), "N")
            txtMobile.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("MobileNo"), "N")

            tcPreFix.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("PREFIX"), "S")
            ' Older rows without a first name show the full PatientName in the first-name box,
            ' with the last name left blank.
            If IsDBNull(Dtbtemp.Rows(0).Item("FirstName")) = True Then
                txtFirstName.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("PatientName"), "S")
                txtLastName.Text = ""
            Else
                txtFirstName.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("FirstName"), "S")
                txtLastName.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("LastName"), "S")
            End If

            txtAgeY.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("AGEYRS"), "N")
            txtAgeM.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("PATIENTAGEMONTHS"), "N")
            txtAgeD.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("PATIENTAGEDAYS"), "N")
            cmbSex.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("Sex"), "S")
            cmbGradian.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("GPREGIX"), "S")
            txtGName.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("GARDIANNAME"), "S")

            lStateId = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("StateID"), "N")
            lDistrictID = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("DistrictID"), "N")

            txtCity.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("CityName"), "S")
            txtEmail.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("PATIENTEMAIL"), "S")
            txtAdd.Text = objFun.CheckNullSetValue(Dtbtemp.Rows(0).Item("address1"), "S")

            ' Department, doctor and referred-by are reset to the configured defaults, with the
            ' referred-by list using the default doctor ID, and religion is set to the entry with
            ' value "1".
            tcDept.SelectedValue = CStr(lDefaultDeptId)
            tcDr.SelectedValue = CStr(lDefaultDrId)
            tcReferedBy.SelectedValue = CStr(lDefaultDrId)
            tcReligion.SelectedValue = "1"
        End If


        Exit Sub
ERRHANDLER:
        MsgBox(Err.Description)
    End Sub
End Class
