''' <summary>
''' IPD: advance bookings, admissions, the IPD lists, IPD details (update, discharge, bill), charges,
''' lab orders and payments with their receipt and bill PDFs, and the unit/ward/room masters.
''' </summary>
<Collection("App")>
Public Class IpdTests
    Public Sub New()
        App.Start()
    End Sub

    ''' <summary>
    ''' Writes through the program's objFun on the UI thread, as the forms do.
    ''' </summary>
    Private Shared Sub Exec(ByVal sql As String)
        Ui.Run(Sub() objFun.SaveStrSqlFun(sql))
    End Sub

    ''' <summary>
    ''' Returns the first cell of the first row as text, so a database null reads as an empty string
    ''' and a number reads in its plain ToString form.
    ''' </summary>
    Private Shared Function Value(ByVal sql As String) As String
        Return Convert.ToString(App.Rows(sql).Rows(0)(0))
    End Function

    ''' <summary>Calls a control's protected On... method, as the user's key, click or focus change does.</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        ' The method is looked up by name and by the exact runtime type of e. A KeyEventArgs
        ' therefore finds OnKeyUp(KeyEventArgs), and protected members inherited from the
        ' control's base classes are found as well. A wrong name leaves GetMethod returning
        ' Nothing, and the Invoke then throws.
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    Private Shared Function RowOf(ByVal grid As DataGridView, ByVal text As String) As DataGridViewRow
        ' Returns the first row with any cell whose text equals text exactly. First throws when no
        ' row matches, which fails the test.
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) Convert.ToString(c.Value) = text))
    End Function

    ''' <summary>Clicks the cell in column of the first row showing text.</summary>
    Private Shared Sub ClickRow(ByVal grid As DataGridView, ByVal column As Integer, ByVal text As String)
        ' The cell content click is raised at the given column of the matched row's index, as a
        ' click on a link or button cell would be.
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(column, RowOf(grid, text).Index))
    End Sub

    Private Shared Sub Pick(ByVal combo As ComboBox, ByVal text As String)
        ' FindStringExact gives -1 for an item the combo lacks, which clears the selection instead
        ' of failing. A misspelled item therefore shows up later, as a missing or wrong saved
        ' value.
        combo.SelectedIndex = combo.FindStringExact(text)
    End Sub

    ''' <summary>Types in a box that opens frmSearchSingleItem on a key, and picks name there.</summary>
    Private Shared Sub Search(ByVal box As TextBox, ByVal name As String)
        ' The handler is registered before typing, because the key on box opens
        ' frmSearchSingleItem modally. Inside the picker, a key is raised on its name box, the row
        ' showing name is made current, and Enter picks it.
        Ui.OnDialog(Of frmSearchSingleItem)(Sub(s)
                                                Raise(s.txtName, "OnKeyUp", New KeyEventArgs(Keys.S))
                                                s.DataGridView2.CurrentCell = RowOf(s.DataGridView2, name).Cells(1)
                                                Raise(s.DataGridView2, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                            End Sub)
        ' Only the first three letters are typed, so name needs at least three characters. For
        ' example, "Ipd Dressing" types "Ipd", and the picker then chooses the full name.
        box.Text = name.Substring(0, 3)
        Raise(box, "OnKeyUp", New KeyEventArgs(Keys.A))
    End Sub

    ''' <summary>The text of the PDF the next frmPDFViewer shows.</summary>
    Private Shared Function PdfText(ByVal print As Action) As String
        Dim path = ""
        ' The viewer's path box names the PDF file. The handler must be in place before print
        ' runs, because the viewer opens during it.
        Ui.OnDialog(Of frmPDFViewer)(Sub(v) path = v.txtFilePath.Text)
        Ui.Run(print)
        Return PdfFile(path)
    End Function

    Private Shared Function PdfFile(ByVal path As String) As String
        ' pdftotext writes the text to standard output because of the "-" argument, and the path
        ' is quoted for spaces. ReadToEnd returns once the process closes its output, and
        ' pdftotext must be on the PATH.
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & path & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return p.StandardOutput.ReadToEnd()
    End Function

    ''' <summary>Fills a new patient's booking: Mr. Ipd lastName of age, with General's Duty Doctor as doctor, referrer and surgeon.</summary>
    Private Shared Sub FillBooking(ByVal f As frmIPDAdvanceReg, ByVal mobile As String, ByVal lastName As String, ByVal age As String)
        f.txtMobile.Text = mobile
        Pick(f.tcPreFix, "Mr.")
        f.txtFirstName.Text = "Ipd"
        f.txtLastName.Text = lastName
        f.txtAgeY.Text = age
        Pick(f.cmbSex, "Male")
        Pick(f.cmbGradian, "S/o")
        f.txtGName.Text = "Ipd Senior"
        f.txtAdd.Text = "Ward Road"
        Pick(f.tcDept, "General")
        Pick(f.tcDr, "Duty Doctor")
        Pick(f.tcReferedBy, "Duty Doctor")
        Pick(f.tcSurgion, "Duty Doctor")
    End Sub

    ''' <summary>A new patient's booking is listed; a patient of another branch with the same mobile number is not offered for it.</summary>
    <Fact>
    Public Sub AdvanceBookingForANewPatientIsListedAsPending()
        ' A branch 2 patient with the mobile number the booking will use. The lookup must not
        ' offer this patient.
        Exec("Insert into patientmaster (PatientID,PREFIX,PatientName,AGEYRS,SEX,MobileNo,BRANCHID) Values (9171901,'Mr.','Ipd Elsewhere',60,'M',9171000001,2)")
        Dim list = CType(App.OpenMenu("btnIPD", "Advance Admission"), frmIPDAdvRegList)
        ' The picker handler cancels if a picker appears. The list stays empty when none is shown,
        ' which is what the test expects.
        Dim offered = PatientsOffered(False)
        Ui.OnDialog(Of frmIPDAdvanceReg)(Sub(f)
                                             FillBooking(f, "9171000001", "Booked", "40")
                                             ' Leaving the mobile box triggers the patient lookup
                                             ' by number, as tabbing away would.
                                             Raise(f.txtMobile, "OnLostFocus", EventArgs.Empty)
                                             ' The other branch's patient is not offered.
                                             Assert.Empty(offered)
                                             ' The IPD type Emergency is saved as IPDTYPE 2, as
                                             ' the check on the saved row below shows.
                                             Pick(f.tcIPDType, "Emergency")
                                             f.dtpkBookDate.Value = Today.AddDays(3)
                                             f.Button1.PerformClick()
                                         End Sub)
        ' The number is told after the form has closed: the harness closes such a box by answering it.
        Ui.Answer("Advance Registration Number", DialogResult.OK)
        Dim shown = Ui.Run(Function()
                               ' cmdNewVisit opens the booking form, which the handlers above fill
                               ' and save. cmdShow then reloads the list.
                               list.cmdNewVisit.PerformClick()
                               list.cmdShow.PerformClick()
                               ' One cell of the list joins age, prefix and name, so the booking
                               ' is found by "40 Mr. Ipd Booked".
                               Dim row = RowOf(list.DataGridView1, "40 Mr. Ipd Booked")
                               Return {row.Cells(4).Value, row.Cells(6).Value, row.Cells(7).Value, row.Cells(8).Value}
                           End Function)
        ' Cells 4, 6, 7 and 8 hold the book date in dd-MM-yyyy, the mobile number, the department
        ' and the doctor with a "Dr. " prefix.
        Assert.Equal({Today.AddDays(3).ToString("dd-MM-yyyy"), "9171000001", "General", "Dr. Duty Doctor"}, shown)
        Dim booking = App.Rows("Select A.ADVREGSRNO,A.IPDID,A.IPDTYPE,P.PatientName,P.PatientID From ipdadvreg A,patientmaster P Where A.PatientID=P.PatientID And P.MobileNo='9171000001'")
        ' A new booking is saved with IPDID 0 and, for Emergency, IPDTYPE 2.
        Assert.Equal({"Ipd Booked", "0", "2"}, {booking.Rows(0)("PatientName"), booking.Rows(0)("IPDID").ToString(), booking.Rows(0)("IPDTYPE").ToString()})
        ' The new patient's id comes from the counter registrations and admissions draw theirs from, so no two patients share one.
        Assert.Equal(CompanyCode & Value("Select EmpID From idcontrol").PadLeft(4, "0"c), booking.Rows(0)("PatientID").ToString())
        ' The message shows "ADv" and then the serial from its 4th character. For example, a
        ' serial of "Adv09169" is told as "ADv09169".
        Assert.Contains(Ui.Messages, Function(m) m.Contains("Advance Registration Number ADv" & Mid(booking.Rows(0)("ADVREGSRNO"), 4)))
    End Sub

    ''' <summary>A new booking gets the form's checks; without a name nothing is saved.</summary>
    <Fact>
    Public Sub AdvanceBookingWithoutANameIsNotSaved()
        Dim list = CType(App.OpenMenu("btnIPD", "Advance Admission"), frmIPDAdvRegList)
        Ui.OnDialog(Of frmIPDAdvanceReg)(Sub(f)
                                             f.txtMobile.Text = "9171000002"
                                             ' A save with only a mobile number must be refused,
                                             ' with the message that the name is missing.
                                             f.Button1.PerformClick()
                                         End Sub)
        ' A save would tell its number after the form has closed, in a box only an answer closes.
        Ui.Answer("Advance Registration Number", DialogResult.OK)
        Ui.Run(Sub() list.cmdNewVisit.PerformClick())
        Assert.Contains(Ui.Messages, Function(m) m.Contains("Patient Name Not Specified"))
        ' The mobile number is compared as a number. A count of 0 shows that no patient was
        ' created by the refused save.
        Assert.Equal("0", Value("Select count(*) From patientmaster Where MobileNo=9171000002"))
    End Sub

    ''' <summary>A booking opened for edit shows its patient and IPD type and is saved again under its own id and number, with its dates, doctors, department and IPD type.</summary>
    <Fact>
    Public Sub AdvanceBookingOpenedForEditKeepsItsNumberAndData()
        Exec("Insert into patientmaster (PatientID,PREFIX,FirstName,LastName,PatientName,AGEYRS,SEX,MobileNo,BRANCHID) Values (9169001,'Mr.','Ipd','Edited','Ipd Edited',50,'M',9169000001,1)")
        ' A stored booking with IPDTYPE 2, department 2, doctors 1 and fixed dates. The edit must
        ' write these values back unchanged.
        Exec("Insert into ipdadvreg (ADVREGID,ADVREGNO,ADVREGDATE,BOOKDATE,PatientID,REFDRID,CONSULTANTID,SURGIONID,deptid,Branchid,ADVREGSRNO,IPDID,IPDTYPE) Values (9169001,9169,'2026-01-05','2026-01-20',9169001,1,1,1,2,1,'Adv09169',0,2)")
        Ui.OnDialog(Of frmIPDAdvanceReg)(Sub(f)
                                             Assert.Equal("Ipd Edited", f.txtFirstName.Text & " " & f.txtLastName.Text)
                                             Assert.Equal("Emergency", f.tcIPDType.Text)
                                             f.Button1.PerformClick()
                                         End Sub)
        Ui.Answer("Advance Registration Number", DialogResult.OK)
        ' frmMode 2 with lIPDID set to the booking's ADVREGID brings up that booking, which the
        ' handler checks and saves.
        Ui.Run(Sub() Call New frmIPDAdvanceReg With {.frmMode = 2, .lIPDID = 9169001}.ShowDialog())
        ' The fields are joined in the order inserted above. Any field the edit resets or
        ' renumbers breaks the string, as would a second row, since group_concat would join it
        ' with a comma.
        Assert.Equal("9169|Adv09169|2026-01-05|2026-01-20|9169001|1|1|1|2|2", Value("Select group_concat(concat_ws('|',ADVREGNO,ADVREGSRNO,ADVREGDATE,BOOKDATE,PatientID,REFDRID,CONSULTANTID,SURGIONID,deptid,IPDTYPE)) From ipdadvreg Where ADVREGID=9169001"))
    End Sub

    ''' <summary>A save that fails (an age too large for a number) is undone and told; the next save books the patient.</summary>
    <Fact>
    Public Sub AdvanceBookingSavesAfterAFailedSave()
        Ui.OnDialog(Of frmIPDAdvanceReg)(Sub(f)
                                             ' An age of 20 digits makes the first save fail. The
                                             ' second save, with age 40, must book the patient
                                             ' once.
                                             FillBooking(f, "9169000002", "Retried", "99999999999999999999")
                                             f.Button1.PerformClick()
                                             f.txtAgeY.Text = "40"
                                             f.Button1.PerformClick()
                                         End Sub)
        Ui.Answer("Advance Registration Number", DialogResult.OK)
        Ui.Run(Sub() Call New frmIPDAdvanceReg().ShowDialog())
        Assert.Contains(Ui.Messages, Function(m) m.Contains("overflow"))
        ' Exactly one booking and one patient for the number show that the failed save left
        ' neither behind.
        Assert.Equal("1|1", Value("Select concat_ws('|',count(*),count(distinct P.PatientID)) From ipdadvreg A,patientmaster P Where A.PatientID=P.PatientID And P.MobileNo='9169000002'"))
    End Sub

    ''' <summary>The admission's consultant, surgeon, referrer, IPD type, panel and room.</summary>
    Private Shared Sub FillAdmission(ByVal f As frmIPDAddmission, ByVal room As String)
        Pick(f.tcDept, "General")
        Pick(f.tcDr, "Duty Doctor")
        Pick(f.tcSurgion, "Duty Doctor")
        Pick(f.tcReferedBy, "Duty Doctor")
        Pick(f.tcIPDType, "General")
        Pick(f.tcPanel, "General")
        ' The room is picked through frmSearchSingleItem after typing its first three letters.
        Search(f.txtRoomNo, room)
    End Sub

    ''' <summary>frmIPDAddmission admits a booked patient found by mobile number and a new one, and edits an admission.</summary>
    <Fact>
    Public Sub BookedAndNewPatientsAreAdmittedToTheirRoomsAndAnAdmissionIsEdited()
        ' Two free rooms with rates 1200 and 800. The booked patient goes to the first room and
        ' the walk-in to the second.
        Exec("Insert into roommaster (ROOMID,ROOMNAME,ROOMRATE,NOTINUSE,BRANCHID) Values (9172001,'Ipd Room 21',1200,0,1),(9172002,'Ipd Room 22',800,0,1)")
        Exec("Insert into patientmaster (PatientID,PREFIX,FirstName,LastName,PatientName,AGEYRS,SEX,MobileNo,GPREGIX,GARDIANNAME,ADDRESS1,BRANCHID) Values (9172001,'Mrs.','Ipd','Mother','Ipd Mother',30,'F',9172000001,'W/o','Ipd Father','Ward Road',1)")
        ' A pending booking (IPDID 0) for the patient. The admission must link to this booking and
        ' write its own IPDID back into it.
        Exec("Insert into ipdadvreg (ADVREGID,ADVREGNO,PatientID,CONSULTANTID,deptid,Branchid,IPDID) Values (9172001,9172001,9172001,1,1,1,0)")
        ' A branch 2 patient with the same mobile number, which the picker must not list.
        Exec("Insert into patientmaster (PatientID,PREFIX,PatientName,AGEYRS,SEX,MobileNo,BRANCHID) Values (9172901,'Mrs.','Ipd Elsewhere',60,'F',9172000001,2)")
        Dim f = CType(App.OpenMenu("btnIPD", "IPD Admission"), frmIPDAddmission)
        ' This time the picker selects the highlighted patient, so the form fills from the booked
        ' patient.
        Dim offered = PatientsOffered()
        Ui.Answer("IPD Number", DialogResult.OK)
        Ui.Run(Sub()
                   ' Leaving the mobile box looks the number up.
                   f.txtMobile.Focus()
                   f.txtMobile.Text = "9172000001"
                   f.txtFirstName.Focus()
                   Assert.Equal("Ipd Mother", f.txtFirstName.Text & " " & f.txtLastName.Text)
                   ' "FeMale" is spelled as the combo lists it.
                   Pick(f.cmbSex, "FeMale")
                   FillAdmission(f, "Ipd Room 21")
                   f.Button1.PerformClick()
               End Sub)
        ' Only this branch's patient with the number is offered.
        Assert.Equal({"9172001"}, offered)
        Dim booked = App.Rows("Select IPDID,ROOMID,AdvRegID,OLDIPDNO From ipdheader Where PatientID=9172001").Rows(0)
        Assert.Equal({"9172001", "9172001"}, {booked("ROOMID").ToString(), booked("AdvRegID").ToString()})
        Assert.Equal(booked("IPDID").ToString(), Value("Select IPDID From ipdadvreg Where ADVREGID=9172001"))
        ' The room line stores the room's id as both SERVICEID and BEDID, at the room's rate of
        ' 1200.
        Assert.Equal("9172001|9172001|1200.00", Value("Select concat_ws('|',SERVICEID,BEDID,Rate) From ipdroomdetail Where IPDID=" & booked("IPDID").ToString()))
        ' The message has two spaces before "Generated".
        Assert.Contains("IPD Number " & booked("OLDIPDNO").ToString() & "  Generated", Ui.Messages)

        Dim list = CType(App.OpenMenu("btnIPD", "Admitted Patients"), frmIPDPatientList)
        Ui.OnDialog(Of frmIPDAddmission)(Sub(n)
                                             ' A mobile number no patient has, so the form saves a
                                             ' new patient with the details typed below.
                                             n.txtMobile.Text = "9172000002"
                                             Pick(n.tcPreFix, "Mr.")
                                             n.txtFirstName.Text = "Ipd"
                                             n.txtLastName.Text = "Walkin"
                                             n.txtAgeY.Text = "52"
                                             Pick(n.cmbSex, "Male")
                                             Pick(n.cmbGradian, "S/o")
                                             n.txtGName.Text = "Ipd Elder"
                                             n.txtAdd.Text = "Mill Road"
                                             FillAdmission(n, "Ipd Room 22")
                                             n.Button1.PerformClick()
                                         End Sub)
        Ui.Answer("IPD Number", DialogResult.OK)
        Ui.Run(Sub() list.cmdNewVisit.PerformClick())
        ' The newest header for the walk-in is taken. AdvRegID 0 shows that it is linked to no
        ' booking.
        Dim walkin = App.Rows("Select I.ROOMID,I.AdvRegID From ipdheader I,patientmaster P Where I.PatientID=P.PatientID And P.MobileNo=9172000002 And P.PatientName='Ipd Walkin' Order by I.IPDID desc").Rows(0)
        Assert.Equal({"9172002", "0"}, {walkin("ROOMID").ToString(), walkin("AdvRegID").ToString()})

        ' The booked admission, made two days ago, is edited from the list: its room, date and booking stay.
        Exec("Update ipdheader Set IPDDATE=IPDDATE - interval 2 day Where PatientID=9172001")
        ' The edit form must open with the admitted room. Only the sex and the age are changed
        ' before saving.
        Ui.OnDialog(Of frmIPDAddmission)(Sub(n)
                                             Assert.Equal("Ipd Room 21", n.txtRoomNo.Text)
                                             Pick(n.cmbSex, "FeMale")
                                             n.txtAgeY.Text = "31"
                                             n.Button1.PerformClick()
                                         End Sub)
        Ui.Answer("IPD Number", DialogResult.OK)
        Ui.Run(Sub()
                   list.cmdShow.PerformClick()
                   ' Clicking column 9 of the patient's row opens the admission for edit, through
                   ' the handler above.
                   ClickRow(list.DataGridView1, 9, "30 Mrs. Ipd Mother")
               End Sub)
        Dim edited = App.Rows("Select AGEYRS,ROOMID,AdvRegID,IPDDATE From ipdheader Where PatientID=9172001")
        ' The edit must update the one header row in place, keep the date two days back, keep the
        ' room and the booking, and add no second room line.
        Assert.Equal(1, edited.Rows.Count)
        Assert.Equal({"31", "9172001", "9172001", Today.AddDays(-2).ToString("d")}, {edited.Rows(0)("AGEYRS").ToString(), edited.Rows(0)("ROOMID").ToString(), edited.Rows(0)("AdvRegID").ToString(), CDate(edited.Rows(0)("IPDDATE")).ToString("d")})
        Assert.Equal("1", Value("Select count(*) From ipdroomdetail Where SERVICEID=9172001 And IPDID=" & booked("IPDID").ToString()))
    End Sub

    ''' <summary>An admission of a new patient today as frmIPDAddmission saves one, numbered "IPD" &amp; id.</summary>
    Private Shared Sub Admit(ByVal id As Long, ByVal name As String)
        ' The id serves as the patient id, the mobile number, the IPDID and the IPDNO. OLDIPDNO is
        ' "IPD" followed by the id, which is the number typed in IPD Details.
        Exec("Insert into patientmaster (PatientID,PREFIX,PatientName,AGEYRS,SEX,MobileNo,GPREGIX,GARDIANNAME,ADDRESS1,CITYNAME,BRANCHID) Values (" & id & ",'Mr.','" & name & "',45,'M'," & id & ",'S/o','Ipd Parent','Ward Road','Ludhiana',1)")
        Exec("Insert into ipdheader (IPDID,IPDNO,OLDIPDNO,IPDDATE,ADMISSIONDATE,IPDTIME,PatientID,AGEYRS,REFDRID,PANELID,DRINCHARGEID,SURGIONID,BRANCHID,IPDTYPE,deptid,INSURANCEID,DISCHARGEFLAG,cFyID) Values (" & id & "," & id & ",'IPD" & id & "',CURDATE(),CURDATE(),'10:00'," & id & ",45,1,1,1,1,1,1,1,1,'N',1)")
    End Sub

    ''' <summary>Opens IPD › IPD Details and brings up the case whose IPD number is typed in, as Enter does.</summary>
    Private Shared Function OpenDetails(ByVal ipdNo As String) As frmIPDDetails
        Dim d = CType(App.OpenMenu("btnIPD", "IPD Details"), frmIPDDetails)
        Ui.Run(Sub()
                   d.txtIPDNO.Text = ipdNo
                   ' Enter in the IPD number box loads the case. The number must match an
                   ' OLDIPDNO, such as "IPD9174001".
                   Raise(d.txtIPDNO, "OnKeyDown", New KeyEventArgs(Keys.Enter))
               End Sub)
        Return d
    End Function

    ''' <summary>Presses a function key in frmMain and returns the form it shows.</summary>
    Private Shared Function FKey(ByVal key As Keys) As Form
        Return Ui.Run(Function()
                          ' Invokes frmMain's private KeyDown handler with frmMain as the sender,
                          ' as a key press in the window would. The form left in the content panel
                          ' is returned.
                          GetType(frmMain).GetMethod("frmMain_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(MainForm, {MainForm, New KeyEventArgs(key)})
                          Return CType(MainForm.PanelContenar.Tag, Form)
                      End Function)
    End Function

    <Fact>
    Public Sub AdmittedRegisterAndDischargedListsOpenTheCaseOfTheRowClicked()
        Admit(9173001, "Ipd Listed")
        Admit(9173002, "Ipd Gone")
        ' Marks the second case as discharged and billed today. It must leave the admitted list
        ' and appear in the discharged list.
        Exec("Update ipdheader Set DISCHARGEFLAG='Y',billno=9173002,billdate=CURDATE(),discharged=CURDATE() Where IPDID=9173002")
        Dim opened As New List(Of String)
        ' One handler per click below. Each records the IPD number that the opened details form
        ' shows.
        For i = 1 To 3
            Ui.OnDialog(Of frmIPDDetails)(Sub(d) opened.Add(d.txtIPDNO.Text))
        Next
        ' F4 shows the admitted list and F6 the discharged list.
        Dim admitted = CType(FKey(Keys.F4), frmIPDPatientList)
        Dim register = CType(App.OpenMenu("btnIPD", "IPD Register"), frmIPDRegister)
        Dim discharged = CType(FKey(Keys.F6), frmIPDDischargedPatients)
        Ui.Run(Sub()
                   ' Cell 3 joins age, prefix and name. The discharged case must not be among the
                   ' admitted.
                   Assert.False(admitted.DataGridView1.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells(3).Value) = "45 Mr. Ipd Gone"))
                   ClickRow(admitted.DataGridView1, 8, "45 Mr. Ipd Listed")
                   ClickRow(register.DataGridView1, 12, "IPD9173001")
                   ' The register lists both cases, with "Discharged" in column 12 for the
                   ' discharged one.
                   Assert.Equal("Discharged", RowOf(register.DataGridView1, "IPD9173002").Cells(12).Value)
                   Assert.False(discharged.DataGridView1.Rows.Cast(Of DataGridViewRow).Any(Function(r) CStr(r.Cells(1).Value) = "IPD9173001"))
                   ClickRow(discharged.DataGridView1, 12, "IPD9173002")
               End Sub)
        ' The admitted list and the register open the first case, and the discharged list opens
        ' the second, in the order clicked.
        Assert.Equal({"IPD9173001", "IPD9173001", "IPD9173002"}, opened)
    End Sub

    <Fact>
    Public Sub IpdCaseFoundByItsNumberIsUpdatedAndDischargedWithABillNumberOnlyWithANote()
        Admit(9174001, "Ipd Details")
        Dim d = OpenDetails("IPD9174001")
        ' The discharge confirmation is answered Yes.
        Ui.Answer("Sure to Discharge", DialogResult.Yes)
        Dim billNo = Ui.Run(Function()
                                Assert.Contains("Mr.-Ipd Details", d.lblPatientGeneralDt.Text)
                                d.txtDiscount.Text = "150"
                                ' Leaving the discount box applies the 150 discount, as tabbing
                                ' away would.
                                Raise(d.txtDiscount, "OnLostFocus", EventArgs.Empty)
                                d.ChkDischarge.Checked = True
                                ' The first save, with discharge ticked but no note, must save
                                ' nothing, so the discount in the database stays 0.00.
                                d.cmdNewVisit.PerformClick()
                                Assert.Equal("0.00", Value("Select BILLDISCAMT From ipdheader Where IPDID=9174001"))
                                d.txtDischargeNote.Text = "Ipd recovered"
                                d.cmdNewVisit.PerformClick()
                                Return d.txtBillNo.Text
                            End Function)
        Dim row = App.Rows("Select BILLDISCAMT,IPDBALAMT,DISCHARGEFLAG,billno,billsrno,dischargeNote From ipdheader Where IPDID=9174001").Rows(0)
        ' With no charges, the 150 discount leaves a balance of -150.00. billsrno is the year
        ' followed by the bill number padded to six digits; for example, bill number "12" gives
        ' the year then "000012".
        Assert.Equal({"150.00", "-150.00", "Y", billNo, Today.Year & billNo.PadLeft(6, "0"c), "Ipd recovered"}, row.ItemArray.Select(Function(v) v.ToString()).ToArray())
        ' The first message is skipped. The rest must be the refusal for the missing note, then
        ' the update notice.
        Assert.Equal({"Discharge note not defined" & vbCrLf & "Information shall not be saved", "IPD information updated"}, Ui.Messages.Skip(1))
    End Sub

    <Fact>
    Public Sub ChargesWithAndWithoutPaymentAndLabTestsArePostedToTheCase()
        Admit(9175001, "Ipd Billed")
        ' The IPD rates are 500 and 120. The second service's department 2 is what posts it as a
        ' lab test (TRANSNAME LAB, IPDLabBilling 1) in the check below.
        Exec("Insert into servicemaster (SERVICEID,SERVICENAME,OPDRate,IPDRate,deptid,NOTINUSE,BRANCHID) Values (9175001,'Ipd Dressing',400,500,1,0,1),(9175002,'Ipd Blood Sugar',100,120,2,0,1)")
        Dim d = OpenDetails("IPD9175001")
        ' First charge: 2 × 500 = 1000, with no payment.
        Ui.OnDialog(Of frmIPDBilling)(Sub(b)
                                          Search(b.txtName, "Ipd Dressing")
                                          b.txtQty.Text = "2"
                                          b.txtRate.Text = "500"
                                          b.cmdAdd.PerformClick()
                                          b.cmdSave.PerformClick()
                                      End Sub)
        ' Second charge: one at 300, paid 299.50 in cash, so a fraction is left unpaid.
        Ui.OnDialog(Of frmIPDBilling)(Sub(b)
                                          Search(b.txtName, "Ipd Dressing")
                                          b.txtRate.Text = "300"
                                          b.cmdAdd.PerformClick()
                                          b.Button4.PerformClick()
                                          Pick(b.ComboBox1, "Cash")
                                          b.txtPytPaidAmt.Text = "299.50"
                                          b.cmdAddtoGrid.PerformClick()
                                          b.cmdPaid.PerformClick()
                                          b.cmdSave.PerformClick()
                                      End Sub)
        Ui.OnDialog(Of frmIPDBilling)(Sub(b)
                                          Search(b.txtName, "Ipd Blood Sugar")
                                          b.txtRate.Text = "120"
                                          b.cmdAdd.PerformClick()
                                          b.cmdSave.PerformClick()
                                      End Sub)
        ' Button1 on the diagnosis tab opens the billing form twice, consuming the first two
        ' handlers. The lab order button on the lab tab opens the third.
        Ui.Run(Sub()
                   d.TabControl1.SelectedTab = d.tabDiagnosis
                   d.Button1.PerformClick()
                   d.Button1.PerformClick()
                   d.TabControl1.SelectedTab = d.tgLab
                   d.cmdLabOrder.PerformClick()
               End Sub)
        ' Each charge line is joined to its payment row. Ordering by PAYMENTID lists them in the
        ' order they were saved.
        Dim lines = App.Rows("Select concat_ws('|',D.SERVICEID,D.quantity,D.NETAMT,P.PaidAmount,P.TRANSNAME,P.IPDLabBilling) From ipddetail D,paymentdetail P Where D.PaymentID=P.PAYMENTID And D.IPDID=9175001 Order by P.PAYMENTID")
        ' The payment with a fraction is saved as typed, not rounded.
        Assert.Equal({"9175001|2.00|1000.00|0.00|IPD|0", "9175001|1.00|300.00|299.50|IPD|0", "9175002|1.00|120.00|0.00|LAB|1"}, lines.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        ' The charges are 1000 + 300 + 120 = 1420. With 299.50 paid, the balance is 1420 - 299.50
        ' = 1120.50.
        Assert.Equal("1420.00|299.50|1120.50", Value("Select concat_ws('|',IPDAmt,PAIDAMT,IPDBALAMT) From ipdheader Where IPDID=9175001"))
    End Sub

    <Fact>
    Public Sub AdvancePaymentNeedsRemarksAndIsPaidAgainstTheCase()
        Admit(9176001, "Ipd Payer")
        Dim d = OpenDetails("IPD9176001")
        Ui.OnDialog(Of frmIPDMiscPayment)(Sub(p)
                                              Pick(p.ComboBox1, "Cash")
                                              ' Two cash rows, 2000 and 150.75, must add up to
                                              ' 2150.75 in the grid total.
                                              p.txtPytPaidAmt.Text = "2000"
                                              p.cmdAddtoGrid.PerformClick()
                                              p.txtPytPaidAmt.Text = "150.75"
                                              p.cmdAddtoGrid.PerformClick()
                                              Assert.Equal("2150.75", p.txtGrdPytTotal.Text)
                                              ' The first Paid click, with no remarks, must be
                                              ' refused. The second, after remarks are typed,
                                              ' posts the payment.
                                              p.cmdPaid.PerformClick()
                                              p.txtPaymentRemarks.Text = "Ipd advance"
                                              p.cmdPaid.PerformClick()
                                          End Sub)
        Ui.Run(Sub()
                   d.TabControl1.SelectedTab = d.TabPage2
                   ' Button3 on the payments tab opens the payment form, which the handler above
                   ' fills.
                   d.Button3.PerformClick()
               End Sub)
        ' An amount with a fraction is paid as typed, not rounded.
        Assert.Equal("150.75|1|IPD|Ipd advance,2000.00|1|IPD|Ipd advance", Value("Select group_concat(concat_ws('|',PaidAmount,PAYMENTMODEID,TRANSNAME,PYTREMARKS) Order by PaidAmount) From paymentdetail Where TransID=9176001"))
        ' With no charges, the 2150.75 paid leaves a balance of -2150.75.
        Assert.Equal("2150.75|-2150.75", Value("Select concat_ws('|',PAIDAMT,IPDBALAMT) From ipdheader Where IPDID=9176001"))
        Assert.Equal({"Payment Remarks not given", "Payment Posted ", "IPD information updated"}, Ui.Messages)
    End Sub

    ''' <summary>The payment receipt and the final bill print to PDFs that hold the case's data.</summary>
    <Fact>
    Public Sub ReceiptAndFinalBillPdfsHoldTheCasesPaymentAndCharges()
        Admit(9177001, "Ipd Printed")
        Exec("Insert into servicemaster (SERVICEID,SERVICENAME,IPDRate,deptid,NOTINUSE,BRANCHID) Values (9177001,'Ipd Plaster',750,1,0,1)")
        ' The case has one charge of 750 and one receipt of 600. With the bill discount of 50, the
        ' header balance is 750 - 600 - 50 = 100.
        Exec("Insert into ipddetail (IPDID,IPDDATE,BRANCHID,SERVICEID,quantity,Rate,AMOUNT,NETAMT,CONSULTANTID,PaymentId) Values (9177001,CURDATE(),1,9177001,1,750,750,750,1,9177001)")
        Exec("Insert into paymentdetail (TransID,PAYMENTTYPEID,PAYMENTMODEID,PaidAmount,PAYMENTID,RECEIPTNO,OLDReceiptNo,receiptdate,userid,BRANCHID,TRANSNAME,IPDLabBilling) Values (9177001,1,1,600,9177001,9177001,'R9177001',CURDATE(),1,1,'IPD',0)")
        Exec("Update ipdheader Set DISCHARGEFLAG='Y',billno=9177001,billdate=CURDATE(),discharged=CURDATE(),IPDAmt=750,PAIDAMT=600,IPDBALAMT=100,BILLDISCAMT=50 Where IPDID=9177001")
        Dim d = OpenDetails("IPD9177001")
        Dim receipt = PdfText(Sub()
                                  d.TabControl1.SelectedTab = d.TabPage2
                                  d.grdPayments.Rows(0).Selected = True
                                  d.cmdPrintReceipt.PerformClick()
                              End Sub)
        ' The final bill is printed from the details form. The same bill is then printed from the
        ' discharged list's row, and both texts must match exactly.
        Dim bill = PdfText(Sub() d.cmdPrint.PerformClick())
        Dim list = CType(FKey(Keys.F6), frmIPDDischargedPatients)
        ' Clicking column 13 of the case's row in the discharged list prints the bill.
        Dim listed = PdfText(Sub() ClickRow(list.DataGridView1, 13, "IPD9177001"))
        For Each part In {"IPD9177001", "Mr. Ipd Printed", "Ipd Plaster", "750.00", "600.00"}
            Assert.Contains(part, receipt)
            Assert.Contains(part, bill)
        Next
        Assert.Contains("R9177001", receipt)
        ' \s+ lets pdftotext put any spacing or line break between the label and the amount.
        Assert.Matches("Balance\(if any\)\s+100.00", bill)
        ' The amount in words is the Net Amount, after the bill discount.
        Assert.Contains("Rupees Seven Hundred Only", bill)
        Assert.Equal(bill, listed)
    End Sub

    ''' <summary>A charge paid in two modes prints, on save, the receipt that lists it.</summary>
    <Fact>
    Public Sub ChargePaidInTwoModesPrintsTheReceiptThatListsIt()
        Admit(9178001, "Ipd Two Modes")
        Exec("Insert into servicemaster (SERVICEID,SERVICENAME,IPDRate,deptid,NOTINUSE,BRANCHID) Values (9178001,'Ipd Traction',750,1,0,1)")
        ' The expected receipt file is named from the next PaymentID, which is max + 1, or 1 on an
        ' empty table. Deleting it first keeps a file left over from an earlier run from passing
        ' the check.
        Dim file = lImgFolderPath & "FinalIPFBILL" & Value("Select ifnull(max(PaymentID),0)+1 From paymentdetail") & ".pdf"
        IO.File.Delete(file)
        Dim d = OpenDetails("IPD9178001")
        ' Two × 750 = 1500 is paid as 1000 in cash and 500 by credit card, so one payment spans
        ' two modes.
        Ui.OnDialog(Of frmIPDBilling)(Sub(b)
                                          Search(b.txtName, "Ipd Traction")
                                          b.txtQty.Text = "2"
                                          b.txtRate.Text = "750"
                                          b.cmdAdd.PerformClick()
                                          b.Button4.PerformClick()
                                          Pick(b.ComboBox1, "Cash")
                                          b.txtPytPaidAmt.Text = "1000"
                                          b.cmdAddtoGrid.PerformClick()
                                          Pick(b.ComboBox1, "Credit Card")
                                          b.txtPytPaidAmt.Text = "500"
                                          b.cmdAddtoGrid.PerformClick()
                                          b.cmdPaid.PerformClick()
                                          b.cmdSave.PerformClick()
                                      End Sub)
        Ui.Run(Sub()
                   d.TabControl1.SelectedTab = d.tabDiagnosis
                   ' Button1 opens the billing form, whose save prints the receipt file read
                   ' below.
                   d.Button1.PerformClick()
               End Sub)
        ' The file is read directly, since no viewer handler is set for this save.
        Dim receipt = PdfFile(file)
        Assert.Contains("Ipd Traction", receipt)
        Assert.Contains(Value("Select OLDReceiptNo From paymentdetail P,ipddetail D Where P.PAYMENTID=D.PaymentID And D.IPDID=9178001"), receipt)
    End Sub

    ''' <summary>Lab payments count in the case's paid and balance, Print Receipt prints the selected
    ''' receipt with the sum of its rows, and the bill shows the patient's sex.</summary>
    <Fact>
    Public Sub LabPaymentsCountInTheTotalsAndPrintsShowTheSelectedReceiptAndTheSex()
        Admit(9179001, "Ipd Totals")
        Exec("Insert into servicemaster (SERVICEID,SERVICENAME,IPDRate,deptid,NOTINUSE,BRANCHID) Values (9179001,'Ipd Oxygen',1500,1,0,1),(9179002,'Ipd CBC',250,2,0,1)")
        Exec("Insert into ipddetail (IPDID,IPDDATE,BRANCHID,SERVICEID,quantity,Rate,AMOUNT,NETAMT,CONSULTANTID,PaymentId) Values (9179001,CURDATE(),1,9179001,1,1500,1500,1500,1,9179001),(9179001,CURDATE(),1,9179002,1,250,250,250,1,9179002)")
        ' Four payment rows: 600 IPD, 250 LAB, and receipt R9179003 split into 400 and 100 in two
        ' modes under one PAYMENTID. The totals must count the lab row too.
        Exec("Insert into paymentdetail (TransID,PAYMENTTYPEID,PAYMENTMODEID,PaidAmount,PAYMENTID,RECEIPTNO,OLDReceiptNo,receiptdate,userid,BRANCHID,TRANSNAME,IPDLabBilling) Values " &
             "(9179001,1,1,600,9179001,9179001,'R9179001',CURDATE(),1,1,'IPD',0),(9179001,1,1,250,9179002,9179002,'R9179002',CURDATE(),1,1,'LAB',1)," &
             "(9179001,1,1,400,9179003,9179003,'R9179003',CURDATE(),1,1,'IPD',0),(9179001,1,4,100,9179003,9179003,'R9179003',CURDATE(),1,1,'IPD',0)")
        Dim d = OpenDetails("IPD9179001")
        ' Paid is 600 + 250 + 400 + 100 = 1350. Against charges of 1500 + 250 = 1750, the balance
        ' is 400.
        Assert.Equal({"1,350.00", "400.00"}, Ui.Run(Function() {d.txtTotalPaid.Text, d.txtBalance.Text}))
        Dim receipt = PdfText(Sub()
                                  d.TabControl1.SelectedTab = d.TabPage2
                                  ' The first row stays selected too, as after a Ctrl+click on the receipt's row.
                                  RowOf(d.grdPayments, "R9179003").Selected = True
                                  d.cmdPrintReceipt.PerformClick()
                              End Sub)
        Assert.Contains("R9179003", receipt)
        ' Both rows of R9179003 are summed: 400 + 100 = 500.
        Assert.Contains("a sum of 500.00", receipt)
        ' The case is saved before the bill is printed, and the bill must keep the same totals.
        Ui.Run(Sub() d.cmdNewVisit.PerformClick())
        Dim bill = PdfText(Sub() d.cmdPrint.PerformClick())
        Assert.Matches("Total Paid\s+1,350.00\s+Balance\(if any\)\s+400.00", bill)
        ' \b stops "M" from matching the start of a longer word.
        Assert.Matches("Gender/Sex\s+M\b", bill)
    End Sub

    <Fact>
    Public Sub UnitWardAndRoomAreAddedAndEditedFromTheirLists()
        Dim units = CType(App.OpenMenu("btnIPD", "Setup", "IPD Units"), frmIPDUnitList)
        ' The first handler adds the unit. The second opens it from the list, checks the name and
        ' renames it, so the wards below must find it under its new name.
        Ui.OnDialog(Of frmIPDUnitAdd)(Sub(f)
                                          f.txtDeptName.Text = "Ipd Block A"
                                          f.cmdSave.PerformClick()
                                      End Sub)
        Ui.OnDialog(Of frmIPDUnitAdd)(Sub(f)
                                          Assert.Equal("Ipd Block A", f.txtDeptName.Text)
                                          f.txtDeptName.Text = "Ipd Block East"
                                          f.cmdSave.PerformClick()
                                      End Sub)
        Ui.Run(Sub()
                   ' cmdUser opens the add form, and clicking column 2 of the unit's row opens it
                   ' for edit, consuming the handlers in order. cmdShow reloads the list in
                   ' between so the new unit's row is there.
                   units.cmdUser.PerformClick()
                   units.cmdShow.PerformClick()
                   ClickRow(units.DataGridView1, 2, "Ipd Block A")
               End Sub)

        ' A service for the ward's charge to be picked from.
        Exec("Insert into servicemaster (SERVICEID,SERVICENAME,IPDRate,deptid,NOTINUSE,BRANCHID) Values (9171001,'Ipd Ward Charge',900,1,0,1)")
        Dim wards = CType(App.OpenMenu("btnIPD", "Setup", "Wards"), frmRoomTypeList)
        Ui.OnDialog(Of frmRoomTypeAdd)(Sub(f)
                                           f.txtDeptName.Text = "Ipd General Ward"
                                           Pick(f.tcWing, "Ipd Block East")
                                           Pick(f.tcService, "Ipd Ward Charge")
                                           f.cmdSave.PerformClick()
                                       End Sub)
        Ui.OnDialog(Of frmRoomTypeAdd)(Sub(f)
                                           Assert.Equal({"Ipd Block East", "Ipd Ward Charge"}, {f.tcWing.Text, f.tcService.Text})
                                           f.txtDeptName.Text = "Ipd Male Ward"
                                           f.cmdSave.PerformClick()
                                       End Sub)
        Ui.Run(Sub()
                   wards.cmdUser.PerformClick()
                   wards.cmdShow.PerformClick()
                   ' Column 3 of the ward's row opens it for edit. The handler checks that the
                   ' wing and the service are kept, then renames the ward.
                   ClickRow(wards.DataGridView1, 3, "Ipd General Ward")
               End Sub)

        Dim rooms = CType(App.OpenMenu("btnIPD", "Setup", "Rooms"), frmRoomList)
        Ui.OnDialog(Of frmRoomMasterAd)(Sub(f)
                                            Pick(f.tcWing, "Ipd Block East")
                                            ' The wing's lost focus is raised before the room type
                                            ' is picked, as tabbing away from the wing would.
                                            Raise(f.tcWing, "OnLostFocus", EventArgs.Empty)
                                            Pick(f.tcRoomtype, "Ipd Male Ward")
                                            f.txtServiceName.Text = "Ipd Bed 7"
                                            f.txtRoomNo.Text = "7"
                                            f.txtIPDRate.Text = "1500"
                                            f.cmdSave.PerformClick()
                                        End Sub)
        Ui.OnDialog(Of frmRoomMasterAd)(Sub(f)
                                            ' Val reads the rate box as a number, so "1500" and
                                            ' "1500.00" both compare as "1500".
                                            Assert.Equal({"Ipd Block East", "Ipd Male Ward", "1500"}, {f.tcWing.Text, f.tcRoomtype.Text, Val(f.txtIPDRate.Text).ToString()})
                                            f.txtIPDRate.Text = "1750"
                                            f.cmdSave.PerformClick()
                                        End Sub)
        Dim shown = Ui.Run(Function()
                               rooms.cmdUser.PerformClick()
                               rooms.cmdShow.PerformClick()
                               ClickRow(rooms.DataGridView1, 5, "Ipd Bed 7")
                               ' The list is reloaded after the edit, so the row read back shows
                               ' the saved rate.
                               rooms.cmdShow.PerformClick()
                               Dim row = RowOf(rooms.DataGridView1, "Ipd Bed 7")
                               Return {row.Cells(1).Value, row.Cells(2).Value, Val(row.Cells(4).Value).ToString()}
                           End Function)
        Assert.Equal({"Ipd Block East", "Ipd Male Ward", "1750"}, shown)
        ' A single room row named "Ipd Bed 7" shows that the edit updated the room rather than
        ' adding a second one.
        Assert.Equal("1", Value("Select count(*) From roommaster Where RoomName='Ipd Bed 7'"))
    End Sub
End Class
