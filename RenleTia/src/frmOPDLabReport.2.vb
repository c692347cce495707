' Lets staff enter lab results for an outpatient visit and save them against that visit. On load
' the form fills its picklists, then either rebuilds the grid from a saved lab record (Mode 2) or
' lists the lab tests billed on visit lRegId (Mode 1). SaveRecord writes one OPDLABHEADER row and
' one OPDLABDETAIL row for each grid test that has a result. It then links the lab record to the
' visit's payment and OPD header rows, closes the form and prints. The code depends on shared
' values set elsewhere, including Mode, lRegId, lLABOPDID, lSex, Boid, lFyId and the open
' connection adocn.
Imports MySql.Data.MySqlClient

Partial Public Class frmOPDLabReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The sex and relation lists are fixed, the prefixes are limited to branch Boid and the
    ''' payment modes are unfiltered. setcontrol and setGridDefault run before either show routine
    ''' adds grid rows.
    ''' </summary>
    Private Sub frmOPDLabReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        Dim sSql As String
        sSql = " Select PrefixId,PrefixName From OPDPrefixmaster Where Branchid=" & Boid & " "
        sSql = sSql & "  Order by  PrefixName"
        objFun.FillCombo(sSql, tcPreFix, "PrefixName", "PrefixId")
        ' Clearing the text leaves no prefix preselected after the combo is filled.
        tcPreFix.Text = ""
        sSql = "SELECT      PYTMODEID,  PYTTYPE FROM    paymentmode "
        objFun.FillCombo(sSql, ComboBox1, "PYTTYPE", "PYTMODEID")

        setcontrol()
        setGridDefault()
        ' Mode 2 reloads the saved record lLABOPDID. Any other Mode value is forced to 1 (new
        ' entry), and if lRegId is not positive the grid stays empty.
        If Mode = 2 Then
            Mode = 2
            ShowLabTestSavedRecord((lLABOPDID), lSex)
        Else
            Mode = 1
            If Val(lRegId) > 0 Then
                ShowLabTest(lRegId, lSex)
            End If
        End If
    End Sub
    ''' <summary>
    ''' SaveRecord reads result values from fixed grid cells: 4 actual value, 5 lower limit, 6 lab
    ''' head id, 7 upper limit, 8 unit id and 9 normal-value text.
    ''' </summary>
    Private Sub SaveRecord()
        cmd = New MySqlCommand
        cmd.Connection = adocn
        Dim sSql As String
        ' A zero id falls back to its configured default. Val turns a blank or non-numeric default
        ' into 0, which stops the save with a message before anything is written.
        If lDrId = 0 Then lDrId = Val(lDefaultDrId)
        If lDeptId = 0 Then lDeptId = Val(lDefaultDeptId)
        If lPanelID = 0 Then lPanelID = Val(lDefaultPanelId)
        If lInsuranceID = 0 Then lInsuranceID = Val(lDefaultInsuranceID)
        If lDrId = 0 Then
            MsgBox("Default Consultant Name not Configured", MsgBoxStyle.Information)
            Exit Sub
        End If
        If lDeptId = 0 Then
            MsgBox("Default Panel Name not Configured", MsgBoxStyle.Information)
            Exit Sub
        End If
        If lPanelID = 0 Then
            MsgBox("Default Panel Name not Configured", MsgBoxStyle.Information)
            Exit Sub
        End If
        If lInsuranceID = 0 Then
            MsgBox("Default Insurance Name not Configured", MsgBoxStyle.Information)
            Exit Sub
        End If
        If Mode = 1 Then
            ' For a new record, lLABOPDID comes from the shared key counter, while LABNO is drawn
            ' only from rows of this branch and fiscal year. LABSRNO is "OL" followed by the
            ' padded LABNO.
            lLABOPDID = objFun.GetNextId("KeyIdValue")
            lLABOPDNO = objFun.GetNextIdbyTable("LABNO", "OPDLABHEADER", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
            lLABOPDSRNO = "OL" & Trim(objFun.Pad(lLABOPDNO, 6, "L", "0"))
        ElseIf Mode = 2 Then
            ' Editing deletes the saved header and the detail rows of the tests shown in the grid,
            ' then re-inserts them under the same lLABOPDID. Grid rows left blank are therefore
            ' dropped; saved rows the grid could not show are kept.
            sSql = "Delete from OPDLABHEADER Where Branchid=" & Boid & " And LabOPID=" & lLABOPDID
            cmd.CommandText = sSql
            cmd.ExecuteNonQuery()
            ' One parameterized delete runs for each grid row, keyed on the lab head id in cell 6.
            ' The parameters are cleared on every pass, so only the current row's @LabHeadId is
            ' bound.
            sSql = "Delete from OPDLABDETAIL Where Branchid=" & Boid & " And LabOPID=" & lLABOPDID & " And LABHEADID=@LabHeadId"
            cmd.CommandText = sSql
            For r As Integer = 0 To DataGridView1.RowCount - 1
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@LabHeadId", Val(DataGridView1.Rows(r).Cells(6).Value))
                cmd.ExecuteNonQuery()
            Next
        End If

        ' Remarks and fiscal year are bound as parameters, and every other value is concatenated
        ' into the text. Ages go through Val, so an empty box stores 0. lRegId is stored both as
        ' CARDNO text and as the numeric OPDID, and lDrId fills both REFDRID and DRINCHARGEID.
        sSql = " Insert into OPDLABHEADER (LABOPID,LABNO,LABDATE,"
        sSql = sSql & " OPDTIME, PATIENTID, "
        sSql = sSql & " AGEYRS, PATIENTAGEMONTHS, "
        sSql = sSql & " PATIENTAGEDAYS,REFDRID,PANELID,"
        sSql = sSql & " DRINCHARGEID, BRANCHID, CompanyID, "
        sSql = sSql & " userId, EDATE, OPDTYPEID, "
        sSql = sSql & " DEPTID,INSURANCEID,  LABSRNO,"
        sSql = sSql & " TOTALSERVICEAMT,LABBALANCE,"
        sSql = sSql & " PAIDAMT,CARDNO,OPDID,TESTREMARKS,CFyID  "
        sSql = sSql & "  ) values "
        sSql = sSql & " (" & "'" & Val(lLABOPDID) & "'," & lLABOPDNO & ", "
        sSql = sSql & objFun.FDate(dtpkOPDate.Value) & ","
        sSql = sSql & " '" & Format(dtpkOPTime.Value, "HH:mm") & "'," _
                    & Val(lPatientID) & ","
        sSql = sSql & " " & Val(txtAgeY.Text) & "," & Val(txtAgeM.Text) & ", "
        sSql = sSql & "  " & Val(txtAgeD.Text) & "," & Val(lDrId) & "," & Val(lPanelID) & ","
        sSql = sSql & " " & Val(lDrId) & ",'" & Boid & "','" & CompanyID & "',"
        sSql = sSql & " " & lUserId & "," & objFun.FDate(Now.Date) & " ," & Val(lOpdtypeId) & ", "
        sSql = sSql & "  " & Val(lDeptId) & ", " & Val(lInsuranceID) & ","
        sSql = sSql & " '" & lLABOPDSRNO & "'," & Val(lblNetAmt.Text) & ","
        sSql = sSql & " " & Val(lblBillBalance.Text) & "," & Val(txtPaid.Text) & ","
        sSql = sSql & "  '" & Trim(lRegId) & "'," & lRegId & ",@TestRemarks,@CFyID)"
        ' The clear removes the @LabHeadId parameter that the Mode 2 delete loop leaves on the
        ' shared command.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@TestRemarks", Trim(txtRemarks.Text))
        cmd.Parameters.AddWithValue("@CFyID", lFyId)
        cmd.CommandText = sSql
        cmd.ExecuteNonQuery()

        For i = 0 To DataGridView1.RowCount - 1
            ' Only rows with a non-blank actual value get a detail row: ten listed tests with
            ' three results give three inserts. Quantity is always 1 and the rate, discount and
            ' consultant fields are 0, so money is held only in the header totals.
            If Len(Trim(DataGridView1.Rows(i).Cells(4).Value)) > 0 Then
                sSql = " Insert into  OPDLABDETAIL(LABOPID,BRANCHID,"
                sSql = sSql & "  CompanyID, userId, "
                sSql = sSql & "  EDATE, LABHEADID, "
                sSql = sSql & "  QUANTITY ,Rate,Amount,"
                sSql = sSql & "  ORGIONALRATE, DISCPER, "
                sSql = sSql & "  DISCAMT, NETAMT, CONSULTANTID, "
                sSql = sSql & "  CONSULTANTCUTPER,  CONSULTANTCUTAMT,PACKAGEID,"
                sSql = sSql & "  ItemLineNo, AMTPAID, PaymentId, "
                sSql = sSql & "  ACTUALVALUES,  NORMALLOWERVALUE,"
                sSql = sSql & "  NORMALUPPERVALUE,UnitId,NormalValues "
                sSql = sSql & "   ) values "
                sSql = sSql & "  (" & "'" & Val(lLABOPDID) & "'," & "'" & Boid & "',"
                sSql = sSql & "  '" & CompanyID & "','" & lUserId & "',"
                ' Detail EDATE is the visit date from the picker, while the header EDATE is
                ' today's date.
                sSql = sSql & "  '" & Format(dtpkOPDate.Value, DateFormatMySqlSave) & "'," & Val(DataGridView1.Rows(i).Cells(6).Value) & ", "
                sSql = sSql & "  " & Val(1) & "," & Val(0) & "," & Val(0) & ","
                sSql = sSql & "  '" & Trim(0) & "', " & Val(0) & "," & Val(0) & ","
                sSql = sSql & "  " & Val(0) & "," & Val(lDrId) & ","
                sSql = sSql & "   " & Val(0) & "," & Val(0) & ","
                sSql = sSql & "   " & Val(0) & ",0," & Val(0) & "," & lPaymentID & ", "
                sSql = sSql & "  @ActualValues,"
                sSql = sSql & "  " & Val(DataGridView1.Rows(i).Cells(5).Value) & ","
                sSql = sSql & "  " & Val(DataGridView1.Rows(i).Cells(7).Value) & "," _
                                  & Val(DataGridView1.Rows(i).Cells(8).Value) & ","
                sSql = sSql & "   @NormalValues)"
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ActualValues", Trim(DataGridView1.Rows(i).Cells(4).Value))
                cmd.Parameters.AddWithValue("@NormalValues", Trim(DataGridView1.Rows(i).Cells(9).Value))
                cmd.CommandText = sSql
                cmd.ExecuteNonQuery()
            End If
        Next

        ' The visit's PaymentDetail and OPDHeader rows are pointed at this lab id. A Mode 2 save
        ' reuses the same lLABOPDID, so these links still match after an edit.
        cmd.Parameters.Clear()
        sSql = "Update PaymentDetail set LabID=" & lLABOPDID _
                    & " Where Branchid=" & Boid & " And TransID=" & lRegId
        cmd.CommandText = sSql
        cmd.ExecuteNonQuery()
        sSql = "Update OPDHEader set LabID=" & lLABOPDID _
                   & " Where Branchid=" & Boid & " And OPDID=" & lRegId
        cmd.CommandText = sSql
        cmd.ExecuteNonQuery()
        MsgBox("Lab Result Saved Sucessfully", MsgBoxStyle.Information)
        ' Printing takes lLABOPDID as an argument rather than reading form controls, and it runs
        ' after Close.
        Me.Close()
        PrintHtmlOPDLABReport(lLABOPDID, 0)

    End Sub
    ''' <summary>
    ''' ShowLabTest fills the grid for a new entry: it finds the visit's patient, loads that
    ''' patient's details and adds one row per billed test.
    ''' </summary>
    Private Sub ShowLabTest(ByVal pOPDID As Long, ByVal PSex As String)
        lPatientID = Val(objFun.FindField("OPDHeader", "PatientID", "OPDID", Val(pOPDID)))
        Dim sSql As String
        Dim tDt As DataTable
        ' The inner joins list a test only if it has a normal-value row for this sex, plus
        ' matching unit, group and service rows in the same branch. A null normal-value text shows
        ' as '-'. Rows are sorted by group display order, then by test display order.
        sSql = " Select   L.LabHeadId,LabGroupDesc,LabHeadName,LabOPRate," _
                   & "LabIPDRate,L.LabGroupId,L.Notinuse,L.ServiceID, LowerValue ," _
                   & " UpperValue, ServiceName ,U.LABUNITID,U.LABUNITNAME,ifnull(N.TestNormalValue,'-') TestNormalValue " _
                   & " From LabHeads L,LabGroupMaster G,LabHeadsNormalValues N,LabUnitMaster U,ServiceMaster S " _
                   & " Where L.LabGroupID = G.LabGroupID And L.Branchid = G.Branchid" _
                   & " AND N.SEX='" & MySqlHelper.EscapeString(Trim(PSex)) & "' " _
                   & " And N.UnitID=U.LabUnitId and N.BRANCHID=U.BRANCHID " _
                   & " And L.ServiceID=S.ServiceID and L.Branchid=S.Branchid " _
                   & " And L.LABHEADID=N.LabHeadID And L.Branchid=N.Branchid " _
                   & " And L.ServiceID IN(Select ServiceID " _
                   & " From OPDDetail Where OPDID=" & Val(pOPDID) & ")" _
                   & " Order by g.disporder,l.disporder"
        tDt = objFun.GetDataTable(sSql)
        ' When no tests match, the routine returns before loading patient details, so the form
        ' stays blank.
        If tDt.Rows.Count <= 0 Then Exit Sub
        Call ShowPatientInfoOnly(lPatientID)
        For i = 0 To tDt.Rows.Count - 1
            ' Each row carries the lab head id and unit id, which SaveRecord later reads back from
            ' grid cells 6 and 8.
            FillGridItems(0, tDt.Rows(i)("LabGroupDesc"), tDt.Rows(i)("LabHeadName"), tDt.Rows(i)("LABUNITNAME"), tDt.Rows(i)("LowerValue"), tDt.Rows(i)("UpperValue"), "", tDt.Rows(i)("TestNormalValue"), Val(tDt.Rows(i)("LabHeadId")), Val(tDt.Rows(i)("LABUNITID")))
        Next
    End Sub

End Class
