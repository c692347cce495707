''' <summary>
''' Records an advance IPD booking for a patient. On Load the form fills its combos, then either
''' loads an existing booking by lIPDID (frmMode 2) or sets up a new one with the mobile-number
''' lookup on. When a ten-digit mobile number matches this branch's patients, a picker lets the user
''' choose one, and the form is filled from that patient's latest registration or, if there is none,
''' from the patient record alone. Save runs validdata and then SaveIPD. In new mode SaveIPD may add
''' the patient and draws fresh booking ids; in edit mode it deletes and reinserts the IPDAdvReg
''' row, all on one transaction over the shared adocn connection. REGTag, lSearch and lPatientId
''' carry the new-or-known patient state from the loaders through validation to the save.
''' </summary>
Public Class frmIPDAdvanceReg
    Private lCardRegRate As Double
    ''' <summary>
    ''' Patient id for the booking. 0 means no patient is chosen yet, so SaveIPD adds a new patient
    ''' and stores the generated id here; the loaders overwrite it with the found patient's id.
    ''' </summary>
    Public lPatientId As Int64
    ''' <summary>
    ''' The booking's AdvRegID. The caller sets it before Load in edit mode; SaveIPD draws a fresh
    ''' one in new mode and uses it as the key for both the delete and the insert.
    ''' </summary>
    Public lIPDID As Int64

    ''' <summary>
    ''' Booking number written as AdvRegNo and padded into the "Adv" serial. It is read from the
    ''' booking on edit and drawn anew on a new save.
    ''' </summary>
    Private lIPDNo As Int64
    Private lRegSrNo As String
    ''' <summary>
    ''' "N" marks a new patient (set on Load in new mode) and "O" a patient loaded from the
    ''' database; validdata chooses its checks from this value alone.
    ''' </summary>
    Public REGTag As String
    Private lPaymentID As Int64
    Private lPaymentNo As Int64
    Private lPaymentSrNo As String

    Private bOPNoExist As Boolean
    Private bDefaultPayMode As Boolean

    ''' <summary>
    ''' Created for each save on adocn and used by SaveIPD's error handler to roll back.
    ''' </summary>
    Private Transaction As MySql.Data.MySqlClient.MySqlTransaction
    Private cmd As MySql.Data.MySqlClient.MySqlCommand
    ''' <summary>
    ''' 2 opens an existing booking; Load turns any other value into 1, a new booking. The caller
    ''' sets it before the form loads.
    ''' </summary>
    Public frmMode As Integer
    Private lCardIsNew As String
    ''' <summary>
    ''' True only in new mode until a patient is loaded, so the mobile-number lookup stops once
    ''' either loader has filled the form.
    ''' </summary>
    Private lSearch As Boolean
    Dim StrSql As String
    Private lAdvRegId As Int64
    Private lOPDID As Int64
    Private Sub frmIPDAdvanceReg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is swapped for whatever keystroke objFun.KeyPressed returns for the active
        ' control, which is then replayed through SendKeys. A form-level KeyDown sees keys typed
        ' in child controls only when the form's KeyPreview is on.
        If e.KeyCode = Keys.Enter Then SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
    End Sub
   
   
    Private Sub txtFirstName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.LostFocus
        objFun.SetCase(txtFirstName)
    End Sub

    Private Sub txtCurrentBalance_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirstName.TextChanged

    End Sub
    Private Sub tcReligion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        SendKeys.Send("{F4}")
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub Label10_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub cmbState_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbState.KeyUp
        ' Each key typed in the state combo is passed to objFun's auto-complete helper.
        objFun.AutoCompleteCombo_KeyUp(cmbState, e)
    End Sub
    Private Sub cmbState_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.Leave
        ' In WinForms, Leave fires before LostFocus, so the typed text is resolved against the
        ' list before the district reload below reads SelectedValue.
        objFun.AutoCompleteCombo_Leave(cmbState)
    End Sub

    Private Sub cmbState_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.LostFocus
        ' Reloading districts on leaving the state combo keeps cmbDistrict limited to the chosen
        ' state. With no state picked, Val gives 0, so the query asks for STATEID = 0.
        PoplateDistrict(Val(cmbState.SelectedValue))
    End Sub
    ''' <summary>
    ''' Fills cmbDistrict with one state's districts sorted by name, showing Name and keeping
    ''' DistrictID as the value. This is the only place the district list is filled.
    ''' </summary>
    Private Sub PoplateDistrict(ByVal pStateID As Int64)
        Dim vsql As String
        vsql = "Select 	DistrictID,Name  From DISTRICTMASTER "
        vsql = vsql & " WHERE STATEID= " & Val(pStateID) & " Order by Name "
        objFun.FillCombo(vsql, cmbDistrict, "Name", "DistrictID")
    End Sub
    ''' <summary>
    ''' Adds the fixed sex and guardian-prefix lists, then fills the database-backed combos. Every
    ''' list except states is limited to the current branch Boid. FillCombo takes the query, the
    ''' combo, the display column and the value column.
    ''' </summary>
    Private Sub populatecombo()

        cmbSex.Items.Add("Male")
        cmbSex.Items.Add("FeMale")
        cmbSex.Items.Add("MCh")
        cmbSex.Items.Add("FCh")
        cmbSex.Items.Add("Other")

        cmbGradian.Items.Add("S/o")
        cmbGradian.Items.Add("D/o")
        cmbGradian.Items.Add("W/o")
        cmbGradian.Items.Add("C/o")
        cmbGradian.Items.Add("B/o")

        Dim StrSql As String
        Dim drow As DataRowView
        StrSql = " Select StateID,StateName From statemaster   "
        StrSql = StrSql & "  Order by  StateName"
        objFun.FillCombo(StrSql, cmbState, "StateName", "StateID")

        cmbState.Text = ""

        ' Patient prefixes are kept per branch in OPDPrefixmaster.
        StrSql = " Select PrefixId,PrefixName From OPDPrefixmaster Where Branchid=" & Boid & " "
        StrSql = StrSql & "  Order by  PrefixName"
        objFun.FillCombo(StrSql, tcPreFix, "PrefixName", "PrefixId")
        tcPreFix.Text = ""

        ' Lists only consultants still in use whose department belongs to the same branch. The
        ' same query then fills the incharge, referring and surgeon combos, so all three choose
        ' from one list.
        StrSql = " Select ConsultantId,ConsultantName,c.deptid,DeptName From ConsultantMaster c,departmentmaster D "
        StrSql = StrSql & "  Where c.deptid=d.deptid and c.branchid=d.branchid and c.Branchid=" & Boid & " and c.notinuse=0 "
        StrSql = StrSql & "  Order by  ConsultantName"
        objFun.FillCombo(StrSql, tcDr, "ConsultantName", "ConsultantId")
        tcDr.Text = ""

        objFun.FillCombo(StrSql, tcReferedBy, "ConsultantName", "ConsultantId")
        tcReferedBy.Text = ""

        objFun.FillCombo(StrSql, tcSurgion, "ConsultantName", "ConsultantId")
        tcSurgion.Text = ""

        ' IPD types for this branch; the chosen IPDTYPEID is what SaveIPD writes into the IPDTYPE
        ' column.
        StrSql = " SELECT   IPDTYPEID,  IPDTYPE FROM  ipdtype  Where Branchid=" & Boid & " "
        StrSql = StrSql & "  Order by  IPDTYPE "
        objFun.FillCombo(StrSql, tcIPDType, "IPDTYPE", "IPDTYPEID")
        tcIPDType.Text = ""

        StrSql = " Select DEPTID,DEPTNAME From DEPARTMENTMASTER Where Branchid=" & Boid & " "
        StrSql = StrSql & " Order by  DEPTNAME"
        objFun.FillCombo(StrSql, tcDept, "DEPTNAME", "DEPTID")
        tcDept.Text = ""


        StrSql = " Select PYTMODEID ,PYTTYPE,PYTMODETAG From PAYMENTMODE "
        StrSql = StrSql & "      Where  Branchid=" & Boid & " Order "
        StrSql = StrSql & "  by  PYTTYPE "

    End Sub

    Private Sub cmdCancle_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancle.Click
        Me.Close()
    End Sub

    Private Sub tcPreFix_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcPreFix.GotFocus
        SendKeys.Send("{F4}")
    End Sub
    Private Sub tcPreFix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcPreFix.SelectedIndexChanged

    End Sub

    Private Sub cmbSex_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSex.GotFocus
        SendKeys.Send("{F4}")
    End Sub
    Private Sub cmbSex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSex.SelectedIndexChanged

    End Sub

    Private Sub cmbGradian_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGradian.GotFocus
        SendKeys.Send("{F4}")
    End Sub
    Private Sub cmbGradian_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGradian.SelectedIndexChanged

    End Sub

    Private Sub cmbState_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.GotFocus
        SendKeys.Send("{F4}")
    End Sub
    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged

    End Sub

    Private Sub cmbDistrict_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDistrict.GotFocus
        SendKeys.Send("{F4}")
    End Sub
    Private Sub cmbDistrict_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDistrict.SelectedIndexChanged

    End Sub

    Private Sub tcPanel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        SendKeys.Send("{F4}")
    End Sub
    Private Sub tcPanel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub tcOpdType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcIPDType.GotFocus
        SendKeys.Send("{F4}")
    End Sub
 
    Private Sub tcDept_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDept.GotFocus
        SendKeys.Send("{F4}")
    End Sub
    Private Sub tcDept_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tcDept.KeyUp
        objFun.AutoCompleteCombo_KeyUp(tcDept, e)
    End Sub

    Private Sub tcDept_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDept.Leave
        objFun.AutoCompleteCombo_Leave(tcDept)
    End Sub

    Private Sub tcDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcDept.SelectedIndexChanged

    End Sub
    Private Sub tcDr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDr.GotFocus
        SendKeys.Send("{F4}")
    End Sub
    ''' <summary>
    ''' Runs every check and gathers each failure into one numbered message instead of stopping at
    ''' the first; it returns False if any check failed. REGTag alone decides which checks run: "O"
    ''' checks only the IPD type, "N" checks the mobile number, doctors, names, address and age, and
    ''' any other value passes untouched.
    ''' </summary>
    Private Function validdata() As Boolean
        Dim tstr As String
        Dim i As Integer
        Dim lDepositAmount As Double = 0.0
        Dim pMsg As String
        ' tstr starts as Nothing, which VB concatenates as an empty string, so the message opens
        ' with two blank lines.
        tstr = tstr & vbCrLf
        i = 0
        tstr = tstr & vbCrLf
        validdata = True
        If REGTag = "O" Then
            ' A nonzero SelectedValue and non-blank text are both required, so text typed in that
            ' matches no list item still fails.
            If Val(tcIPDType.SelectedValue) = 0 Or Len(Trim(tcIPDType.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Opd Type Not Specified. " & vbCrLf
            End If

        ElseIf REGTag = "N" Then

            ' A non-empty result from CheckValidMobile counts as a failure, and its text becomes
            ' that numbered line as it is.
            pMsg = objFun.CheckValidMobile(txtMobile.Text)

            If Len(pMsg) > 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & "." & pMsg & vbCrLf
            End If

            If Val(tcDr.SelectedValue) = 0 Or Len(Trim(tcDr.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Consultant Incharge Name Not Specified. " & vbCrLf
            End If

            If Val(tcReferedBy.SelectedValue) = 0 Or Len(Trim(tcReferedBy.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Refered by Not Specified. " & vbCrLf
            End If

            ' i numbers the failures in the order checked. With both the prefix and the sex
            ' missing, the message reads "1.Patient Prefix Type Not Specified." and then
            ' "2.Patient Sex  Not Specified.".
            If Val(tcPreFix.SelectedValue) = 0 Or Len(Trim(tcPreFix.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Patient Prefix Type Not Specified. " & vbCrLf
            End If

            If Len(Trim(cmbGradian.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Gardian Prefix Not Specified. " & vbCrLf
            End If

            If Len(Trim(cmbSex.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Patient Sex  Not Specified. " & vbCrLf
            End If

            If Len(Trim(txtFirstName.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Patient Name Not Specified. " & vbCrLf
            End If

            If Len(Trim(txtGName.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Gardian Not Specified. " & vbCrLf
            End If

            If Len(Trim(txtAdd.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Address Not Specified. " & vbCrLf
            End If


            ' Age fails only when years, months and days are all blank; any one filled in, even
            ' "0", passes.
            If Len(Trim(txtAgeY.Text)) = 0 And Len(Trim(txtAgeM.Text)) = 0 And Len(Trim(txtAgeD.Text)) = 0 Then
                validdata = False
                i = i + 1
                tstr = tstr & i & ".Age Not Specified. " & vbCrLf
            End If

            bDefaultPayMode = False
        End If

        If Not validdata Then MsgBox(tstr, MsgBoxStyle.Information, "Errors Generated While Saving : ")
    End Function

    ''' <summary>
    ''' Fills the form from a patient and one of their registrations: by pRegID when it is positive,
    ''' else the patient's highest RegId. With neither, only the branch filters the query, and the
    ''' first row by RegNo descending is used. The inner joins to panel, consultant and OPD type in
    ''' the same branch mean a registration missing any of them returns no row, and the form is left
    ''' as it was.
    ''' </summary>
    Private Sub ShowRegistration(ByVal pRegID As Int64, ByVal pPatientID As String)
        On Error GoTo L0
        Dim dtData As DataTable

        StrSql = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        StrSql = StrSql & " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, "
        StrSql = StrSql & " P.SEX,P.PATIENTEMAIL,ADDRESS1,"
        StrSql = StrSql & " ADDRESS2, PHONE1,"
        StrSql = StrSql & " PHONE2,MOBILENO,P.RELIGIONID,"
        StrSql = StrSql & " P.COUNTRYID,OCCUPATION, "
        StrSql = StrSql & " CITYNAME,P.dob,R.OPDTYPEID,REFDRID,DRINCHARGEID,"
        StrSql = StrSql & " CONSULTANTNAME,VISITTYPEID,REGAMOUNT,"
        StrSql = StrSql & " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME,R.PANELID,PANELNAME,R.deptid ,"
        StrSql = StrSql & " OPDTYPE,REGTIME ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,PaymentID , "
        StrSql = StrSql & " P.FIRSTNAME,P.LASTNAME"
        StrSql = StrSql & " from PatientMaster P,Registration R ,"
        StrSql = StrSql & " ConsultantMaster C,PanelMaster N,OPDTYPE O "
        StrSql = StrSql & " Where R.Patientid=P.PatientID "
        If Val(pRegID) > 0 Then
            StrSql = StrSql & "  And R.RegID=" & Val(pRegID) & " "
        ElseIf Val(pPatientID) > 0 Then
            StrSql = StrSql & "  And RegID=(Select Max(RegId) from Registration Where PatientID=" & pPatientID & ")"
        End If
        StrSql = StrSql & " and r.Branchid=" & Boid & " "
        StrSql = StrSql & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        StrSql = StrSql & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        StrSql = StrSql & " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "
        StrSql = StrSql & " Order by RegNo desc"
        dtData = objFun.GetDataTable(StrSql)
        If dtData.Rows.Count > 0 Then
            ' Marks the patient as known. REGTag "O" makes validdata check only the IPD type, and
            ' lSearch False stops further mobile lookups.
            lCardIsNew = "N"
            bOPNoExist = True
            REGTag = "O"
            lSearch = False
            lPatientId = objFun.CheckNullSetValue(dtData.Rows(0)("PatientID"), "N")
            lPaymentID = objFun.CheckNullSetValue(dtData.Rows(0)("PaymentID"), "N")
            lIPDNo = objFun.CheckNullSetValue(dtData.Rows(0)("RegNo"), "N")
            lRegSrNo = objFun.CheckNullSetValue(dtData.Rows(0)("RegSrNo"), "N")
            txtMobile.Text = objFun.CheckNullSetValue(dtData.Rows(0)("MobileNo"), "N")

            txtRegNo.Text = objFun.CheckNullSetValue(dtData.Rows(0)("RegSrNo"), "S")
            
           
            tcPreFix.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PREFIX"), "S")

            ' Rows without FirstName hold the whole name in PatientName, which then goes into the
            ' first-name box while the last name is cleared.
            If IsDBNull(dtData.Rows(0)("FirstName")) Then
                txtFirstName.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PatientName"), "S")
                txtLastName.Text = ""
            Else
                txtFirstName.Text = objFun.CheckNullSetValue(dtData.Rows(0)("FirstName"), "S")
                txtLastName.Text = objFun.CheckNullSetValue(dtData.Rows(0)("LastName"), "S")

            End If
         

            txtAgeY.Text = objFun.CheckNullSetValue(dtData.Rows(0)("AGEYRS"), "N")
            txtAgeM.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PATIENTAGEMONTHS"), "N")
            txtAgeD.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PATIENTAGEDAYS"), "N")

            cmbSex.Text = objFun.CheckNullSetValue(dtData.Rows(0)("Sex"), "S")
            cmbGradian.Text = objFun.CheckNullSetValue(dtData.Rows(0)("GPREGIX"), "S")
            txtGName.Text = objFun.CheckNullSetValue(dtData.Rows(0)("GARDIANNAME"), "S")
            ' State and district are set by value. The district list is refilled only when
            ' cmbState loses focus, so the district id finds an item only if cmbDistrict already
            ' holds that state's districts.
            cmbState.SelectedValue = objFun.CheckNullSetValue(dtData.Rows(0)("StateID"), "N")
            cmbDistrict.SelectedValue = objFun.CheckNullSetValue(dtData.Rows(0)("DistrictID"), "N")

            txtCity.Text = objFun.CheckNullSetValue(dtData.Rows(0)("CityName"), "S")
            txtEmail.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PATIENTEMAIL"), "S")
            txtAdd.Text = objFun.CheckNullSetValue(dtData.Rows(0)("address1"), "S")

            tcDept.SelectedValue = objFun.CheckNullSetValue(dtData.Rows(0)("DeptID"), "N")
            tcDr.SelectedValue = objFun.CheckNullSetValue(dtData.Rows(0)("drInchargeID"), "N")
            tcReferedBy.SelectedValue = objFun.CheckNullSetValue(dtData.Rows(0)("RefDrID"), "N")
            tcIPDType.SelectedValue = objFun.CheckNullSetValue(dtData.Rows(0)("VisitTypeID"), "N")

            tcIPDType.SelectedValue = objFun.CheckNullSetValue(dtData.Rows(0)("OPDTypeID"), "N")

        End If
        ' Normal flow leaves here. Any runtime error jumps to L0, which only shows the error's
        ' description.
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Once auto-complete has resolved the typed text, a consultant with no matching item is
    ''' refused: the text is cleared and focus sent back, so the user cannot move on without a
    ''' listed doctor.
    ''' </summary>
    Private Sub tcDr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDr.Leave
        objFun.AutoCompleteCombo_Leave(tcDr)
        If Val(tcDr.SelectedValue) = 0 Then
            MsgBox("Please select the consultant ")
            tcDr.Text = ""
            tcDr.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Handles tcDr despite its name and types ahead in the consultant list.
    ''' </summary>
    Private Sub cboName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tcDr.KeyUp

        objFun.AutoCompleteCombo_KeyUp(tcDr, e)

    End Sub
    Private Sub tcReferedBy_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcReferedBy.GotFocus
        SendKeys.Send("{F4}")
    End Sub

    Private Sub tcVisitType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcIPDType.GotFocus
        SendKeys.Send("{F4}")
    End Sub
   
    Private Sub tcVisitType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcIPDType.SelectedIndexChanged
    End Sub
   
 
    Private Sub txtLastName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLastName.LostFocus
        objFun.SetCase(txtLastName)
    End Sub
    Private Sub txtLastName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLastName.TextChanged

    End Sub
    Private Sub txtOcuupation_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOcuupation.LostFocus
        objFun.SetCase(txtOcuupation)
    End Sub
    Private Sub txtOcuupation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOcuupation.TextChanged

    End Sub
    Private Sub txtCity_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.LostFocus
        objFun.SetCase(txtCity)
    End Sub
    Private Sub txtCity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged

    End Sub
    Private Sub txtGName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGName.LostFocus
        objFun.SetCase(txtGName)
    End Sub
    Private Sub txtGName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGName.TextChanged

    End Sub
    Private Sub txtAdd_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdd.LostFocus
        objFun.SetCase(txtAdd)
    End Sub
    Private Sub txtAdd_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdd.TextChanged

    End Sub

    ''' <summary>
    ''' Nothing is written unless every validation check passes.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not validdata() Then Exit Sub

        SaveIPD()


    End Sub

    ''' <summary>
    ''' Saves the booking on one transaction. A new booking gets fresh ids, and an edit replaces the
    ''' row under the same AdvRegID. The delete and insert become permanent only at Commit. A failure
    ''' before it rolls both back and is shown, and the form stays open.
    ''' </summary>
    Private Sub SaveIPD()

        ' The save's transaction is begun on the shared adocn, which is opened first if it is
        ' closed.
        If adocn.State = ConnectionState.Closed Then adocn.Open()
        Transaction = adocn.BeginTransaction()
        ' The handler is set after BeginTransaction, so an error while opening the connection or
        ' starting the transaction is not caught here but goes to the caller.
        On Error GoTo L0
        cmd = New MySql.Data.MySqlClient.MySqlCommand
        cmd.Connection = adocn
        cmd.Transaction = Transaction

        If frmMode = 1 Then
            ' A patient is added only on a new booking where no patient has been loaded. A patient
            ' picked through the mobile lookup keeps their existing id.
            If lPatientId = 0 Then
                ' The id is CompanyCode's text joined to the padded next EmpID counter, and it
                ' becomes an Int64 on assignment to lPatientId.
                lPatientId = CompanyCode & Trim(objFun.Pad(objFun.GetNextId("EmpID"), 4, "L", "0"))

                ' The name is passed both split and joined with a space. Sex is passed as its
                ' first letter, so "Male" and "MCh" both give "M", "FeMale" and "FCh" give "F",
                ' and "Other" gives "O". State and district pass their combo values, which are 0
                ' when unset.
                Call AddNewPatientID(lPatientId, tcPreFix.Text, _
                           txtFirstName.Text, _
                          txtLastName.Text, _
                           txtFirstName.Text & " " & txtLastName.Text, _
                          Val(txtAgeY.Text), _
                          Val(txtAgeM.Text), _
                          Val(txtAgeD.Text), _
                          Mid(cmbSex.Text, 1, 1), _
                          Trim(txtAdd.Text), "", _
                          Trim(txtCity.Text), 0, _
                          "", "-", txtMobile.Text, _
                          Trim(txtOcuupation.Text), _
                          cmbGradian.Text, Trim(txtGName.Text), _
                                "-", _
                                       "_", _
                                "-", dtpkDob.Value, Val(cmbState.SelectedValue), _
                                     Val(cmbDistrict.SelectedValue), 0)

            End If
            ' Both ids are drawn only in new mode: AdvRegID from the KeyIdValue counter, and
            ' AdvRegNo from GetNextIdbyTable for IPDAdvReg.
            lIPDID = objFun.GetNextId("KeyIdValue")
            lIPDNo = objFun.GetNextIdbyTable("AdvRegNo", "IPDAdvReg", "")

        Else
            ' In edit mode lIPDID and lIPDNo keep the values set before the form loaded and by
            ' Load from the booking. The reinserted row reuses them, and no new number is drawn.
            StrSql = "delete from IPDAdvReg Where Branchid=" & Boid & " And AdvRegID=" & lIPDID
            cmd.CommandText = StrSql
            cmd.ExecuteNonQuery()
            StrSql = ""
        End If

        ' The column list must match the values below one for one. IPDTYPE comes last and is
        ' filled from the @IPDType parameter.
        StrSql = " Insert into IPDAdvReg (AdvRegId,AdvRegNo,ADVREGDATE,"
        StrSql = StrSql & " BOOKDATE, PATIENTID,  "
        StrSql = StrSql & " REFDRID,  CONSULTANTID, "
        StrSql = StrSql & " BRANCHID, CompanyID, userId, "
        StrSql = StrSql & " EDATE, SURGIONID,  "

        StrSql = StrSql & " DEPTID,"
        StrSql = StrSql & " ADVREGSRNO,IPDTYPE"
        StrSql = StrSql & " "

        StrSql = StrSql & "    )"
        StrSql = StrSql & "  values ("
        ' Dates are formatted with DateFormatMySqlSave and quoted; numeric ids go through Val,
        ' which turns an unset combo value into 0.
        StrSql = StrSql & " '" & Val(lIPDID) & "'," & lIPDNo & ",'" & Format(dtpkRegDate.Value, DateFormatMySqlSave) & "',"
        StrSql = StrSql & " '" & Format(dtpkBookDate.Value, DateFormatMySqlSave) & "'," & Val(lPatientId) & ","
        StrSql = StrSql & " " & Val(tcReferedBy.SelectedValue) & "," & Val(tcDr.SelectedValue) & ","
        StrSql = StrSql & " '" & Boid & "','" & CompanyID & "'," & lUserId & ","
        ' EDATE is the date of the save itself, not the registration or booking date from the
        ' pickers.
        StrSql = StrSql & " '" & Format(Now.Date, DateFormatMySqlSave) & "', " & Val(tcSurgion.SelectedValue) & ", "
       
        StrSql = StrSql & " " & Val(tcDept.SelectedValue) & ","
        ' ADVREGSRNO is "Adv" followed by lIPDNo padded by objFun.Pad to five places, the same
        ' form shown in the closing message.
        StrSql = StrSql & " 'Adv" & Trim(objFun.Pad(lIPDNo, 5, "L", "0")) & "',@IPDType"
        StrSql = StrSql & ")"

        cmd.CommandText = StrSql
        ' cmd is created new on every save, so its parameter list starts empty and @IPDType is
        ' added just once.
        cmd.Parameters.AddWithValue("@IPDType", Val(tcIPDType.SelectedValue))
        cmd.ExecuteNonQuery()
        Transaction.Commit()
        ' The SMS is sent only after Commit and only for new bookings, so an edit or a rolled-back
        ' save sends nothing.
        If frmMode = 1 Then
            StrSql = "Your Advance Registration for " & dtpkBookDate.Value & " has been Admitted with our Hospital with IPD No.: " & lIPDNo
            objFun.SendSMS(txtMobile.Text, StrSql)
        End If
        ' The form is closed before the confirmation box appears, so the user sees the number
        ' after the screen has gone.
        Me.Close()
        MsgBox("Advance Registration Number " & "ADv" & Trim(objFun.Pad(lIPDNo, 5, "L", "0")) & "  Generated")
        Exit Sub
L0:
        ' Rolling back frees adocn for the next save's transaction. A new patient added in this
        ' save is undone too, so the id is cleared for the next save to add them again.
        Transaction.Rollback()
        If REGTag = "N" Then lPatientId = 0
        MsgBox(Err.Description)
    End Sub

    Private Sub txtMobile_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMobile.LostFocus
        Dim vDTab As DataTable
        Dim vSql As String
        ' The lookup runs only in new mode before a patient is loaded (lSearch) and only when
        ' exactly ten characters have been typed. Counting first keeps the picker from opening
        ' when nothing matches.
        If lSearch = True And Len(txtMobile.Text) = 10 Then
            ' MobileNo is compared as a number, so leading zeros drop: "0987654321" matches
            ' 987654321. Only this branch's patients count, as the picker lists only them.
            vSql = "Select Count(*) from PatientMaster  WHERE MobileNo =" & Val(txtMobile.Text) & " And Branchid=" & Boid
            If objFun.GetTableRecordCountByQuery(vSql) > 0 Then

                ShowPatientData()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Fills only the patient fields from this branch's PatientMaster row and leaves the booking
    ''' fields as they are. It is used when the picked patient has no registration, and on edit to
    ''' load the booking's patient. Like ShowRegistration, it marks the patient as known with REGTag
    ''' "O" and lSearch False.
    ''' </summary>
    Private Sub ShowPatientInfoOnly(ByVal pPatientId As Int64)
        On Error GoTo L0
        Dim dtData As DataTable

        StrSql = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        StrSql = StrSql & " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, "
        StrSql = StrSql & " P.SEX,P.PATIENTEMAIL,ADDRESS1,"
        StrSql = StrSql & " ADDRESS2, PHONE1,"
        StrSql = StrSql & " PHONE2,MOBILENO,P.RELIGIONID,"
        StrSql = StrSql & " P.COUNTRYID,OCCUPATION, "
        StrSql = StrSql & " CITYNAME,P.dob,"
        StrSql = StrSql & " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME,"

        StrSql = StrSql & " P.FIRSTNAME,P.LASTNAME"
        StrSql = StrSql & " from PatientMaster P"
        StrSql = StrSql & " Where Branchid=" & Boid & " And PatientID=" & pPatientId & " "

        dtData = objFun.GetDataTable(StrSql)
        ' With no matching row, nothing changes, so REGTag and lSearch keep their earlier values.
        If dtData.Rows.Count > 0 Then
            lCardIsNew = "N"
            bOPNoExist = True
            REGTag = "O"
            lSearch = False
            lPatientId = objFun.CheckNullSetValue(dtData.Rows(0)("PatientID"), "N")

            txtMobile.Text = objFun.CheckNullSetValue(dtData.Rows(0)("MobileNo"), "N")



            tcPreFix.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PREFIX"), "S")

            If IsDBNull(dtData.Rows(0)("FirstName")) Then
                txtFirstName.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PatientName"), "S")
                txtLastName.Text = ""
            Else
                txtFirstName.Text = objFun.CheckNullSetValue(dtData.Rows(0)("FirstName"), "S")
                txtLastName.Text = objFun.CheckNullSetValue(dtData.Rows(0)("LastName"), "S")

            End If


            txtAgeY.Text = objFun.CheckNullSetValue(dtData.Rows(0)("AGEYRS"), "N")
            txtAgeM.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PATIENTAGEMONTHS"), "N")
            txtAgeD.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PATIENTAGEDAYS"), "N")

            cmbSex.Text = objFun.CheckNullSetValue(dtData.Rows(0)("Sex"), "S")
            cmbGradian.Text = objFun.CheckNullSetValue(dtData.Rows(0)("GPREGIX"), "S")
            txtGName.Text = objFun.CheckNullSetValue(dtData.Rows(0)("GARDIANNAME"), "S")
            cmbState.SelectedValue = objFun.CheckNullSetValue(dtData.Rows(0)("StateID"), "N")
            cmbDistrict.SelectedValue = objFun.CheckNullSetValue(dtData.Rows(0)("DistrictID"), "N")

            txtCity.Text = objFun.CheckNullSetValue(dtData.Rows(0)("CityName"), "S")
            txtEmail.Text = objFun.CheckNullSetValue(dtData.Rows(0)("PATIENTEMAIL"), "S")
            txtAdd.Text = objFun.CheckNullSetValue(dtData.Rows(0)("address1"), "S")


        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Lists this branch's patients with this mobile number, as the loaders below read only this
    ''' branch's, and takes the picker's lRegId as the patient id, since the UHID column holds
    ''' PatientId.
    ''' </summary>
    Private Sub ShowPatientData()
        Dim vSql As String

        vSql = " SELECT P.PatientId AS UHID, CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,Mobileno,"
        vSql = vSql & " CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName, "
        vSql = vSql & " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge,  P.SEX AS Gender,ADDRESS1,  "
        vSql = vSql & " CITYNAME, P.dob, P.PATIENTEMAIL"
        vSql = vSql & " FROM PatientMaster P "
        ' Uses the same number and branch filter as the count in txtMobile_LostFocus, so the
        ' picker lists exactly the rows that were counted.
        vSql = vSql & " WHERE MobileNo =" & Val(txtMobile.Text) & " And P.Branchid=" & Boid
        vSql = vSql & " "

        Dim frmShowList As New frmPatientMatchingRecords
        Dim lRegID As Long
        frmShowList.lStrSql = vSql
        ' ShowDialog blocks until the picker closes, so lRegId is read only after the user has
        ' chosen.
        frmShowList.ShowDialog()
        lPatientId = frmShowList.lRegId
        frmShowList.Dispose()

        ' FindField looks up a RegID for this patient in Registration. Any positive result loads
        ' through ShowRegistration, which then picks the patient's highest RegId on its own.
        lRegID = Val(objFun.FindField("Registration", "RegID", "PatientId", lPatientId))
        If lRegID > 0 Then

            ShowRegistration(0, lPatientId)
        Else
            ShowPatientInfoOnly(lPatientId)
        End If
    End Sub
    ''' <summary>
    ''' frmMode 2 opens an existing booking, loading by lIPDID. Any other value is forced to 1, a
    ''' new booking, enables the mobile-number lookup and marks the patient new ("N") for validdata.
    ''' </summary>
    Private Sub frmIPDAdvanceReg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The combos must be filled before the booking's ids are set as their SelectedValue, or
        ' the ids find no item.
        populatecombo()
        bDefaultPayMode = True

        If frmMode = 2 Then
            ' lIPDID is the booking's AdvRegID. Its patient fills the form, and its number, dates,
            ' doctors, department and IPD type are what the save reinserts.
            Dim dtAdv As DataTable = GetTableP("Select * From IPDAdvReg Where Branchid=@p0 And AdvRegID=@p1", Boid, lIPDID)
            If dtAdv.Rows.Count > 0 Then
                ' This sets lPatientId and REGTag "O", so an edit is validated only on the IPD
                ' type and is saved under the booking's existing patient.
                ShowPatientInfoOnly(dtAdv.Rows(0)("PatientID"))
                lIPDNo = dtAdv.Rows(0)("AdvRegNo")
                txtRegNo.Text = objFun.CheckNullSetValue(dtAdv.Rows(0)("AdvRegSrNo"), "S")
                dtpkRegDate.Value = dtAdv.Rows(0)("AdvRegDate")
                dtpkBookDate.Value = dtAdv.Rows(0)("BookDate")
                tcDr.SelectedValue = objFun.CheckNullSetValue(dtAdv.Rows(0)("ConsultantID"), "N")
                tcReferedBy.SelectedValue = objFun.CheckNullSetValue(dtAdv.Rows(0)("RefDrID"), "N")
                tcSurgion.SelectedValue = objFun.CheckNullSetValue(dtAdv.Rows(0)("SurgionID"), "N")
                tcDept.SelectedValue = objFun.CheckNullSetValue(dtAdv.Rows(0)("DeptID"), "N")
                tcIPDType.SelectedValue = objFun.CheckNullSetValue(dtAdv.Rows(0)("IPDTYPE"), "N")
            End If
        Else

            frmMode = 1
            lSearch = True
            REGTag = "N"
        End If
    End Sub

    ''' <summary>
    ''' Sizes the form to fill frmMain's area below PanelHeader, above Panel9 and to the right of
    ''' Panel1, then stretches GroupBox3 and Panel1 to match. Any error here is ignored.
    ''' </summary>
    Private Sub frmIPDAdvanceReg_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error GoTo L0
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        GroupBox3.Width = Me.Width - 20
        Panel1.Width = Me.Width
        GroupBox3.Height = Me.Height - lblHdr.Height - Panel4.Height - 80
        Exit Sub
L0:

    End Sub

    Private Sub txtMobile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMobile.TextChanged

    End Sub
End Class
