' Builds a printable inpatient (IPD) bill as an HTML string and turns it into PDF files.
' PrintHtmlIPDBill reads one header row for the admission and renders patient and admission
' details as label/value rows. It then reads the billed services and renders them as a line table,
' followed by totals, the amount in words and signature cells. The finished HTML goes to
' GenerateXmlFromStr with a file path built from objFun.GetRandomNumber, and that same path is
' then passed with a logo path to PdfStampWithNewFile, which is given a second path for the final
' file. Row heights, letterhead mode, the image folder and the branch id Boid are module-level
' values that must be set before the call.
Imports System.IO

Imports itextsharp.text
Imports itextsharp.text.pdf
Imports itextsharp.text.html
Imports itextsharp.text.html.simpleparser

Partial Module PdfReports

    ''' <summary>
    ''' Builds the bill for the admission whose IPDID is pIPDID. pDirectPrint is used here only to
    ''' be passed, as a number, to PdfStampWithNewFile. A progress form is shown for the whole run
    ''' and closed at the end, but its bar is never advanced between those points. If the header
    ''' query returns no row, lHtml stays empty and the PDF steps still run with that empty string.
    ''' </summary>
    Public Sub PrintHtmlIPDBill(ByVal pIPDID As Long, ByVal pDirectPrint As Int16)


        ' lTotalBillDisc holds the bill-level discount from the header. It is kept apart from
        ' lBillDisc, which sums the per-line discounts, and both feed the Total Discount and Net
        ' Amount rows.
        Dim lTotalBillAmt, lTotalBillDisc, lNetAmt, lPaidAmt, lbalAmt As Double
        Dim dt As New DataTable
        Dim sSQL As String
        Dim i, j As Integer
        Dim lBillAmt, lBillDisc, lBillNetAmt As Double
        ' Despite its type and name, lDiscAmt is used only as the count of filler rows added below
        ' the service lines, not as a money amount.
        Dim lDiscAmt As Integer

        Dim K As Integer
        Dim lHtml As String = ""
        Dim lBlankRows As Integer
        ' frmSt is not declared in this method, so the form instance lives at module level and is
        ' replaced on each call.
        frmSt = New frmProgressBar
        frmSt.ProgressBar1.Minimum = 1
        frmSt.ProgressBar1.Maximum = 100
        frmSt.Show()

        ' One row per admission, inner-joining the patient, the in-charge consultant
        ' (DRINCHARGEID), the panel, and a branch-filtered consultant list R matched on REFDRID,
        ' all on the same branch id. Because these are inner joins, an admission with no matching
        ' panel or referring consultant in that branch yields no row. Insurance and department
        ' names come from correlated subqueries, so a missing match there gives a null column
        ' instead of dropping the row.
        sSQL = "SELECT I.IPDID,OLDIPDNO AS OPDSRNO,DATE_FORMAT(I.IPDdate,'%d-%m-%Y') AS OPDate,"
        sSQL = sSQL & "  GPREGIX,CONCAT( GPREGIX,' ',GARDIANNAME) AS GName,PATIENTCODE, "
        sSQL = sSQL & "  CONCAT( p.prefix,' ',PatientName) AS NAME,P.address1 ,I.AGEYRS,SEX, "
        sSQL = sSQL & "  MobileNo,  CONCAT(c.prefix,' ',c.consultantName) AS CName,  "
        sSQL = sSQL & "  PANELNAME, '' AS INSURANCECOMPNAME, I.Patientid,    billno,"
        sSQL = sSQL & "  DATE_FORMAT(I.billdate,'%d-%m-%Y') AS BDate,DISCHARGEFLAG,"
        sSQL = sSQL & "  DATE_FORMAT(I.discharged,'%d-%m-%Y') AS DDate,  billtime,DISCHARGETIME,dischargeNote, "
        sSQL = sSQL & "   ( SELECT INSURANCECOMPNAME FROM insurancemaster Q WHERE Q.INSURANCEID=I.InsuranceID "
        sSQL = sSQL & "   AND Q.branchid=I.Branchid) AS IName,  ( SELECT DeptName FROM Departmentmaster d "
        sSQL = sSQL & "   WHERE d.DeptID=I.DeptID AND d.branchid=I.Branchid) AS DName,   "
        sSQL = sSQL & "   DATE_FORMAT(I.Admissiondate,'%d-%m-%Y') AS adate,IPDAMT,PAIDAMT,IPDBALAMT,dischargeFlag,BILLDISCAMT "
        sSQL = sSQL & "   FROM IPDHEADER I,PatientMaster P, ConsultantMaster C, "
        sSQL = sSQL & "     PANELMASTER N,     "
        sSQL = sSQL & "  (SELECT ConsultantId,ConsultantName,Branchid FROM ConsultantMaster "
        ' Boid and pIPDID are concatenated straight into the SQL text. Val turns the Long into a
        ' number, so the IPD id is written as a plain numeric literal.
        sSQL = sSQL & "  WHERE Branchid=" & Boid & ") R  "
        sSQL = sSQL & "          WHERE(i.PatientID = p.PatientID And i.branchid = p.branchid)"
        sSQL = sSQL & "  AND I.DRINCHARGEID=C.ConsultantID AND I.BRANCHID=C.BRANCHID  "
        sSQL = sSQL & "  AND I.PANELID=N.PANELID AND I.BRANCHID=N.BRANCHID    "
        sSQL = sSQL & "  AND I.REFDRID=R.CONSULTANTID AND I.BRANCHID=R.BRANCHID      AND I.IPDID=" & Val(pIPDID)
        dt = objFun.GetDataTable(sSQL)

        ' Every step that writes to lHtml sits inside this check.
        If dt.Rows.Count > 0 Then

            ' Paid amount, balance and bill discount are taken as stored on the header row. The
            ' balance printed later is this stored value and is not recomputed from the line
            ' totals.
            lPaidAmt = objFun.CheckNullSetValue(dt.Rows(0)("PAIDAMT"), "N")
            lbalAmt = objFun.CheckNullSetValue(dt.Rows(0)("IPDBALAMT"), "N")
            lTotalBillDisc = objFun.CheckNullSetValue(dt.Rows(0)("BILLDISCAMT"), "N")


            ' With letterhead printing on, lPrintNoOfBlankLineHdr rows of lRowHeight each reserve
            ' space at the top instead of drawing a header; for example, a count of 5 gives five
            ' rows, each holding a single dot. Otherwise a fixed header image is embedded.
            If lPrintonLetterHead > 0 Then
                lHtml = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                For lBlankRows = 1 To lPrintNoOfBlankLineHdr
                    lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
                    lHtml = lHtml & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
                    lHtml = lHtml & " . "
                    lHtml = lHtml & "</td>"
                    lHtml = lHtml & "</tr>"
                Next
                lHtml = lHtml & "</table>"
            Else
                lHtml = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                lHtml = lHtml & "<tr height='31'>"
                lHtml = lHtml & "<td colspan='4'>"
                lHtml = lHtml & "<img src='Imgs/ircchdrhmis.png' alt='' />"
                lHtml = lHtml & "</td>"
                lHtml = lHtml & "</tr>"
                lHtml = lHtml & "</table>"
            End If

            ' The details table has five columns (2% spacer, 18% label, 40% value, 20% label, 20%
            ' value), and each row pairs two label/value fields.
            lHtml = lHtml & " <table width='100%' cellpadding='0' cellspacing='0' border='1'>"

            lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
            lHtml = lHtml & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'> </td>"
            lHtml = lHtml & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'> Bill No.  </td>"
            lHtml = lHtml & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:5px'>"
            ' Bill number and date are inserted as the query returns them. BDate and the other
            ' dates are already dd-mm-yyyy strings produced by DATE_FORMAT.
            lHtml = lHtml & "" & dt.Rows(0)("BillNo") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "Date"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("BDate") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
            lHtml = lHtml & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'> </td>"
            lHtml = lHtml & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lHtml = lHtml & "IPD No."
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("OPDSRNO") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "IPD Date"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("OPDate") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"


            lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
            lHtml = lHtml & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'> </td>"
            lHtml = lHtml & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lHtml = lHtml & "Admission Date"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("adate") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "Discharge Date"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("dDate") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
            lHtml = lHtml & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'> </td>"
            lHtml = lHtml & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lHtml = lHtml & "Patient Name"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Patient name, guardian name and address pass through WebUtility.HtmlEncode, so
            ' characters such as & or < in them print as text instead of being read as markup by
            ' the HTML parser.
            lHtml = lHtml & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(dt.Rows(0)("Name"))) & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "Gender/Sex"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("SEX") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
            lHtml = lHtml & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'> </td>"
            lHtml = lHtml & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'   >"
            lHtml = lHtml & "UHID"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' The UHID cell shows PatientID, not PATIENTCODE, which the query also selects.
            lHtml = lHtml & "" & dt.Rows(0)("PatientID") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "Status"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Only an exact "Y" counts as discharged. Any other string, including a lowercase "y",
            ' shows Admitted.
            If dt.Rows(0)("dischargeFlag") = "Y" Then
                lHtml = lHtml & "Discharged"
            Else
                lHtml = lHtml & "Admitted"
            End If
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
            lHtml = lHtml & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'> </td>"
            lHtml = lHtml & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lHtml = lHtml & "Guardian Name"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(dt.Rows(0)("GName"))) & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "Panel"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("PANELNAME") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"


            lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
            lHtml = lHtml & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lHtml = lHtml & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lHtml = lHtml & "Department"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("DName") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "Consultant"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("CName") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
            lHtml = lHtml & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'> </td>"
            lHtml = lHtml & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'  > Insurance </td>"
            lHtml = lHtml & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & dt.Rows(0)("IName") & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "Patient Address"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtml = lHtml & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(dt.Rows(0)("address1"))) & ""
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"

            ' The title row spans all five columns, and lRowTitleHeight lets its height differ
            ' from the detail rows.
            lHtml = lHtml & "<tr height='" & lRowTitleHeight & "'>"
            lHtml = lHtml & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' >"
            lHtml = lHtml & " IPD Bill "
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"

            ' The service table is nested inside one five-column cell so it can use its own
            ' seven-column layout.
            lHtml = lHtml & "<tr height='" & lRowHeight & "'>"
            lHtml = lHtml & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'  >"
            lHtml = lHtml & ""
            lHtml = lHtml & "<table  width='98%' cellpadding='0' cellspacing='0' align='center'>"
            lHtml = lHtml & "<tr bgcolor='Grey' height='31'>"
            ' lRowBgClrBlack is placed right after style= with no quotes added, so the value must
            ' supply its own quoting.
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & ">#</td>"
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & ">Service Name</td>"
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & ">Rate</td>"
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & ">Qty</td>"
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & ">Amount</td>"
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & ">Disc.</td>"
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & ">Net. Amt</td>"
            lHtml = lHtml & "</tr>"

            ' Two result sets are joined here. Lines flagged IPDDETAIL='Y' are listed one by one,
            ' while lines flagged 'N' are collapsed to one row per department and consultant,
            ' showing the department name as the service and 0 for rate and quantity. A cancelled
            ' line (CANCELSTATUS='C') keeps its row but contributes 0 to rate, amount, discount
            ' and net. Output column names come from the first SELECT, which is why the loop can
            ' read Amount, DiscAmt and NetAmt from the summary rows too.
            sSQL = "  Select DISTINCT ID.IPDID,S.SERVICENAME ,Quantity as Qty,if(CANCELSTATUS='C',0,rate) as Rate ,"
            sSQL = sSQL & " if(CANCELSTATUS='C',0,AMOUNT) as AMOUNT ,DISCPER, "
            sSQL = sSQL & " if(CANCELSTATUS='C',0,DISCAMT)  as DISCAMT,"
            sSQL = sSQL & " if(CANCELSTATUS='C',0,NETAMT) as NETAMT  , LineNo as linen, AMTPAID, "
            sSQL = sSQL & " REPEATORDERTYPE,id.paymentid,discremarks,ConsultantName "
            sSQL = sSQL & " FROM IPDDETAIL ID,SERVICEMASTER S,departmentmaster d,"
            sSQL = sSQL & " PAYMENTDETAIL N,ConsultantMaster C  "
            sSQL = sSQL & " Where Id.SERVICEID = s.SERVICEID And Id.BRANCHID = s.BRANCHID    "
            sSQL = sSQL & " And s.deptid=d.deptid and s.branchid=d.branchid AND "
            sSQL = sSQL & " ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID=N.BRANCHID "
            sSQL = sSQL & " AND ID.BRANCHID=" & Boid & "  AND ID.IPDID=" & Val(pIPDID) & "   and IPDDETAIL='Y' "
            sSQL = sSQL & " And ID.ConsultantID=C.ConsultantID and ID.Branchid=C.Branchid "
            ' UNION ALL keeps every summary row, and the DISTINCT above acts on the itemised part
            ' alone.
            sSQL = sSQL & " Union All "
            sSQL = sSQL & " Select ID.IPDID,d.deptname as SERVICENAME ,0 ,0,sum(if(CANCELSTATUS='C',0,Amount)) ,0,sum(if(CANCELSTATUS='C',0,DISCAMT)) , "
            sSQL = sSQL & " sum(if(CANCELSTATUS='C',0,NETAMT)) ,0 ,0,REPEATORDERTYPE, 0,'', ConsultantName"
            sSQL = sSQL & " FROM IPDDETAIL ID,SERVICEMASTER S,departmentmaster d,PAYMENTDETAIL N,ConsultantMaster C "
            sSQL = sSQL & " where Id.SERVICEID = s.SERVICEID And Id.BRANCHID = s.BRANCHID "
            sSQL = sSQL & " and s.deptid=d.deptid and s.branchid=d.branchid "
            sSQL = sSQL & " AND ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID=N.BRANCHID "
            sSQL = sSQL & " AND ID.BRANCHID=" & Boid & "  AND ID.IPDID=" & Val(pIPDID) & " and IPDDETAIL='N' "
            sSQL = sSQL & " And ID.ConsultantID=C.ConsultantID and ID.Branchid=C.Branchid "
            sSQL = sSQL & " group by  ID.IPDID,d.deptname,ConsultantName"

            ' dt is reused for the service lines. Every header value needed later has already been
            ' written into lHtml or copied to locals.
            dt = Nothing
            dt = objFun.GetDataTable(sSQL)

            ' The loop adds up each money column while writing its row, and the # column counts
            ' from 1. Rate, amount and discount cells show the raw column values without currency
            ' formatting.
            For i = 0 To dt.Rows.Count - 1
                lBillAmt = lBillAmt + objFun.CheckNullSetValue(dt.Rows(i)("Amount"), "N")
                lBillDisc = lBillDisc + objFun.CheckNullSetValue(dt.Rows(i)("DiscAmt"), "N")
                lBillNetAmt = lBillNetAmt + objFun.CheckNullSetValue(dt.Rows(i)("NetAmt"), "N")

                lHtml = lHtml & "<tr height='31'>"
                lHtml = lHtml & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & i + 1 & "</td>"
                lHtml = lHtml & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & dt.Rows(i)("SERVICENAME") & " </td>"
                lHtml = lHtml & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & dt.Rows(i)("Rate") & " </td>"
                lHtml = lHtml & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & dt.Rows(i)("Qty") & " </td>"
                lHtml = lHtml & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & dt.Rows(i)("Amount") & " </td>"
                lHtml = lHtml & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'> " & dt.Rows(i)("DISCAMT") & "  </td>"
                lHtml = lHtml & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>" & dt.Rows(i)("NetAmt") & " </td>"
                lHtml = lHtml & "</tr>"
            Next

            ' After the loop, i equals the row count, or 0 when there are no rows. Filler rows pad
            ' short bills: 4 lines give 10 - 4 = 6 dot rows. For 10 to 12 lines, 10 - i is zero or
            ' negative, so the inner loop adds none; from 13 lines up the check skips it. Padding
            ' therefore only happens below 10 lines.
            If i < 13 Then
                lDiscAmt = 10 - i
                For j = 1 To lDiscAmt
                    lHtml = lHtml & "<tr height='31'>"
                    lHtml = lHtml & "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
                    lHtml = lHtml & "</tr>"
                Next
            End If


            lHtml = lHtml & "<tr bgcolor='Grey' height='31'>"
            lHtml = lHtml & "<td colspan='4' style=" & lRowBgClrBlack & " align='center'>Sub-Total</td>"
            ' Sub-total cells print the Double sums directly, while the total rows below format
            ' them through objFun.FCurrency.
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & ">" & lBillAmt & "</td>"
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & ">" & lBillDisc & "</td>"
            lHtml = lHtml & "<td  style=" & lRowBgClrBlack & " align='right'>" & lBillNetAmt & "</td>"
            lHtml = lHtml & "</tr>"


            lHtml = lHtml & "<tr height='31'>"
            lHtml = lHtml & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>Totall Bill Amount  </td>"
            lHtml = lHtml & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>" & objFun.FCurrency(lBillAmt) & "</td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='31'>"
            lHtml = lHtml & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>Bill Discount  </td>"
            ' Bill Discount is the header-level discount, shown apart from the per-line discounts
            ' summed in lBillDisc.
            lHtml = lHtml & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'align='right'>" & objFun.FCurrency(lTotalBillDisc) & " </td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='31'>"
            lHtml = lHtml & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>Total Discount  </td>"
            ' For example, line discounts of 120 and a bill discount of 50 show a Total Discount
            ' of 170.
            lHtml = lHtml & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'align='right'>" & objFun.FCurrency(lBillDisc + lTotalBillDisc) & " </td>"
            lHtml = lHtml & "</tr>"


            lHtml = lHtml & "<tr height='31'>"
            lHtml = lHtml & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>Net Amount  </td>"
            ' Net Amount subtracts only the bill discount from the summed NETAMT values; the line
            ' discounts are not subtracted again here. Line nets of 1000 with a bill discount of
            ' 50 give 950.
            lHtml = lHtml & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'> " & objFun.FCurrency(lBillNetAmt - lTotalBillDisc) & " </td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='31'>"
            lHtml = lHtml & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>Total Paid  </td>"
            ' Total Paid and Balance are the header's PAIDAMT and IPDBALAMT as stored, so Balance
            ' is not calculated here from Net Amount and Total Paid.
            lHtml = lHtml & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'> " & objFun.FCurrency(lPaidAmt) & " </td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='31'>"
            lHtml = lHtml & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'  align='right'>Balance(if any)  </td>"
            lHtml = lHtml & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'> " & objFun.FCurrency(lbalAmt) & " </td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr bgcolor='Grey' height='31'>"
            ' The words are the Net Amount row's figure, the line nets less the bill discount.
            lHtml = lHtml & "<td colspan='7' style=" & lRowBgClrBlack & "> Rs. " & objFun.AmtInWord(lBillNetAmt - lTotalBillDisc) & " </td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr height='31'>"
            ' A single dot row separates the amount in words from the signature row.
            lHtml = lHtml & "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
            lHtml = lHtml & "</tr>"

            lHtml = lHtml & "<tr bgcolor='Grey' height='31'>"
            lHtml = lHtml & "<td colspan='3' style=" & lRowBgClrBlack & "> Auth. Sign. </td>"
            lHtml = lHtml & "<td colspan='2' style=" & lRowBgClrBlack & "> Patient/Attendant Sign </td>"
            lHtml = lHtml & "<td colspan='2' style=" & lRowBgClrBlack & "> Prepared By </td>"
            lHtml = lHtml & "</tr>"

            ' Tags close innermost first: the service table, then its enclosing cell and row, then
            ' the five-column details table opened above.
            lHtml = lHtml & "</table>"
            lHtml = lHtml & "</td>"
            lHtml = lHtml & "</tr>"
            lHtml = lHtml & "</table>"
        End If

        ' folderPath and lFileName are not declared in this method, so their values stay set after
        ' it returns. lImgFolderPath is joined to the file name with no separator added, so it
        ' must already end with one.
        folderPath = lImgFolderPath
        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If

        ' Each file name gets its own call to objFun.GetRandomNumber, so the intermediate and
        ' final files are named independently.
        lFileName = folderPath & "IPFBILL" & objFun.GetRandomNumber & ".pdf"

        ' This call runs even when no header row was found, in which case lHtml is an empty
        ' string.
        GenerateXmlFromStr(lHtml, pIPDID, lFileName, 0)

        Dim lFinalfile As String = folderPath & "FinalIPFBILL" & objFun.GetRandomNumber & ".pdf"

        ' PdfStampWithNewFile is given the logo path, the path just handed to GenerateXmlFromStr
        ' and a new target path, so it is called only after that step. pDirectPrint passes through
        ' Val as a number.
        PdfStampWithNewFile(lLogoPath, lFileName, lFinalfile, Val(pDirectPrint))

        ' With no Try/Finally around the steps above, the progress form is closed here only when
        ' all of them complete.
        frmSt.Close()
    End Sub

End Module
