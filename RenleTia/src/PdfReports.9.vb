Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.tool.xml
Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Data.Common
Imports MySql.Data.MySqlClient
Partial Module PdfReports

    ''' <summary>
    ''' Renders the HTML string to an A4 PDF through the XML worker. The output path comes from the
    ''' module field lFileName, not from the parameters, so callers set lFileName first. Margins are
    ''' left 10, right 10, top 90 and bottom 30 points. On an 842-point-high page, content therefore
    ''' starts below y 752, just under the logo that PdfStampWithNewFile places at y 755. Any
    ''' positive pLandScape switches to rotated A4. Errors are shown in a message box and are not
    ''' passed back to the caller.
    ''' </summary>
    Public Sub GenerateXmlFromStrForReports(ByVal pStringHTML As String, ByVal pId As String, ByVal pFileName As String, Optional ByVal pLandScape As Integer = 0)
        On Error GoTo Err_

        ' FileMode.Create truncates any existing file at this path.
        Using fs As New System.IO.FileStream(lFileName, FileMode.Create)
            Dim objDoc As Document
            Dim srHtml As StringReader
            objDoc = New Document(PageSize.A4, 10, 10, 90, 30)
            If pLandScape > 0 Then
                objDoc.SetPageSize(PageSize.A4.Rotate())
            End If
            ' The writer must be bound to the document before Open, or the parsed elements would
            ' have no output to be written to.
            Dim PdfWriter As PdfWriter = PdfWriter.GetInstance(objDoc, fs)

            objDoc.Open()
            srHtml = New StringReader(pStringHTML)
            ' ParseXHtml reads the string as XHTML, so the markup must be well formed. The
            ' builders pass text values such as patient names through HtmlEncode so that
            ' characters like < and & do not break parsing.
            XMLWorkerHelper.GetInstance().ParseXHtml(PdfWriter, objDoc, srHtml)
            ' Closing the document flushes the last page through the writer into fs.
            objDoc.Close()
            fs.Close()
        End Using

        Exit Sub
Err_:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Renders exactly as GenerateXmlFromStrForReports does, and also writes to lFileName, but with
    ''' 10-point margins on every side. Content can therefore reach the top of the page where the
    ''' logo is later stamped. The stamp is drawn beneath the page content, so any overlapping text
    ''' stays on top.
    ''' </summary>
    Public Sub GenerateXmlFromStr(ByVal pStringHTML As String, ByVal pId As String, ByVal pFileName As String, Optional ByVal pLandScape As Integer = 0)
        On Error GoTo Err_

        Using fs As New System.IO.FileStream(lFileName, FileMode.Create)
            Dim objDoc As Document
            Dim srHtml As StringReader
            objDoc = New Document(PageSize.A4, 10, 10, 10, 10)
            If pLandScape > 0 Then
                objDoc.SetPageSize(PageSize.A4.Rotate())
            End If
            Dim PdfWriter As PdfWriter = PdfWriter.GetInstance(objDoc, fs)

            objDoc.Open()
            srHtml = New StringReader(pStringHTML)
            XMLWorkerHelper.GetInstance().ParseXHtml(PdfWriter, objDoc, srHtml)
            objDoc.Close()
            fs.Close()
        End Using

        Exit Sub
