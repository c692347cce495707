''' <summary>
''' Displays and edits one inpatient admission for the current branch (Boid). Load fills the
''' insurance, department and doctor combos. It then calls ShowRegistration, which reads the
''' admission header and fills the tabs for doctor notes, visits, services, payments, lab payments,
''' prescriptions and rooms, and finally runs SetgridCols and CalTotals. lIPDID is shared state: the
''' caller sets it, the IPD number lookups replace it, and the loaded row rewrites it. The billing,
''' lab-order and misc-payment dialogs change data elsewhere, so after each one closes the form
''' reloads with ShowRegistration and then writes the recalculated totals with SaveIPDData. A
''' discharge tick assigns a bill number in memory, and it is stored only when SaveIPDData runs with
''' a discharge note.
''' </summary>
Public Class frmIPDDetails
    ''' <summary>
    ''' Overwritten with the loaded row's PatientID in ShowRegistration and passed to the notes,
    ''' visits and prescription lookups and dialogs.
    ''' </summary>
    Public lPatientId As Long
    ''' <summary>
    ''' Read in Load before anything else runs. Zero drops the IPDID filter in ShowRegistration, so
    ''' the first row returned for the branch is shown and its IPDID is stored back here.
    ''' </summary>
    Public lIPDID As Long
    Public lConsultantId As Long
    ''' <summary>
    ''' Set only in ChkDischarge_CheckedChanged from the next free BillNo of ipdheader.
    ''' </summary>
    Private lBillNo As Long
    ''' <summary>
    ''' Written to billSrNo by SaveIPDData. It is either read back from the stored row or built from
    ''' the current year followed by lBillNo padded by objFun.Pad to 6 characters with "0".
    ''' </summary>
    Private lBillNoStr As String
    ''' <summary>
    ''' Sums rebuilt from the grids on every CalTotals call. Nothing else writes them.
    ''' </summary>
    Private lServiceTotal As Double
    Private lServiceDisc As Double
    Private lServiceNet As Double
    Private lPaymentTotal As Double
    ''' <summary>
    ''' Shared SQL buffer that most query methods assign fresh and then extend. A method that runs
    ''' between building and executing another query would overwrite it.
    ''' </summary>
    Dim lStrSQL As String
    ''' <summary>
    ''' Header BILLDISCAMT as loaded. CalTotals and SaveIPDData use txtDiscount instead, so edits to
    ''' the textbox do not change this field.
    ''' </summary>
    Dim lBillDisc As Double
    Private Sub cmdRevisit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmIPDDetails_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Enter is replaced by the key string objFun.KeyPressed returns for the focused control
        ' and is sent with SendKeys.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub frmIPDDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Combos must hold their items before ShowRegistration sets SelectedValue on them;
        ' otherwise no matching item exists to select.
        PopulateCombo()
        ' An empty IPD number makes Resize take the branch that also positions the form.
        ' ShowRegistration fills it again from oldIPDNO when a row is found.
        txtIPDNO.Text = ""
        ShowRegistration(lIPDID)

    End Sub
    Private Sub PopulateCombo()
        lStrSQL = "Select INSURANCEID,INSURANCECOMPNAME " & _
            " From InsuranceMaster " & _
            "Where Branchid=" & Boid
        objFun.FillCombo(lStrSQL, tcInsurance, "INSURANCECOMPNAME", "INSURANCEID")
        lStrSQL = " Select DEPTID,DEPTNAME From DEPARTMENTMASTER Where Branchid=" & Boid & " "
        lStrSQL += " Order by  DEPTNAME"
        objFun.FillCombo(lStrSQL, tcDept, "DEPTNAME", "DEPTID")
        ' Leaves no department shown as chosen until ShowRegistration selects the admission's
        ' department.
        tcDept.Text = ""
        ' The first doctor list covers every in-use consultant of the branch. PopulateConsultant
        ' narrows it to one department later.
        lStrSQL = " Select ConsultantId,ConsultantName,c.deptid,DeptName From ConsultantMaster c,departmentmaster D "
        lStrSQL += "  Where c.deptid=d.deptid and c.branchid=d.branchid and c.Branchid=" & Boid & " and c.notinuse=0 "
        lStrSQL += "  Order by  ConsultantName"
        objFun.FillCombo(lStrSQL, tcDr, "ConsultantName", "ConsultantId")
    End Sub
    Private Sub tcDept_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tcDept.LostFocus
        ' A non-positive value from Val leaves the current doctor list untouched.
        If (Val(tcDept.SelectedValue) > 0) Then
            PopulateConsultant(Val(tcDept.SelectedValue))
        End If
    End Sub
    Private Sub PopulateConsultant(ByVal pDeptId As Long)
        ' This local hides the shared lStrSQL field, so this query does not disturb the shared
        ' buffer.
        Dim lStrSQL As String
        lStrSQL = " Select ConsultantId,ConsultantName,c.deptid,DeptName From ConsultantMaster c,departmentmaster D "
        lStrSQL += "  Where c.deptid=d.deptid and c.branchid=d.branchid and c.Branchid=" & Boid & " and c.notinuse=0 "
        lStrSQL += "  And c.DEPTID=" & Val(pDeptId)
        lStrSQL += "  Order by  ConsultantName"
        objFun.FillCombo(lStrSQL, tcDr, "ConsultantName", "ConsultantId")
    End Sub
    Private Sub frmIPDDetails_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' With no admission loaded, the form fills the main window's area right of Panel1 and
        ' below the header. Once an IPD number is shown, only the height is recomputed.
        If Len(txtIPDNO.Text) = 0 Then
            Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
            Me.Width = frmMain.Width - frmMain.Panel1.Width
            Me.Left = frmMain.Panel1.Width
            Me.Top = frmMain.PanelHeader.Height
        Else
            Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height
        End If

        Panel1.Width = Me.Width
        TabControl1.Width = Panel1.Width - 20
        ' The tab control gets what is left after the header panels, plus a 30 margin. For
        ' example, a form height of 700 with Panel1 200, lblHdr 30 and PnlSaveButton 50 leaves
        ' 390.
        TabControl1.Height = Me.Height - Panel1.Height - lblHdr.Height - PnlSaveButton.Height - 30
        ' grdDrNotes is the reference size. Every other tab grid copies it, and SetgridCols
        ' derives most column widths from its width.
        grdDrNotes.Height = TabControl1.Height - Panel3.Height - 60
        grdDrNotes.Width = TabControl1.Width - 30
        grdRegVisit.Width = grdDrNotes.Width
        grdRegVisit.Height = grdDrNotes.Height
        grdServices.Height = grdDrNotes.Height
        grdServices.Width = grdDrNotes.Width
        grdPrescription.Height = grdDrNotes.Height
        grdPrescription.Width = grdDrNotes.Width
        grdPayments.Width = grdDrNotes.Width
        grdPayments.Height = grdDrNotes.Height
    End Sub
    Private Sub ShowRegistration(ByVal pRegID As Long)
        ' Any runtime error, including one from a null admission date below, skips the remaining
        ' steps and shows its description.
        On Error GoTo L0
        Dim lst As String
        Dim ldt As New DataTable
        ' Uses comma joins across six tables, so an admission with no matching panel, consultant,
        ' IPD type or department row returns nothing. IName comes from a subquery, so a missing
        ' insurance row still returns the admission.
        lst = " Select P.PatientId,P.PatientCode,CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME," & _
                              " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge, " & _
                              " P.SEX,P.PATIENTEMAIL,ADDRESS1,CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName," & _
                       " ADDRESS2, PHONE1,d.deptName, " & _
                       " PHONE2,MOBILENO,P.RELIGIONID," & _
                       " P.COUNTRYID,OCCUPATION, " & _
                       " CITYNAME,  REFDRID,DRINCHARGEID," & _
                       " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME," & _
                       " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid , " & _
                       " oldIPDNO,IPDID,IPDDATE,ADMISSIONDATE,  " & _
                                " P.FIRSTNAME,P.LASTNAME," & _
                       " ( Select INSURANCECOMPNAME FROM insurancemaster I WHERE I.INSURANCEID=R.InsuranceID and I.branchid=R.Branchid) as IName,DISCHARGEFLAG,  " & _
                       "  billno,billsrno,ifnull(billdate,'Null') as BillDate,ifnull(discharged,'Null') as discharged,billtime,DISCHARGETIME,  " & _
                       " dischargeNote,R.INSURANCEID,BILLDISCAMT" & _
                       " from PatientMaster P,ipdheader R ," & _
                       " ConsultantMaster C,PanelMaster N,IPDTYPE O,Departmentmaster d " & _
                       " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "
        ' Only a positive ID narrows the query to a single admission.
        If Val(lIPDID) > 0 Then
            lst += "  And R.IPDID=" & Val(lIPDID) & " "
        End If
        lst += " and r.Branchid=" & Boid & " "
        lst += " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID " & _
                      " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID " & _
                      " AND R.IPDTYPE=O.IPDTYPEID AND R.BRANCHID=O.BRANCHID  "
        ldt = objFun.GetDataTable(lst)
        ' With no row, every control keeps whatever it showed before, including data from a
        ' previously loaded admission.
        If ldt.Rows.Count > 0 Then
            ' Bill and discharge fields are loaded only for a discharged admission. Otherwise they
            ' keep their previous contents.
            If objFun.CheckNullSetValue(ldt.Rows(0).Item("DISCHARGEFLAG"), "S") = "Y" Then
                objFun.CheckNullSetValue(ldt.Rows(0).Item("INSURANCEID"), "N")
                ' The bill number must be filled before ChkDischarge is ticked. The CheckedChanged
                ' handler exits when the bill number is positive, so a stored bill skips the
                ' discharge prompt. A stored bill number of zero would bring the prompt up.
                txtBillNo.Text = objFun.CheckNullSetValue(ldt.Rows(0).Item("billno"), "N")
                lBillNoStr = objFun.CheckNullSetValue(ldt.Rows(0).Item("billsrno"), "N")
                ChkDischarge.Checked = True
                tcInsurance.SelectedValue = objFun.CheckNullSetValue(ldt.Rows(0).Item("INSURANCEID"), "N")
                txtDischargeNote.Text = objFun.CheckNullSetValue(ldt.Rows(0).Item("dischargeNote"), "S")
                dtpkBillDate.Value = objFun.CheckNullSetValue(ldt.Rows(0).Item("billdate"), "D")
                dtpkDischargeDate.Value = objFun.CheckNullSetValue(ldt.Rows(0).Item("discharged"), "D")
            End If
            ' The discount is loaded whether or not the patient is discharged, because CalTotals
            ' subtracts it from every balance.
            lBillDisc = objFun.CheckNullSetValue(ldt.Rows(0).Item("BILLDISCAMT"), "N")
            txtDiscount.Text = lBillDisc
            tcDept.SelectedValue = objFun.CheckNullSetValue(ldt.Rows(0).Item("deptid"), "N")
            tcDr.SelectedValue = objFun.CheckNullSetValue(ldt.Rows(0).Item("DRINCHARGEID"), "N")
            ' Assigned without a null check, so a null date raises an error that jumps to L0.
            dtpkIPDDate.Value = ldt.Rows(0).Item("IPDDate")
            dtpkAdmissionDate.Value = ldt.Rows(0).Item("ADMISSIONDATE")
            lConsultantId = objFun.CheckNullSetValue(ldt.Rows(0).Item("DRINCHARGEID"), "N")
            lPatientId = objFun.CheckNullSetValue(ldt.Rows(0).Item("PatientID"), "N")
            ' Replaces the caller's ID with the row's own. This matters when the form was opened
            ' with zero.
            lIPDID = objFun.CheckNullSetValue(ldt.Rows(0).Item("IPDID"), "N")
            txtIPDNO.Text = (objFun.CheckNullSetValue(ldt.Rows(0).Item("oldIPDNO"), "S"))
            Dim lPatientStr As String
            ' Each label is padded with MAKELONG to 60 and each value to 50, and a blank line
            ' separates the pairs.
            lPatientStr = objFun.MAKELONG("Name", 60, False, False) + objFun.MAKELONG(objFun.CheckNullSetValue(ldt.Rows(0).Item("Name"), "S"), 50, False, False) + vbCrLf + vbCrLf
            lPatientStr += objFun.MAKELONG("Age/Gender", 60, False, False) + objFun.MAKELONG(objFun.CheckNullSetValue(ldt.Rows(0).Item("PAge"), "N") & "/" & objFun.CheckNullSetValue(ldt.Rows(0).Item("Sex"), "S"), 50, False, False) + vbCrLf + vbCrLf
            lPatientStr += objFun.MAKELONG("Gardian", 60, False, False) + objFun.MAKELONG(objFun.CheckNullSetValue(ldt.Rows(0).Item("GName"), "N"), 50, False, False) + vbCrLf + vbCrLf
            lPatientStr += objFun.MAKELONG("Mobile/Email", 60, False, False) + objFun.MAKELONG(objFun.CheckNullSetValue(ldt.Rows(0).Item("MobileNo"), "N") & "/" & objFun.CheckNullSetValue(ldt.Rows(0).Item("PATIENTEMAIL"), "S"), 50, False, False) + vbCrLf + vbCrLf
            lPatientStr += objFun.MAKELONG("Address", 60, False, False) + objFun.MAKELONG(objFun.CheckNullSetValue(ldt.Rows(0).Item("Address1"), "N") & "/" & objFun.CheckNullSetValue(ldt.Rows(0).Item("CityName"), "S"), 50, False, False) + vbCrLf + vbCrLf
            lPatientStr += objFun.MAKELONG("Panel", 60, False, False) + objFun.MAKELONG(objFun.CheckNullSetValue(ldt.Rows(0).Item("PANELNAME"), "N"), 50, False, False) + vbCrLf + vbCrLf
            lPatientStr += objFun.MAKELONG("Department", 60, False, False) + objFun.MAKELONG(objFun.CheckNullSetValue(ldt.Rows(0).Item("deptName"), "N"), 50, False, False) + vbCrLf + vbCrLf
            lPatientStr += objFun.MAKELONG("Dr. Incharge", 60, False, False) + objFun.MAKELONG(objFun.CheckNullSetValue(ldt.Rows(0).Item("CNAME"), "N"), 50, False, False) + vbCrLf + vbCrLf
            lPatientStr += objFun.MAKELONG("Insurance", 60, False, False) + objFun.MAKELONG(objFun.CheckNullSetValue(ldt.Rows(0).Item("IName"), "N"), 50, False, False) + vbCrLf + vbCrLf
            lblPatientGeneralDt.Text = lPatientStr
            ' Tag 1 is the same value this form passes as the OP/IP tag to the notes and
            ' prescription dialogs.
            ShowDrNotes(lPatientId, 1)
            ShowPatientVisits(lPatientId)
            ' Receives the IPD ID even though the parameter is named pPatientID.
            ShowIPDServices(lIPDID)
            ShowIPDPayments(lIPDID)
            ShowIPDLabPayments(lIPDID)
            ShowDrPrescription(lPatientId, 1)
            ShowIPDRoomDetails(lIPDID)
            ' The grids are filled first, then SetgridCols sizes the columns it expects by index.
            ' CalTotals runs last because it reads cell values from the filled grids.
            SetgridCols()
            CalTotals()

        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    Private Sub ShowIPDServices(ByVal pPatientID As Long)
        On Error GoTo L0
        grdServices.Columns.Clear()
        lStrSQL = "SELECT OH.OPDID,OD.SERVICEID,SERVICENAME,OD.RATE,OD.QUANTITY,OD.AMOUNT,OD.DISCAMT,OD.NETAMT"
        ' PaymentDetail is joined in, so only service lines tied to a payment that is not
        ' cancelled ('C' or null status) appear.
        lStrSQL += " FROM IPDDETAIL OD,servicemaster S,IPDHEADER OH,PaymentDetail PD "
        lStrSQL += " WHERE OD.SERVICEID=S.SERVICEID AND OD.BRANCHID=S.BRANCHID"
        lStrSQL += " And OH.IPDID=OD.IPDID AND OH.BRANCHID=OD.BRANCHID "
        lStrSQL += " And OD.PAYMENTID=PD.PAYMENTID AND OD.BRANCHID=PD.BRANCHID"
        lStrSQL += " AND (PD.CANCELSTATUS<>'C' OR PD.CANCELSTATUS is null) "
        lStrSQL += " And OH.IPDID=" & Val(pPatientID)
        ' Column order matters elsewhere. SetgridCols hides indexes 0–1, and CalTotals sums
        ' indexes 5, 6 and 7 as amount, discount and net.
        objFun.FillGridView(lStrSQL, grdServices, 0)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    Private Sub ShowIPDPayments(ByVal pIPDID As Long)
        On Error GoTo L0
        ' Rows come from code only. Under Mono a row added while the grid shows its new-row line
        ' takes that line's place and misses the image columns inserted below, and painting it fails.
        grdPayments.AllowUserToAddRows = False
        grdPayments.Columns.Clear()
        ' Eight columns are created but only seven are named. The two image columns inserted at 7
        ' and 8 push the unnamed one to index 9.
        grdPayments.ColumnCount = 8
        grdPayments.Columns(0).Name = "TrnID"
        grdPayments.Columns(1).Name = "PaymentID"
        grdPayments.Columns(2).Name = "Receipt No"
        grdPayments.Columns(3).Name = "Date"
        grdPayments.Columns(4).Name = "Amount"
        grdPayments.Columns(5).Name = "Mode"
        grdPayments.Columns(6).Name = "Remarks"

        lStrSQL = "SELECT TransID,PaymentID,OLDRECEIPTNO AS ReceiptNo,RECEIPTDATE AS PaymentDate,"
        lStrSQL += " ( case "
        ' Refund-type payments are negated, so a refund of 500 shows as -500 and reduces the paid
        ' total that CalTotals sums from column 4.
        lStrSQL += " when P.PaymentTypeId=" & lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
        lStrSQL += " "
        lStrSQL += " pytType AS PayMode,PYTREMARKS as Payment_Remarks"
        lStrSQL += " FROM paymentdetail P,Paymentmode PM "
        ' Lab payments (IPDLabBilling=1) go to the LAB tab; CalTotals adds them to the paid total.
        lStrSQL += "    WHERE P.PaymentModeID = PM.PytModeID and (IPDLabBilling=0 or IPDLabBilling is null) "
        lStrSQL += " AND (P.CANCELSTATUS<>'C' OR P.CANCELSTATUS is null) "
        ' TransID holds the IPD ID for payments made against an admission.
        lStrSQL += " AND TransID=" & Val(pIPDID)
        Dim ldt(0) As DataTable
        ldt(0) = objFun.GetDataTable(lStrSQL)
        If ldt(0).Rows.Count > 0 Then
            For i = 0 To ldt(0).Rows.Count - 1
                ' Fills columns 0–6. Cell 1 (PaymentID) drives the View and Print actions, and
                ' cell 4 (Amount) feeds CalTotals.
                grdPayments.Rows.Add(ldt(0).Rows(i)("TransID"), ldt(0).Rows(i)("PaymentID"), ldt(0).Rows(i)("ReceiptNo"), ldt(0).Rows(i)("PaymentDate"), ldt(0).Rows(i)("Amount"), ldt(0).Rows(i)("PayMode"), ldt(0).Rows(i)("Payment_Remarks"))
            Next
        End If
        Dim btnColumn As New DataGridViewImageColumn
        btnColumn.HeaderText = "View"
        btnColumn.Name = "View"
        btnColumn.Image = My.Resources.editOk
        btnColumn.FillWeight = 80

        btnColumn.MinimumWidth = 4
        btnColumn.Width = 40
        btnColumn.ImageLayout = DataGridViewImageCellLayout.Zoom
        ' Index 7 must match the View check in grdPayments_CellContentClick.
        grdPayments.Columns.Insert(7, btnColumn)
        grdPayments.Columns(7).DisplayIndex = 7
        Dim btnColumnPRINT As New DataGridViewImageColumn
        btnColumnPRINT.HeaderText = "Print"
        btnColumnPRINT.Name = "Print"
        btnColumnPRINT.Image = My.Resources.print
        btnColumnPRINT.FillWeight = 80

        btnColumnPRINT.MinimumWidth = 4
        btnColumnPRINT.Width = 40
        btnColumnPRINT.ImageLayout = DataGridViewImageCellLayout.Zoom
        ' Index 8 must match the Print check in grdPayments_CellContentClick.
        grdPayments.Columns.Insert(8, btnColumnPRINT)
        grdPayments.Columns(8).DisplayIndex = 8
        objFun.SetGridFormatting(grdPayments, 0, 0)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    Private Sub ShowIPDLabPayments(ByVal pIPDID As Long)
        On Error GoTo L0
        Dim cmdImage As DataGridViewImageColumn
        tgLabPayments.Columns.Clear()

        lStrSQL = "SELECT TransID,PaymentID,OLDRECEIPTNO AS ReceiptNo,RECEIPTDATE AS PaymentDate,"
        lStrSQL += " ( case "
        lStrSQL += " when P.PaymentTypeId=" & lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
        lStrSQL += " "
        lStrSQL += " pytType AS PayMode,PYTREMARKS as Payment_Remarks"
        lStrSQL += " FROM paymentdetail P,Paymentmode PM "
        ' Only lab payments are selected. They show on their own tab, and CalTotals adds them
        ' after the payment label total is set.
        lStrSQL += " WHERE P.PaymentModeID = PM.PytModeID  and IPDLabBilling=1 "
        lStrSQL += " AND TransID=" & Val(pIPDID)
        ' FillGridView builds the columns from the query, so the seven selected fields occupy
        ' indexes 0–6 before the image column goes in at 7.
        objFun.FillGridView(lStrSQL, tgLabPayments, 0)
        cmdImage = New DataGridViewImageColumn
        cmdImage.Name = "Image"
        cmdImage.DataPropertyName = "Data"
        cmdImage.HeaderText = "Image"
        cmdImage.Image = My.Resources.edit
        cmdImage.ImageLayout = DataGridViewImageCellLayout.Zoom
        tgLabPayments.Columns.Insert(7, cmdImage)
        tgLabPayments.Columns(7).DisplayIndex = 7
        Exit Sub
' Errors here are shown in a message.
L0:
        MsgBox(Err.Description)
    End Sub
    Private Sub ShowPatientVisits(ByVal pPatientId As Long)
        ' Lists every registration of the patient. The date comes back as day-month-year text, so
        ' it sorts as a string, not as a date.
        lStrSQL = "SELECT RegId,RegSrNo as OPDNo,DATE_FORMAT(regdate,'%d-%m-%Y') as Date,CONCAT(p.prefix ,' ',Patientname) AS Patient_Name,"
        lStrSQL += " address1 as Address,d.deptname as Department,CONCAT( c.Prefix ,' ',CONSULTANTNAME) AS Dr_Name "
        lStrSQL += " FROM registration  r,patientmaster p,consultantmaster c,departmentmaster d,UserMaster U"
        lStrSQL += " WHERE r.patientid = p.PatientID And r.branchid = p.branchid "
        lStrSQL += " And r.deptid=d.deptid and r.drinchargeid=c.consultantid"
        ' The inner join to UserMaster drops visits whose consultant has no matching employee
        ' user.
        lStrSQL += " And C.EmpUserId=U.EmpID "
        lStrSQL += " And R.PatientID=" & Val(pPatientId)
        objFun.FillGridView(lStrSQL, grdRegVisit, 0)
    End Sub
    Private Sub ShowDrNotes(ByVal pPatientID As Long, ByVal pOpIDTag As Integer)
        lStrSQL = "SELECT TrnID,RefID,NDate,NTime,Description"
        lStrSQL += "  FROM drnotes "
        lStrSQL += "  WHERE Branchid = " & Boid
        lStrSQL += "  AND OPIPTag=" & Val(pOpIDTag) & " AND PatientID=" & Val(pPatientID)
        objFun.FillGridView(lStrSQL, grdDrNotes, 0)
    End Sub

    Private Sub ShowIPDRoomDetails(ByVal pIPDID As Long)
        ' Days counts whole calendar days from the admission date to now, and AMOUNT is rate times
        ' days. A rate of 1200 over 3 days gives 3600. Every bed row uses the header's IPDDATE,
        ' not its own start date.
        lStrSQL = "  SELECT R.RoomId,HunitName as 'Block',roomtype as 'Room Type',RoomName as 'Room / Bed No',I.IPDDATE as 'Admission Date',roomrate as Rate,DATEDIFF(NOW(),I.IPDDATE) AS Days,"
        lStrSQL += "  roomrate*DATEDIFF(NOW(),I.IPDDATE) AS AMOUNT"
        lStrSQL += "  FROM roommaster r,hospitalunits h,roomtypemaster rt,ipdheader i,IPDROOMDETAIL IR"
        lStrSQL += "  WHERE r.wingid=h.hunitId AND r.branchid=h.branchid"
        lStrSQL += "  AND r.roomtypeid=rt.roomtypeid AND r.branchid=rt.branchid"
        lStrSQL += "  AND IR.bedid=r.roomid AND IR.branchid=r.branchid"
        lStrSQL += "  AND IR.IPDID=I.IPDID AND IR.BRANCHID=I.BRANCHID"
        lStrSQL += "  And i.Branchid = " & Boid
        lStrSQL += "  AND i.IPDID=" & Val(pIPDID)
        objFun.FillGridView(lStrSQL, tgWard, 0)
    End Sub
    Private Sub ShowDrPrescription(ByVal pPatientID As Long, ByVal pOpIDTag As Integer)
        lStrSQL = "Select P.TransID,  P.ItemID,PDate as Date, PTime,ItemName as Medicine,"
        lStrSQL += "  NoofDays, Pridiocity, DrRemarks as Remarks,CONCAT (c.Prefix,'-',CONSULTANTNAME) AS Consultant "
        lStrSQL += "   "
        lStrSQL += "   FROM  "
        lStrSQL += "  patientprescription P, Itemsmaster I,"
        lStrSQL += "  consultantmaster C "
        lStrSQL += "  WHERE p.ConsultantID=C.CONSULTANTID AND P.Branchid=C.BRANCHID"
        lStrSQL += "  AND P.ItemID=I.Itemid AND P.Branchid=I.BRANCHID"
        lStrSQL += "  And P.Branchid = " & Boid
        lStrSQL += "  AND OPIPTag=" & Val(pOpIDTag) & " AND PatientID=" & Val(pPatientID)
        objFun.FillGridView(lStrSQL, grdPrescription, 0)
    End Sub
    Private Sub SetgridCols()
        ' Errors are ignored line by line, so a grid with fewer columns than indexed here keeps
        ' its other settings.
        On Error Resume Next
        grdDrNotes.Columns(0).Visible = False
        grdDrNotes.Columns(1).Visible = False
        ' Widths are percentages of grdDrNotes' width. With a width of 1000, this column gets 100.
        grdDrNotes.Columns(2).Width = (grdDrNotes.Width * 10) / 100
        grdDrNotes.Columns(3).Width = (grdDrNotes.Width * 7) / 100
        grdDrNotes.Columns(4).Width = (grdDrNotes.Width * 75) / 100
        grdPayments.Columns(0).Visible = False
        grdPayments.Columns(1).Visible = False
        grdPayments.Columns(2).Width = (grdDrNotes.Width * 15) / 100
        grdPayments.Columns(3).Width = (grdDrNotes.Width * 18) / 100
        grdPayments.Columns(4).Width = (grdDrNotes.Width * 15) / 100
        grdPayments.Columns(5).Width = (grdDrNotes.Width * 15) / 100
        grdPayments.Columns(6).Width = (grdDrNotes.Width * 25) / 100
        grdPayments.Columns(7).Width = (grdDrNotes.Width * 5) / 100
        tgLabPayments.Columns(0).Visible = False
        tgLabPayments.Columns(1).Visible = False
        ' The lab payments and ward grids are sized from their own width, not grdDrNotes'.
        tgLabPayments.Columns(2).Width = (tgLabPayments.Width * 15) / 100
        tgLabPayments.Columns(3).Width = (tgLabPayments.Width * 18) / 100
        tgLabPayments.Columns(4).Width = (tgLabPayments.Width * 15) / 100
        tgLabPayments.Columns(5).Width = (tgLabPayments.Width * 15) / 100
        tgLabPayments.Columns(6).Width = (tgLabPayments.Width * 25) / 100
        tgLabPayments.Columns(7).Width = (tgLabPayments.Width * 5) / 100

        grdRegVisit.Columns(0).Visible = False
        grdRegVisit.Columns(1).Width = (grdDrNotes.Width * 10) / 100
        grdRegVisit.Columns(2).Width = (grdDrNotes.Width * 10) / 100
        grdRegVisit.Columns(3).Width = (grdDrNotes.Width * 20) / 100
        grdRegVisit.Columns(4).Width = (grdDrNotes.Width * 20) / 100
        grdRegVisit.Columns(5).Width = (grdDrNotes.Width * 15) / 100
        grdRegVisit.Columns(6).Width = (grdDrNotes.Width * 15) / 100

        grdServices.Columns(0).Visible = False
        grdServices.Columns(1).Visible = False
        grdServices.Columns(2).Width = (grdDrNotes.Width * 32) / 100
        grdServices.Columns(3).Width = (grdDrNotes.Width * 12) / 100
        grdServices.Columns(4).Width = (grdDrNotes.Width * 12) / 100
        grdServices.Columns(5).Width = (grdDrNotes.Width * 12) / 100
        grdServices.Columns(6).Width = (grdDrNotes.Width * 12) / 100
        grdServices.Columns(7).Width = (grdDrNotes.Width * 12) / 100
        ' Right-aligns the rate, quantity, amount, discount and net columns.
        For i = 3 To 7
            grdServices.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        grdPrescription.Columns(0).Visible = False
        grdPrescription.Columns(1).Visible = False
        grdPrescription.Columns(2).Width = (grdDrNotes.Width * 10) / 100
        grdPrescription.Columns(3).Width = (grdDrNotes.Width * 10) / 100
        grdPrescription.Columns(4).Width = (grdDrNotes.Width * 20) / 100
        grdPrescription.Columns(5).Width = (grdDrNotes.Width * 10) / 100
        grdPrescription.Columns(6).Width = (grdDrNotes.Width * 10) / 100
        grdPrescription.Columns(7).Width = (grdDrNotes.Width * 15) / 100
        grdPrescription.Columns(8).Width = (grdDrNotes.Width * 15) / 100
        tgWard.Columns(0).Visible = False
        tgWard.Columns(1).Width = (tgWard.Width * 18) / 100
        tgWard.Columns(2).Width = (tgWard.Width * 15) / 100
        tgWard.Columns(3).Width = (tgWard.Width * 15) / 100
        tgWard.Columns(4).Width = (tgWard.Width * 15) / 100
        tgWard.Columns(5).Width = (tgWard.Width * 15) / 100
        tgWard.Columns(6).Width = (tgWard.Width * 10) / 100
        tgWard.Columns(7).Width = (tgWard.Width * 10) / 100

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Passes the admission's consultant, patient and IPD IDs with tag 1. The notes grid is not
        ' refetched when the dialog closes.
        Dim lfrm As New frmDrNotes
        lfrm.lDrId = lConsultantId
        lfrm.lPatientId = lPatientId
        lfrm.lRefId = lIPDID
        lfrm.lOPIDTag = 1
        lfrm.ShowDialog()
        lfrm.Dispose()
    End Sub

    Private Sub cmdShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdShow.Click
        Dim lStr As String
        ' Doubles backslashes and single quotes so the typed number stays inside the quoted
        ' literal.
        lStr = "'" & Replace(Replace(Trim(txtIPDNO.Text), "\", "\\"), "'", "''") & "'"
        ' Searches only for numbers longer than three characters. The length is measured before
        ' trimming.
        If Len(txtIPDNO.Text) > 3 Then
            lIPDID = Val(objFun.FindField("IPDHeader", "IPDID", "OldIPDNo", lStr))
            ShowRegistration(lIPDID)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim lfrm As New frmIPDBilling
        ' Runs the billing dialog for regular (non-lab) services.
        lfrm.IsLabBilling = 0
        lfrm.Mode = 1
        lfrm.lIPDID = lIPDID
        lfrm.ShowDialog()
        lfrm.Dispose()
        ' The form reloads first so that CalTotals refreshes the total textboxes. SaveIPDData then
        ' writes those figures. Saving first would store the totals from before the dialog.
        ShowRegistration(lIPDID)
        SaveIPDData()
    End Sub

    Private Sub cmdPrescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrescription.Click
        Dim lfrm As New frmDrPrescription
        lfrm.MODE = frmMode.AddRecord
        lfrm.lPatientID = lPatientId
        lfrm.lTrnID = lIPDID
        lfrm.lOPDIPDTag = 1
        lfrm.lDrID = lConsultantId
        lfrm.ShowDialog()
        lfrm.Dispose()
    End Sub

    Private Sub cmdPrintReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintReceipt.Click
        On Error GoTo L0
        ' Needs a selected payment row. With none, the error goes to L0 and nothing happens.
        PdfReports.PrintHtmlIPDReceipt(lIPDID, grdPayments.SelectedRows(0).Cells(1).Value, 0)
        Exit Sub
L0:
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim lfrm As New frmIPDMiscPayment
        lfrm.Mode = 1
        lfrm.lPaymentTrans = "IPD"
        lfrm.lTransID = lIPDID
        lfrm.ShowDialog()
        lfrm.Dispose()
        ShowRegistration(lIPDID)
        SaveIPDData()
    End Sub

    Private Sub txtIPDNO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPDNO.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter searches with no length check. An unmatched number gives whatever
            ' FindFieldbyQuery returns, and that value is then loaded.
            lIPDID = objFun.FindFieldbyQuery("Select IPDID From IPDHeader Where OldIPDNO='" & Replace(Replace(Trim(txtIPDNO.Text), "\", "\\"), "'", "''") & "'")
            ShowRegistration(lIPDID)
        End If
    End Sub

    Private Sub txtIPDNO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPDNO.TextChanged

    End Sub

    Private Sub ChkDischarge_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkDischarge.CheckedChanged
        ' Once a bill number exists, ticking or unticking does nothing.
        If Val(txtBillNo.Text) > 0 Then Exit Sub
        If MsgBox("Sure to Discharge the Patient" & vbCrLf & "With this action Bill details shall be generated", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Setting the same value raises no further CheckedChanged, so the handler does not run
            ' again.
            ChkDischarge.Checked = True
            ' The number is only reserved in memory. It reaches ipdheader when SaveIPDData runs
            ' with a discharge note, so two forms asking before either saves can get the same
            ' number.
            lBillNo = objFun.GetNextIdbyTable("BillNo", "ipdheader", "")
            txtBillNo.Text = lBillNo
            lBillNoStr = Year(Now.Date) & objFun.Pad(lBillNo, 6, "L", "0")
        Else
            Exit Sub
        End If
    End Sub

    Private Sub dtpkChqDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpkBillDate.ValueChanged

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub
    ''' <summary>
    ''' Balance is service net minus all payments minus the discount. With net 5000, payments 3000,
    ''' lab payments 500 and a discount of 200, the balance is 1300, shown as "Balance". With
    ''' payments of 5000 instead, it is -700, shown as "Refund".
    ''' </summary>
    Private Sub CalTotals()
        Dim p As Integer
        lServiceTotal = 0
        lPaymentTotal = 0
        lServiceTotal = 0
        lServiceDisc = 0
        lServiceNet = 0

        ' AllowUserToAddRows is off on grdPayments, so every row counted here holds real data.
        For i = 0 To grdPayments.Rows.Count - 1
            lPaymentTotal += Val(grdPayments.Rows(i).Cells(4).Value)
        Next
        For p = 0 To grdServices.Rows.Count - 1
            lServiceTotal += Val(grdServices.Rows(p).Cells(5).Value)
            lServiceDisc += Val(grdServices.Rows(p).Cells(6).Value)
            lServiceNet += Val(grdServices.Rows(p).Cells(7).Value)
        Next
        lblServiceTotal.Text = "Total : " & objFun.FCurrency(lServiceTotal)
        lblServiceDisc.Text = "Total : " & objFun.FCurrency(lServiceDisc)
        lblServiceNet.Text = "Total : " & objFun.FCurrency(lServiceNet)
        ' The payment tab total is set before lab payments are added, so it covers only non-lab
        ' payments while txtTotalPaid covers both.
        lblPytTotal.Text = "Total : " & objFun.FCurrency(lPaymentTotal)
        For i = 0 To tgLabPayments.Rows.Count - 1
            lPaymentTotal += Val(tgLabPayments.Rows(i).Cells(4).Value)
        Next


        txtTotalPaid.Text = objFun.FCurrency(lPaymentTotal)

        txtTotalDue.Text = objFun.FCurrency(lServiceNet)

        ' A balance of exactly zero falls into the "Refund" label.
        txtBalance.Text = lServiceNet - lPaymentTotal - Val(txtDiscount.Text)
        If Val(txtBalance.Text) > 0 Then
            Label5.Text = "Balance"
        Else
            Label5.Text = "Refund"
        End If
        txtBalance.Text = objFun.FCurrency(txtBalance.Text)


        ' The total textboxes are read-only results. They are changed only here and read back by
        ' SaveIPDData.
        txtTotalDue.Enabled = False
        txtTotalPaid.Enabled = False
        txtBalance.Enabled = False
    End Sub

    Private Sub cmdNewVisit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNewVisit.Click
        SaveIPDData()
    End Sub

    Private Sub SaveIPDData()
        ' The totals are read from the formatted textboxes and converted back with CurConv, so
        ' CalTotals must have run for the saved figures to match the grids.
        lStrSQL = "Update ipdheader set IPDAmt=" & objFun.CurConv(txtTotalDue.Text) & ""
        lStrSQL += ",PAIDAMT=" & objFun.CurConv(txtTotalPaid.Text) & ",BILLDISCAMT=" & Val(txtDiscount.Text) & ","
        lStrSQL += " IPDBALAMT=" & objFun.CurConv(txtBalance.Text) & ", InsuranceID=" & Val(tcInsurance.SelectedValue) & ","
        lStrSQL += " IPDDate='" & Format(dtpkIPDDate.Value, DateFormatMySqlSave) & "',AdmissionDate='" & Format(dtpkAdmissionDate.Value, DateFormatMySqlSave) & "',"
        lStrSQL += " DRINCHARGEID=" & Val(tcDr.SelectedValue) & ", Deptid=" & Val(tcDept.SelectedValue) & ""
        ' A discharge needs a non-empty note. Without one, the whole update is skipped, not just
        ' the discharge fields.
        If ChkDischarge.Checked Then
            If Len(Trim(txtDischargeNote.Text)) = 0 Then
                MsgBox("Discharge note not defined" & vbCrLf & "Information shall not be saved")
                Exit Sub
            End If
            ' Bill serial, number and date are written only together with the discharge.
            ' DISCHARGEFLAG 'Y' is what makes ShowRegistration load them back.
            lStrSQL += " ,billSrNo='" & lBillNoStr & "', billno=" & Val(txtBillNo.Text) & ",BillDate='" & Format(dtpkBillDate.Value, DateFormatMySqlSave) & "',"
            lStrSQL += " billtime='" & Format(dtpkBillTime.Value, "HH:mm") & "', Discharged='" & Format(dtpkDischargeDate.Value, DateFormatMySqlSave) & "',"
            ' The note is escaped the same way as the IPD number searches.
            lStrSQL += "  DischargeNote='" & Replace(Replace(Trim(txtDischargeNote.Text), "\", "\\"), "'", "''") & "', DISCHARGETIME='" & Format(dtpkDischargeTime.Value, "HH:mm") & "',DISCHARGEFLAG='Y'  "
        End If
        lStrSQL += "  Where IPDID = " & lIPDID & " And Branchid = " & Boid
        objFun.SaveStrSqlFun(lStrSQL)
        ' Reloading here means the dialog handlers that call ShowRegistration before SaveIPDData
        ' load the admission twice.
        ShowRegistration(lIPDID)
        MsgBox("IPD information updated", MsgBoxStyle.Information)
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        PdfReports.PrintHtmlIPDBill(lIPDID, 0)
    End Sub

    Private Sub txtDiscount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDiscount.LostFocus
        ' Recalculates the balance for display only. The new discount is stored when SaveIPDData
        ' next runs.
        CalTotals()
    End Sub

    Private Sub grdPayments_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPayments.CellContentClick
        On Error GoTo L0
        Dim lfrm As frmIPDBilling
        ' Column 7 is the View image column and column 8 is Print. A header click has row index
        ' -1, raises an error, and is silently dropped at L0.
        If e.ColumnIndex = 7 Then
            ' A zero or blank PaymentID opens nothing.
            If Val(grdPayments.Rows(e.RowIndex).Cells(1).Value) > 0 Then
                lfrm = New frmIPDBilling
                lfrm.Mode = frmMode.ShowRecord
                lfrm.lPaymentID = Val(grdPayments.Rows(e.RowIndex).Cells(1).Value)
                lfrm.lIPDID = lIPDID
                lfrm.ShowDialog()
                lfrm.Dispose()
            End If
        ElseIf e.ColumnIndex = 8 Then
            PdfReports.PrintHtmlIPDReceipt(lIPDID, Val(grdPayments.Rows(e.RowIndex).Cells(1).Value), 0)
        ElseIf e.ColumnIndex = 0 Then
            MsgBox("Please referes the data")
        End If
        Exit Sub
L0:
    End Sub

    Private Sub cmdRefund_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRefund.Click
        Dim lfrm As New frmOPDREFUND
        ' Opens the refund dialog preset for IPD with this admission's trimmed number and the
        ' number field locked. The form does not reload afterwards.
        lfrm.opdIPD.Checked = True
        lfrm.txtOPDNo.Text = Trim(txtIPDNO.Text)
        lfrm.txtOPDNo.Enabled = False
        lfrm.ShowDialog()
        lfrm.Dispose()

    End Sub

    Private Sub cmdBalPyt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBalPyt.Click
        ' Same dialog setup as Button3, but without the reload and save afterwards, so totals here
        ' stay stale until the next reload.
        Dim lfrm As New frmIPDMiscPayment
        lfrm.Mode = 1
        lfrm.lPaymentTrans = "IPD"
        lfrm.lTransID = lIPDID
        lfrm.ShowDialog()
        lfrm.Dispose()
    End Sub

    Private Sub cmdLabOrder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLabOrder.Click
        Dim lfrm As New frmIPDBilling
        lfrm.Mode = 1
        lfrm.lIPDID = lIPDID
        ' Lab billing mode. Payments it records carry IPDLabBilling=1 and appear on the lab
        ' payments tab after the reload.
        lfrm.IsLabBilling = 1

        lfrm.ShowDialog()
        lfrm.Dispose()

        ShowRegistration(lIPDID)
        SaveIPDData()
    End Sub

End Class
