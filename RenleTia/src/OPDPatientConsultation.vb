Public Class OPDPatientConsultation
    ''' <summary>
    ''' Patient key that the caller sets before showing the form. ShowRegistration overwrites it
    ''' with the PatientID of the row it fetches, so the grids and the child dialogs use the patient
    ''' that belongs to the loaded registration.
    ''' </summary>
    Public lPatientId As Long
    ''' <summary>
    ''' Registration key that the caller sets before Load. When it is not greater than zero,
    ''' ShowRegistration adds no RegID filter, and only the first row returned for the branch is
    ''' used.
    ''' </summary>
    Public lRegId As Long
    ''' <summary>
    ''' Filled from DRINCHARGEID once a registration row is found. It stays at its previous value, 0
    ''' on a new form, if nothing is found, and it is then passed as the doctor to the notes and
    ''' prescription dialogs.
    ''' </summary>
    Public lConsultantId As Long
    ''' <summary>
    ''' Shared SQL buffer. Every query method reassigns it from scratch before running, so text from
    ''' an earlier call never carries into the next one.
    ''' </summary>
    Private lStrSQL As String
    ''' <summary>
    ''' Closes the form without writing anything.
    ''' </summary>
    Private Sub cmdRevisit_Click(sender As System.Object, e As System.EventArgs) Handles cmdRevisit.Click
        Me.Close()
    End Sub

    Private Sub OPDPatientConsultation_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Reads the public fields, so lRegId and lPatientId must be assigned before the form is
        ' shown.
        ShowRegistration(lRegId, lPatientId)
    End Sub

    Private Sub OPDPatientConsultation_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        ' Fits the form into frmMain's client area: right of its menu Panel1, below PanelHeader,
        ' above Panel9.
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        ' The tab control takes the form height minus the top panel, header label, save-button
        ' panel and a 30-pixel margin. For example, 700 - 100 - 30 - 50 - 30 = 490. Every grid
        ' then copies grdDrNotes' size, so all four tabs match.
        Panel1.Width = Me.Width
        TabControl1.Width = Panel1.Width - 20
        TabControl1.Height = Me.Height - Panel1.Height - lblHdr.Height - PnlSaveButton.Height - 30
        grdDrNotes.Height = TabControl1.Height - Panel3.Height - 60
        grdDrNotes.Width = TabControl1.Width - 30
        grdRegVisit.Width = grdDrNotes.Width
        grdRegVisit.Height = grdDrNotes.Height
        grdServices.Height = grdDrNotes.Height
        grdServices.Width = grdDrNotes.Width
        grdPrescription.Height = grdDrNotes.Height
        grdPrescription.Width = grdDrNotes.Width
    End Sub
    Private Sub ShowRegistration(ByVal pRegID As Long, ByVal pPatientID As String)
        ' Any runtime error jumps to L0, which only shows the message. Labels and grids keep
        ' whatever was filled before the failure.
        On Error GoTo L0
        Dim Dt As New DataTable
        ' In MySQL, CONCAT gives NULL if any part is NULL, while CONCAT_WS on the age parts skips
        ' NULL parts. Registration is joined to patient, consultant, panel, OPD type and
        ' department.
        lStrSQL = " Select P.PatientId,P.PatientCode,CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,"
        lStrSQL += " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge, "
        lStrSQL += " P.SEX,P.PATIENTEMAIL,ADDRESS1,CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName,"
        lStrSQL += " ADDRESS2, PHONE1,d.deptName,IsNew,"
        lStrSQL += " PHONE2,MOBILENO,P.RELIGIONID,"
        lStrSQL += " P.COUNTRYID,OCCUPATION, "
        lStrSQL += " CITYNAME, R.OPDTYPEID,REFDRID,DRINCHARGEID,"
        lStrSQL += " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME,VISITTYPEID,REGAMOUNT,"
        lStrSQL += " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid ,"
        lStrSQL += " OPDTYPE,REGTIME ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,PaymentID , "
        lStrSQL += " P.FIRSTNAME,P.LASTNAME"
        lStrSQL += " from PatientMaster P,Registration R ,"
        lStrSQL += " ConsultantMaster C,PanelMaster N,OPDTYPE O,Departmentmaster d "
        lStrSQL += " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "
        ' The registration filter reads the lRegId field.
        If Val(lRegId) > 0 Then
            lStrSQL += "  And R.RegID=" & Val(lRegId) & " "
        End If
        ' The panel, consultant and OPD type lookups are each matched on the registration's branch
        ' as well as their key.
        lStrSQL += " and r.Branchid=" & Boid & " "
        lStrSQL += " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        lStrSQL += " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        lStrSQL += " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "

        Dt = objFun.GetDataTable(lStrSQL)
        ' With zero rows nothing is refreshed: the labels, grids and lConsultantId keep their
        ' earlier values.
        If Dt.Rows.Count > 0 Then
            lConsultantId = objFun.CheckNullSetValue(Dt.Rows(0).Item("DRINCHARGEID"), "N")
            lPatientId = objFun.CheckNullSetValue(Dt.Rows(0).Item("PatientID"), "N")
            lblPat.Text = objFun.CheckNullSetValue(Dt.Rows(0).Item("PatientId"), "S") & "  " & objFun.CheckNullSetValue(Dt.Rows(0).Item("Name"), "S")
            Dim PatientGenralDetail As String
            'Personal Detials
            PatientGenralDetail = objFun.MAKELONG("Name", 15, False, False) & objFun.MAKELONG(objFun.CheckNullSetValue(Dt.Rows(0).Item("Name"), "S"), 50, False, False) + vbCrLf + vbCrLf
            PatientGenralDetail = PatientGenralDetail & objFun.MAKELONG("Age/Gender", 15, False, False) & objFun.MAKELONG(objFun.CheckNullSetValue(Dt.Rows(0).Item("PAge"), "N") & "/" & objFun.CheckNullSetValue(Dt.Rows(0).Item("Sex"), "S"), 50, False, False) + vbCrLf + vbCrLf
            PatientGenralDetail = PatientGenralDetail & objFun.MAKELONG("Gardian", 15, False, False) & objFun.MAKELONG(objFun.CheckNullSetValue(Dt.Rows(0).Item("GName"), "N"), 50, False, False) + vbCrLf + vbCrLf
            PatientGenralDetail = PatientGenralDetail & objFun.MAKELONG("Mobile/Email", 15, False, False) & objFun.MAKELONG(objFun.CheckNullSetValue(Dt.Rows(0).Item("MobileNo"), "N") & "/" & objFun.CheckNullSetValue(Dt.Rows(0).Item("PATIENTEMAIL"), "S"), 50, False, False) + vbCrLf + vbCrLf
            PatientGenralDetail = PatientGenralDetail & objFun.MAKELONG("Address", 15, False, False) & objFun.MAKELONG(objFun.CheckNullSetValue(Dt.Rows(0).Item("Address1"), "N") & "/" & objFun.CheckNullSetValue(Dt.Rows(0).Item("CityName"), "S"), 50, False, False) + vbCrLf + vbCrLf
            lblPatientGeneralDt.Text = PatientGenralDetail
            ' Notes and prescriptions are requested with tag 1. This is the same value the notes
            ' and prescription dialogs receive as their OPD/IPD tag.
            ShowDrNotes(lPatientId, 1)
            ShowPatientVisits(lPatientId)
            ShowOPDServices(lPatientId)
            ShowDrPrescription(lPatientId, 1)
            ' Runs only after all four grids are filled, because it addresses columns by position.
            ' A grid with fewer columns throws here, and the error ends at L0.
            SetgridCols()
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub ShowOPDServices(ByVal pPatientID As Long)
        ' Lists every service line from all OPD headers of the patient, joined to the service name
        ' on the same branch. Column 0 is OPDID and column 1 is SERVICEID, and SetgridCols hides
        ' both.
        lStrSQL = "SELECT OH.OPDID,OD.SERVICEID,SERVICENAME,OD.RATE,OD.QUANTITY,OD.AMOUNT,OD.DISCAMT,OD.NETAMT"
        lStrSQL = lStrSQL & " FROM OPDDETAIL OD,servicemaster S,OPDHEADER OH "
        lStrSQL = lStrSQL & " WHERE OD.SERVICEID=S.SERVICEID AND OD.BRANCHID=S.BRANCHID"
        lStrSQL = lStrSQL & " And OH.OPDID=OD.OPDID AND OH.BRANCHID=OD.BRANCHID "
        lStrSQL = lStrSQL & " And OH.PatientID=" & Val(pPatientID)
        objFun.FillGridView(lStrSQL, grdServices, 0)
    End Sub
    Private Sub ShowPatientVisits(ByVal pPatientId As Long)
        ' The date comes out as dd-mm-yyyy. The join to UserMaster through C.EmpUserId keeps only
        ' visits whose doctor matches a user's EmpID.
        lStrSQL = "SELECT RegId,RegSrNo as OPDNo,DATE_FORMAT(regdate,'%d-%m-%Y') as Date,CONCAT(p.prefix ,' ',Patientname) AS Patient_Name,"
        lStrSQL = lStrSQL & " address1 as Address,d.deptname as Department,CONCAT( c.Prefix ,' ',CONSULTANTNAME) AS Dr_Name "
        lStrSQL = lStrSQL & " FROM registration  r,patientmaster p,consultantmaster c,departmentmaster d,UserMaster U"
        lStrSQL = lStrSQL & " WHERE r.patientid = p.PatientID And r.branchid = p.branchid "
        lStrSQL = lStrSQL & " And r.deptid=d.deptid and r.drinchargeid=c.consultantid"
        lStrSQL = lStrSQL & " And C.EmpUserId=U.EmpID "
        lStrSQL = lStrSQL & " And R.PatientID=" & Val(pPatientId)
        objFun.FillGridView(lStrSQL, grdRegVisit, 0)
    End Sub
    Private Sub ShowDrNotes(ByVal pPatientID As Long, ByVal pOpIDTag As Integer)
        ' Only notes of the current branch, the given tag and the given patient are listed. Column
        ' order matters: TrnID and RefID are hidden by SetgridCols.
        lStrSQL = "SELECT TrnID,RefID,NDate,NTime,Description"
        lStrSQL = lStrSQL & "  FROM drnotes "
        lStrSQL = lStrSQL & "  WHERE Branchid = " & Boid
        lStrSQL = lStrSQL & "  AND OPIPTag=" & Val(pOpIDTag) & " AND PatientID=" & Val(pPatientID)
        objFun.FillGridView(lStrSQL, grdDrNotes, 0)
    End Sub
    Private Sub ShowDrPrescription(ByVal pPatientID As Long, ByVal pOpIDTag As Integer)
        ' The prescription joins item and consultant on the same branch as the prescription row.
        ' The nine selected columns match the indices 0 to 8 that SetgridCols sets.
        lStrSQL = "Select P.TransID,  P.ItemID,PDate as Date, PTime,ItemName as Medicine,"
        lStrSQL = lStrSQL & "  NoofDays, Pridiocity, DrRemarks as Remarks,CONCAT (c.Prefix,'-',CONSULTANTNAME) AS Consultant "
        lStrSQL = lStrSQL & "   "
        lStrSQL = lStrSQL & "   FROM  "
        lStrSQL = lStrSQL & "  patientprescription P, Itemsmaster I,"
        lStrSQL = lStrSQL & "  consultantmaster C "
        lStrSQL = lStrSQL & "  WHERE p.ConsultantID=C.CONSULTANTID AND P.Branchid=C.BRANCHID"
        lStrSQL = lStrSQL & "  AND P.ItemID=I.Itemid AND P.Branchid=I.BRANCHID"
        lStrSQL = lStrSQL & "  And P.Branchid = " & Boid
        lStrSQL = lStrSQL & "  AND OPIPTag=" & Val(pOpIDTag) & " AND PatientID=" & Val(pPatientID)
        objFun.FillGridView(lStrSQL, grdPrescription, 0)
    End Sub

    ''' <summary>
    ''' Every width is a share of grdDrNotes.Width. At 1000 pixels, the notes grid gets Date 100,
    ''' Time 70 and Description 750. Services use 32 + 5 × 12 = 92 percent, and prescriptions use 90
    ''' percent.
    ''' </summary>
    Private Sub SetgridCols()
        grdDrNotes.Columns(0).Visible = False
        grdDrNotes.Columns(1).Visible = False
        grdDrNotes.Columns(2).Width = grdDrNotes.Width * 10 / 100
        grdDrNotes.Columns(3).Width = grdDrNotes.Width * 7 / 100
        grdDrNotes.Columns(4).Width = grdDrNotes.Width * 75 / 100


        grdRegVisit.Columns(0).Visible = False
        grdRegVisit.Columns(1).Width = grdDrNotes.Width * 10 / 100
        grdRegVisit.Columns(2).Width = grdDrNotes.Width * 10 / 100
        grdRegVisit.Columns(3).Width = grdDrNotes.Width * 20 / 100
        grdRegVisit.Columns(4).Width = grdDrNotes.Width * 20 / 100
        grdRegVisit.Columns(5).Width = grdDrNotes.Width * 15 / 100
        grdRegVisit.Columns(6).Width = grdDrNotes.Width * 15 / 100


        grdServices.Columns(0).Visible = False
        grdServices.Columns(1).Visible = False
        grdServices.Columns(2).Width = grdDrNotes.Width * 32 / 100
        grdServices.Columns(3).Width = grdDrNotes.Width * 12 / 100
        grdServices.Columns(4).Width = grdDrNotes.Width * 12 / 100
        grdServices.Columns(5).Width = grdDrNotes.Width * 12 / 100
        grdServices.Columns(6).Width = grdDrNotes.Width * 12 / 100
        grdServices.Columns(7).Width = grdDrNotes.Width * 12 / 100
        ' Columns 3 to 7 of the services grid are Rate, Quantity, Amount, DiscAmt and NetAmt, and
        ' they are right-aligned.
        For I = 3 To 7
            grdServices.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next


        grdPrescription.Columns(0).Visible = False
        grdPrescription.Columns(1).Visible = False
        grdPrescription.Columns(2).Width = grdDrNotes.Width * 10 / 100
        grdPrescription.Columns(3).Width = grdDrNotes.Width * 10 / 100

        grdPrescription.Columns(4).Width = grdDrNotes.Width * 20 / 100
        grdPrescription.Columns(5).Width = grdDrNotes.Width * 10 / 100
        grdPrescription.Columns(6).Width = grdDrNotes.Width * 10 / 100
        grdPrescription.Columns(7).Width = grdDrNotes.Width * 15 / 100
        grdPrescription.Columns(8).Width = grdDrNotes.Width * 15 / 100

    End Sub

    ''' <summary>
    ''' Opens the notes dialog for this doctor, patient and registration with tag 1. The grids here
    ''' are only reloaded through cmdShow.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Dim FrmNotes As New frmDrNotes
        FrmNotes.lDrId = lConsultantId
        FrmNotes.lPatientId = lPatientId
        FrmNotes.lRefId = lRegId
        FrmNotes.lOPIDTag = 1
        FrmNotes.ShowDialog()
        FrmNotes.Dispose()
    End Sub


    ''' <summary>
    ''' Reruns the whole load, so it refreshes the grids after the notes, billing or prescription
    ''' dialogs.
    ''' </summary>
    Private Sub cmdShow_Click(sender As System.Object, e As System.EventArgs) Handles cmdShow.Click
        ShowRegistration(lRegId, lPatientId)
    End Sub

    Private Sub lblPatientGeneralDt_Click(sender As System.Object, e As System.EventArgs) Handles lblPatientGeneralDt.Click

    End Sub

    ''' <summary>
    ''' Opens billing in mode 1 with the patient id placed directly in its text box.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Dim frmBill As New frmOPDBillingNew
        frmBill.Mode = 1
        frmBill.txtPatientID.Text = lPatientId
        frmBill.ShowDialog()
        frmBill.Dispose()
    End Sub

    ''' <summary>
    ''' Passes the registration id as lTrnID, along with the patient, doctor and OPD tag 1.
    ''' </summary>
    Private Sub cmdPrescription_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrescription.Click
        Dim Frm As New frmDrPrescription
        Frm.MODE = 1
        Frm.lPatientID = lPatientId
        Frm.lTrnID = lRegId
        Frm.lOPDIPDTag = 1
        Frm.lDrID = lConsultantId
        Frm.ShowDialog()
        Frm.Dispose()
    End Sub

    Private Sub cmdConsultationDone_Click(sender As System.Object, e As System.EventArgs) Handles cmdConsultationDone.Click
        ' Sets Consultationdone=1 on this registration. The message box and the close follow
        ' whatever SaveStrSqlFun does, with no check of its result here.
        lStrSQL = "Update Registration Set Consultationdone=1 Where RegID=" & lRegId
        objFun.SaveStrSqlFun(lStrSQL)
        MsgBox("Consultation Done")
        Me.Close()
    End Sub
End Class