Err_:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Lists payments between two dates as an HTML table, totals them, renders the table with the
    ''' 90-point top margin and hands the file to the stamping step for viewing or printing. pFilter
    ''' is raw SQL appended after the date conditions of each SELECT part, so it must begin with a
    ''' connector such as AND. A filter of two characters or fewer is ignored.
    ''' </summary>
    Public Sub PrintDailyCollection(ByVal pFromDate As Date, ByVal pToDate As Date, ByVal pFilter As String, ByVal pDirectPrint As Integer, ByVal lOPIPFlag As String)
        On Error GoTo Err_

        Dim lSql, lStrFin As String
        lStrFin = ""

        ' frmSt is a module field, so the error handler below can reach the same form instance to
        ' close it.
        frmSt = New frmProgressBar()
        frmSt.ProgressBar1.Minimum = 1
        frmSt.ProgressBar1.Maximum = 100
        frmSt.ProgressBar1.Value = 1
        frmSt.Show()

        ' The outer bordered table has one cell, which holds the 98 percent inner table with the
        ' ten report columns. The closing tags after the totals must match this nesting.
        lStrFin = lStrFin + " <table width='100%' cellpadding='0' cellspacing='0' border='1'>"
        lStrFin = lStrFin + "<tr height= '" & Module1.lRowHeight & "'>"
        lStrFin = lStrFin + "<td   style='color: black;font-family:Century Gothic;font-size: 10pt;'  > "

        lStrFin = lStrFin + "<table  width='98%' cellpadding='0' cellspacing='0' align='center'>"
        lStrFin = lStrFin + "<tr height= '" & Module1.lRowHeight & "'>"

        lStrFin = lStrFin + "<td width='3%'   style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;'> Sr. </td>"
        lStrFin = lStrFin + "<td width='10%'  style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;'> Reg No </td>"
        lStrFin = lStrFin + "<td width='15%'  style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;'> Patient Name </td>"
        lStrFin = lStrFin + "<td width='10%'  style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;'> Receipt </td>"
        lStrFin = lStrFin + "<td width='10%'  style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;'> Date </td>"
        lStrFin = lStrFin + "<td width='8%'  style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;'> Mode </td>"
        lStrFin = lStrFin + "<td width='10%'  style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;'> Dept </td>"
        lStrFin = lStrFin + "<td width='8%'  style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;'> Type </td>"
        lStrFin = lStrFin + "<td width='10%'  style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;' align='right'> Amount </td>"
        lStrFin = lStrFin + "<td width='12%'  style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;' align='right'> User Name </td>"
        lStrFin = lStrFin + "</tr>"

        ' "O" unions registration and OPD payments, and "I" takes IPD payments only. Any other
        ' value unions all three sources.
        If lOPIPFlag = "O" Then
            ' Every part selects SrNo as 0. The printed serial number comes from the row index in
            ' the loop below.
            lSql = "SELECT   0 as SrNo,R.RegSRNo as RegNo,concat(Pm.prefix,' ', PatientName) as 'PtName',OldreceiptNo as ReceiptNo,"
            lSql = lSql + " DATE_FORMAT(ReceiptDate,'%d-%m-%Y') as Date, m.`PYTTYPE` as Mode,Transname as 'Dept', "
            lSql = lSql + " PYTMODE AS 'TYPE',( case "
            ' Payments whose type equals Module1.lRefundID come back negative, so the summed total
            ' nets refunds out. Receipts of 500 and 200 with a refund of 100 total 600.
            lSql = lSql + " when P.PaymentTypeId=" & Module1.lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
            lSql = lSql + "  U.empname "
            ' These are comma joins with the conditions in WHERE. A payment whose mode, user,
            ' type, header, patient or department row is missing under the same branch drops out
            ' of the report.
            lSql = lSql + " FROM paymentdetail p,paymentmode m,Usermaster U,Registration R,PatientMaster PM,paymenttypemaster PT, departmentmaster d"
            lSql = lSql + " WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID"
            lSql = lSql + " AND p.userid=u.userid AND P.paymenttypeid=PT.PYTTYPEID AND P.BRANCHID=PT.BRANCHID "
            lSql = lSql + " And R.REGID=P.TRANSID AND R.BRANCHID=P.BRANCHID"
            lSql = lSql + " And R.deptid=d.deptid and r.branchid=d.branchid"
            lSql = lSql + " AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID"
            ' Both bounds are sent as yyyy/MM/dd text literals and compared with >= and <=.
            lSql = lSql + " AND receiptdate >='" & Format(pFromDate, "yyyy/MM/dd") & "' "
            lSql = lSql + " And receiptdate <='" & Format(pToDate, "yyyy/MM/dd") & "'"
            If Len(pFilter) > 2 Then
                lSql = lSql + pFilter
            End If

            ' UNION ALL keeps duplicate rows and takes its column names from the first SELECT.
            ' Later parts can therefore leave the number or department column unaliased, and it is
            ' still read as RegNo or Dept.
            lSql = lSql + " union all "
            lSql = lSql + "   SELECT 0 as SrNo,  R.OPDSRNO ,concat(Pm.prefix,' ', PatientName) as PtName,OldreceiptNo as ReceiptNo,"
            lSql = lSql + " DATE_FORMAT(ReceiptDate,'%d-%m-%Y') as Date, m.`PYTTYPE` as Mode,Transname as 'Dept', "
            lSql = lSql + " PYTMODE AS 'TYPE',( case "
            lSql = lSql + " when P.PaymentTypeId=" & Module1.lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
            lSql = lSql + "  U.empname   "
            lSql = lSql + " FROM paymentdetail p,paymentmode m,Usermaster U,opdheader R,PatientMaster PM,paymenttypemaster PT, departmentmaster d"
            lSql = lSql + " WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID"
            lSql = lSql + " AND p.userid=u.userid AND P.paymenttypeid=PT.PYTTYPEID AND P.BRANCHID=PT.BRANCHID "
            lSql = lSql + " And R.OPDID=P.TRANSID AND R.BRANCHID=P.BRANCHID"
            lSql = lSql + " And R.deptid=d.deptid and r.branchid=d.branchid"
            lSql = lSql + " AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID"
            lSql = lSql + " AND receiptdate >='" & Format(pFromDate, "yyyy/MM/dd") & "' "
            lSql = lSql + " And receiptdate <='" & Format(pToDate, "yyyy/MM/dd") & "'"
            If Len(pFilter) > 2 Then
                lSql = lSql + pFilter
            End If

        ElseIf lOPIPFlag = "I" Then
            ' In the IPD-only query, OLDIPDNO is the value shown under Reg No.
            lSql = "  SELECT  0 as SrNo, R.OLDIPDNO as RegNo ,concat(Pm.prefix,' ', PatientName) as PtName,OldreceiptNo as ReceiptNo,"
            lSql = lSql + " DATE_FORMAT(ReceiptDate,'%d-%m-%Y') as Date, m.`PYTTYPE` as Mode,Transname as 'Dept', "
            lSql = lSql + " PYTMODE AS 'TYPE',( case "
            lSql = lSql + " when P.PaymentTypeId=" & Module1.lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
            lSql = lSql + "  U.empname   "
            lSql = lSql + " FROM paymentdetail p,paymentmode m,Usermaster U,Ipdheader R,PatientMaster PM,paymenttypemaster PT, departmentmaster d"
            lSql = lSql + " WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID"
            lSql = lSql + " AND p.userid=u.userid AND P.paymenttypeid=PT.PYTTYPEID AND P.BRANCHID=PT.BRANCHID "
            lSql = lSql + " And R.IPDID=P.TRANSID AND R.BRANCHID=P.BRANCHID"
            lSql = lSql + " And R.deptid=d.deptid and r.branchid=d.branchid"
            lSql = lSql + " AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID"
            lSql = lSql + " AND receiptdate >='" & Format(pFromDate, "yyyy/MM/dd") & "' "
            lSql = lSql + " And receiptdate <='" & Format(pToDate, "yyyy/MM/dd") & "'"
            If Len(pFilter) > 2 Then
                lSql = lSql + pFilter
            End If

        Else
            lSql = "SELECT   0 as SrNo,R.RegSRNo as RegNo,concat(Pm.prefix,' ', PatientName) as 'PtName',OldreceiptNo as ReceiptNo,"
            lSql = lSql + " DATE_FORMAT(ReceiptDate,'%d-%m-%Y') as Date, m.`PYTTYPE` as Mode,Transname as 'Dept', "
            lSql = lSql + " PYTMODE AS 'TYPE',( case "
            lSql = lSql + " when P.PaymentTypeId=" & Module1.lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
            lSql = lSql + "  U.empname "
            lSql = lSql + " FROM paymentdetail p,paymentmode m,Usermaster U,Registration R,PatientMaster PM,paymenttypemaster PT, departmentmaster d"
            lSql = lSql + " WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID"
            lSql = lSql + " AND p.userid=u.userid AND P.paymenttypeid=PT.PYTTYPEID AND P.BRANCHID=PT.BRANCHID "
            lSql = lSql + " And R.REGID=P.TRANSID AND R.BRANCHID=P.BRANCHID"
            lSql = lSql + " And R.deptid=d.deptid and r.branchid=d.branchid"
            lSql = lSql + " AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID"
            lSql = lSql + " AND receiptdate >='" & Format(pFromDate, "yyyy/MM/dd") & "' "
            lSql = lSql + " And receiptdate <='" & Format(pToDate, "yyyy/MM/dd") & "'"
            If Len(pFilter) > 2 Then
                lSql = lSql + pFilter
            End If

            lSql = lSql + " union all "
            lSql = lSql + "   SELECT 0 as SrNo,  R.OPDSRNO ,concat(Pm.prefix,' ', PatientName) as PtName,OldreceiptNo as ReceiptNo,"
            lSql = lSql + " DATE_FORMAT(ReceiptDate,'%d-%m-%Y') as Date, m.`PYTTYPE` as Mode,Transname, "
            lSql = lSql + " PYTMODE AS 'TYPE',( case "
            lSql = lSql + " when P.PaymentTypeId=" & Module1.lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
            lSql = lSql + "  U.empname   "
            lSql = lSql + " FROM paymentdetail p,paymentmode m,Usermaster U,opdheader R,PatientMaster PM,paymenttypemaster PT, departmentmaster d"
            lSql = lSql + " WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID"
            lSql = lSql + " AND p.userid=u.userid AND P.paymenttypeid=PT.PYTTYPEID AND P.BRANCHID=PT.BRANCHID "
            lSql = lSql + " And R.OPDID=P.TRANSID AND R.BRANCHID=P.BRANCHID"
            lSql = lSql + " And R.deptid=d.deptid and r.branchid=d.branchid"
            lSql = lSql + " AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID"
            lSql = lSql + " AND receiptdate >='" & Format(pFromDate, "yyyy/MM/dd") & "' "
            lSql = lSql + " And receiptdate <='" & Format(pToDate, "yyyy/MM/dd") & "'"
            If Len(pFilter) > 2 Then
                lSql = lSql + pFilter
            End If

            lSql = lSql + " union all "
            lSql = lSql + "  SELECT  0 as SrNo, R.OLDIPDNO ,concat(Pm.prefix,' ', PatientName) as PtName,OldreceiptNo as ReceiptNo,"
            lSql = lSql + " DATE_FORMAT(ReceiptDate,'%d-%m-%Y') as Date, m.`PYTTYPE` as Mode,Transname, "
            lSql = lSql + " PYTMODE AS 'TYPE',( case "
            lSql = lSql + " when P.PaymentTypeId=" & Module1.lRefundID & " then -PaidAmount else PaidAmount end ) as Amount, "
            lSql = lSql + "  U.empname   "
            lSql = lSql + " FROM paymentdetail p,paymentmode m,Usermaster U,Ipdheader R,PatientMaster PM,paymenttypemaster PT, departmentmaster d"
            lSql = lSql + " WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID"
            lSql = lSql + " AND p.userid=u.userid AND P.paymenttypeid=PT.PYTTYPEID AND P.BRANCHID=PT.BRANCHID "
            lSql = lSql + " And R.IPDID=P.TRANSID AND R.BRANCHID=P.BRANCHID"
            lSql = lSql + " And R.deptid=d.deptid and r.branchid=d.branchid"
            lSql = lSql + " AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID"
            lSql = lSql + " AND receiptdate >='" & Format(pFromDate, "yyyy/MM/dd") & "' "
            lSql = lSql + " And receiptdate <='" & Format(pToDate, "yyyy/MM/dd") & "'"
            If Len(pFilter) > 2 Then
                lSql = lSql + pFilter
            End If
            If Len(pFilter) > 0 Then
                lSql = lSql + pFilter
            End If

        End If

        ' dblDblTotBillAmt starts at the Double default of 0, so with no rows both total rows
        ' print 0.
        Dim tDt As DataTable
        Dim dblDblTotBillAmt As Double

        tDt = objFun.GetDataTable(lSql)
        If tDt.Rows.Count > 0 Then
            ' With 3 rows, Maximum becomes 4. The value starts at 1 and reaches 4 after the last
            ' row, so it never leaves the allowed range.
            frmSt.ProgressBar1.Maximum = tDt.Rows.Count + 1

            ' Rows are printed in the order the server returns them, since none of the queries has
            ' an ORDER BY.
            For i As Integer = 0 To tDt.Rows.Count - 1
                ' The total adds each Amount after CheckNullSetValue with "N", while the cell
                ' below prints the raw Amount value.
                dblDblTotBillAmt = dblDblTotBillAmt + objFun.CheckNullSetValue(tDt.Rows(i).Item("Amount"), "N")

                lStrFin = lStrFin + "<tr   height='" & Module1.lRowHeight & "'>"

                lStrFin = lStrFin + "<td width='3%'   style='font-family:Century Gothic;font-size: 9pt;border: 0px solid '> " & i + 1 & " </td>"
                lStrFin = lStrFin + "<td width='10%'   style='font-family:Century Gothic;font-size: 9pt;border: 0px solid color: black;'> " & tDt.Rows(i).Item("RegNo") & " </td>"
                lStrFin = lStrFin + "<td width='15%'   style='font-family:Century Gothic;font-size: 9pt;border: 0px solid color: black;'> " & System.Net.WebUtility.HtmlEncode(tDt.Rows(i).Item("PtName").ToString()) & " </td>"
                lStrFin = lStrFin + "<td width='10%'   style='font-family:Century Gothic;font-size: 9pt;border: 0px solid color: black;'> " & tDt.Rows(i).Item("ReceiptNo") & " </td>"
                lStrFin = lStrFin + "<td width='10%'    style='font-family:Century Gothic;font-size: 9pt;border: 0px solid color: black;'> " & tDt.Rows(i).Item("Date") & " </td>"
                lStrFin = lStrFin + "<td width='8%'    style='font-family:Century Gothic;font-size: 9pt;border: 0px solid color: black;'> " & tDt.Rows(i).Item("Mode") & " </td>"
                lStrFin = lStrFin + "<td width='10%'    style='font-family:Century Gothic;font-size: 9pt;border: 0px solid color: black;'> " & tDt.Rows(i).Item("Dept") & " </td>"
                lStrFin = lStrFin + "<td width='8%'    style='font-family:Century Gothic;font-size: 9pt;border: 0px solid color: black;'> " & tDt.Rows(i).Item("TYPE") & " </td>"
                lStrFin = lStrFin + "<td width='10%'    style='font-family:Century Gothic;font-size: 9pt;border: 0px solid color: black;' align='right'> " & tDt.Rows(i).Item("Amount") & " </td>"
                lStrFin = lStrFin + "<td width='13%'     style='font-family:Century Gothic;font-size: 9pt;border: 0px solid color: black;' align='right'> " & objFun.CheckNullSetValue(tDt.Rows(i).Item("empname"), "S") & " </td>"
                lStrFin = lStrFin + "</tr>"
                frmSt.ProgressBar1.Value = frmSt.ProgressBar1.Value + 1
            Next
        End If
        ' The colspans of 7, 2 and 1 cover the ten header columns. This right-aligns the total
        ' across the Type and Amount columns and leaves User Name empty.
        lStrFin = lStrFin + "<tr bgcolor='Grey' height='" & Module1.lRowHeight & "'>"
        lStrFin = lStrFin + "<td colspan='7' style='background-color: #E8EAF6;color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid ' align='center'> Total </td>"
        lStrFin = lStrFin + "<td  colspan='2' style='background-color: #E8EAF6;color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid;'  align='right'> " & dblDblTotBillAmt & " </td>"
        lStrFin = lStrFin + "<td  colspan='1' style='background-color: #E8EAF6;color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid;'  >  </td>"
        lStrFin = lStrFin + "</tr>"

        lStrFin = lStrFin + "<tr height='" & Module1.lRowHeight & "'>"
        lStrFin = lStrFin + "<td colspan=10 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'> . </td>"
        lStrFin = lStrFin + "</tr>"

        ' Grand Total prints the same sum as the Total row above.
        lStrFin = lStrFin + "<tr bgcolor='Grey' height='" & Module1.lRowHeight & "'>"
        lStrFin = lStrFin + "<td colspan='7' style='background-color: #E8EAF6;color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid ' align='center'> Grand Total </td>"
        lStrFin = lStrFin + "<td colspan='2'  style='background-color: #E8EAF6;color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid;' align='right'> " & dblDblTotBillAmt & " </td>"
        lStrFin = lStrFin + "<td  colspan='1' style='background-color: #E8EAF6;color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid;'  >  </td>"

        lStrFin = lStrFin + "</tr>"

        lStrFin = lStrFin + "</table>"
        lStrFin = lStrFin + "</td>"
        lStrFin = lStrFin + "</tr>"
        lStrFin = lStrFin + "</table>"

        ' folderPath and lFileName are module fields shared with the other report routines in this
        ' module.
        folderPath = Module1.lImgFolderPath

        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If

        ' The temporary and final names use different prefixes, so their paths can never match.
        ' The stamper reads one file while it writes the other.
        lFileName = folderPath + "DailyCollection" & objFun.GetRandomNumber() & ".pdf"

        Dim pFinalFilename As String
        pFinalFilename = folderPath + "FinaDailyCollection" & objFun.GetRandomNumber() & ".pdf"

        ' The render writes to lFileName, set just above, and the stamp step then reads that same
        ' file. Both assignments must come before this call.
        GenerateXmlFromStrForReports(lStrFin, 0, lFileName, 0)

        ' After Val, a pDirectPrint of 1 sends the file straight to the printer; any other value
        ' opens the viewer.
        PdfStampWithNewFile(Module1.lLogoPath, lFileName, pFinalFilename, Val(pDirectPrint))
        frmSt.Close()

        Exit Sub
