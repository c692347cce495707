' A form for entering and saving lab results on inpatient tests. On load it fills the lookup
' combos. It then fills DataGridView1 through FillGridItems in one of two ways: from saved results
' when Mode is 2, or from the tests tied to a payment. SaveRecord writes one labipdheader row and
' one labipddetail row per grid row that has a result. It then links the PaymentDetail row to the
' lab record and prints the report. Form-level fields (Mode, lLABOPDID, lRegId, lPaymentID, lSex
' and the shared cmd) carry state from loading to saving.
Imports MySql.Data.MySqlClient
Partial Public Class frmIPDLabReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The combos and grid defaults are set up before any grid rows are added. Any Mode other than
    ''' 2 is forced to 1, so SaveRecord will take new ids.
    ''' </summary>
    Private Sub frmIPDLabReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        Dim sql As String
        sql = " Select PrefixId,PrefixName From OPDPrefixmaster Where Branchid=" & Boid & " "
        sql = sql & "  Order by  PrefixName"
        objFun.FillCombo(sql, tcPreFix, "PrefixName", "PrefixId")
        ' Blanks the shown prefix after the fill, so no entry appears chosen.
        tcPreFix.Text = ""
        sql = "SELECT      PYTMODEID,  PYTTYPE FROM    paymentmode "
        objFun.FillCombo(sql, ComboBox1, "PYTTYPE", "PYTMODEID")
        Call setcontrol()
        Call setGridDefault()
        If Mode = 2 Then
            Mode = 2
            Call ShowLabTestSavedRecord(lLABOPDID, lRegId, lPaymentID, lSex)
        Else
            Mode = 1
            ' Val gives 0 for empty or non-numeric text, so a missing registration leaves the grid
            ' empty.
            If Val(lRegId) > 0 Then
                Call ShowLabTest(lRegId, lPaymentID, lSex)
            End If
        End If
    End Sub


  
 
    ''' <summary>
    ''' Saving runs as separate statements on the shared cmd and adocn, in this order: header,
    ''' details, then the payment link. In Mode 2 the ids that ShowLabTestSavedRecord loaded are
    ''' reused, so the record keeps its LABIPDID, LABNO and serial.
    ''' </summary>
    Private Sub SaveRecord()
        cmd = New MySqlCommand
        cmd.Connection = adocn
        Dim sql As String
        If Mode = 1 Then
            lLABOPDID = objFun.GetNextId("KeyIdValue")
            ' LABNO counts within the branch and financial year. The serial is "IL" followed by
            ' that number, given to Pad with width 6, side "L" and fill "0".
            lLABOPDNO = objFun.GetNextIdbyTable("LABNO", "labipdheader", " Where Branchid=" & Boid & " And CFyID=" & lFyId & "  ")
            lLABOPDSRNO = "IL" & Trim(objFun.Pad(lLABOPDNO, 6, "L", "0"))
        ElseIf Mode = 2 Then
            sql = "Delete from labipdheader Where Branchid=" & Boid & " And LABIPDID=" & lLABOPDID
            cmd.CommandText = sql
            cmd.ExecuteNonQuery()
            ' Only detail rows for tests shown in the grid are replaced. Saved rows the grid could
            ' not show are kept.
            sql = "Delete from labipddetail Where Branchid=" & Boid & " And LABIPDID=" & lLABOPDID & " And LABHEADID=@LabHeadId"
            cmd.CommandText = sql
            ' Column 6 holds each row's LabHeadId. Parameters are cleared each pass, so only one
            ' @LabHeadId is bound at a time.
            For r As Integer = 0 To DataGridView1.RowCount - 1
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@LabHeadId", Val(DataGridView1.Rows(r).Cells(6).Value))
                cmd.ExecuteNonQuery()
            Next
            ' This clears the last @LabHeadId before the header insert adds its own parameters on
            ' the same command.
            cmd.Parameters.Clear()
        End If
        ' Any zero id falls back to its default before the header is written. lDrId also fills
        ' DRINCHARGEID and each detail's CONSULTANTID.
        If lDrId = 0 Then
            lDrId = Val(lDefaultDrId)
        End If
        If lDeptId = 0 Then
            lDeptId = Val(lDefaultDeptId)
        End If
        If lPanelID = 0 Then
            lPanelID = Val(lDefaultPanelId)
        End If
        If lInsuranceID = 0 Then
            lInsuranceID = Val(lDefaultInsuranceID)
        End If
        sql = " Insert into labipdheader (LABIPDID,LABNO,LABDATE,"
        sql = sql & " IPDTIME, PATIENTID, "
        sql = sql & " AGEYRS, PATIENTAGEMONTHS, "
        sql = sql & " PATIENTAGEDAYS,REFDRID,PANELID,"
        sql = sql & " DRINCHARGEID, BRANCHID, CompanyID, "
        sql = sql & " userId, EDATE, IPDTYPEID, "
        sql = sql & " DEPTID,INSURANCEID,  LABSRNO,"
        sql = sql & " TOTALSERVICEAMT,LABBALANCE,"
        sql = sql & " PAIDAMT,CARDNO,IPDID,TESTREMARKS,CFyID  "
        sql = sql & "  ) values "
        ' lRegId is written twice: once quoted into CARDNO and once unquoted into IPDID.
        sql = sql & " ('" & Val(lLABOPDID) & "'," & lLABOPDNO & ", " & objFun.FDate(dtpkOPDate.Value) & ","
        sql = sql & " '" & Format(dtpkOPTime.Value, "HH:mm") & "'," & Val(lPatientID) & ","
        sql = sql & " " & Val(txtAgeY.Text) & "," & Val(txtAgeM.Text) & ", "
        sql = sql & "  " & Val(txtAgeD.Text) & "," & Val(lDrId) & "," & Val(lPanelID) & ","
        sql = sql & " " & Val(lDrId) & ",'" & Boid & "','" & CompanyID & "',"
        sql = sql & " " & lUserId & "," & objFun.FDate(Now.Date) & " ," & Val(lOpdtypeId) & ", "
        sql = sql & "  " & Val(lDeptId) & ", " & Val(lInsuranceID) & ","
        ' Amounts come from label and textbox text through Val, so non-numeric text is stored as
        ' 0.
        sql = sql & " '" & lLABOPDSRNO & "'," & Val(lblNetAmt.Text) & ","
        sql = sql & " " & Val(lblBillBalance.Text) & "," & Val(txtPaid.Text) & ","
        sql = sql & "  '" & Trim(lRegId) & "'," & lRegId & ",@TestRemarks,@CFyID)"
        cmd.CommandText = sql
        cmd.Parameters.AddWithValue("@TestRemarks", Trim(txtRemarks.Text))
        cmd.Parameters.AddWithValue("@CFyID", lFyId)
        cmd.ExecuteNonQuery()

        ' Only rows with a non-blank result in column 4 are inserted. In Mode 2, a result cleared
        ' by the user is dropped, because its detail row was already deleted above.
        For i = 0 To DataGridView1.RowCount - 1

            If Len(Trim(DataGridView1.Rows(i).Cells(4).Value)) > 0 Then
                sql = " Insert into  labipddetail(LABIPDID,BRANCHID,"
                sql = sql & "  CompanyID, userId, "
                sql = sql & "  EDATE, LABHEADID, "
                sql = sql & "  QUANTITY ,Rate,Amount,"
                sql = sql & "  ORGIONALRATE, DISCPER, "
                sql = sql & "  DISCAMT, NETAMT, CONSULTANTID, "
                sql = sql & "  CONSULTANTCUTPER,  CONSULTANTCUTAMT,PACKAGEID,"
                sql = sql & "  ItemLineNo, AMTPAID, PaymentId, "
                sql = sql & "  ACTUALVALUES,  NORMALLOWERVALUE,"
                sql = sql & "  NORMALUPPERVALUE,UnitId,NormalValues "
                sql = sql & "   ) values "
                sql = sql & "  ('" & Val(lLABOPDID) & "','" & Boid & "',"
                sql = sql & "  '" & CompanyID & "','" & lUserId & "',"
                ' The insert reads these columns: 6 is LabHeadId, 5 is the lower value, 7 the
                ' upper value, 8 the unit id, 9 the normal-value text and 4 the result.
                sql = sql & "  '" & Format(dtpkOPDate.Value, DateFormatMySqlSave) & "'," & Val(DataGridView1.Rows(i).Cells(6).Value) & ", "
                ' Billing fields are fixed: quantity 1 and all rates, discounts and consultant
                ' cuts 0. Only the result data varies.
                sql = sql & "  " & Val(1) & "," & Val(0) & "," & Val(0) & ","
                sql = sql & "  '" & Trim(0) & "', " & Val(0) & "," & Val(0) & ","
                sql = sql & "  " & Val(0) & "," & Val(lDrId) & ","
                sql = sql & "   " & Val(0) & "," & Val(0) & ","
                sql = sql & "   " & Val(0) & ",0," & Val(0) & "," & lPaymentID & ", "
                sql = sql & "  @ActualValues,"
                sql = sql & "  " & Val(DataGridView1.Rows(i).Cells(5).Value) & ","
                sql = sql & "  " & Val(DataGridView1.Rows(i).Cells(7).Value) & "," & Val(DataGridView1.Rows(i).Cells(8).Value) & ","
                sql = sql & "   @NormalValues)"
                cmd.CommandText = sql
                ' Clearing here drops the header's @TestRemarks and @CFyID, or the previous row's
                ' detail parameters, before this row's parameters are added.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ActualValues", Trim(DataGridView1.Rows(i).Cells(4).Value))
                cmd.Parameters.AddWithValue("@NormalValues", Trim(DataGridView1.Rows(i).Cells(9).Value))
                cmd.ExecuteNonQuery()
            End If

        Next


        ' Ties the payment to the saved lab record, matched by branch and lPaymentID.
        sql = "Update PaymentDetail set LabID=" & lLABOPDID & " Where Branchid=" & Boid & " And PaymentID=" & lPaymentID
        cmd.CommandText = sql
        cmd.ExecuteNonQuery()
        MsgBox("Lab Result Saved Sucessfully", MsgBoxStyle.Information)
        ' The form closes before printing. The print call receives lLABOPDID directly.
        Me.Close()
        Call PrintHtmlIPDLABReport(lLABOPDID, 0)

    End Sub
 

    ''' <summary>
    ''' Lists the tests whose ServiceID appears in IPDDetail for the payment, ordered by group and
    ''' then test display order. The inner joins need a normal-value row for the patient's sex and a
    ''' matching unit, so a test without one is left out. Rows are added with an empty result.
    ''' </summary>
    Private Sub ShowLabTest(ByVal RegId As Long, ByVal pPaymentId As Long, ByVal PSex As String)

        Dim cmd As String
        Dim Dt As DataTable
        cmd = " Select   L.LabHeadId,LabGroupDesc,LabHeadName,LabOPRate,LabIPDRate,L.LabGroupId,L.Notinuse,L.ServiceID, LowerValue , UpperValue, ServiceName ,U.LABUNITID,U.LABUNITNAME,ifnull(N.TestNormalValue,'-') TestNormalValue "
        cmd = cmd & " From LabHeads L,LabGroupMaster G,LabHeadsNormalValues N,LabUnitMaster U,ServiceMaster S  Where L.LabGroupID = G.LabGroupID"
        ' The sex text is concatenated into the SQL, so it is escaped first.
        cmd = cmd & " And L.Branchid = G.Branchid AND N.SEX='" & MySqlHelper.EscapeString(Trim(PSex)) & "' "
        cmd = cmd & " And N.UnitID=U.LabUnitId and N.BRANCHID=U.BRANCHID "
        cmd = cmd & " And L.ServiceID=S.ServiceID and L.Branchid=S.Branchid "
        cmd = cmd & " And L.LABHEADID=N.LabHeadID And L.Branchid=N.Branchid "
        cmd = cmd & " And L.ServiceID IN(Select ServiceID "
        cmd = cmd & " From IPDDetail Where PaymentID=" & Val(pPaymentId) & ") Order by g.disporder,l.disporder"
        Dt = objFun.GetDataTable(cmd)
        ' When no tests match, the patient info is not shown either.
        If Dt.Rows.Count > 0 Then
            Call ShowPatientInfoOnly(RegId)
            For i = 0 To Dt.Rows.Count - 1
                Call FillGridItems(0, Dt.Rows(i)("LabGroupDesc"), Dt.Rows(i)("LabHeadName"), Dt.Rows(i)("LABUNITNAME"), Dt.Rows(i)("LowerValue"), Dt.Rows(i)("UpperValue"), "", Dt.Rows(i)("TestNormalValue"), Val(Dt.Rows(i)("LabHeadId")), Val(Dt.Rows(i)("LABUNITID")))
            Next
        End If
    End Sub
    ''' <summary>
    ''' Reloads a saved lab record: its detail results come through the same joins, and its number,
    ''' serial and remarks come from the header. This gives a Mode 2 save the values to write back
    ''' unchanged. Patient info comes from the form's lRegId.
    ''' </summary>
    Private Sub ShowLabTestSavedRecord(ByVal pLabID As Long, ByVal pRegID As Long, ByVal pPaymentID As Long, ByVal PSex As String)
        Dim cmd As String
        Dim Dt As DataTable
        cmd = " Select   L.LabHeadId,LabGroupDesc,LabHeadName,LabOPRate,LabIPDRate,L.LabGroupId,L.Notinuse,L.ServiceID, LowerValue , UpperValue, U.LABUNITID,U.LABUNITNAME,ifnull(N.TestNormalValue,'-') TestNormalValue,OL.ACTUALVALUES,OL.LABIPDID   From LabHeads L,LabGroupMaster G,LabHeadsNormalValues N,LabUnitMaster U,LabIPDDetail OL  Where L.LabGroupID = G.LabGroupID And L.Branchid = G.Branchid "
        cmd = cmd & " And N.UnitID=U.LabUnitId and N.BRANCHID=U.BRANCHID AND N.SEX='" & MySqlHelper.EscapeString(Trim(PSex)) & "' "
        cmd = cmd & "  And L.LABHEADID=N.LabHeadID And L.Branchid=N.Branchid And Ol.LabHeadId=L.LABHEADID AND OL.BRANCHID=L.BRANCHID "
        ' Because of the sex join, a saved detail row whose test has no normal value for this sex
        ' is not shown. The Mode 2 save then keeps that row, since it deletes only the tests in
        ' the grid.
        cmd = cmd & " And LABIPDID=" & Val(pLabID) & "  Order by g.disporder,l.disporder"
        Dt = objFun.GetDataTable(cmd)
        If Dt.Rows.Count > 0 Then
            ' The WHERE filter means every row has the same LABIPDID, so the first row gives the
            ' value of pLabID.
            lLABOPDID = Dt.Rows(0)("LABIPDID")
            lLABOPDNO = Trim(objFun.FindField("LabIPDHeader", "labno", "LABIPDID", lLABOPDID))
            lLABOPDSRNO = Trim(objFun.FindField("LabIPDHeader", "labsrno", "LABIPDID", lLABOPDID))
            txtRemarks.Text = Trim(objFun.FindField("LabIPDHeader", "TestRemarks", "LABIPDID", lLABOPDID))
            Call ShowPatientInfoOnly(lRegId)
            For i = 0 To Dt.Rows.Count - 1
                Call FillGridItems(0, Dt.Rows(i)("LabGroupDesc"), Dt.Rows(i)("LabHeadName"), Dt.Rows(i)("LABUNITNAME"), Dt.Rows(i)("LowerValue"), Dt.Rows(i)("UpperValue"), Dt.Rows(i)("ACTUALVALUES"), Dt.Rows(i)("TestNormalValue"), Val(Dt.Rows(i)("LabHeadId")), Val(Dt.Rows(i)("LABUNITID")))
            Next
        End If
    End Sub
 
End Class
