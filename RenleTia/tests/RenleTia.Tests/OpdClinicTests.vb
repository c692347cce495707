Imports RenleTia.My
Imports System.Reflection

''' <summary>
''' The doctor's queue and consultation, refunds, receipt cancelling, the day's collections, the HMIS
''' grid reports with their filters, and the SMS gateway.
''' </summary>
<Collection("App")>
Public Class OpdClinicTests
    ''' <summary>
    ''' xUnit builds a new instance for every Fact, so App.Start runs before each test. The
    ''' Collection attribute puts the class in the "App" collection, and xUnit runs the tests of one
    ''' collection one after another rather than in parallel.
    ''' </summary>
    Public Sub New()
        App.Start()
    End Sub

    ''' <summary>A registration made for a test: its ids, visit number, receipt number and patient name.</summary>
    Private Class Visit
        ''' <summary>
        ''' RegId is both the registration key and its RegNo. PaymentId is the PaymentDetail key and
        ''' is also written to the RECEIPTNO column, while the readable receipt text goes to
        ''' OLDReceiptNo.
        ''' </summary>
        Public RegId, PatientId, PaymentId As Long
        ''' <summary>
        ''' AddVisit sets SrNo to "OC" plus RegId and ReceiptNo to "RC" plus PaymentId. Mobile comes
        ''' from lastMobile, so each visit made in one run gets its own number.
        ''' </summary>
        Public SrNo, ReceiptNo, Name, Mobile As String
    End Class

    ''' <summary>
    ''' Ticks \ 10000000 counts whole seconds, and Mod 100000000 keeps the last eight digits, so
    ''' runs start at different ten-digit numbers from 8000000000 to 8099999999. For example, a
    ''' seconds count ending in 12345678 starts at 8012345678; AddVisit and the SMS test then step
    ''' it by one.
    ''' </summary>
    Private Shared lastMobile As Long = 8000000000L + (DateTime.Now.Ticks \ 10000000L) Mod 100000000L

    ''' <summary>
    ''' Runs the statement on the UI side through Ui.Run. The test fails, showing the returned text,
    ''' whenever SaveStrSqlFun returns anything other than an empty string.
    ''' </summary>
    Private Shared Sub Exec(ByVal sql As String)
        Ui.Run(Sub() Assert.Equal("", objFun.SaveStrSqlFun(sql)))
    End Sub

    ''' <summary>The next value of an idcontrol counter: KeyIdValue numbers registrations, bills and admissions alike.</summary>
    Private Shared Function NextKey(ByVal counter As String) As Long
        ' AddVisit draws patient ids from the "EmpID" counter. Registrations, bills and admissions
        ' all draw from "KeyIdValue", so their ids come from one series.
        Return Ui.Run(Function() objFun.GetNextId(counter))
    End Function

    ''' <summary>The next free value of a table's id column, as the program numbers its rows.</summary>
    Private Shared Function NewId(ByVal field As String, ByVal table As String) As Long
        ' Called before the row is inserted. The id it returns is written as that row's key and
        ' reused in related rows, as PaymentDetail's PaymentID is in OPDDetail.
        Return Ui.Run(Function() objFun.GetNextIdbyTable(field, table, ""))
    End Function

    ''' <summary>
    ''' Builds a quoted SQL date literal with a fixed pattern, so #3/17/2031# always becomes
    ''' '2031-03-17', whatever the machine's date format.
    ''' </summary>
    Private Shared Function Sql(ByVal d As Date) As String
        Return "'" & d.ToString("yyyy-MM-dd") & "'"
    End Function

    ''' <summary>A patient registered on day with a paid fee, by default with consultant 1 (department 1) on panel 1.</summary>
    Private Shared Function AddVisit(ByVal name As String, ByVal day As Date, ByVal fee As Decimal, Optional ByVal mode As Integer = 1, Optional ByVal panel As Long = 1, Optional ByVal doctor As Long = 1) As Visit
        ' Incremented before use, so no two visits in a run share a mobile number; the refund
        ' list's mobile filter depends on that.
        lastMobile += 1
        ' PatientId is CompanyCode's text followed by the EmpID counter padded to four digits,
        ' parsed as a Long. For example, a code of 12 and a counter of 37 give 120037.
        Dim v As New Visit With {.Name = name, .Mobile = CStr(lastMobile), .PatientId = CLng(CompanyCode & NextKey("EmpID").ToString("0000"))}
        ' Every test patient is 40, male, and lives at "Main Road" / "Ludhiana". The cancel test
        ' expects the address "Main Road Ludhiana", and the reports show the age as "40".
        Exec("Insert into PatientMaster (PatientID,prefix,PatientName,AGEYRS,SEX,mobileno,ADDRESS1,ADDRESS2,GARDIANNAME,BRANCHID) Values (" &
             v.PatientId & ",'Mr.','" & name & "',40,'M','" & v.Mobile & "','Main Road','Ludhiana','Father',1)")
        ' The same KeyIdValue number becomes REGID and RegNo, and it is also the TransID of the
        ' registration's payment.
        v.RegId = NextKey("KeyIdValue")
        ' The payment id is taken first because the Registration row stores it in PaymentID before
        ' the PaymentDetail row exists.
        v.PaymentId = NewId("PaymentID", "PaymentDetail")
        v.SrNo = "OC" & v.RegId
        v.ReceiptNo = "RC" & v.PaymentId
        ' RegAmount and REGPAIDAMT both equal fee, so nothing is left owing. deptid 1 and IsNew
        ' 'Y' are what the refund department filter and the reports' "New" column read.
        Exec("Insert into Registration (REGID,RegDate,REGTIME,RegNo,REGSRNO,PatientID,AGEYRS,OPDTYPEID,PANELID,DRINCHARGEID,deptid,RegAmount,REGPAIDAMT,BRANCHID,IsNew,PaymentID) Values (" &
             v.RegId & "," & Sql(day) & ",'10:00'," & v.RegId & ",'" & v.SrNo & "'," & v.PatientId & ",40,1," & panel & "," & doctor & ",1," & fee & "," & fee & ",1,'Y'," & v.PaymentId & ")")
        ' TRANSNAME "REG" ties the payment to the registration. mode is passed through, and the
        ' collection tests use 2 for the card receipt that the summary lists as Credit Card.
        AddPayment(v.RegId, v.PaymentId, v.ReceiptNo, fee, day, "REG", mode)
        Return v
    End Function

    Private Shared Sub AddPayment(ByVal transId As Long, ByVal paymentId As Long, ByVal receiptNo As String, ByVal amount As Decimal, ByVal day As Date, ByVal transName As String, Optional ByVal mode As Integer = 1, Optional ByVal type As Long = 1)
        ' RPREFIX is always 'R' here, even when type is lRefundID. The refund test's query on
        ' RPREFIX='REF' therefore counts only refunds that the refund form itself saved.
        Exec("Insert into PaymentDetail (TransID,PAYMENTTYPEID,PAYMENTMODEID,PaidAmount,PAYMENTID,RECEIPTNO,BRANCHID,OLDReceiptNo,RPREFIX,receiptdate,userid,TRANSNAME) Values (" &
             transId & "," & type & "," & mode & "," & amount & "," & paymentId & "," & paymentId & ",1,'" & receiptNo & "','R'," & Sql(day) & ",1,'" & transName & "')")
    End Sub

    ''' <summary>An OPD bill (or lab bill) with one service line, paid in cash; returns its receipt number.</summary>
    Private Shared Function AddBill(ByVal v As Visit, ByVal day As Date, ByVal serviceId As Long, ByVal amount As Decimal, ByVal lab As Integer) As String
        ' The bill's OPDID and OPDNo come from the shared KeyIdValue counter, and the payment id
        ' is fetched before both rows that carry it are inserted.
        Dim opdId = NextKey("KeyIdValue"), paymentId = NewId("PaymentID", "PaymentDetail")
        ' OPDSRNO "OB" plus the id is the number the refund form looks up under optOPD.
        ' IsLabBilling takes lab, so 1 makes a lab bill.
        Exec("Insert into OPDHeader (OPDID,OPDNo,opddate,PatientID,PANELID,DRINCHARGEID,BRANCHID,deptid,OPDSRNO,OPDAMT,paidamt,IsLabBilling,userid) Values (" &
             opdId & "," & opdId & "," & Sql(day) & "," & v.PatientId & ",1,1,1,1,'OB" & opdId & "'," & amount & "," & amount & "," & lab & ",1)")
        ' A single detail line with quantity 1, whose rate, amount and net all equal the bill
        ' amount, so a 750 bill reports as 1.00 and 750.00 with 0.00 discount.
        Exec("Insert into OPDDetail (OPDID,OPDDATE,BRANCHID,SERVICEID,QUANTITY,Rate,AMOUNT,NETAMT,CONSULTANTID,PAYMENTID) Values (" &
             opdId & "," & Sql(day) & ",1," & serviceId & ",1," & amount & "," & amount & "," & amount & ",1," & paymentId & ")")
        ' Lab bills are paid under TRANSNAME "LAB" and the others under "OPD". The receipt text
        ' "RO" plus the payment id is stored as OLDReceiptNo.
        AddPayment(opdId, paymentId, "RO" & paymentId, amount, day, If(lab = 1, "LAB", "OPD"))
        ' The returned text is the OLDReceiptNo just written, which is what the cancel test types
        ' to find the receipt.
        Return "RO" & paymentId
    End Function

    Private Shared Function AddService(ByVal name As String) As Long
        ' ServiceMaster gets its next id before insertion. Its OPDRate of 100 plays no part in the
        ' bills, which carry their own amounts.
        Dim id = NewId("ServiceID", "ServiceMaster")
        Exec("Insert into ServiceMaster (SERVICEID,SERVICENAME,OPDRate,deptid,BRANCHID) Values (" & id & ",'" & name & "',100,1,1)")
        Return id
    End Function

    ''' <summary>Raises a control's event as a user's click, keystroke or focus change does (e.g. "OnLostFocus").</summary>
    Private Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        ' Finds the non-public instance method with that name whose parameter matches e's type;
        ' for example, a KeyEventArgs selects OnKeyUp(KeyEventArgs). Invoking it runs the handlers
        ' attached to the control. A wrong name makes GetMethod return Nothing, and Invoke then
        ' throws.
        c.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>The grid's cells as text, one line per row, columns separated by "|".</summary>
    Private Shared Function GridText(ByVal g As DataGridView) As String
        ' A null cell prints as an empty string, so a row with a blank cell reads like "|40||New":
        ' two bars with nothing between them. Each line starts with the first column's text, which
        ' is why expected rows begin with "|".
        Return String.Join(vbLf, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(If(c.Value, "").ToString())))))
    End Function

    Private Shared Function PdfText(ByVal path As String) As String
        ' pdftotext writes to standard output because of "-". "-layout" keeps the columns on one
        ' line, so "Grand Total" and its amount are separated only by spaces.
        Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & path & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' All output is read before WaitForExit, so the child never blocks on a full pipe while
        ' the test waits for it to exit.
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    ''' <summary>Runs action and returns the text of the PDF that it shows in frmPDFViewer.</summary>
    Private Shared Function PrintedText(ByVal action As Action) As String
        Dim path As String = Nothing
        ' The viewer handler is set up before the action runs, since the viewer opens inside the
        ' action. It records the file path that the viewer shows.
        Ui.OnDialog(Of frmPDFViewer)(Sub(f) path = f.txtFilePath.Text)
        Ui.Run(action)
        ' path stays Nothing, and this check fails, if no frmPDFViewer came up during the action.
        Assert.NotNull(path)
        Return PdfText(path)
    End Function

    <Fact>
    Public Sub DoctorConsultsTodaysPatientWritesNotesAndPrescriptionAndClosesTheVisit()
        ' Registered today with the default consultant 1, which is the doctor the queue below
        ' belongs to.
        Dim v = AddVisit("Queue Patient", Today, 200)
        Dim other = NewId("ConsultantID", "ConsultantMaster")
        ' A second consultant, linked to user 0, whose patient must not appear in the queue.
        Exec("Insert into ConsultantMaster (ConsultantID,prefix,consultantName,deptid,EmpUserId,NOTINUSE,BRANCHID) Values (" & other & ",'Dr.','Visiting',1,0,0,1)")
        Dim notMine = AddVisit("Other Doctors Patient", Today, 200, doctor:=other)
        Dim item = NewId("ItemID", "ItemsMaster")
        ' The item name ends in its own id, so the prescription search below finds exactly this
        ' item.
        Exec("Insert into ItemsMaster (ITEMID,ITEMNAME,ITEMSALTNAME,BRANCHID) Values (" & item & ",'Paracip" & item & "','Paracetamol',1)")
        ' The grid's row index is needed later, when clicking column 9 of that row opens the
        ' consultation.
        Dim queue = CType(App.OpenMenu("btnOPD", "My Patients"), frmDrPatients)
        ' Single fails if the visit is missing from the queue or listed twice.
        Dim row = Ui.Run(Function() queue.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CLng(r.Cells(0).Value) = v.RegId).Index)
        Assert.DoesNotContain(notMine.SrNo, Ui.Run(Function() GridText(queue.DataGridView1)))

        ' This handler only runs once the queue's cell click below opens the consultation form.
        Ui.OnDialog(Of OPDPatientConsultation)(
            Sub(c)
                Assert.Contains("Queue Patient", c.lblPat.Text)
                ' One notes handler per text, matching the two clicks of Button2 below; the first
                ' text is only two letters long.
                For Each typed In {"Ok", "Fever for three days"}
                    Ui.OnDialog(Of frmDrNotes)(Sub(n)
                                                   n.txtNote1.Text = typed
                                                   n.cmdNewVisit.PerformClick()
                                               End Sub)
                Next
                ' Button2 is clicked with the notes tab selected.
                c.TabControl1.SelectedTab = c.tabNotes
                c.Button2.PerformClick()
                c.Button2.PerformClick()
                Ui.OnDialog(Of frmDrPrescription)(Sub(p)
                                                      p.txtName.Text = "Paracip" & item
                                                      ' The key-up runs the item search for the typed
                                                      ' name. The first grid row's cell 1 is then made
                                                      ' current and clicked, as a user picks a search
                                                      ' result.
                                                      Raise(p.txtName, "OnKeyUp", New KeyEventArgs(Keys.P))
                                                      p.DataGridView2.CurrentCell = p.DataGridView2.Rows(0).Cells(1)
                                                      Raise(p.DataGridView2, "OnCellContentClick", New DataGridViewCellEventArgs(1, 0))
                                                      p.txtDays.Text = "5"
                                                      p.cmbPeriod.Text = "Twice a day"
                                                      p.txtNarration.Text = "After meals"
                                                      ' Days, frequency and narration are filled before
                                                      ' the line is added; the assertions below read back
                                                      ' 5 days and "Twice a day".
                                                      p.cmdAddToGrid.PerformClick()
                                                      p.cmdOK.PerformClick()
                                                  End Sub)
                ' cmdPrescription opens the prescription dialog handled above, and cmdShow reloads
                ' both grids, so the assertions check what was saved.
                c.TabControl1.SelectedTab = c.tabPrescription
                c.cmdPrescription.PerformClick()
                c.cmdShow.PerformClick()
                Assert.Contains("Fever for three days", GridText(c.grdDrNotes))
                Assert.Contains("Paracip" & item, GridText(c.grdPrescription))
                c.cmdConsultationDone.PerformClick()
            End Sub)
        ' Column 9 of the patient's row is the cell that opens the consultation.
        Ui.Run(Sub() Raise(queue.DataGridView1, "OnCellContentClick", New DataGridViewCellEventArgs(9, row)))

        Dim note = App.Rows("Select * From DrNotes Where PatientID=" & v.PatientId)
        ' Single fails unless exactly one note was stored, and that note must point back to the
        ' registration through RefID.
        Assert.Equal(v.RegId, CLng(note.Rows.Cast(Of DataRow).Single()("RefID")))
        Assert.Equal(1L, CLng(note.Rows(0)("ConsultantId")))
        Dim rx = App.Rows("Select * From PatientPrescription Where PatientID=" & v.PatientId).Rows.Cast(Of DataRow).Single()
        ' The prescription is tied to the visit through TransID, with the chosen item, the 5 days
        ' typed and consultant 1.
        Assert.Equal({v.RegId, item, 5L, 1L}, {CLng(rx("TransID")), CLng(rx("ItemID")), CLng(rx("NoofDays")), CLng(rx("ConsultantID"))})
        Assert.Equal("Twice a day", rx("Pridiocity"))
        ' Consultation done is recorded on the Registration row as 1.
        Assert.Equal(1, CInt(App.Rows("Select Consultationdone From Registration Where RegID=" & v.RegId).Rows(0)(0)))
        Assert.Contains("Consultation Done", Ui.Messages)
        ' The note under six characters was refused without being called saved.
        Assert.Equal(1, Ui.Messages.Where(Function(m) m = "Notes saved to Patient record").Count())
        ' The closed visit leaves the pending queue.
        Ui.Run(Sub()
                   ' optPending re-queries the pending list, and the closed visit must be missing
                   ' from it.
                   queue.optPending.Checked = True
                   queue.cmdShow.PerformClick()
                   Assert.DoesNotContain(queue.DataGridView1.Rows.Cast(Of DataGridViewRow), Function(r) CLng(r.Cells(0).Value) = v.RegId)
               End Sub)
    End Sub

    ''' <summary>Issues a refund from the list's New Refund: picks the option, looks up each number in turn as leaving the field does, and saves; returns the paid amount shown.</summary>
    Private Shared Function IssueRefund(ByVal list As frmOPDREFUNDS, ByVal amount As Integer, ByVal opt As String, ParamArray nos() As String) As String
        ' Stays Nothing if the refund dialog never opens.
        Dim paid As String = Nothing
        Ui.OnDialog(Of frmOPDREFUND)(Sub(f)
                                         ' Controls.Find searches nested containers too; an option
                                         ' name missing from the form makes index 0 throw.
                                         CType(f.Controls.Find(opt, True)(0), RadioButton).Checked = True
                                         For Each no In nos
                                             f.txtOPDNo.Text = no
                                             ' The numbers are looked up in the given order, each
                                             ' as leaving the field would do, so a later number is
                                             ' looked up after an earlier one has filled the form.
                                             Raise(f.txtOPDNo, "OnValidated", EventArgs.Empty)
                                         Next
                                         ' Read after the lookups and before the refund amount is
                                         ' typed, so it is the paid total the form found.
                                         paid = f.txtPaid.Text
                                         f.txtRefundAmt.Text = CStr(amount)
                                         f.txtRemarks.Text = "Doctor on leave"
                                         f.cmdSave.PerformClick()
                                     End Sub)
        ' New Refund opens the dialog whose handler is set above.
        Ui.Run(Sub() list.cmdNewVisit.PerformClick())
        Return paid
    End Function

    <Fact>
    Public Sub RefundsAreNumberedInTheirOwnSeriesAndListedWithTheListsFilters()
        Dim v = AddVisit("Refund Patient", Today, 500)
        Dim list = CType(App.OpenMenu("btnOPD", "OPD Refund"), frmOPDREFUNDS)
        ' 100 and then 50 come off the 500 paid, leaving 350.
        IssueRefund(list, 100, "optReg", v.SrNo)
        IssueRefund(list, 50, "optReg", v.SrNo)
        ' Refused: more than the 350 left after the two refunds, and a number that matches nothing
        ' after one that matched.
        IssueRefund(list, 400, "optReg", v.SrNo)
        IssueRefund(list, 10, "optReg", v.SrNo, "OC0")
        ' Each of the two refused attempts must raise the paid-amount message, so it appears
        ' exactly twice.
        Assert.Equal(2, Ui.Messages.Where(Function(m) m.Contains("Refund Amount Can't be more than Paid Amount")).Count())

        ' Only refunds the form saved carry RPREFIX 'REF'. Ordering by PaymentID puts the 100
        ' refund first.
        Dim refunds = App.Rows("Select * From PaymentDetail Where TransID=" & v.RegId & " And RPREFIX='REF' Order by PaymentID")
        Assert.Equal(2, refunds.Rows.Count)
        Dim first = CLng(refunds.Rows(0)("RECEIPTNO"))
        ' The readable numbers are "REF" plus RECEIPTNO padded to five digits, and the two are
        ' consecutive; for example, RECEIPTNO 7 gives REF00007 and then REF00008.
        Assert.Equal({"REF" & first.ToString("00000"), "REF" & (first + 1).ToString("00000")}, refunds.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("OLDReceiptNo"))))
        Assert.All(refunds.Rows.Cast(Of DataRow), Sub(r)
                                                       ' Each saved refund is typed lRefundID and keeps the
                                                       ' registration's TRANSNAME "REG".
                                                       Assert.Equal(lRefundID, CLng(r("PAYMENTTYPEID")))
                                                       Assert.Equal("REG", r("TRANSNAME"))
                                                   End Sub)
        Assert.Contains("Refund Receipt Number REF" & first.ToString("00000") & " Generated", Ui.Messages)

        ' Rewriting the first refund (frmId 2) up to 400, what the other refund leaves, keeps its
        ' receipt number and serial.
        Dim firstId = CLng(refunds.Rows(0)("PaymentID"))
        ' This handler is for the form shown with frmId 2 below. That form must come up with
        ' optReg already checked for the stored refund.
        Ui.OnDialog(Of frmOPDREFUND)(Sub(f)
                                         Assert.True(f.optReg.Checked)
                                         f.txtOPDNo.Text = v.SrNo
                                         Raise(f.txtOPDNo, "OnValidated", EventArgs.Empty)
                                         f.txtRefundAmt.Text = "400"
                                         f.cmdSave.PerformClick()
                                     End Sub)
        Ui.Run(Sub()
                   ' A fresh form, not the menu's, opened on the first refund's PaymentID; Using
                   ' disposes it once ShowDialog returns.
                   Using f As New frmOPDREFUND With {.frmId = 2, .ID = firstId}
                       f.ShowDialog()
                   End Using
               End Sub)
        Dim rewritten = App.Rows("Select RECEIPTNO,OLDReceiptNo,PaidAmount,TRANSNAME From PaymentDetail Where TransID=" & v.RegId & " And RPREFIX='REF' And PaymentID=" & firstId).Rows
        Assert.Equal(1, rewritten.Count)
        ' The row count stays at one and the amount becomes 400.00, while RECEIPTNO and the REF
        ' serial are unchanged.
        Assert.Equal(first & "|REF" & first.ToString("00000") & "|400.00|REG", String.Join("|", rewritten(0).ItemArray))

        ' An OPD bill paid in two receipts shows both as paid.
        AddBill(v, Today, AddService("Plaster"), 300, 0)
        ' The patient has only this one bill at this point, so Rows(0) is it.
        Dim billId = CLng(App.Rows("Select OPDID From OPDHeader Where PatientID=" & v.PatientId).Rows(0)(0))
        ' Copies the bill's detail line as a second 200 line under the same bill and payment id.
        Exec("Insert into OPDDetail (OPDID,OPDDATE,BRANCHID,SERVICEID,QUANTITY,Rate,AMOUNT,NETAMT,CONSULTANTID,PAYMENTID) Select OPDID,OPDDATE,BRANCHID,SERVICEID,1,200,200,200,1,PAYMENTID From OPDDetail Where OPDID=" & billId)
        ' The second payment of 200 makes the bill's receipts total 300 + 200 = 500, the paid
        ' amount the refund form must show.
        AddPayment(billId, NewId("PaymentID", "PaymentDetail"), "RO" & billId, 200, Today, "OPD")
        Assert.Equal("500.00", IssueRefund(list, 450, "optOPD", "OB" & billId))

        ' Sets the mobile and department filters, runs Show Data and returns the grid's text, so
        ' each call shows the list under new filters.
        Dim shown = Function(mobile As String, dept As String) Ui.Run(Function()
                                                                           list.txtMobile.Text = mobile
                                                                           list.CmbAcCat.SelectedValue = dept
                                                                           list.cmdShow.PerformClick()
                                                                           Return GridText(list.DataGridView1)
                                                                       End Function)
        ' With department "0" and the patient's own mobile, both registration refunds are listed.
        Dim mine = shown(v.Mobile, "0")
        Assert.Contains("REF" & first.ToString("00000"), mine)
        Assert.Contains("REF" & (first + 1).ToString("00000"), mine)
        Assert.DoesNotContain("Refund Patient", shown("0000000000", "0"))
        ' Department 1 is the deptid that AddVisit gives every registration; department 2 must
        ' leave it out.
        Assert.Contains("Refund Patient", shown("", "1"))
        Assert.DoesNotContain("Refund Patient", shown("", "2"))
        ' Status Consulted keeps the registration refunds of visits not yet consulted out. It is
        ' picked in the focused combo; clicking Show Data then moves the focus off it.
        Ui.Run(Sub()
                   list.cmbStatus.Focus()
                   list.cmbStatus.SelectedIndex = 1
                   list.cmdShow.Focus()
               End Sub)
        mine = shown(v.Mobile, "0")
        Assert.Contains("OB" & billId, mine)
        Assert.DoesNotContain(v.SrNo, mine)
        ' Clears the status so the later calls to shown are not limited to consulted visits.
        Ui.Run(Sub() list.cmbStatus.SelectedIndex = -1)
        ' An OPD bill's refund is kept to its own patient's mobile too.
        Dim other = AddVisit("Refund Other", Today, 500)
        AddBill(other, Today, AddService("Dressing"), 300, 0)
        Dim opdId = CLng(App.Rows("Select OPDID From OPDHeader Where PatientID=" & other.PatientId).Rows(0)(0))
        ' A refund row made directly, with TRANSNAME "OPD" and type lRefundID, so it should show
        ' only under the other patient's mobile.
        AddPayment(opdId, NewId("PaymentID", "PaymentDetail"), "REF" & opdId, 100, Today, "OPD", 1, lRefundID)
        Assert.Contains("Refund Other", shown(other.Mobile, "0"))
        Assert.DoesNotContain("Refund Other", shown(v.Mobile, "0"))
    End Sub

    <Fact>
    Public Sub CancelReceiptCancelsRegistrationOpdIpdAndLabReceipts()
        ' Four receipts for one patient: registration 150, OPD 250, lab 350 and IPD 450, each
        ' cancelled in turn below.
        Dim v = AddVisit("Cancel Patient", Today, 150)
        Dim service = AddService("Dressing")
        Dim opdNo = AddBill(v, Today, service, 250, 0)
        Dim labNo = AddBill(v, Today, service, 350, 1)
        Dim ipdId = NextKey("KeyIdValue"), ipdPayment = NewId("PaymentID", "PaymentDetail")
        ' The admission is dated with the database's CURDATE(), while its payment uses Today.
        Exec("Insert into IPDHeader (IPDID,OLDIPDNO,IPDdate,PatientID,BRANCHID) Values (" & ipdId & ",'IP" & ipdId & "',CURDATE()," & v.PatientId & ",1)")
        AddPayment(ipdId, ipdPayment, "RI" & ipdPayment, 450, Today, "IPD")

        ' Each tuple holds the option's control name as it appears on the form, the receipt text
        ' that AddPayment stored as OLDReceiptNo, and the amount the cancelled row must keep.
        For Each c In {("optReg", v.ReceiptNo, 150D), ("optOPD", opdNo, 250D), ("opdIPD", "RI" & ipdPayment, 450D), ("RadioButton1", labNo, 350D)}
            ' The form is opened afresh for each receipt, and the Yes answer to the cancel
            ' confirmation is set up before Save.
            Dim f = CType(App.OpenMenu("btnOPD", "Cancel Receipt"), frmCancelReceipt)
            Ui.Answer("Are you sure you want to Cancel", DialogResult.Yes)
            Ui.Run(Sub()
                       CType(f.Controls.Find(c.Item1, True)(0), RadioButton).Checked = True
                       f.txtReceiptno.Text = c.Item2
                       ' Leaving the receipt field is what looks the receipt up and fills the
                       ' patient's name and address.
                       Raise(f.txtReceiptno, "OnLostFocus", EventArgs.Empty)
                       Assert.Equal("Cancel Patient", f.txtPName.Text)
                       Assert.Equal("Main Road Ludhiana", f.txtAdd.Text)
                       f.txtRemarks.Text = "Entered twice"
                       f.cmdSave.PerformClick()
                   End Sub)
            ' The payment is found by OLDReceiptNo, the text the test typed.
            Dim p = App.Rows("Select * From PaymentDetail Where OLDReceiptNo='" & c.Item2 & "'").Rows(0)
            Assert.Equal({"C", "Entered twice"}, {CStr(p("cancelstatus")), CStr(p("cancelremarks"))})
            ' Cancelling zeroes PaidAmount and keeps the amount in OriginalAmt.
            Assert.Equal(0D, CDec(p("PaidAmount")))
            Assert.Equal(c.Item3, CDec(p("OriginalAmt")))
        Next
        ' All four receipt kinds succeeded.
        Assert.Equal(4, Ui.Messages.Where(Function(m) m = "Receipt Cancelled Successfully").Count())
        Assert.Equal(1, CInt(App.Rows("Select REGCANCEL From Registration Where RegID=" & v.RegId).Rows(0)(0)))
        ' Both OPDHeader rows, the OPD bill and the lab bill, are marked cancelled.
        Assert.Equal({1, 1}, App.Rows("Select OPDCANCELSTATUS From OPDHeader Where PatientID=" & v.PatientId & " Order by OPDID").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))))
    End Sub

    <Fact>
    Public Sub CancelReceiptWithANumberThatMatchesNothingCancelsNothing()
        Dim v = AddVisit("Kept Patient", Today, 250)
        Dim f = CType(App.OpenMenu("btnOPD", "Cancel Receipt"), frmCancelReceipt)
        Ui.Answer("Are you sure you want to Cancel", DialogResult.Yes)
        Ui.Run(Sub()
                   f.optReg.Checked = True
                   ' The valid receipt is looked up first and the number matching nothing second,
                   ' so Save acts on what the last lookup left.
                   For Each no In {v.ReceiptNo, "R999999"}
                       f.txtReceiptno.Text = no
                       Raise(f.txtReceiptno, "OnLostFocus", EventArgs.Empty)
                   Next
                   f.txtRemarks.Text = "Wrong number"
                   f.cmdSave.PerformClick()
               End Sub)
        ' The only message is the not-found one; no success message appears.
        Assert.Equal({"Receipt not found"}, Ui.Messages)
        ' The registration's payment still holds its 250.
        Assert.Equal(250D, CDec(App.Rows("Select PaidAmount From PaymentDetail Where PaymentID=" & v.PaymentId).Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub DailyCollectionAndSummaryNetTheDaysRefundsAndPrint()
        ' A fixed day apart from Today, so these rows are the only ones in the date range.
        Dim day = #3/17/2031#
        Dim cash = AddVisit("Cash Patient", day, 300)
        ' Mode 2 makes this a card receipt.
        Dim card = AddVisit("Card Patient", day, 200, 2)
        Dim refund = NewId("PaymentID", "PaymentDetail")
        ' A 100 refund against the cash registration on the same day.
        AddPayment(cash.RegId, refund, "REF" & refund, 100, day, "REG", 1, lRefundID)

        Dim daily = CType(App.OpenMenu("btnOPD", "Daily Collection"), frmDailyCollection)
        Ui.Run(Sub()
                   daily.dtpkFrom.Value = day
                   daily.dtpkTo.Value = day
                   daily.cmdShow.PerformClick()
                   ' Two receipts plus the refund make three lines, and 300 + 200 - 100 = 400.
                   Assert.Equal("3", daily.lblCount.Text)
                   Assert.Equal(objFun.FCurrency(400), daily.lblTotalAmt.Text)
                   ' The refund shows as a negative amount, with the date written day-month-year.
                   Assert.Contains("REF" & refund & "|17-03-2031|Cash|REG|Refund|-100", GridText(daily.DataGridView1))
               End Sub)
        ' Closing the daily collection form produces the printed PDF.
        Dim pdf = PrintedText(Sub() daily.btnClose.PerformClick())
        Assert.Contains(cash.ReceiptNo, pdf)
        Assert.Contains("REF" & refund, pdf)
        Assert.Matches("Grand Total\s+400", pdf)

        Dim summary = CType(App.OpenMenu("btnOPD", "Collection Summary"), frmCollectionSummary)
        Ui.Run(Sub()
                   summary.dtpkFrom.Value = day
                   summary.dtpkTo.Value = day
                   summary.cmdShow.PerformClick()
                   ' Cash nets to 300 - 100 = 200.00 and card stays 200.00. They are listed in
                   ' that order, and the total prints as 400 with no decimals.
                   Assert.Equal("Cash|200.00" & vbLf & "Credit Card|200.00", GridText(summary.DataGridView1))
                   Assert.Equal("400", summary.lblTotal.Text)
               End Sub)

        Dim reports = CType(App.OpenMenu("btnOPD", "Reports"), frmHMISReports)
        pdf = PrintedText(Sub()
                              reports.dtpkFrom.Value = day
                              reports.dtpkTo.Value = day
                              reports.OptDailyCollection.Checked = True
                              ' With OptDailyCollection checked, the print picture produces the
                              ' same collection as a PDF.
                              Raise(reports.PicPrint, "OnClick", EventArgs.Empty)
                          End Sub)
        Assert.Contains(card.ReceiptNo, pdf)
        Assert.Matches("Grand Total\s+400", pdf)
    End Sub

    ''' <summary>Day of the report tests' rows: two registrations (panels General and a new one), an OPD bill, and an admission with a billed service.</summary>
    Private Shared ReadOnly ReportDay As Date = #5/21/2031#
    ''' <summary>
    ''' Shared, so it outlives the per-test instances: the report tests build the report rows once
    ''' per run and reuse them.
    ''' </summary>
    Private Shared reportVisit As Visit

    Private Shared Function ReportData() As Visit
        ' Later calls return the rows already made, including anything an earlier report test
        ' added to them.
        If reportVisit IsNot Nothing Then Return reportVisit
        Dim panel = NewId("PANELID", "PanelMaster")
        Exec("Insert into PanelMaster (PANELID,PANELNAME,NotInuse,BRANCHID) Values (" & panel & ",'Railways',0,1)")
        Dim v = AddVisit("Report Patient", ReportDay, 400)
        ' The second registration is on the new panel, so the doctor totals are 2 visits and 400 +
        ' 250 = 650.
        AddVisit("Panel Patient", ReportDay, 250, 1, panel)
        Dim service = AddService("Xray Chest")
        AddBill(v, ReportDay, service, 750, 0)
        Dim room = NewId("RoomId", "RoomMaster"), ipdId = NextKey("KeyIdValue"), payment = NewId("PaymentID", "PaymentDetail")
        Exec("Insert into RoomMaster (RoomId,ROOMNAME,branchid) Values (" & room & ",'Ward 7',1)")
        ' The admission is billed 5000 with 2000 paid and 3000 due, the three amounts the IPD
        ' balance report lists.
        Exec("Insert into IPDHeader (IPDID,OLDIPDNO,IPDdate,ADMISSIONDATE,PatientID,PANELID,DRINCHARGEID,deptid,roomid,BRANCHID,IPDAmt,PAIDAMT,IPDBALAMT) Values (" &
             ipdId & ",'IP" & ipdId & "'," & Sql(ReportDay) & "," & Sql(ReportDay) & "," & v.PatientId & ",1,1,1," & room & ",1,5000,2000,3000)")
        ' Two units at 450 make the 900 line in the IPD services summary.
        Exec("Insert into IPDDetail (IPDID,IPDDATE,BRANCHID,SERVICEID,quantity,Rate,AMOUNT,NETAMT,CONSULTANTID,PAYMENTID) Values (" &
             ipdId & "," & Sql(ReportDay) & ",1," & service & ",2,450,900,900,1," & payment & ")")
        AddPayment(ipdId, payment, "RI" & payment, 2000, ReportDay, "IPD")
        ' Stored only after every insert has passed, so a failed build is redone by the next
        ' caller.
        reportVisit = v
        Return v
    End Function

    ''' <summary>
    ''' Opens Reports from the department's menu, sets ReportDay, optionally picks one item of a filter in
    ''' frmSearchFilters, checks the options and prints; returns the grid that frmReportView shows.
    ''' </summary>
    Private Shared Function ShowReport(ByVal department As String, ByVal options() As String, Optional ByVal filter As String = "", Optional ByVal item As String = "") As String
        Dim hmis = CType(App.OpenMenu(department, "Reports"), frmHMISReports)
        ' A filter is applied only when one is named; otherwise the report runs on the date and
        ' options alone.
        If filter <> "" Then
            ' The handler for the item list is set up inside the filter form's handler, before the
            ' double-click that opens that list.
            Ui.OnDialog(Of frmSearchFilters)(
                Sub(f)
                    Ui.OnDialog(Of frmUserListHelp)(Sub(h)
                                                        ' Single needs exactly one list entry whose text
                                                        ' equals item.
                                                        h.LV.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = item).Checked = True
                                                        h.cmdApplyFilter.PerformClick()
                                                    End Sub)
                    ' The filter row is matched on its second cell's text.
                    Dim row = f.tgIssue.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(1).Value) = filter)
                    Raise(f.tgIssue, "OnCellContentDoubleClick", New DataGridViewCellEventArgs(1, row.Index))
                    f.cmdApplyFilter.PerformClick()
                End Sub)
            ' frmSearchFilters is a default instance; Ui handles each form object once, so a fresh one is made for each use.
            Ui.Run(Sub()
                       ' The filter picture opens frmSearchFilters, whose handler above picks the
                       ' item and applies the filter.
                       Raise(hmis.PicFilter, "OnClick", EventArgs.Empty)
                       MyProject.Forms.frmSearchFilters = Nothing
                   End Sub)
            ' The report form's filter label must name the chosen item before the report is
            ' printed.
            Assert.Contains(item, Ui.Run(Function() hmis.lblFilter.Text))
        End If
        Return Ui.Run(Function()
                          hmis.dtpkFrom.Value = ReportDay
                          hmis.dtpkTo.Value = ReportDay
                          For Each o In options
                              ' Several options may be checked in turn, as the IPD services
                              ' summary does with "OPDIPD".
                              CType(hmis.Controls.Find(o, True)(0), RadioButton).Checked = True
                          Next
                          Raise(hmis.PicPrint, "OnClick", EventArgs.Empty)
                          ' The report view shown in the main form's panel is reached through the
                          ' panel's Tag.
                          Return GridText(CType(MainForm.PanelContenar.Tag, frmReportView).DataGridView1)
                      End Function)
    End Function

    <Fact>
    Public Sub HmisReportsListTheDaysVisitsBillsAndAdmissions()
        Dim v = ReportData()
        ' Each option is paired with a row it must show, built from the rows ReportData made: the
        ' 750 Xray bill, the two registrations totalling 650, and the Railways panel's 250.
        For Each r In {("OptDrServicesSummary", "|Duty Doctor|Xray Chest|1.00|750.00|0.00|750.00"),
                       ("OptDrServicesDetails", "|" & v.Name & "|Xray Chest|1.00|750.00|0.00|750.00"),
                       ("optDrWiseRegSumm", "|Dr.-Duty Doctor|2|650.00|0|0.00|2|650.00"),
                       ("optDrWiseRegdtl", "|" & v.ReceiptNo & "|" & v.SrNo & "|" & v.PatientId & "|Report Patient|40||New|Receipt-Cash|400.00|General|"),
                       ("optAgeWiseReg", "|0|0|0|2|2"),
                       ("optPanelWiseRegSumm", "|Railways|1|250.00"),
                       ("optPanelWiseRegdtl", "|Panel Patient|40||New|Receipt-Cash|250.00|Railways|"),
                       ("optServiceSum", "|Xray Chest|1.00|750.00|0.00|750.00")}
            Assert.Contains(r.Item2, ShowReport("btnOPD", {r.Item1}))
        Next
        ' The balance report lists the admission's ward and its 5000, 2000 and 3000.
        Dim balance = ShowReport("btnIPD", {"optIPDBal"})
        Assert.Contains("|Report Patient|", balance)
        Assert.Contains("|Duty Doctor|Ward 7|General|5000.00|2000.00|3000.00", balance)
        Assert.Contains("|Duty Doctor|Xray Chest|2.00|900.00|0.00|900.00", ShowReport("btnIPD", {"OptDrServicesSummary", "OPDIPD"}))
        ' No report raised a message.
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub HmisReportsLeaveRefundsOutTotalTheirOwnColumnsAndOpenTheIpdRegister()
        Dim v = ReportData()
        ' A 100 refund on the report registration. The registration reports must still total 650
        ' and must not list it.
        AddPayment(v.RegId, NewId("PaymentID", "PaymentDetail"), "REF" & v.RegId, 100, ReportDay, "REG", 1, lRefundID)
        For Each r In {("optDrWiseRegSumm", "|Dr.-Duty Doctor|2|650.00|0|0.00|2|650.00", "Total Count : 2 Total Amount: 650.00 0.00 650.00"),
                       ("optDrWiseRegdtl", "|Report Patient|", "Total Count : 2 Total Amount: 650.00"),
                       ("optAgeWiseReg", "|0|0|0|2|2", "Total Count : 2"),
                       ("optPanelWiseRegSumm", "|General|1|400.00", "Total Count : 2 Total Amount: 650.00"),
                       ("optServiceSum", "|Xray Chest|1.00|750.00", "Total Count : 1 Total Amount: 750.00 0.00 750.00")}
            Dim grid = ShowReport("btnOPD", {r.Item1})
            Assert.Contains(r.Item2, grid)
            Assert.DoesNotContain("REF" & v.RegId, grid)
            ' The count label's runs of whitespace are collapsed to single spaces before
            ' comparing.
            Assert.Equal(r.Item3, Ui.Run(Function() System.Text.RegularExpressions.Regex.Replace(CType(MainForm.PanelContenar.Tag, frmReportView).lblCount.Text, "\s+", " ").Trim()))
        Next

        Dim hmis = CType(App.OpenMenu("btnIPD", "Reports"), frmHMISReports)
        Dim listed As String = Nothing
        ' The register dialog opens from the print picture with RadioButton1 checked, so its
        ' handler is set up first and lists the report day.
        Ui.OnDialog(Of frmIPDRegister)(Sub(f)
                                           f.dtpkFrom.Value = ReportDay
                                           f.dtpkTo.Value = ReportDay
                                           f.cmdShow.PerformClick()
                                           listed = GridText(f.DataGridView1)
                                       End Sub)
        Ui.Run(Sub()
                   hmis.RadioButton1.Checked = True
                   Raise(hmis.PicPrint, "OnClick", EventArgs.Empty)
               End Sub)
        Assert.Contains("Report Patient", listed)
    End Sub

    <Fact>
    Public Sub HmisReportFiltersNarrowTheReportAndItsGridPrints()
        ReportData()
        ' Limited to the Railways panel, the doctor summary counts only the panel patient's 250.
        Assert.Contains("|Dr.-Duty Doctor|1|250.00|0|0.00|1|250.00", ShowReport("btnOPD", {"optDrWiseRegSumm"}, "Panel Wise", "RAILWAYS"))
        ' The Xray bill is in department 1, so the LABORATORY filter drops it, while GENERAL keeps
        ' it.
        Assert.DoesNotContain("Xray Chest", ShowReport("btnOPD", {"OptDrServicesDetails"}, "Department Wise", "LABORATORY"))
        Assert.Contains("|Xray Chest|1.00|750.00", ShowReport("btnOPD", {"optServiceSum"}, "Department Wise", "GENERAL"))
        Assert.Empty(Ui.Messages)
        ' Closing the last report view prints its grid as a PDF.
        Dim pdf = PrintedText(Sub() CType(MainForm.PanelContenar.Tag, frmReportView).btnClose.PerformClick())
        Assert.Contains("Xray Chest", pdf)
    End Sub

    <Fact>
    Public Sub SmsGoesToTheGatewayWithTheNumberAndText()
        ' The test needs SMS_LOG to name the file the gateway writes to.
        Dim log = Environment.GetEnvironmentVariable("SMS_LOG")
        Assert.False(String.IsNullOrEmpty(log), "SMS_LOG names the gateway stand-in's log (scripts/test.sh)")
        ' A fresh number, so only this message's line in the log contains it.
        lastMobile += 1
        Dim mobile = CStr(lastMobile)
        Ui.Run(Sub() objFun.SendSMS(mobile, "Your appointment is confirmed & paid"))
        Dim line = IO.File.ReadAllLines(log).Single(Function(l) l.Contains(mobile))
        ' The log line's first tab-separated field is skipped; the remaining fields must be
        ' exactly the number and the text, with the "&" unaltered.
        Assert.Equal({mobile, "Your appointment is confirmed & paid"}, line.Split(vbTab(0)).Skip(1))
    End Sub
End Class