Err_:
        ' frmSt can be Nothing if the error occurred before the progress form was created.
        If frmSt IsNot Nothing Then frmSt.Close()
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Writes every column header and cell of a grid into an HTML table and sends it through the
    ''' same render and stamp path as the daily collection report, so the files carry the
    ''' DailyCollection prefixes. Module1.lRowHeight is set to 31 and stays that way for any later
    ''' report that reads it. There is no error handler, so exceptions reach the caller.
    ''' </summary>
    Public Sub ExportDataGridviewToPDf(ByVal pDataGrid As DataGridView, ByVal pDirectPrint As Short, Optional ByVal pLandScape As Integer = 0)
        Module1.lRowHeight = 31
        Dim lStrFin, pFinalFilename As String
        Dim lCounter As String = 1

        lStrFin = ""

        lStrFin = lStrFin & "<table cellpadding='5' width='100%' cellspacing='0' style='border: 1px solid #ccc;font-size: 9pt'>"
        lStrFin = lStrFin & "<tr>"
        lCounter = 1

        ' Every column in the collection is written, visible or not, with its HeaderText as the
        ' heading.
        For Each column As DataGridViewColumn In pDataGrid.Columns
            lStrFin &= "<th style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;border: 1px solid '>" & column.HeaderText & "</th>"
        Next
        lStrFin &= "</tr>"

        For Each row As DataGridViewRow In pDataGrid.Rows
            lStrFin &= "<tr height='" & Module1.lRowHeight & "'>"

            For Each cell As DataGridViewCell In row.Cells
                ' A cell whose Value is Nothing prints as "-". Other values are converted to text,
                ' passed through CheckNullSetValue and HTML-encoded.
                If IsNothing(cell.Value) Then
                    lStrFin &= "<td  style='color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid'> - </td>"
                Else
                    lStrFin &= "<td  style='color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid'>" & System.Net.WebUtility.HtmlEncode(Convert.ToString(objFun.CheckNullSetValue(cell.Value.ToString(), "S"))) & "</td>"

                End If
            Next
            lStrFin &= "</tr>"
        Next
        lStrFin &= "</table>"


        folderPath = Module1.lImgFolderPath


        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If
        Dim lRndNo As String

        lRndNo = objFun.GetRandomNumber()

        ' The same random number goes into the temporary file name and into the pId argument
        ' below.
        lFileName = folderPath + "DailyCollection" & lRndNo & ".pdf"
        pFinalFilename = folderPath + "FinaDailyCollection" & objFun.GetRandomNumber() & ".pdf"

        ' pLandScape is passed through, so a positive value rotates the page to landscape.
        GenerateXmlFromStrForReports(lStrFin, lRndNo, lFileName, pLandScape)

        PdfStampWithNewFile(Module1.lLogoPath, lFileName, pFinalFilename, Val(pDirectPrint))
    End Sub

    ''' <summary>
    ''' Copies sourceFilePath to destinationFilePath with the image at watermarkImagePath drawn on
    ''' every page. It then either prints the result or opens it modally in frmPDFViewer, in which
    ''' case the call returns only when the viewer is closed. On error it shows a message and closes
    ''' the stream and the reader.
    ''' </summary>
    Private Sub PdfStampWithNewFile(ByVal watermarkImagePath As String, ByVal sourceFilePath As String, ByVal destinationFilePath As String, ByVal pDirectPrint As Short)
        On Error GoTo Err_

        Dim pdfReader As PdfReader = New PdfReader(sourceFilePath)
        ' FileMode.Create truncates any existing file at the destination path.
        Dim outStream As FileStream = New FileStream(destinationFilePath, FileMode.Create)
        Dim pdfStamper As PdfStamper = New PdfStamper(pdfReader, outStream)

        ' Create watermark image
        Dim watermarkImage As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(watermarkImagePath)
        ' Coordinates are in points from the bottom-left corner. On a portrait A4 page 842 points
        ' high, y 755 puts the image's lower edge 87 points below the top.
        watermarkImage.SetAbsolutePosition(15, 755)
        ' ScalePercent(50) halves both the width and the height of the image as placed.
        watermarkImage.ScalePercent(50)

        Dim i As Integer
        ' The reader numbers pages from 1, so i + 1 runs from 1 to NumberOfPages.
        For i = 0 To pdfReader.NumberOfPages - 1
            ' Under-content is drawn beneath the existing page content, so report text stays on
            ' top of the logo.
            Dim pageContentUnder As PdfContentByte = pdfStamper.GetUnderContent(i + 1)
            pageContentUnder.AddImage(watermarkImage)
        Next

        ' Closing the stamper writes the finished file and closes outStream. The reader is closed
        ' afterwards because the stamper reads from it until that point.
        pdfStamper.Close()
        pdfReader.Close()

        ' Direct printing returns here, so the viewer is not opened.
        If (Val(pDirectPrint) = 1) Then
            PrintPdfDirectly(destinationFilePath)
            Exit Sub
        End If
        ' frmPdV is a module field, and lPdFFilePath must be set before ShowDialog so that the
        ' viewer has a file to load.
        frmPdV = New frmPDFViewer
        frmPdV.lPdFFilePath = destinationFilePath
        frmPdV.ShowDialog()


        Exit Sub
