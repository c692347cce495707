Imports System.Reflection
Imports System.Text.RegularExpressions
Imports MySql.Data.MySqlClient

''' <summary>
''' The LAB menu: lab groups, units and tests (Setup), OPD and IPD lab results entered from their
''' lists, and the lab report PDFs, whose results outside the patient's range are printed bold.
''' </summary>
<Collection("App")>
Public Class LabTests
    ''' <summary>
    ''' Counter shared by every test, added to Unique's time stamp so that two keys made within the
    ''' same second still differ.
    ''' </summary>
    Private Shared seq As Integer

    Public Sub New()
        ' xUnit builds a new instance for each Fact, so App.Start is called before every test.
        App.Start()
    End Sub

    <Fact>
    Public Sub SetupFormsSaveGroupUnitAndTestWithRangesInterpretationsAndPrecautions()
        ' Every name this test writes carries the key, so the name-filtered queries below match
        ' only this run's rows.
        Dim key = Unique()
        ' The assertion on the saved head later expects this service id as the test's ServiceID.
        Dim serviceId = Insert("servicemaster", "SERVICEID", "SERVICENAME,OPDRate,deptid,NOTINUSE,BRANCHID", "Haemogram " & key, 150, 2, 0, 1)
        Dim groups = CType(App.OpenMenu("btnLab", "Setup", "Lab Groups"), frmLabGroups)
        ' Handlers for a dialog are set before the click that opens it. This one fills in the new
        ' group with display order 2 and saves it.
        Ui.OnDialog(Of frmLabGroupAdd)(Sub(f)
                                           f.txtDeptName.Text = "Haematology " & key
                                           f.txtDisporder.Text = "2"
                                           f.cmdSave.PerformClick()
                                       End Sub)
        ' cmdUser opens the add dialog, which the handler above fills and saves.
        Ui.Run(Sub() groups.cmdUser.PerformClick())
        ' Edit (column 2) saves the group again with the display order it shows.
        Ui.OnDialog(Of frmLabGroupAdd)(Sub(f) f.cmdSave.PerformClick())
        Ui.Run(Sub()
                   groups.cmdShow.PerformClick()
                   ' The row is found by its name in column 1, so other groups in the list do not
                   ' matter.
                   ClickCell(groups.DataGridView1, 2, groups.DataGridView1.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(1).Value) = "Haematology " & key).Index)
               End Sub)
        Dim units = CType(App.OpenMenu("btnLab", "Setup", "Lab Units"), frmLabUnits)
        Ui.OnDialog(Of frmLabUnitAdd)(Sub(f)
                                          f.txtDeptName.Text = "g/dL " & key
                                          f.cmdSave.PerformClick()
                                      End Sub)
        Ui.Run(Sub() units.cmdUser.PerformClick())

        ' Lab Heads is the setup form for single lab tests. The handler below runs inside its add
        ' dialog.
        Dim tests = CType(App.OpenMenu("btnLab", "Setup", "Lab Heads"), frmLabTests)
        Ui.OnDialog(Of frmLabTestAdd)(Sub(f)
                                          ' A nested search handler, armed while the add form is
                                          ' open. It types M and picks the first result row.
                                          Ui.OnDialog(Of frmSearchSingleItem)(Sub(s)
                                                                                  Raise(s.txtName, "OnKeyUp", New KeyEventArgs(Keys.M))
                                                                                  s.DataGridView2.CurrentCell = s.DataGridView2.Rows(0).Cells(1)
                                                                                  ClickCell(s.DataGridView2, 1, 0)
                                                                              End Sub)
                                          f.txtServiceHead.Text = "Haemogram " & key
                                          Raise(f.txtServiceHead, "OnKeyUp", New KeyEventArgs(Keys.M))
                                          f.txtServiceName.Text = "Haemoglobin " & key
                                          f.tcDept.SelectedIndex = f.tcDept.FindStringExact("Haematology " & key)
                                          f.txtOPRate.Text = "150"
                                          f.txtIPDRate.Text = "200"
                                          f.txtDispOrder.Text = "3"
                                          f.cmbType.SelectedIndex = 0
                                          f.tdUnit.SelectedIndex = f.tdUnit.FindStringExact("g/dL " & key)
                                          ' Each string is "sex lower upper". For example, "FeMale
                                          ' 12 15" selects FeMale, types 12 and 15, then clicks
                                          ' PictureBox2 to add the range. The queries below expect
                                          ' the ranges stored as "F 12.00 15.00".
                                          For Each range In {"Male 13 17", "FeMale 12 15"}
                                              Dim part = range.Split(" "c)
                                              f.tdSex.SelectedIndex = f.tdSex.FindStringExact(part(0))
                                              f.txtLowerValue.Text = part(1)
                                              f.txtUpperValue.Text = part(2)
                                              Raise(f.PictureBox2, "OnClick", EventArgs.Empty)
                                          Next
                                          f.txtInterpret.Text = "Low values suggest anaemia"
                                          Raise(f.PicAddInterpretation, "OnClick", EventArgs.Empty)
                                          f.txtPrecautions.Text = "No fasting needed"
                                          Raise(f.PictureBox1, "OnClick", EventArgs.Empty)
                                          ' Clicking PictureBox3 is what the assertions below rely
                                          ' on to write the test, its ranges, the interpretation
                                          ' and the precaution.
                                          Raise(f.PictureBox3, "OnClick", EventArgs.Empty)
                                      End Sub)
        Ui.Run(Sub() tests.cmdNewVisit.PerformClick())

        ' Joins the head to its group by the unique test name.
        Dim head = App.Rows("Select H.ServiceID,LabOPRate,LabIPDRate,G.LabGroupDesc,G.disporder,H.DISPORDER,H.LabHeadID From labheads H,labgroupmaster G Where H.LabGroupID=G.LabGroupID And H.LabHeadName='Haemoglobin " & key & "'")
        Dim id = head.Rows(0)("LabHeadID")
        ' Expects one row. Rates 150 and 200 come from the two rate boxes. Group order 2 survived
        ' the group's edit, and the test's own order is 3.
        Assert.Equal({serviceId & " 150 200 Haematology " & key & " 2 3 " & id}, Texts(head))
        ' Ordering by SEX puts F before M, whatever order the ranges were entered in.
        Dim ranges = "Select SEX,LOWERVALUE,UPPERVALUE,LABUNITNAME,ResultType From labheadsnormalvalues N,labunitmaster U Where N.UnitID=U.LabUnitID And LabHeadId=" & id & " Order by SEX"
        Dim expected = {"F 12.00 15.00 g/dL " & key & " R", "M 13.00 17.00 g/dL " & key & " R"}
        Assert.Equal(expected, Texts(App.Rows(ranges)))
        Assert.Equal({"Low values suggest anaemia"}, Texts(App.Rows("Select InterPretationDesc From labheadinterpretations Where HeadId=" & id)))
        Assert.Equal({"No fasting needed"}, Texts(App.Rows("Select PrecautionDesc From labheadprecautions Where HeadId=" & id)))

        ' Editing from the list (column 5) reloads the test and saves it again in place.
        Ui.OnDialog(Of frmLabTestAdd)(Sub(f)
                                          ' Only the OP rate changes. The checks below show the
                                          ' display order, both ranges and the single precaution
                                          ' come back unchanged and not duplicated.
                                          f.txtOPRate.Text = "175"
                                          Raise(f.PictureBox3, "OnClick", EventArgs.Empty)
                                      End Sub)
        Ui.Run(Sub()
                   tests.cmdShow.PerformClick()
                   ' Column 0 of the test list holds LabHeadID.
                   ClickCell(tests.DataGridView1, 5, RowWith(tests.DataGridView1, 0, id))
               End Sub)
        Assert.Equal({"175 3"}, Texts(App.Rows("Select LabOPRate,DISPORDER From labheads Where LabHeadID=" & id)))
        Assert.Equal(expected, Texts(App.Rows(ranges)))
        Assert.Equal(1, App.Rows("Select * From labheadprecautions Where HeadId=" & id).Rows.Count)

        ' The billing forms' service search (tag "SL") still finds services outside the lab.
        Insert("servicemaster", "SERVICEID", "SERVICENAME,OPDRate,deptid,NOTINUSE,BRANCHID", "Holter " & key, 900, 1, 0, 1)
        ' Starts at -1 so that a search dialog which never opened fails differently from one that
        ' found nothing.
        Dim found = -1
        Ui.OnDialog(Of frmSearchSingleItem)(Sub(s)
                                                Raise(s.txtName, "OnKeyUp", New KeyEventArgs(Keys.R))
                                                ' RowCount is read inside the handler, while the
                                                ' dialog and its grid still exist.
                                                found = s.DataGridView2.RowCount
                                            End Sub)
        ' The dialog is opened directly with tag "SL", the tag the billing forms use for their
        ' service search.
        Ui.Run(Sub() Call New frmSearchSingleItem With {.lTag = "SL", .lStartChar = "Holter " & key}.ShowDialog())
        ' The key makes the Holter name unique, so exactly one row is expected.
        Assert.Equal(1, found)
    End Sub

    <Fact>
    Public Sub OpdLabListEntersResultsForABillAndShowsItPrepared()
        Dim key = Unique()
        Dim opd = NewOpdLabBill(NewPatient("Ravi " & key, "M"), NewLabService(key))
        ' Results are given in display order: Hb, PCV, RBC.
        Dim pdf = EnterOpdResults(opd, {"14", "45", "5"})

        Dim header = App.Rows("Select LABOPID,LABSRNO,TESTREMARKS From opdlabheader Where OPDID=" & opd)
        Assert.Equal(1, header.Rows.Count)
        Dim lab = header.Rows(0)("LABOPID")
        ' The serial is "OL" followed by six digits.
        Assert.Matches("^OL\d{6}$", CStr(header.Rows(0)("LABSRNO")))
        Assert.Equal("Checked", header.Rows(0)("TESTREMARKS"))
        ' Substring_Index keeps the part of the name before its first space, dropping the key.
        ' Each detail row stores the male range beside the value, because the patient is male.
        Assert.Equal({"Hb 14.00 13.00 17.00", "PCV 45.00 40.00 50.00", "RBC 5.00 4.50 5.50"},
                     Texts(App.Rows("Select Substring_Index(LabHeadName,' ',1),ACTUALVALUES,NORMALLOWERVALUE,NORMALUPPERVALUE From opdlabdetail D,labheads H Where D.LABHEADID=H.LabHeadID And LABOPID=" & lab & " Order by H.DISPORDER")))
        ' Both LABID columns were inserted as 0. Saving the report sets each of them to the new
        ' LABOPID.
        Assert.Equal({lab, lab}, {App.Rows("Select LABID From paymentdetail Where TransID=" & opd).Rows(0)(0), App.Rows("Select LABID From opdheader Where OPDID=" & opd).Rows(0)(0)})
        Assert.True(IO.File.Exists(pdf))
        Dim list = CType(App.OpenMenu("btnLab", "OPD Lab"), frmLabOPDList)
        Assert.Equal("Prepared", Ui.Run(Function()
                                            ' Status index 1 lists the bills whose report is
                                            ' prepared. Column 10 shows their status.
                                            list.tcStatus.SelectedIndex = 1
                                            list.cmdShow.PerformClick()
                                            Return list.DataGridView1.Rows(RowWith(list.DataGridView1, 0, opd)).Cells(10).Value
                                        End Function))
    End Sub

    <Fact>
    Public Sub OpdLabReportsNumberInTurnAndModifyingOneReplacesItsResults()
        Dim key = Unique()
        Dim service = NewLabService(key)
        Dim first = NewOpdLabBill(NewPatient("Kiran " & key, "M"), service)
        Dim second = NewOpdLabBill(NewPatient("Kavya " & key, "F"), service)
        EnterOpdResults(first, {"14", "45", "5"})
        EnterOpdResults(second, {"13", "40", "4.5"})
        ' Ordering by LABNO lets the checks below see that the first bill entered got the lower
        ' number.
        Dim numbers = App.Rows("Select OPDID,LABNO,LABSRNO,LABOPID From opdlabheader Where OPDID In (" & first & "," & second & ") Order by LABNO")
        Assert.Equal({first, second}, {CLng(numbers.Rows(0)(0)), CLng(numbers.Rows(1)(0))})
        ' The second report's LABNO is exactly one more than the first's.
        Assert.Equal(numbers.Rows(0)(1) + 1, numbers.Rows(1)(1))

        ' With modify set, the "prepared already" prompt is answered Yes. The blank PCV result is
        ' entered as empty text.
        EnterOpdResults(first, {"16", "", "5.1"}, True)
        Dim again = App.Rows("Select LABNO,LABSRNO,LABOPID From opdlabheader Where OPDID=" & first)
        ' Modifying keeps the report's number, serial and id.
        Assert.Equal({numbers.Rows(0)(1) & " " & numbers.Rows(0)(2) & " " & numbers.Rows(0)(3)}, Texts(again))
        ' Only Hb and RBC remain. The earlier three detail rows are replaced, and the blank result
        ' leaves no row.
        Assert.Equal({"Hb 16.00", "RBC 5.10"}, Texts(App.Rows("Select Substring_Index(LabHeadName,' ',1),ACTUALVALUES From opdlabdetail D,labheads H Where D.LABHEADID=H.LabHeadID And LABOPID=" & again.Rows(0)(2) & " Order by H.DISPORDER")))
    End Sub

    <Fact>
    Public Sub OpdLabReportPdfPrintsResultsOutsideThePatientsOwnRangeInBold()
        Dim key = Unique()
        Dim service = NewLabService(key)
        Dim male = NewOpdLabBill(NewPatient("Arun " & key, "M"), service)
        Dim female = NewOpdLabBill(NewPatient("Meena " & key, "F"), service)
        ' Filled by EnterOpdResults through its ByRef parameter, with the ranges the report grid
        ' showed.
        Dim maleRanges, femaleRanges As String()
        ' 12.5 is below the men's Hb range and within the women's; 47 is within the men's PCV range and above the women's.
        EnterOpdResults(male, {"12.5", "52", "5.2"}, False, maleRanges)
        EnterOpdResults(female, {"12.5", "47", "3.8"}, False, femaleRanges)
        ' Each patient's grid shows the range for their own sex.
        Assert.Equal({"13.00-17.00", "40.00-50.00", "4.50-5.50"}, maleRanges)
        Assert.Equal({"12.00-15.00", "36.00-46.00", "4.00-5.00"}, femaleRanges)

        Dim list = CType(App.OpenMenu("btnLab", "OPD Lab"), frmLabOPDList)
        ' Column 0 of the OPD list holds the OPD id.
        Dim pdf = PrintFromList(list.DataGridView1, list.tcStatus, list.cmdShow, 0, male)
        Dim text = PdfText(pdf)
        Dim lab = App.Rows("Select LABSRNO From opdlabheader Where OPDID=" & male).Rows(0)(0)
        ' The group, test names, values with two decimals, the male range and the remarks all
        ' appear in the printed text.
        For Each part In {"OPD Lab Report", lab, "Arun " & key, "Blood " & key, "Hb " & key, "12.50", "13.00-17.00", "PCV " & key, "52.00", "RBC " & key, "5.20", "Checked"}
            Assert.Contains(part, text)
        Next
        ' Each result prints on its own row, after its number.
        Assert.Matches("(?m)^\s*1\s+Hb " & key & "\s+12\.50", text)
        ' Male: 12.50 is below 13 and 52.00 is above 50, while 5.20 is within 4.5–5.5. So exactly
        ' these two print bold.
        Assert.Equal({"12.50", "52.00"}, BoldResults(pdf))
        ' Female: 47.00 is above 46 and 3.80 is below 4.00, while 12.50 lies within 12–15.
        Assert.Equal({"3.80", "47.00"}, BoldResults(PrintFromList(list.DataGridView1, list.tcStatus, list.cmdShow, 0, female)))
    End Sub

    <Fact>
    Public Sub IpdLabListEntersResultsForEachOrderUnderItsOwnNumber()
        Dim key = Unique()
        Dim service = NewLabService(key)
        Dim ipd = NewAdmission(NewPatient("Sunil " & key, "M"))
        ' Two orders on the same admission, each with its own receipt number.
        Dim first = NewIpdLabOrder(ipd, service, "RL1" & key)
        Dim second = NewIpdLabOrder(ipd, service, "RL2" & key)
        Dim pdf = EnterIpdResults(first, {"14", "45", "5"})
        EnterIpdResults(second, {"15", "44", "5.1"})

        ' Each order gets its own header, one per payment.
        Dim headers = App.Rows("Select LABIPDID,LABNO,LABSRNO From labipdheader Where IPDID=" & ipd & " Order by LABNO")
        Assert.Equal(2, headers.Rows.Count)
        ' The two orders' LABNOs are consecutive.
        Assert.Equal(headers.Rows(0)(1) + 1, headers.Rows(1)(1))
        ' IPD serials use the "IL" prefix with six digits.
        Assert.Matches("^IL\d{6}$", CStr(headers.Rows(1)(2)))
        ' Each order's paymentdetail row receives the LABIPDID of its own header.
        Assert.Equal({headers.Rows(0)(0), headers.Rows(1)(0)}, {App.Rows("Select LABID From paymentdetail Where PAYMENTID=" & first).Rows(0)(0), App.Rows("Select LABID From paymentdetail Where PAYMENTID=" & second).Rows(0)(0)})
        ' Detail rows carry the PaymentId of the order they belong to, here the first one.
        Assert.Equal({"Hb 14.00 13.00 17.00 " & first, "PCV 45.00 40.00 50.00 " & first, "RBC 5.00 4.50 5.50 " & first},
                     Texts(App.Rows("Select Substring_Index(LabHeadName,' ',1),ACTUALVALUES,NORMALLOWERVALUE,NORMALUPPERVALUE,PaymentId From labipddetail D,labheads H Where D.LABHEADID=H.LabHeadID And LABIPDID=" & headers.Rows(0)(0) & " Order by H.DISPORDER")))
        Assert.True(IO.File.Exists(pdf))

        ' Create Report on a prepared order reopens its results and saves them under the same number.
        EnterIpdResults(first, {"16", "", "5.1"})
        ' The header keeps its LABNO and serial. Only Hb and RBC rows remain after the blank PCV.
        Assert.Equal({headers.Rows(0)(1) & " " & headers.Rows(0)(2) & " Hb 16.00", headers.Rows(0)(1) & " " & headers.Rows(0)(2) & " RBC 5.10"},
                     Texts(App.Rows("Select LABNO,LABSRNO,Substring_Index(LabHeadName,' ',1),ACTUALVALUES From labipdheader L,labipddetail D,labheads H Where L.LABIPDID=D.LABIPDID And D.LABHEADID=H.LabHeadID And L.LABIPDID=" & headers.Rows(0)(0) & " Order by H.DISPORDER")))
        Dim list = CType(App.OpenMenu("btnLab", "IPD Lab"), frmLabIPDList)
        Assert.Equal({"Prepared", "Prepared"}, Ui.Run(Function()
                                                          list.tcStatus.SelectedIndex = 1
                                                          list.cmdShow.PerformClick()
                                                          ' In the IPD list, column 1 holds the PaymentID.
                                                          Return {first, second}.Select(Function(p) CStr(list.DataGridView1.Rows(RowWith(list.DataGridView1, 1, p)).Cells(10).Value)).ToArray()
                                                      End Function))
    End Sub

    <Fact>
    Public Sub IpdLabReportPdfListsEachResultOnceUnderTheOrdersReceipt()
        Dim key = Unique()
        Dim ipd = NewAdmission(NewPatient("Leela " & key, "F"))
        ' Another receipt on the same admission, with IPDLabBilling 0. Its receipt number must not
        ' reach the lab report.
        Insert("paymentdetail", "PAYMENTID", "TransID,PAYMENTTYPEID,PAYMENTMODEID,PaidAmount,BRANCHID,OLDReceiptNo,receiptdate,TRANSNAME,cFyID,IPDLabBilling", ipd, 1, 1, 5000, 1, "RA" & key, Today, "IPD", 0, 0)
        Dim order = NewIpdLabOrder(ipd, NewLabService(key), "RL" & key)
        EnterIpdResults(order, {"12.5", "47", "3.8"})

        Dim list = CType(App.OpenMenu("btnLab", "IPD Lab"), frmLabIPDList)
        ' Column 1 holds the PaymentID of the order.
        Dim pdf = PrintFromList(list.DataGridView1, list.tcStatus, list.cmdShow, 1, order)
        Dim text = PdfText(pdf)
        ' The female patient's ranges and the order's own receipt are expected in the text.
        For Each part In {"IPD Lab Report", "Leela " & key, "RL" & key, "12.00-15.00", "36.00-46.00", "4.00-5.00"}
            Assert.Contains(part, text)
        Next
        Assert.DoesNotContain("RA" & key, text)
        ' Across all three names exactly three matches are expected, so each result is printed
        ' once.
        Assert.Equal(3, {"Hb ", "PCV ", "RBC "}.Sum(Function(t) Regex.Matches(text, t & key).Count))
        ' The female ranges make 3.80 and 47.00 out of range, as in the OPD test.
        Assert.Equal({"3.80", "47.00"}, BoldResults(pdf))
    End Sub

    ''' <summary>
    ''' The IPD lab report's mobile number and search boxes load the chosen patient with their open
    ''' admission; a patient of another branch with the same number is not offered.
    ''' </summary>
    <Fact>
    Public Sub IpdLabReportLoadsAPatientFoundByMobileOrSearchWithTheirOpenAdmission()
        Dim key = Unique()
        ' The first six characters of the key are its HHmmss time stamp.
        Dim mobile = "9184" & key.Substring(0, 6)
        ' The patient's id is none of the admissions' ids, which come from the key counter.
        Dim patient = 9184001
        ' idColumn is empty, so the PatientID given in the column list is used as is.
        Insert("patientmaster", "", "PatientID,prefix,FIRSTNAME,LASTNAME,PatientName,AGEYRS,SEX,ADDRESS1,MobileNo,BRANCHID", patient, "Mr.", "Mohan", key, "Mohan " & key, 40, "M", "Main Road", mobile, 1)
        ' Same mobile number but branch 2. The check on offered expects only the first patient.
        Insert("patientmaster", "", "PatientID,prefix,FIRSTNAME,PatientName,AGEYRS,SEX,ADDRESS1,MobileNo,BRANCHID", 9184002, "Mr.", "Elsewhere", "Elsewhere " & key, 60, "M", "Far Road", mobile, 2)
        ' An earlier stay in General, discharged, then the open one in Laboratory.
        For Each stay In {"1 Y", "2 N"}
            Dim p = stay.Split(" "c)
            ' The admission id comes from the same KeyIdValue counter the other helpers use.
            Dim ipd = Ui.Run(Function() objFun.GetNextId("KeyIdValue"))
            Insert("ipdheader", "", "IPDID,IPDNO,IPDdate,ADMISSIONDATE,PatientID,AGEYRS,REFDRID,PANELID,DRINCHARGEID,BRANCHID,IPDTYPE,deptid,INSURANCEID,OLDIPDNO,cFyID,IPDCANCELSTATUS,DISCHARGEFLAG",
                   ipd, ipd, Today, Today, patient, 40, 1, 1, 1, 1, 1, p(0), 1, "IP" & ipd, 0, 0, p(1))
        Next
        Dim offered = PatientsOffered()
        Ui.OnDialog(Of frmSearchSingleItem)(Sub(s)
                                                Raise(s.txtName, "OnKeyUp", New KeyEventArgs(Keys.N))
                                                ' Picks the row whose column 0 holds the patient id.
                                                ' The Enter key-down then chooses it.
                                                s.DataGridView2.CurrentCell = s.DataGridView2.Rows(RowWith(s.DataGridView2, 0, patient)).Cells(1)
                                                Raise(s.DataGridView2, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                            End Sub)
        ' Both forms are built and driven on the UI thread.
        Dim shown = Ui.Run(Function()
                               Dim byMobile As New frmIPDLabReport, bySearch As New frmIPDLabReport
                               byMobile.Show()
                               byMobile.txtMobile.Text = mobile
                               ' Losing focus on the mobile box loads the patient found by that
                               ' number.
                               Raise(byMobile.txtMobile, "OnLostFocus", EventArgs.Empty)
                               bySearch.Show()
                               bySearch.txtSearch.Text = "Mohan " & key
                               ' The key-up on the search box opens the search dialog handled
                               ' above.
                               Raise(bySearch.txtSearch, "OnKeyUp", New KeyEventArgs(Keys.N))
                               Dim texts = {byMobile, bySearch}.Select(Function(f) f.txtFirstName.Text & " " & f.txtLastName.Text & "|" & f.txtDept.Text).ToArray()
                               ' Both forms are disposed before their texts are returned, so
                               ' neither stays open for later tests.
                               byMobile.Dispose()
                               bySearch.Dispose()
                               Return texts
                           End Function)
        Assert.Equal({CStr(patient)}, offered)
        ' Both forms show the open admission's department, not the discharged stay's.
        Assert.Equal({"Mohan " & key & "|Laboratory", "Mohan " & key & "|Laboratory"}, shown)
    End Sub

    ' ---- helpers ----

    ''' <summary>A lab service whose three tests share a group and a unit, each with a men's and a women's range.</summary>
    Private Shared Function NewLabService(ByVal key As String) As Long
        ' The group, unit and service each carry the key, so every call builds a separate set.
        Dim group = Insert("labgroupmaster", "LabGroupID", "LabGroupDesc,Branchid,disporder", "Blood " & key, 1, 1)
        Dim unit = Insert("labunitmaster", "LABUNITID", "LABUNITNAME,Branchid,notinuse", "u" & key, 1, 0)
        ' The service has OPD rate 300 and IPD rate 400, matching the amounts the bill and order
        ' helpers write.
        Dim service = Insert("servicemaster", "SERVICEID", "SERVICENAME,OPDRate,IPDRate,deptid,NOTINUSE,BRANCHID", "CBC " & key, 300, 400, 2, 0, 1)
        Dim order = 0
        ' Each string is "name maleLow maleHigh femaleLow femaleHigh". For example, "PCV 40 50 36
        ' 46" gives "PCV key" with M 40–50 and F 36–46. The running order gives DISPORDER 1 to 3,
        ' which the reports and queries sort by.
        For Each test In {"Hb 13 17 12 15", "PCV 40 50 36 46", "RBC 4.5 5.5 4 5"}
            Dim p = test.Split(" "c)
            order += 1
            Dim head = Insert("labheads", "LabHeadID", "LabHeadName,Branchid,notinuse,LabGroupId,DISPORDER,SERVICEID", p(0) & " " & key, 1, 0, group, order, service)
            ' The range table takes no generated id, so idColumn is empty.
            Insert("labheadsnormalvalues", "", "LabHeadId,SEX,LOWERVALUE,UPPERVALUE,UNITID,Branchid,ResultType", head, "M", p(1), p(2), unit, 1, "R")
            Insert("labheadsnormalvalues", "", "LabHeadId,SEX,LOWERVALUE,UPPERVALUE,UNITID,Branchid,ResultType", head, "F", p(3), p(4), unit, 1, "R")
        Next
        Return service
    End Function

    Private Shared Function NewPatient(ByVal name As String, ByVal sex As String) As Long
        Return Insert("patientmaster", "PatientID", "prefix,FIRSTNAME,PatientName,AGEYRS,SEX,ADDRESS1,BRANCHID", "Mr.", name, name, 40, sex, "Main Road", 1)
    End Function

    ''' <summary>A lab bill for the service, as OPD billing writes it with IsLabBilling = 1.</summary>
    Private Shared Function NewOpdLabBill(ByVal patient As Long, ByVal service As Long) As Long
        ' One id from the KeyIdValue counter serves as both OPDID and OPDNo.
        Dim opd = Ui.Run(Function() objFun.GetNextId("KeyIdValue"))
        ' LABID starts at 0. The report's save later sets it to the lab report's id.
        Insert("opdheader", "", "OPDID,OPDNo,opddate,PatientID,AGEYRS,REFDRID,PANELID,DRINCHARGEID,BRANCHID,OPDTYPEID,deptid,INSURANCEID,OPDSRNO,cFyID,IsLabBilling,OPDCANCELSTATUS,LABID",
               opd, opd, Today, patient, 40, 1, 1, 1, 1, 1, 1, 1, "GE" & opd, 0, 1, 0, 0)
        ' The payment's TransID is the OPD id, and its TRANSNAME is "LAB".
        Dim pay = Insert("paymentdetail", "PAYMENTID", "TransID,PAYMENTTYPEID,PAYMENTMODEID,PaidAmount,BRANCHID,OLDReceiptNo,receiptdate,TRANSNAME,cFyID,LABID", opd, 1, 1, 300, 1, "RO" & opd, Today, "LAB", 0, 0)
        ' The detail row ties the service to the payment just made.
        Insert("opddetail", "", "OPDID,OPDDATE,BRANCHID,SERVICEID,QUANTITY,Rate,AMOUNT,PAYMENTID", opd, Today, 1, service, 1, 300, 300, pay)
        Return opd
    End Function

    Private Shared Function NewAdmission(ByVal patient As Long) As Long
        Dim ipd = Ui.Run(Function() objFun.GetNextId("KeyIdValue"))
        ' The admission is open: no DISCHARGEFLAG is written. The deptid is 1.
        Insert("ipdheader", "", "IPDID,IPDNO,IPDdate,ADMISSIONDATE,PatientID,AGEYRS,REFDRID,PANELID,DRINCHARGEID,BRANCHID,IPDTYPE,deptid,INSURANCEID,OLDIPDNO,cFyID,IPDCANCELSTATUS",
               ipd, ipd, Today, Today, patient, 40, 1, 1, 1, 1, 1, 1, 1, "IP" & ipd, 0, 0)
        Return ipd
    End Function

    ''' <summary>A lab order on the admission, as IPD billing writes it with IsLabBilling = 1; returns its PaymentID.</summary>
    Private Shared Function NewIpdLabOrder(ByVal ipd As Long, ByVal service As Long, ByVal receipt As String) As Long
        ' TransID is the admission. The receipt given here is what the IPD report prints.
        Dim pay = Insert("paymentdetail", "PAYMENTID", "TransID,PAYMENTTYPEID,PAYMENTMODEID,PaidAmount,BRANCHID,OLDReceiptNo,receiptdate,TRANSNAME,cFyID,IPDLabBilling,LABID", ipd, 1, 1, 400, 1, receipt, Today, "LAB", 0, 1, 0)
        Insert("ipddetail", "", "IPDID,IPDDATE,BRANCHID,SERVICEID,quantity,Rate,AMOUNT,PAYMENTID", ipd, Today, 1, service, 1, 400, 400, pay)
        Return pay
    End Function

    ''' <summary>
    ''' LAB › OPD Lab: shows all of today's lab bills and enters the results (in test order) for the
    ''' bill from its Create Report button; returns the PDF the save printed, and the ranges shown.
    ''' </summary>
    Private Shared Function EnterOpdResults(ByVal opd As Long, ByVal results() As String, Optional ByVal modify As Boolean = False, Optional ByRef ranges() As String = Nothing) As String
        ' Opens the list first; the handlers below are then set before the click that opens the
        ' report.
        Dim list = CType(App.OpenMenu("btnLab", "OPD Lab"), frmLabOPDList)
        Dim pdf As String = Nothing, shown() As String = Nothing
        ' Armed only when modifying, so the prompt about an already prepared report is answered
        ' Yes.
        If modify Then Ui.Answer("Report has been prepared already", DialogResult.Yes)
        Ui.OnDialog(Of frmOPDLabReport)(Sub(f)
                                            shown = FillResults(f.DataGridView1, results)
                                            f.txtRemarks.Text = "Checked"
                                            ' The save's confirmation is answered Yes, and the
                                            ' viewer handler records the printed PDF's path.
                                            Ui.Answer("OPD Lab Report Will generated", DialogResult.Yes)
                                            Ui.OnDialog(Of frmPDFViewer)(Sub(v) pdf = v.txtFilePath.Text)
                                            f.cmdSave.PerformClick()
                                        End Sub)
        Ui.Run(Sub()
                   ' Status index 2 shows all of today's bills. Column 0 holds the OPD id and
                   ' column 11 is Create Report.
                   list.tcStatus.SelectedIndex = 2
                   list.cmdShow.PerformClick()
                   ClickCell(list.DataGridView1, 11, RowWith(list.DataGridView1, 0, opd))
               End Sub)
        ' Set after the dialog has run. It stays Nothing if the report form never opened.
        ranges = shown
        Return pdf
    End Function

    ''' <summary>LAB › IPD Lab: as EnterOpdResults, for the lab order paid by payment.</summary>
    Private Shared Function EnterIpdResults(ByVal payment As Long, ByVal results() As String) As String
        Dim list = CType(App.OpenMenu("btnLab", "IPD Lab"), frmLabIPDList)
        Dim pdf As String = Nothing
        Ui.OnDialog(Of frmIPDLabReport)(Sub(f)
                                            ' The ranges FillResults returns are not needed for
                                            ' IPD and are dropped.
                                            FillResults(f.DataGridView1, results)
                                            f.txtRemarks.Text = "Checked"
                                            Ui.Answer("Lab Report Will generated", DialogResult.Yes)
                                            Ui.OnDialog(Of frmPDFViewer)(Sub(v) pdf = v.txtFilePath.Text)
                                            f.cmdSave.PerformClick()
                                        End Sub)
        Ui.Run(Sub()
                   list.tcStatus.SelectedIndex = 2
                   list.cmdShow.PerformClick()
                   ' In the IPD list the order is found by its PaymentID in column 1.
                   ClickCell(list.DataGridView1, 11, RowWith(list.DataGridView1, 1, payment))
               End Sub)
        Return pdf
    End Function

    ''' <summary>Types each result into column 4 of the report grid; returns the "lower-upper" range each row shows.</summary>
    Private Shared Function FillResults(ByVal grid As DataGridView, ByVal results() As String) As String()
        ' The caller must pass one result per grid row, blanks included, in display order.
        Assert.Equal(results.Length, grid.RowCount)
        For i = 0 To results.Length - 1
            grid.Rows(i).Cells(4).Value = results(i)
        Next
        ' Columns 5 and 7 hold the lower and upper values. For example, Hb for a man gives
        ' "13.00-17.00".
        Return grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(5).Value & "-" & r.Cells(7).Value)).ToArray()
    End Function

    ''' <summary>Clicks Print Report (column 12) on the row whose column idColumn holds id, among all of today's rows; returns the PDF shown.</summary>
    Private Shared Function PrintFromList(ByVal grid As DataGridView, ByVal status As ComboBox, ByVal show As Button, ByVal idColumn As Integer, ByVal id As Long) As String
        Dim pdf As String = Nothing
        ' The viewer handler is armed before the print click that shows the PDF.
        Ui.OnDialog(Of frmPDFViewer)(Sub(v) pdf = v.txtFilePath.Text)
        Ui.Run(Sub()
                   status.SelectedIndex = 2
                   show.PerformClick()
                   ClickCell(grid, 12, RowWith(grid, idColumn, id))
               End Sub)
        Return pdf
    End Function

    Private Shared Function PdfText(ByVal pdf As String) As String
        ' With "-layout", each table row stays on one line; "-" sends the text to standard output.
        Return Run("pdftotext", "-layout """ & pdf & """ -")
    End Function

    ''' <summary>The numbers the PDF prints in a bold font, sorted: the results the report marks as outside the range.</summary>
    Private Shared Function BoldResults(ByVal pdf As String) As String()
        ' "-xml" wraps bold text in b tags, "-i" leaves out images, and "-stdout" returns the XML
        ' as text.
        Dim xml = Run("pdftohtml", "-xml -i -stdout """ & pdf & """")
        ' Only bold runs made of digits and dots are taken, so bold headings do not match. They
        ' are sorted as strings: "3.80" comes before "47.00".
        Return Regex.Matches(xml, "<b>\s*([0-9.]+)\s*</b>").Cast(Of Match).Select(Function(m) m.Groups(1).Value).OrderBy(Function(v) v).ToArray()
    End Function

    Private Shared Function Run(ByVal tool As String, ByVal args As String) As String
        Dim p = Process.Start(New ProcessStartInfo(tool, args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Output is read to the end before waiting, so a full pipe cannot stall the child process.
        Dim output = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function

    Private Shared Function Unique() As String
        ' For example, at 14:30:05 with seq 3 the key is "1430053". seq keeps keys unique within
        ' the same second.
        seq += 1
        Return DateTime.Now.ToString("HHmmss") & seq
    End Function

    ''' <summary>Inserts one row with the next id of idColumn and the values given; returns the id.</summary>
    Private Shared Function Insert(ByVal table As String, ByVal idColumn As String, ByVal columns As String, ParamArray values() As Object) As Long
        Return Ui.Run(Function()
                          ' Without an id column the id is 0 and none is generated. Otherwise
                          ' objFun supplies the table's next id.
                          Dim id = If(idColumn = "", 0L, objFun.GetNextIdbyTable(idColumn, table, ""))
                          Dim names = columns.Split(","c)
                          ' Placeholders @p0, @p1, ... follow the column names by position, so
                          ' values must come in column order. For example, ("labunitmaster",
                          ' "LABUNITID", "LABUNITNAME,Branchid,notinuse") gives
                          ' "(LABUNITID,LABUNITNAME,Branchid,notinuse) Values (@id,@p0,@p1,@p2)".
                          Dim cmd As New MySqlCommand("Insert into " & table & " (" & If(idColumn = "", "", idColumn & ",") & columns & ") Values (" & If(idColumn = "", "", "@id,") &
                                                      String.Join(",", names.Select(Function(n, i) "@p" & i)) & ")", adocn)
                          cmd.Parameters.AddWithValue("@id", id)
                          For i = 0 To values.Length - 1
                              cmd.Parameters.AddWithValue("@p" & i, values(i))
                          Next
                          ' Runs on the UI thread, on the application's adocn connection.
                          cmd.ExecuteNonQuery()
                          Return id
                      End Function)
    End Function

    ''' <summary>Each row's values joined by spaces.</summary>
    Private Shared Function Texts(ByVal t As DataTable) As String()
        ' Decimal columns keep their stored scale. For example, 14 prints as "14.00", which the
        ' expected strings rely on.
        Return t.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)).ToArray()
    End Function

    ''' <summary>Calls a control's protected On... method, as a user's key or click raises it.</summary>
    Private Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal e As EventArgs)
        ' The On method is looked up by name and by the exact runtime type of e. For example, a
        ' KeyEventArgs finds OnKeyUp(KeyEventArgs).
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(target, {e})
    End Sub

    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal column As Integer, ByVal row As Integer)
        ' A grid's column buttons react to a content click on the given column and row.
        Raise(grid, "OnCellContentClick", New DataGridViewCellEventArgs(column, row))
    End Sub

    Private Shared Function RowWith(ByVal grid As DataGridView, ByVal column As Integer, ByVal value As Object) As Integer
        ' Val compares numerically, so a cell holding text or a Long matches the same id. First
        ' throws if no row matches, which fails the test.
        Return grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Val(r.Cells(column).Value) = Val(value)).Index
    End Function
End Class
