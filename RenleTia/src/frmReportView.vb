''' <summary>
''' Shows one of several billing and registration reports in a grid, chosen by public fields that
''' the caller sets before the form loads. The Load handler dispatches on lReportID to a report
''' builder. Each builder composes a SQL statement in the shared Sql field from lFromDate, lToDate
''' and, for some reports, lOPIPFlag and lFilter. It fills DataGridView1 through
''' objFun.FillGridView, then hides key columns, sizes the others as percentages of the grid width
''' and right-aligns the numeric ones. It then passes the indexes of its count and amount columns to
''' CalListTotalServicesDetails, so those indexes must match the SELECT list order. Resize keeps the
''' grid fitted to the main window, one button returns to frmHMISReports and another exports the
''' grid.
''' </summary>
Public Class frmReportView
    ''' <summary>
    ''' Read only in the Load handler to pick which report to build, so the caller must set it
    ''' before the form is shown; changing it afterwards has no effect on the grid.
    ''' </summary>
    Public lReportID As Long
    ''' <summary>
    ''' Scratch buffer shared by every report builder. Each builder begins with a plain assignment
    ''' rather than an append, so no text from an earlier report carries into the next query.
    ''' </summary>
    Dim Sql As String
    ''' <summary>
    ''' Running totals written only by CalListIPDBal. The reports that go through
    ''' CalListTotalServicesDetails keep their amount sums in locals instead.
    ''' </summary>
    Private lBasic As Double
    Private lDisc As Double
    Private lNet As Double
    ''' <summary>
    ''' Count shown in lblCount. Both totalling routines reset it to zero before summing, so a value
    ''' left from an earlier run never adds into the label.
    ''' </summary>
    Private lcnt As Double

    ''' <summary>
    ''' Extra WHERE conditions spliced verbatim into the query when the text is longer than two
    ''' characters, so an empty or very short value is ignored. It lands between other AND-joined
    ''' conditions and must begin with its own connector such as AND. Only the services-billed
    ''' summary, the consultant service details and the doctor-wise registration summary apply it.
    ''' </summary>
    Public lFilter As String
    ''' <summary>
    ''' Picks the data source in the three service reports. "O" reads only the OPD header and detail
    ''' tables and "I" reads only the IPD ones. Any other value, including Nothing or an empty
    ''' string, runs both queries and stacks them with UNION ALL.
    ''' </summary>
    Public lOPIPFlag As String
    ''' <summary>
    ''' Dispatches on lReportID. IDs 5 and 9 both run the per-registration detail listing. Any value
    ''' other than 1 to 7, 9 or 10 runs nothing and leaves the grid empty. Because the builders run
    ''' during Load, the grid width at that moment fixes every column width.
    ''' </summary>
    Private Sub frmReportView_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If lReportID = 1 Then
            Call PrintConsultantServicesSummary()
        ElseIf lReportID = 2 Then
            Call PrintConsultantServiceDetails()
        ElseIf lReportID = 3 Then
            Call PrintIPDBalanceReport()
        ElseIf lReportID = 4 Then
            Call PrintDrWiseRegSumm()
        ElseIf lReportID = 5 Then
            Call PrintDrWiseRegDetails()
        ElseIf lReportID = 6 Then
            Call PrintAgeWiseRegistration()
        ElseIf lReportID = 7 Then
            Call PrintPanelWiseRegistrationSumm()
        ElseIf lReportID = 9 Then
            Call PrintDrWiseRegDetails()
        ElseIf lReportID = 10 Then
            Call PrintServicesBilledSummary()
        End If
    End Sub

    ''' <summary>
    ''' Fits the form into the main window's area between its header and bottom panel, then
    ''' stretches Panel2 and the grid inside it. On any error, control jumps to L0 and the remaining
    ''' layout steps are skipped without a message.
    ''' </summary>
    Private Sub frmReportView_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        On Error GoTo L0
        Me.Height = frmMain.Height - frmMain.PanelHeader.Height - frmMain.Panel9.Height

        Panel2.Width = Me.Width - Panel2.Left - 10
        ' Panel2 takes the form height left after Panel4, Panel3 and a 20-pixel gap. For a form
        ' height of 700 with Panel4 at 60 and Panel3 at 40, Panel2 becomes 580. The grid then
        ' fills Panel2 below its own Top offset, less 10 pixels.
        Panel2.Height = Me.Height - Panel4.Height - Panel3.Height - 20
        DataGridView1.Height = Panel2.Height - DataGridView1.Top - 10
        DataGridView1.Width = Panel2.Width - 20