Err_:
        MsgBox(Err.Description)
        If outStream IsNot Nothing Then outStream.Close()
        If pdfReader IsNot Nothing Then pdfReader.Close()

    End Sub

    ''' <summary>
    ''' Prints through the shell "print" verb, which hands the file to whatever application is
    ''' registered for PDF files, in a hidden window. The printer name chosen in
    ''' frmMain.PrintDialog1 is passed as the argument; whether it is used depends on that
    ''' application.
    ''' </summary>
    Private Sub PrintPdfDirectly(ByVal pFileName As String)
        On Error GoTo Err_
        Dim info As New ProcessStartInfo()
        info.UseShellExecute = True
        info.Verb = "print"
        info.WindowStyle = ProcessWindowStyle.Hidden


        info.Arguments = frmMain.PrintDialog1.PrinterSettings.PrinterName.ToString()
        info.FileName = pFileName

        System.Diagnostics.Process.Start(info)
        ' This call runs as soon as the process starts. It does not wait for printing to finish.
        ClosePDfOpenedFile(pFileName)
        Exit Sub
Err_:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Kills each running process with the given name whose main window title contains pFileName. A
    ''' process without a main window has an empty title, so it is left running.
    ''' </summary>
    Private Sub ClosePDfOpenedFile(ByVal pFileName As String)
        Dim PDFViewer() As Process
        Dim Pdfproc As Process
        PDFViewer = Process.GetProcessesByName("AcroRd32")
        For Each Pdfproc In PDFViewer
            If Pdfproc.MainWindowTitle.Contains(pFileName) Then
                Pdfproc.Kill()
            End If
        Next
    End Sub

End Module
