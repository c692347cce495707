' Collects and checks the details for admitting a patient to the in-patient department.
' populatecombo fills the gender and guardian-relation lists with fixed strings and loads the
' other lookup combos from master tables, most of them filtered by the branch held in Boid.
' Leaving the state box reloads the district list for the chosen state, and picking a name prefix
' presets gender and guardian relation. Most combos open their drop-down list as soon as they get
' focus, and pressing Enter anywhere on the form is passed through objFun.KeyPressed. validdata
' runs every required-field check, numbers each problem, shows them all in one message box and
' returns whether the input passed.
Imports ZenleRio.Core
Imports System.Data
Imports System.Data.OleDb
Imports System.io
Imports itextsharp.text
Imports itextsharp.text.pdf

Partial Public Class frmIPDAddmission
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tcDept As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents tcInsurance As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents tcReferedType As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tcReligion As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtRoomNo As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtRoomType As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Set to False by validdata on every call, whether or not the checks pass.
    ''' </summary>
    Private bDefaultPayMode As Boolean
    Friend WithEvents txtGName As System.Windows.Forms.TextBox
    Friend WithEvents cmbGradian As System.Windows.Forms.ComboBox
    Friend WithEvents txtAgeD As System.Windows.Forms.TextBox
    Friend WithEvents txtAgeM As System.Windows.Forms.TextBox
    Friend WithEvents cmbDistrict As System.Windows.Forms.ComboBox
    Friend WithEvents cmbState As System.Windows.Forms.ComboBox
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents tcPreFix As System.Windows.Forms.ComboBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtAgeY As System.Windows.Forms.TextBox
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents tcSurgion As System.Windows.Forms.ComboBox
    Friend WithEvents tcPanel As System.Windows.Forms.ComboBox
    Friend WithEvents tcIPDType As System.Windows.Forms.ComboBox
    Friend WithEvents tcReferedBy As System.Windows.Forms.ComboBox
    Friend WithEvents tcDr As System.Windows.Forms.ComboBox

    Private Sub frmIPDAddmission_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Only Enter is acted on: the key string that objFun.KeyPressed returns for the active
        ' control is replayed through SendKeys, and all other keys go on as normal.
        If e.KeyCode = Keys.Enter Then Call SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
    End Sub
    Private Sub txtFirstName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFirstName.LostFocus
        ' The first name goes through objFun.SetCase only when focus leaves the box, so it is
        ' adjusted once after typing ends rather than on every keystroke.
        Call objFun.SetCase(txtFirstName)
    End Sub

    Private Sub txtCurrentBalance_TextChanged(sender As System.Object, e As System.EventArgs) Handles txtFirstName.TextChanged

    End Sub

    Private Sub tcReligion_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcReligion.GotFocus
        ' Sending F4 to a focused Windows combo box toggles its drop-down list, so the choices
        ' open as soon as the user lands here; the other GotFocus handlers below repeat this.
        Call SendKeys.Send("{F4}")
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub


    Private Sub cmbState_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbState.KeyUp
        ' Key-by-key auto-completion of the state box is handed to objFun; the Leave handler below
        ' completes it when focus moves on.
        objFun.AutoCompleteCombo_KeyUp(cmbState, e)
    End Sub

    Private Sub cmbState_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.Leave
        objFun.AutoCompleteCombo_Leave(cmbState)
    End Sub


    Private Sub cmbState_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.LostFocus
        ' When focus moves away, Leave fires before LostFocus, so the district list is built from
        ' the state chosen after auto-completion. Val turns a missing selection into 0; for
        ' example, choosing a state whose ID is 7 loads the districts with STATEID = 7.
        Call PoplateDistrict(Val(cmbState.SelectedValue))
    End Sub
    ''' <summary>
    ''' Builds the district query for one state, ordered by name, and sends it to objFun.FillCombo
    ''' with the display column Name and the value column DistrictID. The state ID is a Long, so
    ''' only a number is placed in the SQL text.
    ''' </summary>
    Private Sub PoplateDistrict(ByVal pStateID As Long)
        Dim strSQL As String
        strSQL = "Select 	DistrictID,Name  From DISTRICTMASTER "
        strSQL = strSQL & " WHERE STATEID= " & Val(pStateID) & " Order by Name "
        Call objFun.FillCombo(strSQL, cmbDistrict, "Name", "DistrictID")

    End Sub
    ''' <summary>
    ''' Fills every list on the form. The fixed gender and guardian lists use Items.Add, which
    ''' appends, so a second call would show each entry twice.
    ''' </summary>
    Private Sub populatecombo()

        Dim strSQL As String
        Dim DTab As DataTable

        '' Gender
        cmbSex.Items.Add("Male")
        ' These strings must match exactly the ones that tcPreFix_SelectedIndexChanged writes into
        ' cmbSex.Text, for example "FeMale" with a capital M.
        cmbSex.Items.Add("FeMale")
        cmbSex.Items.Add("MCh")
        cmbSex.Items.Add("FCh")
        cmbSex.Items.Add("Other")

        'Gradian Prefix
        cmbGradian.Items.Add("S/o")
        ' The prefix handler writes "S/o", "D/o" or "W/o" here, so those entries must keep this
        ' exact spelling.
        cmbGradian.Items.Add("D/o")
        cmbGradian.Items.Add("W/o")
        cmbGradian.Items.Add("C/o")
        cmbGradian.Items.Add("B/o")

        'FIll State
        strSQL = " Select StateID,StateName From statemaster   "
        strSQL = strSQL & "  Order by  StateName"
        Call objFun.FillCombo(strSQL, cmbState, "StateName", "StateID")
        ' The box is cleared after filling, so it starts with no visible choice and the user has
        ' to pick a state.
        cmbState.Text = ""

        ' Boid is joined into the SQL text to limit prefixes to the current branch; the religion,
        ' panel, consultant, IPD type and department queries below filter the same way.
        strSQL = " Select PrefixId,PrefixName From OPDPrefixmaster Where Branchid=" & Boid & " "
        strSQL = strSQL & "  Order by  PrefixName"
        Call objFun.FillCombo(strSQL, tcPreFix, "PrefixName", "PrefixId")
        tcPreFix.Text = ""


        'FIll Religion
        strSQL = " Select ReligionID,ReligionName From ReligionMaster Where Branchid=" & Boid & " "
        strSQL = strSQL & " Order by  ReligionName"
        Call objFun.FillCombo(strSQL, tcReligion, "ReligionName", "ReligionID")
        tcReligion.Text = ""

        'FIll Panel
        strSQL = " Select PanelID,PanelName From PanelMaster Where Branchid=" & Boid & " "
        ' A panel is listed when NotInuse is 0 or null, so a row that has never been flagged still
        ' appears.
        strSQL = strSQL & " And (NotInuse=0 or NotInuse is null) "
        strSQL = strSQL & " Order by  PanelName "
        Call objFun.FillCombo(strSQL, tcPanel, "PanelName", "PanelID")
        tcPanel.Text = ""


        'FIll Consultant
        strSQL = " Select ConsultantId,ConsultantName,c.deptid,DeptName From ConsultantMaster c,departmentmaster D "
        strSQL = strSQL & "  Where c.deptid=d.deptid and c.branchid=d.branchid and c.Branchid=" & Boid & " and c.notinuse=0 "
        strSQL = strSQL & "  Order by  ConsultantName"
        Call objFun.FillCombo(strSQL, tcDr, "ConsultantName", "ConsultantId")
        tcDr.Text = ""

        ' The same consultant query is reused, so the referred-by and surgeon boxes hold the same
        ' people as the consultant-in-charge box.
        Call objFun.FillCombo(strSQL, tcReferedBy, "ConsultantName", "ConsultantId")
        tcReferedBy.Text = ""

        Call objFun.FillCombo(strSQL, tcSurgion, "ConsultantName", "ConsultantId")
        tcSurgion.Text = ""

        '   INSURANCEID  INSURANCECOMPNAME  
        strSQL = "SELECT   INSURANCEID,  INSURANCECOMPNAME FROM   insurancemaster  Order by INSURANCECOMPNAME"
        Call objFun.FillCombo(strSQL, tcInsurance, "INSURANCECOMPNAME", "INSURANCEID")

        ' REFERTYPEID  REFERTYPE
        strSQL = "SELECT   REFERTYPEID,  REFERTYPE FROM  referedtypemaster "
        Call objFun.FillCombo(strSQL, tcReferedType, "REFERTYPE", "REFERTYPEID")

        'FILL IPD Type 
        strSQL = " SELECT   IPDTYPEID,  IPDTYPE FROM  ipdtype  Where Branchid=" & Boid & " "
        strSQL = strSQL & "  Order by  IPDTYPE "
        Call objFun.FillCombo(strSQL, tcIPDType, "IPDTYPE", "IPDTYPEID")
        tcIPDType.Text = ""

        'FILL DEPARTMENT  
        strSQL = " Select DEPTID,DEPTNAME From DEPARTMENTMASTER Where Branchid=" & Boid & " "
        strSQL = strSQL & " Order by  DEPTNAME"
        Call objFun.FillCombo(strSQL, tcDept, "DEPTNAME", "DEPTID")
        tcDept.Text = ""


        'Payment Modes
        strSQL = " Select PYTMODEID ,PYTTYPE,PYTMODETAG From PAYMENTMODE "
        strSQL = strSQL & "      Where  Branchid=" & Boid & " Order "
        strSQL = strSQL & "  by  PYTTYPE "

    End Sub

    Private Sub cmdCancle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancle.Click
        Me.Close()
    End Sub

    Private Sub tcPreFix_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcPreFix.GotFocus
        Call SendKeys.Send("{F4}")
    End Sub

    Private Sub tcPreFix_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcPreFix.LostFocus

    End Sub

    ''' <summary>
    ''' Errors while setting the texts are ignored. The comparisons are exact: "Mr." or "Sh." gives
    ''' Male and S/o, and "Mrs." or "Smt." gives FeMale and W/o. "Miss" is caught by the first
    ''' ElseIf, so it gives FeMale and D/o. Any other prefix leaves gender and guardian as they
    ''' were.
    ''' </summary>
    Private Sub tcPreFix_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcPreFix.SelectedIndexChanged
        On Error Resume Next
        If tcPreFix.Text = "Mr." Or tcPreFix.Text = "Sh." Then
            cmbSex.Text = "Male"
            cmbGradian.Text = "S/o"
        ElseIf tcPreFix.Text = "Miss" Then
            cmbSex.Text = "FeMale"
            cmbGradian.Text = "D/o"
        ElseIf tcPreFix.Text = "Miss" Or tcPreFix.Text = "Mrs." Or tcPreFix.Text = "Smt." Then
            cmbSex.Text = "FeMale"
            cmbGradian.Text = "W/o"
        End If
    End Sub

    Private Sub cmbSex_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSex.GotFocus
        Call SendKeys.Send("{F4}")
    End Sub

    Private Sub cmbSex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSex.SelectedIndexChanged

    End Sub

    Private Sub cmbGradian_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGradian.GotFocus
        Call SendKeys.Send("{F4}")
    End Sub

    Private Sub cmbGradian_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGradian.SelectedIndexChanged

    End Sub

    Private Sub cmbState_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbState.GotFocus
        Call SendKeys.Send("{F4}")
    End Sub

    Private Sub cmbState_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbState.SelectedIndexChanged

    End Sub

    Private Sub cmbDistrict_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDistrict.GotFocus
        Call SendKeys.Send("{F4}")
    End Sub

    Private Sub cmbDistrict_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDistrict.SelectedIndexChanged

    End Sub

    Private Sub tcPanel_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcPanel.GotFocus
        Call SendKeys.Send("{F4}")
    End Sub

    Private Sub tcPanel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcPanel.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Opens the IPD type list on focus, in the same way as the other combos.
    ''' </summary>
    Private Sub tcOpdType_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcIPDType.GotFocus
        Call SendKeys.Send("{F4}")
    End Sub

    Private Sub tcDept_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDept.GotFocus
        Call SendKeys.Send("{F4}")
    End Sub

    Private Sub tcDept_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tcDept.KeyUp
        ' The department box uses the same auto-complete helpers as the state box, on key up and
        ' on leave.
        objFun.AutoCompleteCombo_KeyUp(tcDept, e)
    End Sub

    Private Sub tcDept_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDept.Leave
        objFun.AutoCompleteCombo_Leave(tcDept)
    End Sub

    Private Sub tcDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcDept.SelectedIndexChanged

    End Sub

    Private Sub tcDr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDr.GotFocus
        Call SendKeys.Send("{F4}")
    End Sub

    ''' <summary>
    ''' Every check runs, even after a failure, so the user sees all the problems in one message.
    ''' iVal numbers each failure in order. For example, a blank surgeon and a blank address give
    ''' "1.Surgion Name Not Specified." and "2.Address Not Specified." The result is True only if no
    ''' check failed.
    ''' </summary>
    Private Function validdata() As Boolean
        Dim mStr As String, iVal As Integer
        Dim mRef As Double = 0
        ' mStr starts as Nothing, which VB concatenation treats as empty, so these two lines leave
        ' two line breaks above the numbered list.
        mStr += vbCrLf : iVal = 0
        mStr += vbCrLf
        Dim bolVal As Boolean = True
        Dim CheckMobNo As String

        ' A lookup combo passes only if it has a non-zero SelectedValue and non-blank text. Val
        ' turns a missing or non-numeric value into 0, so typed text with no item selected fails,
        ' and so does a selected item whose text has been cleared.
        If Val(tcIPDType.SelectedValue) = 0 Or Len(Trim(tcIPDType.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".IPD Type Not Specified. " & vbCrLf
        End If

        ' objFun.CheckValidMobile returns a message string; any non-empty result counts as a
        ' failure and is added to the list word for word.
        CheckMobNo = objFun.CheckValidMobile(Me.txtMobile.Text)
        If Len(CheckMobNo) > 0 Then
            bolVal = False : iVal += 1
            mStr = mStr & iVal & "." & CheckMobNo & vbCrLf
        End If

        ' Gender and guardian relation hold plain strings with no values behind them, so only
        ' blank text is checked.
        If Len(Trim(cmbSex.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Patient Gender Name Not Specified. " & vbCrLf
        End If


        If Val(tcDr.SelectedValue) = 0 Or Len(Trim(tcDr.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Consultant Incharge Name Not Specified. " & vbCrLf
        End If

        If Val(tcSurgion.SelectedValue) = 0 Or Len(Trim(tcSurgion.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Surgion Name Not Specified. " & vbCrLf
        End If

        If Val(tcReferedBy.SelectedValue) = 0 Or Len(Trim(tcReferedBy.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Refered by Not Specified. " & vbCrLf
        End If

        If Val(tcPanel.SelectedValue) = 0 Or Len(Trim(tcPanel.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Panel Name Not Specified. " & vbCrLf
        End If

        If Val(tcPreFix.SelectedValue) = 0 Or Len(Trim(tcPreFix.Text)) = 0 Then
            bolVal = False : iVal += 1
            mStr += iVal & ".Patient Prefix Type Not Specified. " & vbCrLf
        End If


        If Len(Trim(cmbGradian.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Gardian Prefix Not Specified. " & vbCrLf
        End If

        If Len(Trim(txtFirstName.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Patient Name Not Specified. " & vbCrLf
        End If

        If Len(Trim(txtGName.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Gardian Not Specified. " & vbCrLf
        End If


        If Len(Trim(txtAdd.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Address Not Specified. " & vbCrLf
        End If

        ' Age passes if any one of years, months or days holds text; the contents are not checked
        ' to be numbers.
        If Len(Trim(txtAgeY.Text)) = 0 And Len(Trim(txtAgeM.Text)) = 0 And Len(Trim(txtAgeD.Text)) = 0 Then
            bolVal = False
            iVal += 1
            mStr += iVal & ".Age Not Specified. " & vbCrLf
        End If

        bDefaultPayMode = False

        ' The message box appears only when something failed, and it lists every numbered problem
        ' under one title.
        If Not bolVal Then
            MsgBox(mStr, MsgBoxStyle.Information, "Errors Generated While Saving : ")
        End If
        ' Callers get the combined result; the message has already been shown by this point.
        validdata = bolVal
    End Function

End Class