L0:

    End Sub

    ''' <summary>
    ''' Returns to the report selection screen. The new frmHMISReports is handed to
    ''' frmMain.FormPanel first, and only then does this form close.
    ''' </summary>
    Private Sub cmdRevisit_Click_1(sender As Object, e As EventArgs) Handles cmdRevisit.Click
        Dim lForm As New frmHMISReports

        frmMain.FormPanel(lForm, 0)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds per-service totals of quantity, gross amount, discount and net amount for the date
    ''' range. The result columns are service ID (hidden), service name, quantity, total, discount
    ''' and net. That layout is why the totals call below counts quantity in column 2 and sums
    ''' columns 3 to 5.
    ''' </summary>
    Sub PrintServicesBilledSummary()
        On Error GoTo L0
        ' The outpatient query joins each detail line to its header, consultant, service,
        ' department and payment row, matching every join on branch as well as ID. A line lacking
        ' any of these rows drops out.
        If lOPIPFlag = "O" Then
            Sql = "  SELECT  ID.SERVICEID,SERVICENAME,  SUM(QUANTITY) tqty, "
            Sql += " SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT,SUM(NETAMT) NETAMT "
            Sql += " FROM   OPDHEADER IH,OPDDETAIL ID,CONSULTANTMASTER C,SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N"
            Sql += " WHERE IH.OPDID = id.OPDID AND IH.BRANCHID = id.BRANCHID AND id.CONSULTANTID = C.CONSULTANTID"
            Sql += " AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID"
            Sql += " AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID "
            Sql += " AND ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID =N.BRANCHID "
            ' ISNULL maps a missing cancel status to 'N'. A bare CANCELSTATUS<>'C' would evaluate
            ' to NULL for those rows and exclude them, so uncancelled lines with no status are
            ' kept this way.
            Sql += " AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            ' The filter is appended only when it holds more than two characters. It sits between
            ' the cancel clause and the date range, so it can only narrow the rows.
            If Len(lFilter) > 2 Then
                Sql += lFilter
            End If
            ' Both sides are text in year/month/day form with zero-padded month and day, so string
            ' comparison follows date order. Dropping the time part of OPDDATE means every entry
            ' on the to-date still passes the <= test; both bounds are inclusive.
            Sql += " and   DATE_FORMAT(IH.OPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.OPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql += "  GROUP BY   SERVICENAME,ID.SERVICEID  "
            ' Drops service groups whose summed amount is zero or less. A service billed only at 0
            ' in the range therefore does not appear in the outpatient result.
            Sql += "  HAVING SUM(AMOUNT)>0"
        ElseIf lOPIPFlag = "I" Then
            ' Same shape against the inpatient tables. This branch has no HAVING clause, so
            ' zero-amount inpatient services do appear.
            Sql = " SELECT  id.serviceid ,   "
            Sql += " SERVICENAME,SUM(quantity) Qty,"
            Sql += "  SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT, SUM(NETAMT) NETAMT"
            Sql += "   FROM   IPDHEADER IH,IPDDETAIL ID,CONSULTANTMASTER C,  "
            Sql += " SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N  "
            Sql += "   WHERE IH.IPDID = id.IPDID AND IH.BRANCHID = id.BRANCHID "
            Sql += " AND id.CONSULTANTID = C.CONSULTANTID     "
            Sql += "   AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID    "
            Sql += "    AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID AND ID.PAYMENTID=N.PAYMENTID "
            Sql += " AND ID.BRANCHID =N.BRANCHID  "
            Sql += "   AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            If Len(lFilter) > 2 Then
                Sql += lFilter
            End If
            Sql += "  AND  DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql += "   GROUP BY   id.serviceid ,  SERVICENAME"
        Else
            ' Inpatient rows come first, followed by outpatient rows through UNION ALL. A service
            ' billed in both sources shows as two separate rows, not one merged total. The column
            ' labels come from the first SELECT, so the quantity column is titled Qty.
            Sql = " SELECT  id.serviceid ,    "
            Sql += " SERVICENAME,SUM(quantity) Qty,"
            Sql += "  SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT, SUM(NETAMT) NETAMT"
            Sql += "   FROM   IPDHEADER IH,IPDDETAIL ID,CONSULTANTMASTER C,  "
            Sql += " SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N  "
            Sql += "   WHERE IH.IPDID = id.IPDID AND IH.BRANCHID = id.BRANCHID "
            Sql += " AND id.CONSULTANTID = C.CONSULTANTID     "
            Sql += "   AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID    "
            Sql += "    AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID AND ID.PAYMENTID=N.PAYMENTID "
            Sql += " AND ID.BRANCHID =N.BRANCHID  "
            ' Here the filter is placed before the cancel clause. Every condition is joined by
            ' AND, so the position does not change which rows match as long as the filter begins
            ' with AND.
            If Len(lFilter) > 2 Then
                Sql += lFilter
            End If
            Sql += "   AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            Sql += "  AND  DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql += "   GROUP BY   id.serviceid ,  SERVICENAME"
            ' Each fragment carries its own leading spaces so the concatenated keywords stay
            ' separate. Removing one would fuse the last GROUP BY column with UNION.
            Sql += "  Union All"
            Sql += "  SELECT  ID.SERVICEID, SERVICENAME,  SUM(QUANTITY) tqty, "
            Sql += " SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT,SUM(NETAMT) NETAMT "
            Sql += " FROM   OPDHEADER IH,OPDDETAIL ID,CONSULTANTMASTER C,SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N"
            Sql += " WHERE IH.OPDID = id.OPDID AND IH.BRANCHID = id.BRANCHID AND id.CONSULTANTID = C.CONSULTANTID"
            Sql += " AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID"
            Sql += " AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID "
            Sql += " AND ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID =N.BRANCHID "
            Sql += " AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            ' The same lFilter text is applied to the outpatient half as well, so its column
            ' references must be valid under the aliases of both halves.
            If Len(lFilter) > 2 Then
                Sql += lFilter
            End If
            Sql += " and   DATE_FORMAT(IH.OPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.OPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql += "  GROUP BY  SERVICENAME,ID.SERVICEID  "
            Sql += "  HAVING SUM(AMOUNT)>0"
        End If
        ' The finished statement goes to objFun.FillGridView. The column indexes used below assume
        ' the grid's columns arrive in SELECT order.
        objFun.FillGridView(Sql, DataGridView1, 0)

        ' Column 0 holds the service ID, kept in each row but hidden. Widths are computed in
        ' floating point and then converted to the Integer Width. On a 1000-pixel grid, 38/100
        ' gives 380 and each 15/100 gives 150.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = DataGridView1.Width * 38 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Column 2 (quantity) supplies the count, and columns 3 to 5 the amount totals. Two rows
        ' with quantities 4 and 1 show Total Count : 5.
        Call CalListTotalServicesDetails(2, 3, 4, 5)
        Exit Sub
