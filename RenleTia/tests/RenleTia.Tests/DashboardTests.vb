''' <summary>frmMain's Dashboard and its tiles; the forms that sized themselves from MDIHMIS open inside frmMain.</summary>
<Collection("App")>
Public Class DashboardTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for every test, so each test first passes through
    ''' App.Start. The program is started on the first call only, and the harness is reset every
    ''' time.
    ''' </summary>
    Public Sub New()
        App.Start()
    End Sub

    ''' <summary>
    ''' Writes go through the program's own objFun inside Ui.Run, so they use the same connection
    ''' and thread as the forms under test.
    ''' </summary>
    Private Shared Sub Exec(ByVal sql As String)
        Ui.Run(Sub() objFun.SaveStrSqlFun(sql))
    End Sub

    ''' <summary>
    ''' Reads the first cell of the first row as a Long. The query must return a row, as a count(*)
    ''' always does.
    ''' </summary>
    Private Shared Function Count(ByVal sql As String) As Long
        Return CLng(App.Rows(sql).Rows(0)(0))
    End Function

    ''' <summary>
    ''' The dashboard button opens no menu rows, so no row names are passed. The form left in
    ''' frmMain's content panel must be the dashboard, or the cast throws.
    ''' </summary>
    Private Shared Function OpenDashboard() As frmDashBoardBilling
        Return CType(App.OpenMenu("btnDashBoard"), frmDashBoardBilling)
    End Function

    <Fact>
    Public Sub DashboardChartsRegistrationsPerDayAndListsTodaysCollection()
        ' The loop puts two registrations on d1 and one on d2, which the chart must show as points
        ' of 2 and 1. It also adds one for today, which the day tile counts. The days three years
        ' back are chosen so that other tests' rows do not fall on them.
        Dim d1 = Today.AddYears(-3), d2 = d1.AddDays(1)
        For Each d In {d1, d1, d2, Today}
            Exec("Insert into registration (REGID,RegDate,PatientID,REGPAIDAMT,BRANCHID) Values (" & If(d = Today, "9100001", "9100000") & ",'" & d.ToString("yyyy-MM-dd") & "',9100001,150,1)")
        Next
        Exec("Insert into patientmaster (PatientID,PatientName,BRANCHID) Values (9100001,'Dash Patient',1)")
        ' A payment received today under the TRANSNAME DASHREG. Today's collection grid must list
        ' it once, with its 150.
        Exec("Insert into paymentdetail (TransID,PAYMENTMODEID,PaidAmount,BRANCHID,receiptdate,userid,TRANSNAME) Values (9100001,1,150,1,CURDATE(),1,'DASHREG')")

        Dim dash = OpenDashboard()
        ' Today's expected count is read back from the database rather than fixed, because other
        ' tests may also register patients today.
        Dim todays = Count("Select count(*) From registration Where RegDate=CURDATE()")
        Ui.Run(Sub()
                   Dim points = dash.ChrtReg.Series("IPD").Points
                   Assert.Equal(2.0, points.Single(Function(p) p.AxisLabel = d1.ToString("dd-MM-yyyy")).YValues(0))
                   Assert.Equal(1.0, points.Single(Function(p) p.AxisLabel = d2.ToString("dd-MM-yyyy")).YValues(0))
                   Assert.StartsWith(todays & " / ", dash.cmdRegd.Text)
                   ' Single fails if DASHREG is listed twice or not at all.
                   Dim row = dash.DataGridView1.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(2).Value) = "DASHREG")
                   Assert.Equal(150D, CDec(row.Cells(3).Value))
               End Sub)
        Assert.Empty(Ui.Messages)
    End Sub

    <Fact>
    Public Sub MonthTilesCountOnlyThisYearsMonth()
        ' Dated five years back, so neither row may change this month's tiles.
        Dim past = Today.AddYears(-5).ToString("yyyy-MM-dd")
        Exec("Insert into registration (REGID,RegDate,BRANCHID) Values (9100002,'" & past & "',1)")
        Exec("Insert into opdheader (OPDID,opddate,BRANCHID) Values (9100002,'" & past & "',1)")
        Dim dash = OpenDashboard()
        ' {0} is filled with each table's date column. Only rows in the current month of the
        ' current year are counted, which is what the tiles must show before " / ".
        Dim month = " Where Year({0})=Year(CURDATE()) And Month({0})=Month(CURDATE())"
        Dim regs = Count("Select count(*) From registration" & String.Format(month, "RegDate"))
        Dim opds = Count("Select count(*) From opdheader" & String.Format(month, "opddate"))
        Ui.Run(Sub()
                   Assert.StartsWith(regs & " / ", dash.cmdregM.Text)
                   Assert.StartsWith(opds & " / ", dash.cmdOPDM.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TilesOpenTheirListsForTheirDates()
        Dim dash = OpenDashboard()
        ' The expected text is the form's type name, then a space and the from-to dates in short
        ' date format. The day tiles span today to today, the month tiles run from the 1st of the
        ' month to today, and cmdIPDDsrgM's list has no date pickers, so only its name is
        ' expected.
        Dim day = " " & Today.ToString("d") & "-" & Today.ToString("d")
        Dim month = " " & New Date(Today.Year, Today.Month, 1).ToString("d") & "-" & Today.ToString("d")
        For Each t In {("cmdRegd", "frmRegList" & day), ("cmdregM", "frmRegList" & month), ("cmdOPDD", "frmOPDBillList" & day),
                       ("cmdOPDM", "frmOPDBillList" & month), ("cmdIPDDsrgD", "frmIPDDischargedPatients" & day), ("cmdIPDDsrgM", "frmIPDPatientList")}
            Dim shown = ""
            ' Catches whatever form the tile shows next. It records the form's type name and, when
            ' it has a dtpkFrom, the dates of dtpkFrom and dtpkTo.
            Ui.OnDialog(Of Form)(Sub(f)
                                     Dim from = f.Controls.Find("dtpkFrom", True).Cast(Of DateTimePicker).FirstOrDefault()
                                     Dim [to] = f.Controls.Find("dtpkTo", True).Cast(Of DateTimePicker).FirstOrDefault()
                                     shown = f.GetType().Name & If(from Is Nothing, "", " " & from.Value.ToString("d") & "-" & [to].Value.ToString("d"))
                                 End Sub)
            Ui.Run(Sub() CType(dash.Controls.Find(t.Item1, True)(0), Button).PerformClick())
            Assert.Equal(t.Item2, shown)
        Next
        Assert.Empty(Ui.Messages)
    End Sub

    ''' <summary>The forms that sized themselves from MDIHMIS open from frmMain's menus inside its content panel, the dialogs at frmMain's size.</summary>
    <Fact>
    Public Sub FormsThatUsedMdihmisOpenInsideFrmMain()
        For Each row In {"btnAdmin|User Login|frmUserList", "btnOPD|Collection Summary|frmCollectionSummary", "btnStore|MRN|frmMRN",
                         "btnStore|Items|frmItemList", "btnStore|Item Groups|frmItemGroupList", "btnStore|Item Categories|frmItemCategoryList",
                         "btnStore|Purchase List|frmPurchaseList", "btnStore|Stock Ledger|frmStockLedger", "btnStore|Stock Summary|frmStockSummary",
                         "btnStore|Sale Bill Series|frmbill_books", "btnDashBoard|frmDashBoardBilling"}
            ' Each row is the department button, then any menu rows, then the expected type name.
            ' For example, "btnStore|MRN|frmMRN" clicks MRN only, and
            ' "btnDashBoard|frmDashBoardBilling" clicks no row at all.
            Dim m = row.Split("|"c)
            Dim f = App.OpenMenu(m(0), m.Skip(1).Take(m.Length - 2).ToArray())
            Assert.Equal(m.Last(), f.GetType().Name)
            ' The form must be visible and hosted directly in PanelContenar, not in a window of
            ' its own.
            Assert.True(Ui.Run(Function() f.Visible AndAlso f.Parent Is MainForm.PanelContenar))
        Next
        ' These dialogs are built directly and shown modally. The OnDialog handler records each
        ' one's size while it is on screen.
        For Each dialog In {GetType(OPDPatientConsultation), GetType(frmDrNotes), GetType(frmDrPrescription), GetType(frmBOM), GetType(frmOPDVisitDetails)}
            Dim size = Drawing.Size.Empty
            Ui.OnDialog(Of Form)(Sub(f) size = f.Size)
            Ui.Run(Sub() CType(Activator.CreateInstance(dialog), Form).ShowDialog())
            ' Every dialog must match the width of frmMain less its Panel1, except
            ' frmOPDVisitDetails, which is compared by height with frmMain's full height.
            Dim expected = Ui.Run(Function() If(dialog Is GetType(frmOPDVisitDetails), MainForm.Height, MainForm.Width - MainForm.Panel1.Width))
            Assert.Equal(expected, If(dialog Is GetType(frmOPDVisitDetails), size.Height, size.Width))
        Next
        Assert.Empty(Ui.Messages)
    End Sub
End Class
