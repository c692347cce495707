' Builds an OPD bill receipt for one payment as HTML and turns that markup into a PDF.
' PrintHtmlOPDBill first reads the bill header for the receipt and then the bill's service lines.
' It writes the header fields, an item table, totals, the paid amount and the balance into nested
' HTML tables, then passes the markup to GenerateXmlFromStr and PdfStampWithNewFile. It relies on
' module-level state shared across PdfReports: the branch id Boid, row heights, row styles, the
' letterhead and half-page flags, the logo path and the output folder. It also assigns folderPath,
' lFileName and lBlankItemRows, none of which are declared in this method.
Imports System.IO
Imports iTextSharp.text.pdf
Imports iTextSharp.text
Imports iTextSharp.text.html
Imports System.Drawing.Printing

Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Net.Mail
Partial Module PdfReports

    ''' <summary>
    ''' pReceiptid is a PaymentDetail PaymentID, and the bill is found through that payment's
    ''' TransID. pDirectPrint is only forwarded to the stamping call. If the header query returns no
    ''' row, no markup is built, and the empty string still goes through both PDF calls at the end.
    ''' </summary>
    Sub PrintHtmlOPDBill(ByVal pReceiptid As Long, ByVal pDirectPrint As Short)
        Dim dtBillView As DataTable
        Dim sHTMLString As String = ""
        Dim lStrQuery As String
        Dim llNoOfRcd As Integer
        Dim i As Integer

        ' Running totals over the item rows. They start at zero and feed the Sub-Total row as well
        ' as the Net Amount, Balance and amount-in-words lines.
        Dim lTotAmt As Double
        Dim lTotDisc As Double
        Dim lTotNet As Double
        ' Holds the header row's PAmount, the sum of non-cancelled payments; it is shown as Total
        ' Paid and subtracted from the net total to get the balance.
        Dim lPrePaid As Double


        Dim lTitleFont As Int64
        Dim lTitleFontBold As Int64

        Dim lFooterFont As Int64
        Dim lFooterFontBold As Int64


        Dim sExportFileName As String

        ' Patient, in-charge consultant (DRINCHARGEID), payment type, payment mode, user and
        ' referring doctor are inner joins, so all of them must match or no header row comes back.
        ' Department, insurance and panel names come from correlated subqueries, so a missing
        ' master row for one of them yields NULL instead of dropping the bill.
        lStrQuery = " Select I.OPDID,OPDSRNO,DATE_FORMAT(I.OPDdate,'%d-%m-%Y') as OPDate,GPREGIX,CONCAT( GPREGIX,' ',GARDIANNAME) as GName,PATIENTCODE,"
        lStrQuery += " CONCAT( p.prefix,' ',PatientName) AS NAME,P.address1 ,I.AGEYRS,SEX,"
        ' PAmount is what the bill's receipts paid, a cancelled receipt counting 0; the item query
        ' below zeroes rate and amounts for cancelled lines in the same way.
        lStrQuery += " MobileNo,(Select Sum(if(X.CANCELSTATUS='C',0,X.PaidAmount)) From PaymentDetail X Where X.TransID=D.TransID And X.PaymentTypeID=D.PaymentTypeID And X.Branchid=D.Branchid) as PAmount,OLDReceiptNo, "
        lStrQuery += " PYTMODE,PYTTYPE, concat(c.prefix,' ',c.consultantName) as CName,"
        lStrQuery += "   ( SELECT INSURANCECOMPNAME FROM insurancemaster Q WHERE Q.INSURANCEID=I.InsuranceID "
        lStrQuery += "   AND Q.branchid=I.Branchid) AS IName, "
        lStrQuery += " ( SELECT DeptName FROM Departmentmaster d "
        lStrQuery += "   WHERE d.DeptID=I.DeptID AND d.branchid=I.Branchid) AS DName,   "
        lStrQuery += "   username,pyttime,cardno,'' AS INSURANCECOMPNAME,"
        lStrQuery += " I.Patientid,if(isnull(CANCELSTATUS),'N',CANCELSTATUS) as CStatus, "
        lStrQuery += " (Select PanelName from PanelMaster P Where P.PanelId=I.PanelId And I.Branchid=P.Branchid) as PnlName"
        lStrQuery += "  from OPDHEADER I,PatientMaster P,PaymentDetail D,ConsultantMaster C,"
        lStrQuery += " PAYMENTTYPEMASTER T ,PAYMENTMODE M,"
        lStrQuery += "  UserMaster U , "
        ' R restricts the referring-doctor match on REFDRID to consultants of the current branch
        ' Boid.
        lStrQuery += "    (Select ConsultantId,ConsultantName,Branchid From ConsultantMaster Where Branchid=" & Boid & ") R "

        lStrQuery += " Where i.PatientID = p.PatientID And i.branchid = p.branchid "
        lStrQuery += " and I.DRINCHARGEID=C.ConsultantID and I.BRANCHID=C.BRANCHID "
        lStrQuery += " AND D.PAYMENTTYPEID=T.PYTTYPEID AND D.BRANCHID=T.BRANCHID AND D.PAYMENTMODEID=M.PYTMODEID  "
        lStrQuery += " and d.userid=u.userid  "

        lStrQuery += " And I.REFDRID=R.CONSULTANTID AND I.BRANCHID=R.BRANCHID    "
        ' The receipt id goes into the SQL text as a plain number, and it selects a single
        ' PaymentDetail row as the starting point.
        lStrQuery += "  And D.TransID = I.OPDID And D.PaymentID = " & Val(pReceiptid) & ""

        dtBillView = objFun.GetDataTable(lStrQuery)

        ' Only the first header row is read, even if the joins produce more than one.
        If dtBillView.Rows.Count > 0 Then
            lPrePaid = objFun.CheckNullSetValue(dtBillView.Rows(0).Item("PAmount"), "N")

            ' With letterhead printing on, the header is left blank for the pre-printed paper:
            ' lPrintNoOfBlankLineHdr spacer rows, each holding a dot, push the content down.
            ' Otherwise the header image is placed in a single row.
            If lPrintonLetterHead > 0 Then
                sHTMLString = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                For i = 1 To lPrintNoOfBlankLineHdr
                    sHTMLString &= "<tr height='" & lRowHeight & "'>"
                    sHTMLString &= "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
                    sHTMLString &= "."
                    sHTMLString &= "</td>"
                    sHTMLString &= "</tr>"

                Next
                sHTMLString &= "</table>"
            Else
                sHTMLString = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                sHTMLString &= "<tr height='" & lRowHeight & "'>"
                sHTMLString &= "<td colspan='4'>"
                sHTMLString &= "<img src='Imgs/ircchdrhmis.png' alt='' />"
                sHTMLString &= "</td>"
                sHTMLString &= "</tr>"

                sHTMLString &= "</table>"

            End If


            ' Outer bordered table with five columns: a 2% spacer, a label, a value, a second
            ' label and a second value. The title and item sections later span all five columns.
            sHTMLString &= " <table width='100%' cellpadding='0' cellspacing='0' border='1'>"

            '----------First Row-----------------------------
            sHTMLString &= "<tr height='" & lRowHeight & "'>"
            sHTMLString &= "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            sHTMLString &= "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"

            sHTMLString &= "Receipt No."
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:5px'>"
            ' The printed receipt number is the stored OLDReceiptNo, not the numeric pReceiptid
            ' used to look the bill up.
            sHTMLString &= "" & dtBillView.Rows(0).Item("OLDReceiptNo") & ""
            sHTMLString &= "</td>"

            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "Date"
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "" & dtBillView.Rows(0).Item("OPDate") & ""
            sHTMLString &= "</td>"
            sHTMLString &= "</tr>"
            '-------------------------------------------------
            '----------Second  Row-----------------------------
            sHTMLString &= "<tr height='" & lRowHeight & "'>"
            sHTMLString &= "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            sHTMLString &= "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"

            sHTMLString &= "OPD No."
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "" & dtBillView.Rows(0).Item("OPDSRNO") & ""
            sHTMLString &= "</td>"

            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "UHID"
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "" & dtBillView.Rows(0).Item("PatientID") & ""
            sHTMLString &= "</td>"
            sHTMLString &= "</tr>"
            '-------------------------------------------------
            '----------Third  Row-----------------------------
            sHTMLString &= "<tr height='" & lRowHeight & "'>"
            sHTMLString &= "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            sHTMLString &= "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"

            sHTMLString &= "Patient Name"
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Patient name, guardian name and (at the address row) address are HTML-encoded before
            ' insertion, so characters such as & or < in them do not break the markup. The other
            ' fields are inserted as they come from the row.
            sHTMLString &= "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(dtBillView.Rows(0).Item("Name"))) & " " & System.Net.WebUtility.HtmlEncode(Convert.ToString(dtBillView.Rows(0).Item("GName"))) & ""
            sHTMLString &= "</td>"

            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "Gender/ Age "
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "" & dtBillView.Rows(0).Item("Sex") & " / " & dtBillView.Rows(0).Item("AGEYRS") & ""
            sHTMLString &= "</td>"
            sHTMLString &= "</tr>"
            '-------------------------------------------------
            '----------Fourth  Row-----------------------------
            sHTMLString &= "<tr height='" & lRowHeight & "'>"
            sHTMLString &= "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            sHTMLString &= "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"

            sHTMLString &= "Department"
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "" & dtBillView.Rows(0).Item("DName") & ""
            sHTMLString &= "</td>"

            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "Consultant"
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "" & dtBillView.Rows(0).Item("CName") & ""
            sHTMLString &= "</td>"
            sHTMLString &= "</tr>"
            '-------------------------------------------------
            '----------Fifth  Row-----------------------------
            sHTMLString &= "<tr height='" & lRowHeight & "'>"
            sHTMLString &= "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            sHTMLString &= "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'  >"

            sHTMLString &= "Insurance"
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "" & dtBillView.Rows(0).Item("IName") & ""
            sHTMLString &= "</td>"

            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "Patient Address"
            sHTMLString &= "</td>"
            sHTMLString &= "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            sHTMLString &= "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(dtBillView.Rows(0).Item("address1"))) & ""
            sHTMLString &= "</td>"
            sHTMLString &= "</tr>"
            '-------------------------------------------------
            'PAY Receipt heading 
            sHTMLString &= "<tr height='" & lRowTitleHeight & "'>"
            sHTMLString &= "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' >"
            sHTMLString &= " OPD Bill Receipt "
            sHTMLString &= "</td>"
            sHTMLString &= "</tr>"

            '-------------------------------------------------
            '-------ITEM ROW----------------------------
            sHTMLString &= "<tr height='" & lRowHeight & "'>"
            ' The item section is a nested table inside one five-column cell, which gives it its
            ' own seven columns: number, service, rate, quantity, amount, discount and net.
            sHTMLString &= "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'  >"
            sHTMLString &= ""


            sHTMLString &= "<table  width='98%' cellpadding='0' cellspacing='0' align='center'>"
            sHTMLString &= "<tr bgcolor='Grey' height='" & lRowHeight & "'>"

            ' lRowBgClrBlack is placed directly after style=, so it has to supply the complete
            ' attribute value itself.
            sHTMLString &= "<td  style=" & lRowBgClrBlack & " >#</td>"

            sHTMLString &= "<td  style=" & lRowBgClrBlack & ">Service Name</td>"
            sHTMLString &= "<td  style=" & lRowBgClrBlack & ">Rate</td>"

            sHTMLString &= "<td  style=" & lRowBgClrBlack & ">Qty</td>"

            sHTMLString &= "<td  style=" & lRowBgClrBlack & ">Amount</td>"
            sHTMLString &= "<td  style=" & lRowBgClrBlack & ">Disc.</td>"

            sHTMLString &= "<td  style=" & lRowBgClrBlack & ">Net. Amt</td>"
            sHTMLString &= "</tr>"
            ' Item query, part one: each detail line flagged IPDDETAIL='Y' is listed on its own.
            ' Cancelled lines keep their row, but rate, amount, discount and net come back as 0.
            ' The UNION ALL takes its column names from this branch, which is why the loop reads
            ' Amount, DiscAmt and NetAmt.
            lStrQuery = "  Select distinct ID.OPDID,S.SERVICENAME ,Quantity as Qty,if(CANCELSTATUS='C',0,rate) as Rate ,"
            lStrQuery &= " if(CANCELSTATUS='C',0,AMOUNT) as AMOUNT ,DISCPER, "
            lStrQuery &= " if(CANCELSTATUS='C',0,DISCAMT)  as DISCAMT,"
            lStrQuery &= " if(CANCELSTATUS='C',0,NETAMT) as NETAMT  , LineNo, AMTPAID, "
            lStrQuery &= " REPEATORDERTYPE,id.paymentid,discremarks,ConsultantName "
            lStrQuery &= " FROM OPDDETAIL ID,SERVICEMASTER S,departmentmaster d,"
            lStrQuery &= " PAYMENTDETAIL N,ConsultantMaster C  "
            lStrQuery &= " Where Id.SERVICEID = s.SERVICEID And Id.BRANCHID = s.BRANCHID    "

            lStrQuery &= " And s.deptid=d.deptid and s.branchid=d.branchid AND "
            lStrQuery &= " ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID=N.BRANCHID "
            ' The items are limited to the current branch and this receipt's bill, which matches the
            ' branch restriction on the header query.
            lStrQuery &= " AND ID.BRANCHID=" & Boid & "  AND ID.OPDID=" & Val(dtBillView.Rows(0).Item("OPDID")) & "   and IPDDETAIL='Y' "
            lStrQuery &= " And ID.ConsultantID=C.ConsultantID and ID.Branchid=C.Branchid "
            lStrQuery &= " Union All "
            ' Part two collapses IPDDETAIL='N' lines into one row per department name,
            ' repeat-order type and consultant, summing only non-cancelled amounts. Rate and Qty
            ' are fixed at 0, so such a row prints the department name with zero rate and
            ' quantity.
            lStrQuery &= " Select distinct ID.OPDID,d.deptname as SERVICENAME ,0 ,0,sum(if(CANCELSTATUS='C',0,Amount)) ,0,sum(if(CANCELSTATUS='C',0,DISCAMT)) , "
            lStrQuery &= " sum(if(CANCELSTATUS='C',0,NETAMT)) ,0 ,0,REPEATORDERTYPE, 0,'', ConsultantName"
            lStrQuery &= " FROM OPDDETAIL ID,SERVICEMASTER S,departmentmaster d,PAYMENTDETAIL N,ConsultantMaster C "
            lStrQuery &= " where Id.SERVICEID = s.SERVICEID And Id.BRANCHID = s.BRANCHID "

            lStrQuery &= " and s.deptid=d.deptid and s.branchid=d.branchid "

            lStrQuery &= " AND ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID=N.BRANCHID "
            lStrQuery &= " AND ID.BRANCHID=" & Boid & "  AND ID.OPDID=" & Val(dtBillView.Rows(0).Item("OPDID")) & " and IPDDETAIL='N' "
            lStrQuery &= " And ID.ConsultantID=C.ConsultantID and ID.Branchid=C.Branchid "

            lStrQuery &= " group by  ID.OPDID,d.deptname ,REPEATORDERTYPE,ConsultantName"

            ' The header row is no longer available after this point, so OPDID has to be read from
            ' it before the item query is built, as it is above.
            dtBillView = Nothing

            dtBillView = objFun.GetDataTable(lStrQuery)
            ' With no item rows this is -1, the loop body never runs and i stays 0.
            llNoOfRcd = dtBillView.Rows.Count - 1
            For i = 0 To llNoOfRcd
                ' Totals add each row's amount, discount and net. Cancelled lines add 0 because
                ' the query already zeroed them.
                lTotAmt = lTotAmt + objFun.CheckNullSetValue(dtBillView.Rows(i).Item("Amount"), "N")
                lTotDisc = lTotDisc + objFun.CheckNullSetValue(dtBillView.Rows(i).Item("DiscAmt"), "N")
                lTotNet = lTotNet + objFun.CheckNullSetValue(dtBillView.Rows(i).Item("NetAmt"), "N")

                sHTMLString &= "<tr height='" & lRowHeight & "'>"
                sHTMLString &= "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & i + 1 & "</td>"

                sHTMLString &= "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>"
                sHTMLString &= "" & dtBillView.Rows(i).Item("SERVICENAME") & "</td>"

                sHTMLString &= "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>"
                sHTMLString &= "" & dtBillView.Rows(i).Item("Rate") & "</td>"

                sHTMLString &= "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>"
                sHTMLString &= "" & dtBillView.Rows(i).Item("Qty") & "</td>"
                sHTMLString &= "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>"
                sHTMLString &= "" & dtBillView.Rows(i).Item("Amount") & "</td>"

                sHTMLString &= "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>"
                sHTMLString &= "" & dtBillView.Rows(i).Item("DISCAMT") & "</td>"

                sHTMLString &= "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>"
                sHTMLString &= "" & dtBillView.Rows(i).Item("NetAmt") & "</td>"
                sHTMLString &= "</tr>"
            Next
            ' After the loop, i equals the number of item rows. Half-page mode pads the table up
            ' to 4 rows, for example 1 item gives 4 - 1 = 3 blank rows, while 4 or more items add
            ' none.
            If lOPDPrintHalfPage > 0 Then
                If i < 4 Then

                    lBlankItemRows = 4 - i

                    For j As Integer = 1 To lBlankItemRows

                        sHTMLString &= "<tr height='" & lRowHeight & "'>"
                        sHTMLString &= "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
                        sHTMLString &= "</tr>"

                    Next
                End If
            Else
                ' Full-page mode pads up to 10 rows, for example 3 items give 10 - 3 = 7 blank
                ' rows. From 10 to 13 items the count is zero or negative, so the For loop adds
                ' nothing, and 14 or more items skip this branch entirely.
                If i < 14 Then

                    lBlankItemRows = 10 - i

                    For j As Integer = 1 To lBlankItemRows

                        sHTMLString &= "<tr height='" & lRowHeight & "'>"
                        sHTMLString &= "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
                        sHTMLString &= "</tr>"

                    Next
                End If
            End If
            ' The Sub-Total row prints the raw Double totals, while the Net Amount, Total Paid and
            ' Balance rows below format theirs through objFun.FCurrency.
            sHTMLString &= "<tr bgcolor='Grey' height='" & lRowHeight & "'>"

            sHTMLString &= "<td colspan='4' style=" & lRowBgClrBlack & " align='center'>Sub-Total</td>"

            sHTMLString &= "<td  style=" & lRowBgClrBlack & ">" & lTotAmt & "</td>"
            sHTMLString &= "<td  style=" & lRowBgClrBlack & ">" & lTotDisc & "</td>"
            sHTMLString &= "<td  style=" & lRowBgClrBlack & " align='right'>" & lTotNet & "</td>"

            sHTMLString &= "<tr height='" & lRowHeight & "'>"
            sHTMLString &= "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>Net Amount  </td>"
            sHTMLString &= "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'> " & objFun.FCurrency(lTotNet) & " </td>"
            sHTMLString &= "</tr>"

            sHTMLString &= "<tr height='" & lRowHeight & "'>"
            sHTMLString &= "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>Total Paid  </td>"
            sHTMLString &= "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'> " & objFun.FCurrency(lPrePaid) & " </td>"
            sHTMLString &= "</tr>"

            sHTMLString &= "<tr height='" & lRowHeight & "'>"
            sHTMLString &= "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'  align='right'>Balance(if any)  </td>"
            ' Balance is the net total minus the paid amount: a net of 1500 with 1000 paid prints
            ' 500, and a paid amount above the net gives a negative figure.
            sHTMLString &= "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'> " & objFun.FCurrency(lTotNet - lPrePaid) & " </td>"
            sHTMLString &= "</tr>"

            sHTMLString &= "<tr bgcolor='Grey' height='" & lRowHeight & "'>"
            ' The amount in words is based on the net total, not on the paid amount or the
            ' balance.
            sHTMLString &= "<td colspan='7' style=" & lRowBgClrBlack & "> Rs. " & objFun.AmtInWord(lTotNet) & "</td>"
            sHTMLString &= "</tr>"

            sHTMLString &= "<tr bgcolor='Grey' height='" & lRowHeight & "'>"

            sHTMLString &= "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 7pt;border: 0px solid '>    </td>"
            sHTMLString &= "<td colspan='3' style='color: black;font-family:Century Gothic;font-size: 7pt;border: 0px solid '> "

            sHTMLString &= ""
            sHTMLString &= "</td>"
            sHTMLString &= "</tr>"
            sHTMLString &= "</tr>"
            sHTMLString &= "<tr height='31'>"
            sHTMLString &= "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
            sHTMLString &= "</tr>"

            sHTMLString &= "<tr bgcolor='Grey' height='31'>"

            sHTMLString &= "<td colspan='3' style=" & lRowBgClrBlack & "> Auth. Sign.</td>"
            sHTMLString &= "<td colspan='2' style=" & lRowBgClrBlack & "> Patient/Attendant Sign</td>"

            sHTMLString &= "<td colspan='2' style=" & lRowBgClrBlack & "> Prepared By</td>"
            sHTMLString &= "</tr>"
            sHTMLString &= "</table>"

            sHTMLString &= "</td>"
            sHTMLString &= "</tr>"
            sHTMLString &= "</table>"
        End If

        ' This runs whether or not a header row was found. File names are appended directly to
        ' folderPath, so lImgFolderPath must end with a path separator for the files to land
        ' inside that folder.
        folderPath = lImgFolderPath
        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If
        ' Two names with separate random numbers are created: lFileName for the first output and
        ' sExportFileName for the final exported file.
        lFileName = folderPath & "OPFBILL" & objFun.GetRandomNumber() & ".pdf"
        sExportFileName = folderPath & "FinalOPFBILL" & objFun.GetRandomNumber() & ".pdf"

        ' The markup and receipt id go to GenerateXmlFromStr with lFileName. PdfStampWithNewFile
        ' then receives the logo path, that same lFileName, the export name and the direct-print
        ' flag, so lFileName links the two calls in this order.
        Call GenerateXmlFromStr(sHTMLString, pReceiptid, lFileName, 0)
        Call PdfStampWithNewFile(lLogoPath, lFileName, sExportFileName, Val(pDirectPrint))

    End Sub


End Module