' Any error above, such as a failing query or a column index beyond the result, ends here as a
' message box. The grid keeps whatever it received before the error.
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Builds consultant-by-service totals. This builder reads no lFilter and has no error handler,
    ''' so an exception raised here propagates to the Load handler. The columns are consultant ID
    ''' and service ID (both hidden), consultant name, service name, quantity, total, discount and
    ''' net.
    ''' </summary>
    Sub PrintConsultantServicesSummary()
        If lOPIPFlag = "O" Then
            Sql = "  SELECT C.CONSULTANTID,ID.SERVICEID,CONSULTANTNAME,SERVICENAME,  SUM(QUANTITY) tqty, "
            Sql = Sql & " SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT,SUM(NETAMT) NETAMT "
            Sql = Sql & " FROM   OPDHEADER IH,OPDDETAIL ID,CONSULTANTMASTER C,SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N"
            Sql = Sql & " WHERE IH.OPDID = id.OPDID AND IH.BRANCHID = id.BRANCHID AND id.CONSULTANTID = C.CONSULTANTID"
            Sql = Sql & " AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID"
            Sql = Sql & " AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID "
            Sql = Sql & " AND ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID =N.BRANCHID "
            Sql = Sql & " AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            Sql = Sql & " and   DATE_FORMAT(IH.OPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.OPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            ' Grouping on the ID as well as the name keeps two consultants or services that share
            ' a name on separate rows.
            Sql = Sql & "  GROUP BY C.CONSULTANTID, CONSULTANTNAME ,  SERVICENAME,ID.SERVICEID  "
            Sql = Sql & "  HAVING SUM(AMOUNT)>0"
        ElseIf lOPIPFlag = "I" Then
            ' The inpatient half selects ID.CONSULTANTID where the outpatient half selects
            ' C.CONSULTANTID. The join condition makes the two values equal.
            Sql = " SELECT ID.CONSULTANTID,id.serviceid ,C.`CONSULTANTNAME`,   "
            Sql = Sql & " SERVICENAME,SUM(quantity) Qty,"
            Sql = Sql & "  SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT, SUM(NETAMT) NETAMT"
            Sql = Sql & "   FROM   IPDHEADER IH,IPDDETAIL ID,CONSULTANTMASTER C,  "
            Sql = Sql & " SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N  "
            Sql = Sql & "   WHERE IH.IPDID = id.IPDID AND IH.BRANCHID = id.BRANCHID "
            Sql = Sql & " AND id.CONSULTANTID = C.CONSULTANTID     "
            Sql = Sql & "   AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID    "
            Sql = Sql & "    AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID AND ID.PAYMENTID=N.PAYMENTID "
            Sql = Sql & " AND ID.BRANCHID =N.BRANCHID  "
            Sql = Sql & "   AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            Sql = Sql & "  AND  DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql = Sql & "   GROUP BY ID.CONSULTANTID,C.`CONSULTANTNAME`, id.serviceid ,  SERVICENAME"
        Else
            Sql = " SELECT ID.CONSULTANTID,id.serviceid ,C.`CONSULTANTNAME`,   "
            Sql = Sql & " SERVICENAME,SUM(quantity) Qty,"
            Sql = Sql & "  SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT, SUM(NETAMT) NETAMT"
            Sql = Sql & "   FROM   IPDHEADER IH,IPDDETAIL ID,CONSULTANTMASTER C,  "
            Sql = Sql & " SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N  "
            Sql = Sql & "   WHERE IH.IPDID = id.IPDID AND IH.BRANCHID = id.BRANCHID "
            Sql = Sql & " AND id.CONSULTANTID = C.CONSULTANTID     "
            Sql = Sql & "   AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID    "
            Sql = Sql & "    AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID AND ID.PAYMENTID=N.PAYMENTID "
            Sql = Sql & " AND ID.BRANCHID =N.BRANCHID  "
            Sql = Sql & "   AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            Sql = Sql & "  AND  DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql = Sql & "   GROUP BY ID.CONSULTANTID,C.`CONSULTANTNAME`, id.serviceid ,  SERVICENAME"
            ' UNION ALL pairs columns by position, so both SELECT lists must keep the same eight
            ' columns in the same order.
            Sql = Sql & "  Union All"
            Sql = Sql & "  SELECT C.CONSULTANTID,ID.SERVICEID,CONSULTANTNAME,SERVICENAME,  SUM(QUANTITY) tqty, "
            Sql = Sql & " SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT,SUM(NETAMT) NETAMT "
            Sql = Sql & " FROM   OPDHEADER IH,OPDDETAIL ID,CONSULTANTMASTER C,SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N"
            Sql = Sql & " WHERE IH.OPDID = id.OPDID AND IH.BRANCHID = id.BRANCHID AND id.CONSULTANTID = C.CONSULTANTID"
            Sql = Sql & " AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID"
            Sql = Sql & " AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID "
            Sql = Sql & " AND ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID =N.BRANCHID "
            Sql = Sql & " AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            Sql = Sql & " and   DATE_FORMAT(IH.OPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.OPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql = Sql & "  GROUP BY C.CONSULTANTID, CONSULTANTNAME ,  SERVICENAME,ID.SERVICEID  "
            Sql = Sql & "  HAVING SUM(AMOUNT)>0"
        End If
        objFun.FillGridView(Sql, DataGridView1, 0)
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(2).Width = DataGridView1.Width * 17 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 45 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 5 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' The summed quantity in column 4 becomes the count, and columns 5 to 7 give gross,
        ' discount and net totals.
        Call CalListTotalServicesDetails(4, 5, 6, 7)
    End Sub

    ''' <summary>
    ''' Lists one row per consultant, document number, receipt, date, patient and service, with
    ''' summed quantity and amounts. Outpatient rows use opdsrno as DocNo and inpatient rows use
    ''' OLDIPDNO. When both sources are stacked, they therefore share the same column labels.
    ''' </summary>
    Public Sub PrintConsultantServiceDetails()
        On Error GoTo L0
        If lOPIPFlag = "O" Then
            Sql = "      SELECT id.CONSULTANTID, consultantName AS Consultant,opdsrno DocNo,oldreceiptno Receipt,oh.opddate  as Date,PATIENTNAME ,Servicename,SUM(quantity) QTY,SUM(amount) TOTALAMT,SUM(discamt) DISCOUNT,SUM(netamt) NETAMT "
            Sql = Sql & "           FROM opdheader oh,opddetail id,paymentdetail n,Consultantmaster c,departmentmaster d,  servicemaster s,PATIENTMASTER P  "
            Sql = Sql & "           WHERE oh.opdid = id.opdid AND oh.branchid = id.branchid  AND id.consultantid=c.consultantid AND id.branchid=c.branchid  "
            Sql = Sql & "           AND oh.deptid =d.deptid AND oh.branchid=d.branchid  "
            If Len(lFilter) > 2 Then
                Sql = Sql & lFilter
            End If
            ' This clause also joins PatientMaster on patient and branch to supply PATIENTNAME.
            Sql = Sql & "              AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C' AND OH.PATIENTID=P.PATIENTID AND OH.BRANCHID=P.BRANCHID  "
            Sql = Sql & "         AND id.serviceid=s.serviceid AND id.branchid=s.branchid AND id.paymentid=n.paymentid AND id.branchid=n.branchid"
            Sql = Sql & "  AND DATE_FORMAT(OH.OPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(OH.OPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql = Sql & "  GROUP BY    id.CONSULTANTID, consultantName,  opdsrno,oldreceiptno,oh.opddate,PATIENTNAME ,servicename"
        ElseIf lOPIPFlag = "I" Then
            Sql = " SELECT id.CONSULTANTID,consultantName AS Consultant,OLDIPDNO DocNo,OLDRECEIPTNO Receipt,IH.IPDDATE as Date, PATIENTNAME,SERVICENAME, "
            Sql = Sql & "            SUM(quantity) QTY,SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT,SUM(NETAMT) NETAMT    "
            Sql = Sql & "            FROM   IPDHEADER IH,IPDDETAIL ID,CONSULTANTMASTER C,SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N,PATIENTMASTER P  "
            Sql = Sql & "            WHERE IH.IPDID = id.IPDID AND IH.BRANCHID = id.BRANCHID AND id.CONSULTANTID = C.CONSULTANTID  "
            Sql = Sql & "            AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID  "
            Sql = Sql & "            AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID AND IH.PATIENTID=P.PATIENTID AND IH.BRANCHID=P.BRANCHID   "
            Sql = Sql & "            AND ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID =N.BRANCHID "
            Sql = Sql & "            AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            If Len(lFilter) > 2 Then
                Sql = Sql & lFilter
            End If
            Sql = Sql & "  AND  DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql = Sql & "  GROUP BY id.CONSULTANTID,consultantName, "
            ' DISCREMARKS and DISCRCTNO appear in the grouping but not in the SELECT list.
            ' Inpatient lines that are otherwise identical split into separate rows when their
            ' discount remark or receipt differs.
            Sql = Sql & "                      PATIENTNAME , OLDIPDNO,OLDRECEIPTNO,IH.IPDDATE, SERVICENAME, DISCREMARKS, DISCRCTNO  "
            ' Only the inpatient grouping drops rows whose summed amount is zero or less; the
            ' outpatient grouping keeps them.
            Sql = Sql & "                      HAVING SUM(AMOUNT)>0 "
        Else
            Sql = " SELECT id.CONSULTANTID,consultantName AS Consultant,OLDIPDNO DocNo,OLDRECEIPTNO Receipt,IH.IPDDATE as Date, PATIENTNAME,SERVICENAME, "
            Sql = Sql & "            SUM(quantity) QTY,SUM(AMOUNT) TOTALAMT,SUM(DISCAMT) DISCOUNT,SUM(NETAMT) NETAMT    "
            Sql = Sql & "            FROM   IPDHEADER IH,IPDDETAIL ID,CONSULTANTMASTER C,SERVICEMASTER S,DEPARTMENTMASTER D,PAYMENTDETAIL N,PATIENTMASTER P  "
            Sql = Sql & "            WHERE IH.IPDID = id.IPDID AND IH.BRANCHID = id.BRANCHID AND id.CONSULTANTID = C.CONSULTANTID  "
            Sql = Sql & "            AND ID.BRANCHID=C.BRANCHID AND ID.SERVICEID=S.SERVICEID AND ID.BRANCHID=S.BRANCHID  "
            Sql = Sql & "            AND IH.DEPTID=D.DEPTID AND IH.BRANCHID=D.BRANCHID AND IH.PATIENTID=P.PATIENTID AND IH.BRANCHID=P.BRANCHID   "
            Sql = Sql & "            AND ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID =N.BRANCHID "
            Sql = Sql & "            AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C'"
            If Len(lFilter) > 2 Then
                Sql = Sql & lFilter
            End If
            Sql = Sql & "  AND  DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(IH.IPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql = Sql & "  GROUP BY id.CONSULTANTID,consultantName, "
            Sql = Sql & "                      PATIENTNAME , OLDIPDNO,OLDRECEIPTNO,IH.IPDDATE, SERVICENAME, DISCREMARKS, DISCRCTNO  "
            Sql = Sql & "                      HAVING SUM(AMOUNT)>0 "
            ' Inpatient rows come first, then outpatient rows, with each half keeping its own
            ' grouping.
            Sql += "  Union All"
            Sql += "      SELECT id.CONSULTANTID, consultantName AS Consultant,opdsrno DocNo,oldreceiptno Receipt,oh.opddate  as Date,PATIENTNAME ,Servicename,SUM(quantity) QTY,SUM(amount) TOTALAMT,SUM(discamt) DISCOUNT,SUM(netamt) NETAMT "
            Sql += "           FROM opdheader oh,opddetail id,paymentdetail n,Consultantmaster c,departmentmaster d,  servicemaster s,PATIENTMASTER P  "
            Sql += "           WHERE oh.opdid = id.opdid AND oh.branchid = id.branchid  AND id.consultantid=c.consultantid AND id.branchid=c.branchid  "
            Sql += "           AND oh.deptid =d.deptid AND oh.branchid=d.branchid  "
            If Len(lFilter) > 2 Then
                Sql += lFilter
            End If
            Sql += "              AND  IF(ISNULL(CANCELSTATUS),'N',CANCELSTATUS) <>'C' AND OH.PATIENTID=P.PATIENTID AND OH.BRANCHID=P.BRANCHID  "
            Sql += "         AND id.serviceid=s.serviceid AND id.branchid=s.branchid AND id.paymentid=n.paymentid AND id.branchid=n.branchid"
            Sql += "  AND DATE_FORMAT(OH.OPDDATE,'%Y/%m/%d')>='" & Format(lFromDate, "yyyy/MM/dd") & "' AND DATE_FORMAT(OH.OPDDATE,'%Y/%m/%d')<='" & Format(lToDate, "yyyy/MM/dd") & "'"
            Sql += "  GROUP BY    id.CONSULTANTID, consultantName,  opdsrno,oldreceiptno,oh.opddate,PATIENTNAME ,servicename"
        End If
        objFun.FillGridView(Sql, DataGridView1, 0)
        ' Column 0 holds the consultant ID and is hidden. The ten visible widths add up to 98
        ' percent of the grid, leaving a small margin.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 6 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(10).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Quantity in column 7 supplies the count, and columns 8 to 10 give gross, discount and
        ' net totals.
        Call CalListTotalServicesDetails(7, 8, 9, 10)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' The totals line: the count adds up column pCntCol (or counts the rows when pCntCol is -1),
    ''' followed by the total of each amount column in pAmtCols.
    ''' </summary>
    Private Sub CalListTotalServicesDetails(ByVal pCntCol As Integer, ByVal ParamArray pAmtCols() As Integer)
        ' On Error Resume Next turns a cell that cannot be read or converted into a skipped
        ' statement. The running sum keeps its previous value and the label is still written.
        On Error Resume Next
        Dim lAmts As String = ""
        ' Reset first so a count from the previous report never adds into this one.
        lcnt = 0


        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count - 1
            ' With pCntCol set to -1, each row adds 1. Otherwise Val reads the cell's leading
            ' number, so quantities 2, 5 and 1 give 8, while -1 would give 3. The IsNewRow test
            ' keeps the grid's blank entry row out of the count.
            If Not DataGridView1.Rows(i).IsNewRow Then lcnt = lcnt + If(pCntCol < 0, 1, Val(DataGridView1.Rows(i).Cells(pCntCol).Value))
        Next i
        ' Builds one total per entry of pAmtCols, in the order the caller listed them. Each total
        ' goes through objFun.FCurrency and then objFun.MAKELONG with the arguments 15, True,
        ' True, followed by five spaces. For a call with amount columns 3, 5 and 7, the label
        ' shows column 3's total first, then 5, then 7.
        For Each c In pAmtCols
            Dim lSum As Double = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                lSum = lSum + Val(DataGridView1.Rows(i).Cells(c).Value)
            Next i
            lAmts = lAmts & objFun.MAKELONG(objFun.FCurrency(lSum), 15, True, True) & Space(5)
        Next
        ' When no amount columns are passed, as in the age-wise report, lAmts stays empty and the
        ' label shows only the count.
        lblCount.Text = "Total Count : " & lcnt & If(lAmts = "", "", " Total Amount: " & lAmts)
    End Sub
    ''' <summary>
    ''' Lists every admission with IPDCANCELSTATUS 0, showing its billed, paid and balance amounts,
    ''' ordered by descending IPDNO. No date range, lFilter or lOPIPFlag applies here. The columns
    ''' are IPDID (hidden), IPD number, patient, admission date, the consultant from drinchargeid,
    ''' room, panel, IPDAMT, PAIDAMT and IPDBALAMT.
    ''' </summary>
    Sub PrintIPDBalanceReport()
        ' The leading tab and spaces are only whitespace before SELECT and do not affect the
        ' query.
        Sql = "  " & vbTab & "SELECT IH.IPDID,oldipdno,patientname,admissiondate,consultantname,roomname,panelname ,ih.IPDAMT,ih.PAIDAMT, ih.IPDBALAMT"
        Sql = Sql & "               FROM ipdheader IH,PatientMaster Pm,panelmaster M,consultantMaster C, "
        Sql = Sql & "               roomMaster r,DepartmentMaster d  "
        Sql = Sql & "               WHERE IH.patientid = pm.patientid AND IH.branchid = pm.branchid "
        Sql = Sql & "               AND ih.drinchargeid=c.consultantid AND ih.branchid=c.branchid "
        Sql = Sql & "               AND ih.panelid=m.panelid AND ih.branchid=m.branchid "
        Sql = Sql & "               AND ih.deptid=d.deptid AND ih.branchid=d.branchid  "
        Sql = Sql & "               AND ih.roomid=r.roomid AND ih.branchid=r.branchid AND IPDCANCELSTATUS=0  "
        Sql = Sql & "               ORDER BY IPDNO DESC"
        objFun.FillGridView(Sql, DataGridView1, 0)
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 6 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Counts rows (-1) and totals billed, paid and balance amounts from columns 7, 8 and 9.
        Call CalListTotalServicesDetails(-1, 7, 8, 9)
    End Sub

    ''' <summary>
    ''' Summarises registrations per consultant from drinchargeid for the date range. New
    ''' registrations (isnew 'Y') and old ones (isnew 'N') are counted and summed separately.
    ''' Payments with the refund type ID and cancelled payments are excluded.
    ''' </summary>
    Public Sub PrintDrWiseRegSumm()
        On Error GoTo L0
        Sql = " select Ih.drinchargeid as id, concat(C.PREFIX,'-',consultantname) as ConsultantName,"
        ' Take a consultant with three new registrations paying 100 each and two old ones paying
        ' 50 each. That gives New Reg 3, Amount 300, Old Reg 2, Amount 100, Total 5 and TotalAmt
        ' 400. Rows whose isnew is neither Y nor N add only to Total and TotalAmt.
        Sql = Sql & " sum( case when isnew='Y' then 1 else 0 end ) as 'New Reg', "
        Sql = Sql & " sum(case when isnew='Y' then PaidAmount else 0 end)  as Amount,"
        Sql = Sql & " sum( case when isnew='N' then 1 else 0 end ) as 'Old Reg', "
        Sql = Sql & " sum(case when isnew='N' then PaidAmount else 0 end)  as 'Amount',"
        Sql = Sql & " Count(*) as Total,"
        Sql = Sql & " sum(PAIDAMOUNT) as TotalAmt "
        Sql = Sql & " from PAYMENTDETAIL P,paymenttypemaster t,Registration IH,PatientMaster PM ,"
        Sql = Sql & " PanelMaster N,ConsultantMaster C,UserMaster U,paymentmode E,DepartmentMaster D "
        ' lRefundID is concatenated as a bare number, so payment rows of that type are left out of
        ' every count and sum.
        Sql = Sql & " Where P.PaymentTypeID = t.pyttypeid And P.PaymentTypeID<>" & lRefundID & "   and p.branchid=t.branchid   "
        Sql = Sql & " and p.transid=ih.regid and p.branchid=ih.branchid "
        Sql = Sql & " And IH.DeptId=D.DeptID and IH.branchid=d.branchid"
        Sql = Sql & " And P.UserID=U.Userid  And p.paymentmodeid=e.pytmodeid and p.branchid=e.branchid "
        Sql = Sql & " and ih.panelid= n.panelid and ih.branchid=n.branchid   "
        Sql = Sql & " and ih.drinchargeid =c.consultantid and ih.branchid=c.branchid "
        ' PatientMaster matches on p.branchid rather than ih.branchid. The earlier condition
        ' p.branchid=ih.branchid makes these the same branch.
        Sql = Sql & " and ih.patientid=pm.patientid and p.branchid=pm.branchid "
        Sql = Sql & " And ifnull(P.CANCELSTATUS,'N')<>'C'  "
        ' RegDate is compared with text dates in year/month/day form, and both bounds are
        ' inclusive.
        Sql = Sql & " AND RegDate >='" & Format(lFromDate, "yyyy/MM/dd") & "' "
        Sql = Sql & " And RegDate <='" & Format(lToDate, "yyyy/MM/dd") & "'"
        ' The filter comes after the date range and before GROUP BY, so it adds only row
        ' conditions.
        If Len(lFilter) > 2 Then
            Sql = Sql & lFilter
        End If
        Sql = Sql & " Group by Ih.drinchargeid,concat(C.PREFIX,'-',consultantname)  "
        objFun.FillGridView(Sql, DataGridView1, 0)
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 10 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 15 / 100

        Dim i As Integer
        ' Every column from 2 onward is a count or an amount, so all of them are right-aligned.
        For i = 2 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next i
        ' The Total column (6) supplies the count. The new-registration amount, old-registration
        ' amount and overall amount come from columns 3, 5 and 7.
        Call CalListTotalServicesDetails(6, 3, 5, 7)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Lists one row per registration payment in the date range, with patient, registration type,
    ''' payment mode and type, amount, panel, consultant and user. Report IDs 5 and 9 both land
    ''' here, and lFilter is not read, so both IDs show the same rows.
    ''' </summary>
    Public Sub PrintDrWiseRegDetails()
        On Error GoTo L0
        Sql = " select IH.Regid, oldreceiptno as Receipt,regsrno as 'Reg No',pm.PatientID as UHID,"
        Sql = Sql & " patientname as 'Patient Name',IH.AGEYRS as Age,Concat(PM.ADDRESS1,'-',PM.PHONE1) as Address, "
        ' Any isnew value other than 'Y', including NULL, is labelled Old.
        Sql = Sql & " case when isnew='Y' then 'New' else 'Old' end 'Type' ,concat(pytmode,'-',pyttype) as Pyt,"
        Sql = Sql & " case when CANCELSTATUS='C' then 0 else PAIDAMOUNT end as AMOUNT , "
        Sql = Sql & " panelname as Panel,concat(C.PREFIX,'-',consultantname) as ConsultantName,username "
        Sql = Sql & " from PAYMENTDETAIL P,paymenttypemaster t,Registration IH,PatientMaster PM ,"
        Sql = Sql & " PanelMaster N,ConsultantMaster C,UserMaster U,paymentmode E "
        Sql = Sql & " where P.PaymentTypeID = t.pyttypeid And P.PaymentTypeID<>" & lRefundID & "   and p.branchid=t.branchid   "
        Sql = Sql & " And p.transid=ih.regid and p.branchid=ih.branchid "
        Sql = Sql & " And P.UserID=U.Userid  And p.paymentmodeid=e.pytmodeid and p.branchid=e.branchid "
        Sql = Sql & " and ih.panelid= n.panelid and ih.branchid=n.branchid   "
        Sql = Sql & " and ih.drinchargeid =c.consultantid and ih.branchid=c.branchid "
        Sql = Sql & " and ih.patientid=pm.patientid and p.branchid=pm.branchid "
        Sql = Sql & " And ifnull(P.CANCELSTATUS,'N')<>'C'  "
        Sql = Sql & " AND RegDate >='" & Format(lFromDate, "yyyy/MM/dd") & "' "
        Sql = Sql & " And RegDate <='" & Format(lToDate, "yyyy/MM/dd") & "'"
        objFun.FillGridView(Sql, DataGridView1, 0)
        ' Column 12 (username) keeps its default width because only columns 1 to 11 are sized.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(6).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(7).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(8).Width = DataGridView1.Width * 12 / 100
        DataGridView1.Columns(9).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(10).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(11).Width = DataGridView1.Width * 8 / 100
        DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Counts rows and sums only the AMOUNT column, index 9.
        Call CalListTotalServicesDetails(-1, 9)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Counts registrations per registration date, split by patient sex and an age cut at 12 years,
    ''' for the date range.
    ''' </summary>
    Public Sub PrintAgeWiseRegistration()
        On Error GoTo L0
        ' An age of 12 or less counts as a child and 13 or more as an adult. A female aged 12 goes
        ' to Female Childs, while one aged 13 goes to Female Adult. Rows with a sex other than F
        ' or M, or with no age, add only to Total.
        Sql = " Select regdate as 'Reg Date',sum(case when ih.ageyrs<=12 and PM.Sex='F'  then 1 else 0 end) 'Female Childs',"
        Sql = Sql & "  Sum(case when ih.ageyrs>12 and PM.Sex='F'  then 1 else 0 end) 'Female Adult', "
        Sql = Sql & "  Sum(case when ih.ageyrs<=12 and PM.Sex='M'  then 1 else 0 end) 'Male Childs',"
        Sql = Sql & "  Sum(case when ih.ageyrs>12 and PM.Sex='M'  then 1 else 0 end) 'Male Adult',  "
        Sql = Sql & "  Count(*) as 'Total' "
        Sql = Sql & "  From PAYMENTDETAIL P,paymenttypemaster t,Registration IH,PatientMaster PM ,"
        Sql = Sql & " PanelMaster N,ConsultantMaster C,UserMaster U,paymentmode E "
        Sql = Sql & "  Where P.PaymentTypeID = t.pyttypeid And P.PaymentTypeID<>" & lRefundID & " And P.branchid = t.branchid"
        Sql = Sql & "  AND ifnull(P.CANCELSTATUS,'N')<>'C' "
        Sql = Sql & "  And p.transid=ih.regid and p.branchid=ih.branchid  And P.UserID=U.Userid  And p.paymentmodeid=e.pytmodeid "
        Sql = Sql & "  And p.branchid=e.branchid  and ih.panelid= n.panelid and ih.branchid=n.branchid "
        Sql = Sql & " And ih.drinchargeid =c.consultantid and ih.branchid=c.branchid  and ih.patientid=pm.patientid "
        Sql = Sql & " AND RegDate >='" & Format(lFromDate, "yyyy/MM/dd") & "' "
        Sql = Sql & " And RegDate <='" & Format(lToDate, "yyyy/MM/dd") & "'"
        ' Grouping and ordering on RegDate gives one row per distinct RegDate value, in ascending
        ' order.
        Sql = Sql & " Group by RegDate Order by Regdate "
        objFun.FillGridView(Sql, DataGridView1, 0)
        ' No column is hidden here, so column 0 is the date and the numeric columns start at 1.
        DataGridView1.Columns(0).Width = DataGridView1.Width * 20 / 100
        DataGridView1.Columns(1).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(4).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(5).Width = DataGridView1.Width * 15 / 100

        Dim i As Integer
        For i = 1 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next i
        ' Only the count column is given: the per-day values in column 5 add up to the count, and
        ' no amount totals appear.
        Call CalListTotalServicesDetails(5)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    ''' <summary>
    ''' Counts registrations and sums paid amounts per panel for the date range. The columns are
    ''' panel ID (hidden), panel name, count and paid amount.
    ''' </summary>
    Public Sub PrintPanelWiseRegistrationSumm()
        On Error GoTo L0
        Sql = "    Select N.PANELID,PANELNAME as Panel,COUNT(*) as 'Total', SUM(CASE WHEN  CANCELSTATUS='C' THEN 0 ELSE PAIDAMOUNT END)  PAIDAMOUNT "
        Sql = Sql & "  From PAYMENTDETAIL P,paymenttypemaster t,Registration IH,"
        Sql = Sql & " PatientMaster PM ,PanelMaster N,ConsultantMaster C, "
        Sql = Sql & "  UserMaster U,paymentmode E  "
        Sql = Sql & " Where P.PaymentTypeID = t.pyttypeid And P.PaymentTypeID<>" & lRefundID & " and p.branchid=t.branchid   and p.transid=ih.regid and p.branchid=ih.branchid  "
        Sql = Sql & "  And P.UserID=U.Userid And p.paymentmodeid=e.pytmodeid and p.branchid=e.branchid  "
        Sql = Sql & "  And ih.panelid= n.panelid and ih.branchid=n.branchid And ih.drinchargeid =c.consultantid "
        Sql = Sql & "  And ih.branchid=c.branchid  and ih.patientid=pm.patientid and p.branchid=pm.branchid "
        Sql = Sql & "  And ifnull(P.CANCELSTATUS,'N')<>'C' "
        Sql = Sql & " AND RegDate >='" & Format(lFromDate, "yyyy/MM/dd") & "' "
        Sql = Sql & " And RegDate <='" & Format(lToDate, "yyyy/MM/dd") & "'"
        ' Grouping on the panel ID as well as the name keeps two panels that share a name on
        ' separate rows.
        Sql = Sql & " Group by N.PANELID,PANELNAME "
        objFun.FillGridView(Sql, DataGridView1, 0)
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = DataGridView1.Width * 50 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 15 / 100
        Dim i As Integer
        For i = 2 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next i
        ' The count column (2) supplies the count, and column 3 gives the paid total.
        Call CalListTotalServicesDetails(2, 3)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Uses the same SELECT list, joins and filters as the panel summary, but with no GROUP BY
    ''' clause. The grid layout and totals call match the summary's.
    ''' </summary>
    Public Sub PrintPanelWiseRegistrationdetails()
        On Error GoTo L0
        Sql = "    Select N.PANELID,PANELNAME as Panel,COUNT(*) as 'Total', SUM(CASE WHEN  CANCELSTATUS='C' THEN 0 ELSE PAIDAMOUNT END)  PAIDAMOUNT "
        Sql = Sql & "  From PAYMENTDETAIL P,paymenttypemaster t,Registration IH,"
        Sql = Sql & " PatientMaster PM ,PanelMaster N,ConsultantMaster C, "
        Sql = Sql & "  UserMaster U,paymentmode E  "
        Sql = Sql & " Where P.PaymentTypeID = t.pyttypeid And P.PaymentTypeID<>" & lRefundID & " and p.branchid=t.branchid   and p.transid=ih.regid and p.branchid=ih.branchid  "
        Sql = Sql & "  And P.UserID=U.Userid And p.paymentmodeid=e.pytmodeid and p.branchid=e.branchid  "
        Sql = Sql & "  And ih.panelid= n.panelid and ih.branchid=n.branchid And ih.drinchargeid =c.consultantid "
        Sql = Sql & "  And ih.branchid=c.branchid  and ih.patientid=pm.patientid and p.branchid=pm.branchid "
        Sql = Sql & "  And ifnull(P.CANCELSTATUS,'N')<>'C' "
        Sql = Sql & " AND RegDate >='" & Format(lFromDate, "yyyy/MM/dd") & "' "
        Sql = Sql & " And RegDate <='" & Format(lToDate, "yyyy/MM/dd") & "'"
        objFun.FillGridView(Sql, DataGridView1, 0)
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Width = DataGridView1.Width * 50 / 100
        DataGridView1.Columns(2).Width = DataGridView1.Width * 15 / 100
        DataGridView1.Columns(3).Width = DataGridView1.Width * 15 / 100
        Dim i As Integer
        For i = 2 To DataGridView1.ColumnCount - 1
            DataGridView1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next i
        Call CalListTotalServicesDetails(2, 3)
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Totals routine that reads fixed columns. Column 7 is summed as the count, and columns 8, 9
    ''' and 10 go into the class fields lBasic, lDisc and lNet. On Error Resume Next lets the loop
    ''' move past any row whose cells cannot be read, and the label is still written.
    ''' </summary>
    Private Sub CalListIPDBal()

        On Error Resume Next
        lBasic = 0
        lDisc = 0
        lNet = 0
        lcnt = 0

        Dim i As Integer
        For i = 0 To DataGridView1.Rows.Count

            ' With values of 2 and 3 in column 7 across two rows, the count reads 5.
            lcnt = lcnt + Val(DataGridView1.Rows(i).Cells(7).Value)
            lBasic = lBasic + Val(DataGridView1.Rows(i).Cells(8).Value)
            lDisc = lDisc + Val(DataGridView1.Rows(i).Cells(9).Value)
            lNet = lNet + Val(DataGridView1.Rows(i).Cells(10).Value)

        Next i
        ' Each amount passes through objFun.FCurrency and then objFun.MAKELONG with the arguments
        ' 15, True, True, followed by five spaces. The label lists basic, discount and net in that
        ' order.
        lblCount.Text = "Total Count : " & lcnt & " Total Amount: " & objFun.MAKELONG(objFun.FCurrency(lBasic), 15, True, True) & Space(5) _
          & objFun.MAKELONG(objFun.FCurrency(lDisc), 15, True, True) & Space(5) & objFun.MAKELONG(objFun.FCurrency(lNet), 15, True, True) & Space(5)
    End Sub
    ''' <summary>
    ''' Passes the grid, as the last report left it, to PdfReports.ExportDataGridviewToPDf with the
    ''' arguments 0 and 0; the form itself stays open.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Call PdfReports.ExportDataGridviewToPDf(DataGridView1, 0, 0)
    End Sub
End Class
