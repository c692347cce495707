' Loads patient and admission details from a MySQL database into an in-patient admission form, and
' handles a few field events and the save button. ShowRegistration, ShowPatientInfoOnly and
' ShowIPDAdmission each build a query for branch Boid, fetch it through objFun.GetDataTable, and
' copy only the first returned row into text boxes and combo selections. They also record the
' loaded patient and numbers in form-level fields, so whichever loader ran last decides those
' values. Each loader traps runtime errors with On Error, shows the message, and keeps whatever it
' had already filled. The button runs validdata before SaveIPD.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class frmIPDAddmission
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from the PatientID column by each of the three loaders when their query returns a row.
    ''' </summary>
    Public lPatientId As Long
    ''' <summary>
    ''' Holds RegNo after ShowRegistration and IPDNo after ShowIPDAdmission; ShowPatientInfoOnly
    ''' leaves it unchanged.
    ''' </summary>
    Dim lIPDNo As Long
    ''' <summary>
    ''' Holds RegSrNo or OldIPDNO, the same value each loader shows in txtRegNo.
    ''' </summary>
    Dim lRegSrNo As String
    ''' <summary>
    ''' Set to "O" by ShowRegistration and ShowPatientInfoOnly; ShowIPDAdmission leaves it
    ''' unchanged.
    ''' </summary>
    Public REGTag As String
    ''' <summary>
    ''' Only ShowRegistration assigns this, from the registration's PaymentID.
    ''' </summary>
    Dim lPaymentID As Long
    ''' <summary>
    ''' Set True by every loader once a row is found; no code shown here sets it False.
    ''' </summary>
    Dim bOPNoExist As Boolean
    ''' <summary>
    ''' Set to "N" by the registration and patient-only loaders.
    ''' </summary>
    Dim lCardIsNew As String
    ''' <summary>
    ''' Cleared by the registration and patient-only loaders after a row is loaded.
    ''' </summary>
    Dim lSearch As Boolean

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to these boxes' events.
    ''' </summary>
    Friend WithEvents txtOcuupation As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtRegNo As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Picks one registration: a positive pRegID filters on that RegID; otherwise a positive
    ''' pPatientID selects that patient's highest RegId. Example: pRegID 0 and pPatientID "57" gives
    ''' Val 57, so the subquery chooses patient 57's latest registration. If both are zero, only the
    ''' branch filter applies.
    ''' </summary>
    Private Sub ShowRegistration(ByVal pRegID As Long, ByVal pPatientID As String)
        On Error GoTo L0
        Dim strsql As String
        Dim rsetPatientData As DataTable

        strsql = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        strsql = strsql & " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, "
        strsql = strsql & " P.SEX,P.PATIENTEMAIL,ADDRESS1,"
        strsql = strsql & " ADDRESS2, PHONE1,"
        strsql = strsql & " PHONE2,MOBILENO,P.RELIGIONID,"
        strsql = strsql & " P.COUNTRYID,OCCUPATION, "
        strsql = strsql & " CITYNAME,P.dob,R.OPDTYPEID,REFDRID,DRINCHARGEID,"
        strsql = strsql & " CONSULTANTNAME,VISITTYPEID,REGAMOUNT,"
        strsql = strsql & " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME,R.PANELID,PANELNAME,R.deptid ,"
        strsql = strsql & " OPDTYPE,REGTIME ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,PaymentID , "
        strsql = strsql & " P.FIRSTNAME,P.LASTNAME"
        ' These are inner joins. A registration whose panel, consultant or OPD type has no row in
        ' the same branch returns nothing, and the form is left as it was.
        strsql = strsql & " from PatientMaster P,Registration R ,"
        strsql = strsql & " ConsultantMaster C,PanelMaster N,OPDTYPE O "
        strsql = strsql & " Where R.Patientid=P.PatientID "
        If Val(pRegID) > 0 Then
            strsql = strsql & "  And R.RegID=" & Val(pRegID) & " "
        ElseIf Val(pPatientID) > 0 Then
            strsql = strsql & "  And RegID=(Select Max(RegId) from Registration Where PatientID=" & Val(pPatientID) & ")"
        End If
        strsql = strsql & " and r.Branchid=" & Boid & " "
        strsql = strsql & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        strsql = strsql & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        strsql = strsql & " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "
        ' Only row 0 is read, so when several registrations match, the one with the highest RegNo
        ' is shown.
        strsql = strsql & " Order by RegNo desc"


        rsetPatientData = objFun.GetDataTable(strsql)

        ' With no rows, no control or field is touched.
        If rsetPatientData.Rows.Count > 0 Then
            lCardIsNew = "N"
            bOPNoExist = True
            REGTag = "O"
            lSearch = False
            ' CheckNullSetValue is called with "N" for id and number columns and "S" for text
            ' columns throughout.
            lPatientId = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PatientID"), "N")
            lPaymentID = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PaymentID"), "N")
            lIPDNo = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("RegNo"), "N")
            lRegSrNo = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("RegSrNo"), "N")
            txtMobile.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("MobileNo"), "N")
            ' Shows the same RegSrNo that was stored in lRegSrNo above.
            txtRegNo.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("RegSrNo"), "S")
            tcPreFix.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PREFIX"), "S")
            ' Records without a split name keep it in PatientName. Example: FirstName null and
            ' PatientName "Asha Rao" puts "Asha Rao" in the first-name box and blanks the last
            ' name.
            If IsDBNull(rsetPatientData.Rows(0).Item("FirstName")) = True Then
                txtFirstName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PatientName"), "S")
                txtLastName.Text = ""
            Else
                txtFirstName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("FirstName"), "S")
                txtLastName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("LastName"), "S")
            End If
            txtAgeY.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("AGEYRS"), "N")
            txtAgeM.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PATIENTAGEMONTHS"), "N")
            txtAgeD.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PATIENTAGEDAYS"), "N")
            cmbSex.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("Sex"), "S")
            cmbGradian.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("GPREGIX"), "S")
            txtGName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("GARDIANNAME"), "S")

            cmbState.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("StateID"), "N")
            cmbDistrict.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("DistrictID"), "N")
            txtCity.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("CityName"), "S")
            txtEmail.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PATIENTEMAIL"), "S")
            txtAdd.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("address1"), "S")
            ' The department, doctor, referrer, type and panel combos are chosen by id through
            ' SelectedValue, not by display text.
            tcDept.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("DeptID"), "N")
            tcDr.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("drInchargeID"), "N")
            tcReferedBy.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("RefDrID"), "N")
            tcIPDType.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("VisitTypeID"), "N")
            tcIPDType.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("OPDTypeID"), "N")
            tcPanel.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PanelID"), "N")
        End If
        ' Keeps the normal path from running into the error handler below.
        Exit Sub
' Any runtime error above jumps here. The message is shown, and fields and controls set before the
' error keep their new values.
L0:
        MsgBox(Err.Description)
    End Sub


    ''' <summary>
    ''' Reads PatientMaster alone, without a registration. Department, doctor, panel, txtRegNo,
    ''' lIPDNo, lRegSrNo and lPaymentID therefore keep whatever they already held.
    ''' </summary>
    Private Sub ShowPatientInfoOnly(ByVal pPatientId As Long)
        On Error GoTo L0
        Dim strsql As String
        Dim rsetPatientData As DataTable

        strsql = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        strsql = strsql & " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, "
        strsql = strsql & " P.SEX,P.PATIENTEMAIL,ADDRESS1,"
        strsql = strsql & " ADDRESS2, PHONE1,"
        strsql = strsql & " PHONE2,MOBILENO,P.RELIGIONID,"
        strsql = strsql & " P.COUNTRYID,OCCUPATION, "
        strsql = strsql & " CITYNAME,P.dob,"
        strsql = strsql & " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME,"
        strsql = strsql & " P.FIRSTNAME,P.LASTNAME"
        strsql = strsql & " from PatientMaster P"
        ' Matches on branch and patient id. An id with no row in this branch leaves the form
        ' unchanged.
        strsql = strsql & " Where Branchid=" & Boid & " And PatientID=" & pPatientId & " "

        rsetPatientData = objFun.GetDataTable(strsql)

        If rsetPatientData.Rows.Count > 0 Then
            lCardIsNew = "N"
            bOPNoExist = True
            REGTag = "O"
            lSearch = False
            lPatientId = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PatientID"), "N")
            txtMobile.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("MobileNo"), "N")
            tcPreFix.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PREFIX"), "S")
            If IsDBNull(rsetPatientData.Rows(0).Item("FirstName")) = True Then
                txtFirstName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PatientName"), "S")
                txtLastName.Text = ""
            Else
                txtFirstName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("FirstName"), "S")
                txtLastName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("LastName"), "S")
            End If
            txtAgeY.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("AGEYRS"), "N")
            txtAgeM.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PATIENTAGEMONTHS"), "N")
            txtAgeD.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PATIENTAGEDAYS"), "N")
            cmbSex.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("Sex"), "S")
            cmbGradian.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("GPREGIX"), "S")
            txtGName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("GARDIANNAME"), "S")

            cmbState.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("StateID"), "N")
            cmbDistrict.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("DistrictID"), "N")
            txtCity.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("CityName"), "S")
            txtEmail.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PATIENTEMAIL"), "S")
            txtAdd.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("address1"), "S")
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub


    ''' <summary>
    ''' Loads a saved admission from IPDHeader joined to its patient in the same branch. Ages are
    ''' taken from the header columns (i.AGEYRS and the rest), so the form shows the age recorded at
    ''' admission.
    ''' </summary>
    Private Sub ShowIPDAdmission(ByVal pIPDID As Long)
        On Error GoTo L0
        Dim strsql As String
        Dim rsetPatientData As DataTable

        strsql = " Select i.PatientId,PatientCode,p.PREFIX,p.FirstName,p.LastName,PATIENTNAME,i.AGEYRS,i.PATIENTAGEMONTHS,i.PATIENTAGEDAYS,  "
        ' Null address, phone, mobile, occupation and city values come back as '-', so these boxes
        ' show a dash instead of an empty value.
        strsql = strsql & " SEX,PATIENTEMAIL,ifnull(ADDRESS1,'-') ADDRESS1,ifnull(ADDRESS2,'-') ADDRESS2,ifnull(PHONE1,'-') PHONE1,"
        strsql = strsql & " ifnull(PHONE2,'-') PHONE2,ifnull(MOBILENO,'-') MOBILENO,RELIGIONID,COUNTRYID,ifnull(OCCUPATION,'-') OCCUPATION, "
        strsql = strsql & " ifnull(CITYNAME,'-') CITYNAME,dob,p.districtid,"
        strsql = strsql & "  STATEID,PINCODE,GPREGIX,GARDIANNAME ,IPDTIME,"
        strsql = strsql & "  i.REFDRID,i.PANELID,DRINCHARGEID,IPDTYPE ,DEPTID,ROOMID,INSURANCEID,"
        strsql = strsql & " REFEREDTYPEID,VISITTYPEID,SURGIONID,I.IPDID,I.IPDNo,I.OldIPDNO  "
        strsql = strsql & "  From PatientMaster P,IPDHeader I  "
        strsql = strsql & "  Where i.ipdid='" & Val(pIPDID) & "' and I.Branchid=" & Boid & " "
        strsql = strsql & "  And P.PatientID=I.PatientId and p.branchid=i.branchid "
        rsetPatientData = objFun.GetDataTable(strsql)

        If rsetPatientData.Rows.Count > 0 Then

            ' Unlike the other loaders, this one leaves REGTag, lCardIsNew and lSearch as they
            ' were.
            bOPNoExist = True
            lPatientId = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PatientID"), "N")
            lIPDNo = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("IPDNo"), "N")
            lRegSrNo = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("OldIPDNO"), "N")
            txtMobile.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("MobileNo"), "N")
            txtRegNo.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("OldIPDNO"), "S")
            tcPreFix.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PREFIX"), "S")
            If IsDBNull(rsetPatientData.Rows(0).Item("FirstName")) = True Then
                txtFirstName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PatientName"), "S")
                txtLastName.Text = ""
            Else
                txtFirstName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("FirstName"), "S")
                txtLastName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("LastName"), "S")
            End If
            txtAgeY.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("AGEYRS"), "N")
            txtAgeM.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PATIENTAGEMONTHS"), "N")
            txtAgeD.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PATIENTAGEDAYS"), "N")
            ' The header stores a one-letter code. "M" becomes "Male", and any other value,
            ' including a null converted by CheckNullSetValue, becomes "FeMale".
            If objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("Sex"), "S") = "M" Then
                cmbSex.Text = "Male"
            Else
                cmbSex.Text = "FeMale"
            End If
            cmbGradian.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("GPREGIX"), "S")
            txtGName.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("GARDIANNAME"), "S")

            cmbState.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("StateID"), "N")
            cmbDistrict.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("DistrictID"), "N")
            txtCity.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("CityName"), "S")
            txtEmail.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PATIENTEMAIL"), "S")
            txtAdd.Text = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("address1"), "S")
            tcDept.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("DeptID"), "N")
            tcDr.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("drInchargeID"), "N")
            tcReferedBy.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("RefDrID"), "N")
            tcIPDType.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("IPDTYPE"), "N")
            tcPanel.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("PanelID"), "N")
            tcSurgion.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("SurgionID"), "N")
            tcInsurance.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("InsuranceID"), "N")
            tcReferedType.SelectedValue = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("ReferedTypeID"), "N")
            ' SaveIPD writes the admission back whole, so its room, date, time and booking are kept.
            lRoomId = objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("RoomID"), "N")
            ' The room name, admission date and AdvRegID each come from a separate FindField
            ' lookup, because the main query does not select them.
            txtRoomNo.Text = objFun.FindField("RoomMaster", "RoomName", "RoomID", lRoomId)
            dtpkRegDate.Value = objFun.FindField("IPDHeader", "IPDDate", "IPDID", pIPDID)
            ' Only the time part of this picker carries the stored value. Example: an IPDTIME of
            ' "10:30" gives today's date followed by " 10:30", which is converted to a date when
            ' assigned.
            dtpkRegTime.Value = Today.ToShortDateString() & " " & objFun.CheckNullSetValue(rsetPatientData.Rows(0).Item("IPDTIME"), "S")
            ' Val turns a missing or non-numeric AdvRegID into 0.
            lAdvRegId = Val(objFun.FindField("IPDHeader", "AdvRegID", "IPDID", pIPDID))

        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Runs the shared autocomplete leave handling first. If no consultant ends up selected
    ''' (SelectedValue 0), the text is cleared and focus returns to the combo, so the user cannot
    ''' move on without a doctor.
    ''' </summary>
    Private Sub tcDr_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcDr.Leave
        objFun.AutoCompleteCombo_Leave(tcDr)
        If Val(tcDr.SelectedValue) = 0 Then
            MsgBox("Please select the consultant ")
            tcDr.Text = ""
            tcDr.Focus()
        End If
        Dim rowselected As DataRowView

    End Sub

    ''' <summary>
    ''' Despite its name, this handles tcDr key presses and pairs with the Leave handler above for
    ''' autocomplete on the consultant combo.
    ''' </summary>
    Private Sub cboName_KeyUp(sender As Object, e As KeyEventArgs) Handles tcDr.KeyUp
        objFun.AutoCompleteCombo_KeyUp(tcDr, e)
    End Sub

    ''' <summary>
    ''' Sending F4 drops down the combo's list as soon as it receives focus.
    ''' </summary>
    Private Sub tcReferedBy_GotFocus(sender As Object, e As System.EventArgs) Handles tcReferedBy.GotFocus
        SendKeys.Send("{F4}")
    End Sub
    Private Sub tcVisitType_GotFocus(sender As Object, e As System.EventArgs)
        SendKeys.Send("{F4}")
    End Sub


    Private Sub tcVisitType_SelectedIndexChanged(sender As Object, e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Last name, occupation, city, guardian name and address all pass through objFun.SetCase once,
    ''' when focus leaves the box. Their TextChanged handlers do nothing, so no change is made while
    ''' the user types.
    ''' </summary>
    Private Sub txtLastName_LostFocus(sender As Object, e As System.EventArgs) Handles txtLastName.LostFocus
        objFun.SetCase(txtLastName)
    End Sub

    Private Sub txtLastName_TextChanged(sender As Object, e As System.EventArgs) Handles txtLastName.TextChanged

    End Sub
    Private Sub txtOcuupation_LostFocus(sender As Object, e As System.EventArgs) Handles txtOcuupation.LostFocus
        objFun.SetCase(txtOcuupation)

    End Sub

    Private Sub txtOcuupation_TextChanged(sender As Object, e As System.EventArgs) Handles txtOcuupation.TextChanged

    End Sub
    Private Sub txtCity_LostFocus(sender As Object, e As System.EventArgs) Handles txtCity.LostFocus
        objFun.SetCase(txtCity)

    End Sub

    Private Sub txtCity_TextChanged(sender As Object, e As System.EventArgs) Handles txtCity.TextChanged

    End Sub
    Private Sub txtGName_LostFocus(sender As Object, e As System.EventArgs) Handles txtGName.LostFocus
        objFun.SetCase(txtGName)

    End Sub

    Private Sub txtGName_TextChanged(sender As Object, e As System.EventArgs) Handles txtGName.TextChanged

    End Sub
    Private Sub txtAdd_LostFocus(sender As Object, e As System.EventArgs) Handles txtAdd.LostFocus
        objFun.SetCase(txtAdd)

    End Sub

    Private Sub txtAdd_TextChanged(sender As Object, e As System.EventArgs) Handles txtAdd.TextChanged

    End Sub
    ''' <summary>
    ''' SaveIPD runs only when validdata does not return False. A failed validation ends the click
    ''' with nothing saved.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If (validdata() = False) Then
            Exit Sub
        End If
        SaveIPD()

    End Sub

End Class
