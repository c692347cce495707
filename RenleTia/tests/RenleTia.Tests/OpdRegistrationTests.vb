Imports System.Reflection

''' <summary>
''' OPD registration (new, re-visit, view/edit, list, label and receipt), OPD and lab bills (one and
''' two payment rows, bill list and print) and the patient list with add and edit.
''' </summary>
<Collection("App")>
Public Class OpdRegistrationTests
    ''' <summary>
    ''' xUnit creates a new instance of this class for each test, so App.Start runs before every
    ''' test. Tests in the same named collection ("App") run one at a time, never in parallel.
    ''' </summary>
    Public Sub New()
        App.Start()
    End Sub

    ''' <summary>
    ''' Seeds the counter from whole seconds since the start of the tick epoch, kept below
    ''' 100,000,000 and added to 9,000,000,000. That gives a 10-digit value from 9000000000 to
    ''' 9099999999. Runs started in different seconds therefore begin from different numbers.
    ''' </summary>
    Private Shared lastMobile As Long = 9000000000L + (DateTime.Now.Ticks \ 10000000L) Mod 100000000L

    ''' <summary>A mobile number no other registration of this run has.</summary>
    Private Shared Function NewMobile() As String
        ' The counter is Shared, so it carries over between the per-test instances. It is
        ' incremented before it is returned, so each call in a run gets a new value, starting one
        ' above the seed.
        lastMobile += 1
        Return CStr(lastMobile)
    End Function

    ''' <summary>Raises a control's event as a key or click of the user would (its protected On... method).</summary>
    Private Shared Sub Fire(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        ' Looks up a non-public instance method by name whose one parameter type is exactly the
        ' runtime type of args. For example, "OnKeyUp" with a KeyEventArgs finds
        ' OnKeyUp(KeyEventArgs). Invoking it runs the handlers attached to the matching event. If
        ' no such method exists, GetMethod returns Nothing and the Invoke call throws.
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    ''' <summary>Types text into a box and leaves it for another control, as Tab does.</summary>
    Private Shared Sub TypeAndLeave(ByVal box As TextBox, ByVal text As String, ByVal nextControl As Control)
        ' The box must not hold the focus: a dialog opened by its LostFocus would take it and raise a second one.
        nextControl.Focus()
        ' The text is set only after the focus has moved, so TextChanged handlers run first.
        box.Text = text
        ' LostFocus is raised explicitly rather than left to a real focus change, so the form's
        ' leave logic runs with the new text in place.
        Fire(box, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>Selects a grid row and clicks one of its cells.</summary>
    Private Shared Sub ClickCell(ByVal grid As DataGridView, ByVal col As Integer, ByVal row As Integer)
        ' CurrentCell is set first so that handlers reading the current row or cell see the one
        ' being clicked. The event args take the column first, then the row.
        grid.CurrentCell = grid.Rows(row).Cells(col)
        Fire(grid, "OnCellContentClick", New DataGridViewCellEventArgs(col, row))
    End Sub

    ''' <summary>The next frmPDFViewer's file goes into pdfs.</summary>
    Private Shared Sub CatchPdf(ByVal pdfs As List(Of String))
        ' Each call prepares for one viewer. Tests call it as many times as they expect PDFs, and
        ' always before the action that opens the viewers. The file paths are collected in the
        ' order the viewers are handled.
        Ui.OnDialog(Of frmPDFViewer)(Sub(f) pdfs.Add(f.txtFilePath.Text))
    End Sub

    Private Shared Function PdfText(ByVal path As String) As String
        ' "-" makes pdftotext write the text to standard output. Redirecting that output requires
        ' UseShellExecute to be False. The path is wrapped in quotes so that spaces in it survive.
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", """" & path & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The output is read to the end before WaitForExit. Waiting first could block forever once
        ' the child process fills the pipe buffer.
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    ''' <summary>The next frmSearchSingleItem gets text typed and its first match clicked.</summary>
    Private Shared Sub PickInSearch(ByVal text As String)
        ' Must be registered before the keystroke that opens the search dialog. The key-up (any
        ' key) makes the dialog filter on the full text. The click on column 1 of row 0 then picks
        ' the first match; test names carry a unique mobile suffix, so that match is the intended
        ' item.
        Ui.OnDialog(Of frmSearchSingleItem)(Sub(f)
                                                f.txtName.Text = text
                                                Fire(f.txtName, "OnKeyUp", New KeyEventArgs(Keys.A))
                                                ClickCell(f.DataGridView2, 1, 0)
                                            End Sub)
    End Sub

    ''' <summary>Fills frmRegistration for a new patient as a user does.</summary>
    Private Shared Sub FillNewPatient(ByVal f As frmRegistration, ByVal mobile As String, ByVal firstName As String, ByVal fee As String)
        ' Only the prefix is chosen here, not the sex. The first test expects "Mr." and "M" to be
        ' saved from prefix value "1", so the prefix box's LostFocus must be raised.
        f.txtMobile.Text = mobile
        f.tcPreFix.SelectedValue = "1"
        Fire(f.tcPreFix, "OnLostFocus", EventArgs.Empty)
        f.txtFirstName.Text = firstName
        f.txtLastName.Text = "Test"
        f.txtGName.Text = "Father"
        f.txtAgeY.Text = "40"
        f.txtAdd.Text = "Main Road"
        f.txtCity.Text = "Ludhiana"
        f.tcOpdType.SelectedValue = "1"
        f.txtConsultationFee.Text = fee
        ' Leaving the fee box lets the form work out its amounts from the fee before saving. The
        ' saved RegAmount and PaidAmount are later checked to equal this fee.
        Fire(f.txtConsultationFee, "OnLostFocus", EventArgs.Empty)
    End Sub

    ''' <summary>OPD › REGISTRATION › New Registration for a new patient; returns the list form.</summary>
    Private Shared Function Register(ByVal mobile As String, ByVal firstName As String, ByVal fee As String, Optional ByVal more As Action(Of frmRegistration) = Nothing) As frmRegList
        ' OpenMenu walks the OPD button and then the REGISTRATION item. CType throws if the form
        ' it returns is not a frmRegList.
        Dim list = CType(App.OpenMenu("btnOPD", "REGISTRATION"), frmRegList)
        ' The dialog handler must be registered before the cmdNewVisit click below opens
        ' frmRegistration. The default fill comes first, so the optional more callback can change
        ' fields or add payment rows before Button1 saves.
        Ui.OnDialog(Of frmRegistration)(Sub(f)
                                            FillNewPatient(f, mobile, firstName, fee)
                                            If more IsNot Nothing Then more(f)
                                            f.Button1.PerformClick()
                                        End Sub)
        Ui.Run(Sub() list.cmdNewVisit.PerformClick())
        Return list
    End Function

    Private Shared Function Registrations(ByVal mobile As String) As DataTable
        ' The mobile is spliced into the SQL unquoted, so it must be all digits, as NewMobile's
        ' values are. Ordering by RegID makes Rows(0) the first registration and Rows(1) a later
        ' re-visit.
        Return App.Rows("Select R.* From Registration R, PatientMaster P Where R.PatientID=P.PatientID And P.MobileNo=" & mobile & " Order by R.RegID")
    End Function

    ''' <summary>A service row (the Services setup form is tested elsewhere); returns its name.</summary>
    Private Shared Function NewService(ByVal name As String, ByVal rate As Integer, ByVal dept As Integer) As String
        ' The new ServiceID is the current maximum plus 1, and IfNull makes it 1 when the table is
        ' empty. The same rate goes into both OPDRate and IPDRate. The row is in use (NotInUse 0)
        ' and belongs to branch 1.
        Ui.Run(Sub() objFun.SaveStrSqlFun("Insert into ServiceMaster (ServiceID,ServiceName,OPDRate,IPDRate,DeptID,NotInUse,BranchID) " &
                                          "Select IfNull(Max(ServiceID),0)+1,'" & name & "'," & rate & "," & rate & "," & dept & ",0,1 From ServiceMaster"))
        Return name
    End Function

    ''' <summary>OPD › OPD Billing: the bill list, after its button opened the bill form and fill filled it.</summary>
    Private Shared Function BillFromList(ByVal lab As Boolean, ByVal fill As Action(Of frmOPDBillingNew)) As frmOPDBillList
        ' The fill callback is registered before the button click opens frmOPDBillingNew. With lab
        ' True, Button1 opens the form for a lab bill; otherwise cmdNewVisit opens it for an OPD
        ' bill.
        Dim list = CType(App.OpenMenu("btnOPD", "OPD Billing"), frmOPDBillList)
        Ui.OnDialog(Of frmOPDBillingNew)(fill)
        Ui.Run(Sub() CType(If(lab, list.Button1, list.cmdNewVisit), Button).PerformClick())
        Return list
    End Function

    ''' <summary>Adds a service line through the service search, as typing its name does.</summary>
    Private Shared Sub AddService(ByVal f As frmOPDBillingNew, ByVal name As String)
        ' The search handler is queued first. Typing the first three letters and raising key-up
        ' then opens frmSearchSingleItem. For example, "Xray9012345678" types "Xra", and the
        ' search re-filters on the full name. Names must have at least three characters or
        ' Substring throws.
        PickInSearch(name)
        f.txtName.Text = name.Substring(0, 3)
        Fire(f.txtName, "OnKeyUp", New KeyEventArgs(Keys.A))
        f.cmdAdd.PerformClick()
    End Sub

    ''' <summary>Confirms and saves the bill; the PDF printed after saving goes into pdfs.</summary>
    Private Shared Sub SaveBill(ByVal f As frmOPDBillingNew, ByVal pdfs As List(Of String))
        ' Both the Yes answer to the receipt prompt and the PDF catch are registered before
        ' cmdSave, because saving raises the prompt and then opens the viewer.
        Ui.Answer("OPD Payment receipt of Rs.", DialogResult.Yes)
        CatchPdf(pdfs)
        f.cmdSave.PerformClick()
    End Sub

    Private Shared Function Bills(ByVal mobile As String) As DataTable
        Return App.Rows("Select H.* From OPDHeader H, PatientMaster P Where H.PatientID=P.PatientID And P.MobileNo=" & mobile & " Order by H.OPDID")
    End Function

    <Fact>
    Public Sub NewRegistrationWritesPatientVisitAndReceiptAndPrintsLabelAndReceipt()
        ' Two viewers are expected in order: the label first, then the receipt. That is why
        ' pdfs(0) is read as the label and pdfs(1) as the receipt below.
        Dim mobile = NewMobile()
        Dim pdfs As New List(Of String)
        CatchPdf(pdfs)
        CatchPdf(pdfs)
        Ui.Run(Sub()
                   ' Turns on automatic label and receipt printing for this test only. The Finally
                   ' block turns the flags and the database setting off again even if Register
                   ' throws, so later tests print nothing unasked.
                   lPrintOPDLabelAuto = 1
                   lPrintOPDReceiptAuto = 1
                   objFun.SaveStrSqlFun("Update ipddefaultvalues Set NewERAOPDLabel=1")
               End Sub)
        Try
            Register(mobile, "Arun", "350")
        Finally
            Ui.Run(Sub()
                       lPrintOPDLabelAuto = 0
                       lPrintOPDReceiptAuto = 0
                       objFun.SaveStrSqlFun("Update ipddefaultvalues Set NewERAOPDLabel=0")
                   End Sub)
        End Try

        ' The prefix was chosen as value "1" and no sex was set, so these asserts show the form
        ' derives "Mr." and "M" from the prefix.
        Dim p = App.Rows("Select * From PatientMaster Where MobileNo=" & mobile).Rows
        Assert.Equal(1, p.Count)
        Assert.Equal("Mr.", p(0)("Prefix"))
        Assert.Equal("M", p(0)("Sex"))
        Dim r = Registrations(mobile).Rows
        Assert.Equal(1, r.Count)
        Dim regSrNo = CStr(r(0)("RegSrNo"))
        ' A first registration gets a serial starting with "OP"; the re-visit test expects "GE"
        ' for a later one.
        Assert.StartsWith("OP", regSrNo)
        Assert.Equal("Y", r(0)("IsNew"))
        Assert.Equal(350D, CDec(r(0)("RegAmount")))
        ' The expected text must match the saved message character for character, including its
        ' spacing and spelling.
        Assert.Contains(Ui.Messages, Function(m) m.Contains("Saved  Succesfully with Number " & regSrNo))
        Dim pd = App.Rows("Select * From PaymentDetail Where TransID=" & r(0)("RegID")).Rows
        Assert.Equal(1, pd.Count)
        Assert.Equal(r(0)("PaymentID"), pd(0)("PaymentID"))
        Assert.Equal(350D, CDec(pd(0)("PaidAmount")))
        Assert.Equal("REG", pd(0)("TransName"))
        Dim receiptNo = CStr(pd(0)("OldReceiptNo"))
        ' OldReceiptNo is "R" followed by ReceiptNo padded to six digits. For example, ReceiptNo
        ' 42 gives "R000042".
        Assert.Equal("R" & CLng(pd(0)("ReceiptNo")).ToString("000000"), receiptNo)

        Assert.Equal(2, pdfs.Count)
        Dim label = PdfText(pdfs(0)), receipt = PdfText(pdfs(1))
        Assert.Contains(regSrNo, label)
        Assert.Contains("Mr.-Arun Test", label)
        Assert.Contains(receiptNo, receipt)
        Assert.Matches("Received with thanks from Mr.-Arun Test", receipt)
        ' The fee's line (rate, quantity, amount, discount, net), then the Sub-Total row's amount, discount and net.
        Assert.Matches("Consultation Fee\s+350\s+1\s+350\s+0\s+350\s+350\s+0\s+350\s", receipt)
        ' "\." matches a literal dot, so the total must print with exactly two decimals: 350.00.
        Assert.Matches("Total Paid\s+350\.00", receipt)
    End Sub

    <Fact>
    Public Sub RegistrationPaidInTwoModesWritesRegistrationReceipts()
        Dim mobile = NewMobile()
        Register(mobile, "Bala", "500", Sub(f)
                                             ' F7 is sent to the form itself before the payment
                                             ' rows are entered. The rows of 300 (mode 1) and 200
                                             ' (mode 2) together cover the 500 fee, and cmdPaid
                                             ' confirms them before Register's Button1 saves.
                                             Fire(f, "OnKeyDown", New KeyEventArgs(Keys.F7))
                                             f.ComboBox1.SelectedValue = "1"
                                             f.txtPytPaidAmt.Text = "300"
                                             f.cmdAddtoGrid.PerformClick()
                                             f.ComboBox1.SelectedValue = "2"
                                             f.txtPytPaidAmt.Text = "200"
                                             f.cmdAddtoGrid.PerformClick()
                                             f.cmdPaid.PerformClick()
                                         End Sub)
        Dim r = Registrations(mobile).Rows(0)
        ' Ordering by PaymentModeID puts the mode-1 row of 300 first, which the two sequence
        ' asserts rely on.
        Dim pd = App.Rows("Select * From PaymentDetail Where TransID=" & r("RegID") & " Order by PaymentModeID").Rows
        Assert.Equal({300D, 200D}, pd.Cast(Of DataRow).Select(Function(x) CDec(x("PaidAmount"))))
        Assert.Equal({1D, 2D}, pd.Cast(Of DataRow).Select(Function(x) CDec(x("PaymentModeID"))))
        ' Both rows share the registration's PaymentID, so one payment holds two detail rows. Each
        ' row gets its own receipt number in the R000000 form.
        For Each x As DataRow In pd
            Assert.Equal("REG", x("TransName"))
            Assert.Equal(r("PaymentID"), x("PaymentID"))
            Assert.Equal("R" & CLng(x("ReceiptNo")).ToString("000000"), x("OldReceiptNo"))
        Next
    End Sub

    ''' <summary>A re-visit by mobile offers this branch's patient, not another branch's with the same number, and adds a visit.</summary>
    <Fact>
    Public Sub ReVisitByMobilePicksThePatientAndAddsAVisit()
        Dim mobile = NewMobile()
        Dim list = Register(mobile, "Chetan", "300")
        ' Adds a second patient with the same mobile but in branch 2, so the search has another
        ' branch's match to leave out.
        Ui.Run(Sub() objFun.SaveStrSqlFun("Insert into patientmaster (PatientID,PREFIX,PatientName,AGEYRS,SEX,MobileNo,BRANCHID) Values (9203901,'Mr.','Opd Elsewhere',60,'M'," & mobile & ",2)"))
        ' Starts at -1 so that, if frmOPDVisitDetails never opens, the assert that expects 1
        ' fails.
        Dim visits As Integer = -1
        Ui.OnDialog(Of frmRegistration)(Sub(f)
                                            ' Typing an existing mobile and leaving the box must
                                            ' load that patient. The paid box then shows the 300
                                            ' fee of the first visit.
                                            TypeAndLeave(f.txtMobile, mobile, f.txtFirstName)
                                            Assert.Equal("Chetan", f.txtFirstName.Text)
                                            Assert.Equal(300, Val(f.txtPaid.Text))
                                            f.Button1.PerformClick()
                                        End Sub)
        Dim offered = PatientsOffered()
        ' Counts the rows of the visit grid, leaving out the grid's placeholder row for new
        ' entries. The one row expected is the first registration.
        Ui.OnDialog(Of frmOPDVisitDetails)(Sub(f) visits = f.grdRegVisit.Rows.Cast(Of DataGridViewRow).Count(Function(x) Not x.IsNewRow))
        Ui.Run(Sub() list.cmdNewVisit.PerformClick())

        ' Only this branch's patient with the number is offered.
        Assert.Equal({CStr(Registrations(mobile).Rows(0)("PatientID"))}, offered)
        Assert.Equal(1, visits)
        ' Still one branch-1 patient with this mobile, so the re-visit reused the patient rather
        ' than adding one.
        Assert.Equal(1, App.Rows("Select * From PatientMaster Where MobileNo=" & mobile & " And BranchID=1").Rows.Count)
        Dim r = Registrations(mobile).Rows
        Assert.Equal(2, r.Count)
        Assert.StartsWith("GE", CStr(r(1)("RegSrNo")))
        ' The re-visit is stored as not new (IsNew "N") with a "GE" serial, and it gets its own
        ' PaymentDetail row.
        Assert.Equal("N", r(1)("IsNew"))
        Assert.Equal(1, App.Rows("Select * From PaymentDetail Where TransID=" & r(1)("RegID")).Rows.Count)
    End Sub

    <Fact>
    Public Sub ListFiltersRegistrationsAndViewEditsOne()
        Dim mobile = NewMobile()
        Dim list = Register(mobile, "Deepak", "250")
        Dim reg = Registrations(mobile).Rows(0)
        ' Each call clicks Show and returns the column-1 serials of the real rows. Each step below
        ' changes one filter and checks that the registration appears or disappears.
        Dim shown = Function() Ui.Run(Function()
                                          list.cmdShow.PerformClick()
                                          Return list.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) CStr(x.Cells(1).Value)).ToList()
                                      End Function)
        Ui.Run(Sub() list.txtMobile.Text = mobile)
        Assert.Equal({CStr(reg("RegSrNo"))}, shown())
        Ui.Run(Sub() list.cmbStatus.Text = "Consulted")
        ' A fresh registration is pending, so filtering on "Consulted" finds nothing.
        Assert.Empty(shown())
        Ui.Run(Sub()
                   list.cmbStatus.Text = "Pending"
                   list.CmbAcCat.SelectedValue = "2"
               End Sub)
        Assert.Empty(shown())
        Ui.Run(Sub()
                   list.CmbAcCat.SelectedValue = "1"
                   ' LostFocus is raised after changing the category, so the form reacts to the
                   ' new category before the type is chosen and the row shows again.
                   Fire(list.CmbAcCat, "OnLostFocus", EventArgs.Empty)
                   list.cmbAcType.SelectedValue = "1"
               End Sub)
        Assert.Equal({CStr(reg("RegSrNo"))}, shown())
        Ui.Run(Sub()
                   ' A range starting tomorrow excludes today's registration. The next step
                   ' restores today's range and filters by UHID (the PatientID) instead of mobile.
                   list.dtpkFrom.Value = Now.Date.AddDays(1)
                   list.dtpkTo.Value = Now.Date.AddDays(1)
               End Sub)
        Assert.Empty(shown())
        Ui.Run(Sub()
                   list.dtpkFrom.Value = Now.Date
                   list.dtpkTo.Value = Now.Date
                   list.txtMobile.Text = ""
                   list.txtUHID.Text = CStr(reg("PatientID"))
               End Sub)
        Assert.Contains(CStr(reg("RegSrNo")), shown())

        ' View: the fee is changed and saved over the same registration and receipt.
        Ui.OnDialog(Of frmRegistration)(Sub(f)
                                            Assert.Equal("Deepak", f.txtFirstName.Text)
                                            f.txtConsultationFee.Text = "400"
                                            Fire(f.txtConsultationFee, "OnLostFocus", EventArgs.Empty)
                                            f.Button1.PerformClick()
                                        End Sub)
        Ui.Run(Sub()
                   list.txtUHID.Text = ""
                   list.txtMobile.Text = mobile
                   list.cmdShow.PerformClick()
                   ClickCell(list.DataGridView1, 11, 0)
               End Sub)
        Dim r = Registrations(mobile).Rows
        Assert.Equal(1, r.Count)
        ' The same RegID and PaymentID with a single PaymentDetail row show the edit overwrote the
        ' registration and its receipt instead of adding new ones.
        Assert.Equal(reg("RegID"), r(0)("RegID"))
        Assert.Equal(400D, CDec(r(0)("RegAmount")))
        Dim pd = App.Rows("Select * From PaymentDetail Where TransID=" & reg("RegID")).Rows
        Assert.Equal(1, pd.Count)
        Assert.Equal(400D, CDec(pd(0)("PaidAmount")))
        Assert.Equal(reg("PaymentID"), pd(0)("PaymentID"))

        ' Label and Print columns.
        Dim pdfs As New List(Of String)
        ' Two viewers are expected: column 10 (label) first, then column 12 (receipt).
        CatchPdf(pdfs)
        CatchPdf(pdfs)
        Ui.Run(Sub()
                   ClickCell(list.DataGridView1, 10, 0)
                   ClickCell(list.DataGridView1, 12, 0)
               End Sub)
        Assert.Equal(2, pdfs.Count)
        Assert.Contains(CStr(reg("RegSrNo")), PdfText(pdfs(0)))
        Dim receipt = PdfText(pdfs(1))
        Assert.Contains(CStr(pd(0)("OldReceiptNo")), receipt)
        Assert.Matches("Total Paid\s+400\.00", receipt)
    End Sub

    <Fact>
    Public Sub OpdBillForServiceAndPackageWritesBillPrintsItAndListsIt()
        Dim mobile = NewMobile()
        Register(mobile, "Esha", "200")
        ' The mobile suffix keeps service names unique across runs, so the search's first match is
        ' this service. The rates are 450 and 120.
        Dim xray = NewService("Xray" & mobile, 450, 1), dressing = NewService("Dressing" & mobile, 120, 1)
        Ui.Run(Sub()
                   ' Creates a package costing 240 that holds the dressing service twice at 120,
                   ' so 2 × 120 = 240.
                   objFun.SaveStrSqlFun("Insert into PackageMaster (PackageID,PackageDesc,PackageDeptID,PackageCost,NotInUse,BranchID) Select IfNull(Max(PackageID),0)+1,'Care" & mobile & "',1,240,0,1 From PackageMaster")
                   objFun.SaveStrSqlFun("Insert into PackageDetail (PackageID,ServiceID,Quantity,Rate,ItemLineNo,BranchID) Select P.PackageID,S.ServiceID,2,120,1,1 From PackageMaster P, ServiceMaster S Where P.PackageDesc='Care" & mobile & "' And S.ServiceName='" & dressing & "'")
               End Sub)
        Dim pdfs As New List(Of String)
        Dim time As String = Nothing
        Dim list = BillFromList(False, Sub(f)
                                           ' Typing the mobile opens frmPatientMatchingRecords, so
                                           ' its handler must be set before TypeAndLeave.
                                           ' cmdSelect accepts the record it offers.
                                           Ui.OnDialog(Of frmPatientMatchingRecords)(Sub(m) m.cmdSelect.PerformClick())
                                           TypeAndLeave(f.txtMobile, mobile, f.txtName)
                                           AddService(f, xray)
                                           ' Package search: the handler is queued, then "Ca" plus
                                           ' key-up in the package box opens the search, which
                                           ' picks "Care" followed by the mobile.
                                           PickInSearch("Care" & mobile)
                                           f.txtPackage.Text = "Ca"
                                           Fire(f.txtPackage, "OnKeyUp", New KeyEventArgs(Keys.A))
                                           ' 690 is the X-ray's 450 plus the package's 240.
                                           Assert.Equal(690, Val(f.txtPaid.Text))
                                           time = f.dtpkOPTime.Text  ' The time box shows the time the bill keeps.
                                           SaveBill(f, pdfs)
                                       End Sub)
        Dim h = Bills(mobile).Rows
        Assert.Equal(1, h.Count)
        Assert.Equal(690D, CDec(h(0)("OPDAmt")))
        Assert.Equal(time, h(0)("OPDTime"))
        Assert.Equal(0D, CDec(h(0)("IsLabBilling")))
        ' Sorting by Rate descending puts the X-ray (450) before the dressing (120). The package
        ' is stored as one dressing line with quantity 2.
        Dim d = App.Rows("Select D.*, S.ServiceName From OPDDetail D, ServiceMaster S Where D.ServiceID=S.ServiceID And OPDID=" & h(0)("OPDID") & " Order by Rate Desc").Rows
        Assert.Equal({xray, dressing}, d.Cast(Of DataRow).Select(Function(x) CStr(x("ServiceName"))))
        Assert.Equal(2D, CDec(d(1)("Quantity")))
        Dim pd = App.Rows("Select * From PaymentDetail Where TransID=" & h(0)("OPDID")).Rows
        Assert.Equal(1, pd.Count)
        Assert.Equal(690D, CDec(pd(0)("PaidAmount")))
        Assert.Equal("OPD", pd(0)("TransName"))
        Assert.Equal(time, pd(0)("PYTTime"))
        ' The bill's detail lines carry the PaymentID of its payment row.
        Assert.Equal(CDec(pd(0)("PaymentID")), CDec(d(0)("PaymentID")))

        ' The bill printed on saving, and the same bill from the list's Print column.
        Dim row = Ui.Run(Function() list.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(x) CStr(x.Cells(1).Value) = CStr(h(0)("OPDSrNo"))).Index)
        CatchPdf(pdfs)
        Ui.Run(Sub() ClickCell(list.DataGridView1, 8, row))
        ' Two PDFs are expected: the one printed when saving and the one from the Print column
        ' (column 8).
        Assert.Equal(2, pdfs.Count)
        For Each pdf In pdfs
            Dim text = PdfText(pdf)
            Assert.Contains(CStr(h(0)("OPDSrNo")), text)
            Assert.Contains(xray, text)
            Assert.Contains(dressing, text)
            Assert.Matches("Total Paid\s+690\.00", text)
        Next
    End Sub

    <Fact>
    Public Sub OpdBillPaidInTwoModesWritesTwoReceiptsAndPrintsTheBill()
        Dim mobile = NewMobile()
        Dim list = Register(mobile, "Farah", "200")
        Dim ecg = NewService("Ecg" & mobile, 500, 1)
        Dim pdfs As New List(Of String)
        ' The handler runs when cmdOPBilling on the registration list opens the bill form for the
        ' selected row. Tab 1 takes the two payment rows, 300 + 200, which cover the 500 ECG rate.
        Ui.OnDialog(Of frmOPDBillingNew)(Sub(f)
                                             AddService(f, ecg)
                                             f.TabControl1.SelectedIndex = 1
                                             f.ComboBox1.SelectedValue = "1"
                                             f.txtPytPaidAmt.Text = "300"
                                             f.cmdAddtoGrid.PerformClick()
                                             f.ComboBox1.SelectedValue = "2"
                                             f.txtPytPaidAmt.Text = "200"
                                             f.cmdAddtoGrid.PerformClick()
                                             SaveBill(f, pdfs)
                                         End Sub)
        Ui.Run(Sub()
                   list.txtMobile.Text = mobile
                   list.cmdShow.PerformClick()
                   list.DataGridView1.CurrentCell = list.DataGridView1.Rows(0).Cells(1)
                   list.cmdOPBilling.PerformClick()
               End Sub)
        Dim h = Bills(mobile).Rows
        Assert.Equal(1, h.Count)
        Dim pd = App.Rows("Select * From PaymentDetail Where TransID=" & h(0)("OPDID") & " Order by PaymentModeID").Rows
        Assert.Equal({300D, 200D}, pd.Cast(Of DataRow).Select(Function(x) CDec(x("PaidAmount"))))
        ' The registration list shows what the patient was billed today, and its total.
        Ui.Run(Sub() list.cmdShow.PerformClick())
        ' Column 9 of the registration row and the end of lblCount both show the 500 billed today.
        Assert.Equal(500, Ui.Run(Function() Val(list.DataGridView1.Rows(0).Cells(9).Value)))
        Assert.EndsWith("500.00", Ui.Run(Function() list.lblCount.Text))
        ' The bill printed on saving and from each of its two rows in the bill list shows its line and both receipts.
        Dim billList = CType(App.OpenMenu("btnOPD", "OPD Billing"), frmOPDBillList)
        Ui.Run(Sub()
                   ' The matching rows are copied to a list before the loop clicks any of them.
                   ' One catch is queued per row, and this bill has two rows in the bill list, so
                   ' the total is 1 saved print + 2 = 3.
                   For Each x In billList.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(y) CStr(y.Cells(1).Value) = CStr(h(0)("OPDSrNo"))).ToList()
                       CatchPdf(pdfs)
                       ClickCell(billList.DataGridView1, 8, x.Index)
                   Next
               End Sub)
        Assert.Equal(3, pdfs.Count)
        For Each pdf In pdfs
            Dim text = PdfText(pdf)
            Assert.Contains(ecg, text)
            Assert.Matches("Total Paid\s+500\.00", text)
            ' The parentheses are escaped because Matches reads its pattern as a regular
            ' expression.
            Assert.Matches("Balance\(if any\)\s+0\.00", text)
        Next
    End Sub

    <Fact>
    Public Sub LabBillIsMarkedLabAndLeftOutOfTheOpdBillList()
        Dim mobile = NewMobile()
        Register(mobile, "Gita", "200")
        ' The service is created in department 2, and BillFromList(True) opens the bill form
        ' through the lab button.
        Dim cbc = NewService("Cbc" & mobile, 250, 2)
        Dim pdfs As New List(Of String)
        Dim list = BillFromList(True, Sub(f)
                                          Ui.OnDialog(Of frmPatientMatchingRecords)(Sub(m) m.cmdSelect.PerformClick())
                                          TypeAndLeave(f.txtMobile, mobile, f.txtName)
                                          AddService(f, cbc)
                                          SaveBill(f, pdfs)
                                      End Sub)
        Dim h = Bills(mobile).Rows
        Assert.Equal(1, h.Count)
        Assert.Equal(1D, CDec(h(0)("IsLabBilling")))
        Dim pd = App.Rows("Select * From PaymentDetail Where TransID=" & h(0)("OPDID")).Rows
        Assert.Equal("LAB", pd(0)("TransName"))
        Assert.Equal(250D, CDec(pd(0)("PaidAmount")))
        Assert.Contains(cbc, PdfText(pdfs(0)))
        ' The list returned is the OPD bill list, and the lab bill's serial must be absent from
        ' its column 1.
        Assert.DoesNotContain(CStr(h(0)("OPDSrNo")), Ui.Run(Function() list.DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(x) CStr(x.Cells(1).Value)).ToList()))
    End Sub

    <Fact>
    Public Sub PatientListAddsFindsAndEditsAPatient()
        Dim mobile = NewMobile()
        ' Opens the patient list through three menu levels: OPD, Setup, Patient List.
        Dim list = CType(App.OpenMenu("btnOPD", "Setup", "Patient List"), frmPatientList)
        Ui.OnDialog(Of frmPatientMaster)(Sub(f)
                                             ' Prefix value "2" later reads back as "Mrs.", and
                                             ' the sex text "FeMale" is stored as "F".
                                             f.tcPreFix.SelectedValue = "2"
                                             f.txtFirstName.Text = "Hema"
                                             f.txtLastName.Text = "Test"
                                             f.cmbSex.Text = "FeMale"
                                             f.cmbGradian.Text = "W/o"
                                             f.txtGName.Text = "Husband"
                                             f.txtAgeY.Text = "35"
                                             f.txtCity.Text = "Ludhiana"
                                             f.txtAdd.Text = "Lake Road"
                                             f.txtMobile.Text = mobile
                                             f.txtOcuupation.Text = "Teacher"
                                             f.dtpkDob.Value = New Date(1990, 5, 1)
                                             f.cmbState.SelectedValue = "1"
                                             f.cmdSave.PerformClick()
                                         End Sub)
        Ui.Run(Sub() list.Button1.PerformClick())
        Dim p = App.Rows("Select * From PatientMaster Where MobileNo=" & mobile).Rows
        Assert.Equal(1, p.Count)
        Assert.Equal("Hema Test", p(0)("PatientName"))
        Assert.Equal("F", p(0)("Sex"))
        Assert.Equal(1D, CDec(p(0)("StateID")))

        Dim shown = Ui.Run(Function()
                               list.txtName.Text = "Hema"
                               list.cmdShow.PerformClick()
                               ' Maps each shown row's column-5 value (the mobile) to its row
                               ' index. ToDictionary throws if two shown rows share a value.
                               Return list.DataGridView1.Rows.Cast(Of DataGridViewRow).ToDictionary(Function(x) CStr(x.Cells(5).Value), Function(x) x.Index)
                           End Function)
        Assert.True(shown.ContainsKey(mobile))

        ' This handler runs when the column-7 click below opens the patient for editing. It checks
        ' the loaded values and then changes only the address and the age.
        Ui.OnDialog(Of frmPatientMaster)(Sub(f)
                                             Assert.Equal("Mrs.", f.tcPreFix.Text)
                                             Assert.Equal("FeMale", f.cmbSex.Text)
                                             Assert.Equal("Lake Road", f.txtAdd.Text)
                                             f.txtAdd.Text = "Hill Road"
                                             f.txtAgeY.Text = "36"
                                             f.cmdSave.PerformClick()
                                         End Sub)
        Ui.Run(Sub() ClickCell(list.DataGridView1, 7, shown(mobile)))
        p = App.Rows("Select * From PatientMaster Where MobileNo=" & mobile).Rows
        Assert.Equal(1, p.Count)
        Assert.Equal("Hill Road", p(0)("Address1"))
        Assert.Equal(36D, CDec(p(0)("AgeYrs")))
        ' The edit keeps the occupation and birth date it did not touch.
        Assert.Equal({"Teacher", "1990-05-01"}, {CStr(p(0)("Occupation")), CDate(p(0)("dob")).ToString("yyyy-MM-dd")})
        Assert.Equal("Mrs.", p(0)("Prefix"))
        Assert.Equal("F", p(0)("Sex"))
    End Sub
End Class
