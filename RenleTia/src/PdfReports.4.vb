' Builds a printable receipt for one inpatient payment and hands it to the module's PDF helpers.
' PrintHtmlIPDReceipt reads the payment's header data, then writes HTML markup in order: a
' letterhead spacer or header image, a bordered details table, and a nested table of charged
' services with totals, balance and signature rows. The markup goes to GenerateXmlFromStr to
' produce a first PDF, and PdfStampWithNewFile then produces a final file from it using the logo
' path and a direct-print flag. Module-level values such as Boid, lRowHeight, lRowTitleHeight,
' lRowBgClrBlack, lImgFolderPath and lUserName shape the queries and layout, and frmSt holds the
' progress form while the receipt is built.
Option Explicit On
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp.text.xml
Imports System.Data.SqlClient


Imports System.Drawing.Text

Imports MySql.Data.MySqlClient
Partial Module PdfReports

    ''' <summary>
    ''' Prints the receipt whose PaymentDetail.PaymentID equals pReceiptid, passing pDirectPrint to
    ''' the stamping step through Val. If the header query finds no row, no markup or file is
    ''' produced and the progress form is simply closed.
    ''' </summary>
    Sub PrintHtmlIPDReceipt(ByVal pIPDID As Long, ByVal pReceiptid As Long, ByVal pDirectPrint As Short)


        Dim lComQry As String
        Dim lPrintTable As String = ""
        Dim RowCnt As Integer

        ' The progress form is shown before the first query runs and closed at the end in both the
        ' data and no-data paths, but an exception raised in between would leave it open.
        frmSt = New frmProgressBar()
        frmSt.ProgressBar1.Minimum = 1
        frmSt.ProgressBar1.Maximum = 100
        frmSt.Show()


        ' Header query: a cancelled payment (CANCELSTATUS 'C') reports PAmount 0, and a null
        ' status becomes 'N'. Insurance and department names come from correlated subqueries, so a
        ' missing match gives null instead of dropping the row. Every other table is an inner
        ' join, so a missing patient, consultant, panel, payment type, user or referring doctor in
        ' branch Boid returns no row and no receipt.
        lComQry = " Select I.IPDID,OLDIPDNO AS OPDSRNO,DATE_FORMAT(I.IPDdate,'%d-%m-%Y') as OPDate,GPREGIX,CONCAT(GPREGIX,' ' ,GARDIANNAME) as GName,PATIENTCODE,"
        lComQry = lComQry + " CONCAT(p.prefix,' ',PatientName) AS NAME,P.address1 ,I.AGEYRS,SEX,DATE_FORMAT(Receiptdate,'%d-%m-%Y') as RDate,"
        lComQry = lComQry + " MobileNo,if(CANCELSTATUS='C',0,PaidAmount) as PAmount,OLDReceiptNo, "
        lComQry = lComQry + " PYTMODE,PYTTYPE, concat(c.prefix,' ',c.consultantName) as CName,dischargeFlag,"
        lComQry = lComQry + "  PANELNAME,username,pyttime,  "
        lComQry = lComQry + " I.Patientid,if(isnull(CANCELSTATUS),'N',CANCELSTATUS) as CStatus, "
        lComQry = lComQry + " ( Select INSURANCECOMPNAME FROM insurancemaster Q WHERE Q.INSURANCEID=I.InsuranceID and Q.branchid=I.Branchid) as IName, "
        lComQry = lComQry + " ( Select DeptName FROM Departmentmaster d WHERE d.DeptID=I.DeptID and d.branchid=I.Branchid) as DName  "
        lComQry = lComQry + "  from IPDHEADER I,PatientMaster P,PaymentDetail D,ConsultantMaster C,"
        lComQry = lComQry + " PAYMENTTYPEMASTER T ,PAYMENTMODE M,"
        lComQry = lComQry + " PANELMASTER N,UserMaster U , "
        lComQry = lComQry + "    (Select ConsultantId,ConsultantName,Branchid From ConsultantMaster Where Branchid=" & Boid & ") R "
        lComQry = lComQry + " Where i.PatientID = p.PatientID And i.branchid = p.branchid "
        lComQry = lComQry + " and I.DRINCHARGEID=C.ConsultantID and I.BRANCHID=C.BRANCHID "
        lComQry = lComQry + " AND D.PAYMENTTYPEID=T.PYTTYPEID AND D.BRANCHID=T.BRANCHID AND D.PAYMENTMODEID=M.PYTMODEID  "
        lComQry = lComQry + " AND I.PANELID=N.PANELID AND I.BRANCHID=N.BRANCHID and d.userid=u.userid  "
        lComQry = lComQry + " And I.REFDRID=R.CONSULTANTID AND I.BRANCHID=R.BRANCHID    "
        ' D.TransID = I.IPDID ties the payment to its admission, and Val turns the receipt ID into
        ' a plain number in the SQL text.
        lComQry = lComQry + "  And D.TransID = I.IPDID And D.PaymentID = " & Val(pReceiptid)

        Dim objds As DataTable
        objds = objFun.GetDataTable(lComQry)
        If objds.Rows.Count > 0 Then
            ' Paid amount is the sum of PAmount over the header rows, e.g. one row with PaidAmount
            ' 2000 gives 2000, or 0 if that payment is cancelled. The same value feeds the
            ' sentence, Total Paid and Balance below.
            Dim lPAmount As Double = objFun.CheckNullSetValue(objds.Compute("Sum(PAmount)", ""), "N")
            '=================================  for Hdr   =============================================

            If lPrintonLetterHead > 0 Then

                ' Letterhead mode leaves space for a preprinted header: lPrintNoOfBlankLineHdr
                ' rows, each holding a "." so the row keeps its height. A value of 5 gives five
                ' spacer rows, and 0 gives an empty table.
                lPrintTable = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                With lPrintTable
                    For RowCnt = 1 To lPrintNoOfBlankLineHdr
                        lPrintTable = lPrintTable + "<tr height='" & lRowHeight & "'>"
                        lPrintTable = lPrintTable & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "." & "</td>"
                        lPrintTable = lPrintTable & "</tr>"

                    Next
                End With
                lPrintTable = lPrintTable & "</table>"

            Else


                ' Without letterhead, a header image is embedded from the relative path
                ' Imgs/ircchdrhmis.png, which the renderer has to resolve.
                lPrintTable = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                With lPrintTable
                    lPrintTable = lPrintTable & "<tr height='31'>"
                    lPrintTable = lPrintTable & "<td colspan='4'>"
                    lPrintTable = lPrintTable & "<img src='Imgs/ircchdrhmis.png' alt='' />"
                    lPrintTable = lPrintTable & "</td>"
                    lPrintTable = lPrintTable & "</tr>"
                End With
                lPrintTable = lPrintTable & "</table>"
            End If


            ' Details table uses five columns (spacer, label, value, label, value) whose widths
            ' total 100%; the later colspan='5' rows depend on this count.
            lPrintTable = lPrintTable & " <table width='100%' cellpadding='0' cellspacing='0' border='1'>"
            lPrintTable = lPrintTable + "<tr height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'>" & "" & "</td>"
            lPrintTable = lPrintTable & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'   " & " >" & "Receipt No." & "</td>"
            lPrintTable = lPrintTable & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "" & objds.Rows(0).Item("OLDReceiptNo") & "" & "</td>"

            lPrintTable = lPrintTable & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "Date" & "</td>"
            lPrintTable = lPrintTable & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "" & objds.Rows(0).Item("RDate") & "" & "</td>"

            lPrintTable = lPrintTable & "</tr>"

            lPrintTable = lPrintTable + "<tr height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'>" & "" & "</td>"
            lPrintTable = lPrintTable & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'   " & " >" & "IPD No." & "</td>"
            lPrintTable = lPrintTable & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "" & objds.Rows(0).Item("OPDSRNO") & "" & "</td>"

            lPrintTable = lPrintTable & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "IPD Date" & "</td>"
            lPrintTable = lPrintTable & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "" & objds.Rows(0).Item("OPDate") & "" & "</td>"

            lPrintTable = lPrintTable & "</tr>"

            lPrintTable = lPrintTable + "<tr height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'>" & "" & "</td>"
            lPrintTable = lPrintTable & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'  " & " >" & "UHID" & "</td>"
            ' The UHID cell shows the PatientID column from the header query.
            lPrintTable = lPrintTable & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "" & objds.Rows(0).Item("PatientID") & "" & "</td>"

            lPrintTable = lPrintTable & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "Status" & "</td>"
            lPrintTable = lPrintTable & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"

            ' Only a dischargeFlag equal to "Y" prints Discharged; any other value prints
            ' Admitted.
            If objds.Rows(0).Item("dischargeFlag") = "Y" Then
                lPrintTable = lPrintTable & "Discharged"
            Else
                lPrintTable = lPrintTable & "Admitted"

            End If


            lPrintTable = lPrintTable & "</td>"

            lPrintTable = lPrintTable & "</tr>"

            lPrintTable = lPrintTable + "<tr height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'>" & "" & "</td>"
            lPrintTable = lPrintTable & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'   " & " >" & "Consultant Name" & "</td>"
            lPrintTable = lPrintTable & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "" & objds.Rows(0).Item("CName") & "" & "</td>"

            lPrintTable = lPrintTable & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "Panel" & "</td>"


            lPrintTable = lPrintTable & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>" & "" & objds.Rows(0).Item("PANELNAME") & "" & "</td>"

            lPrintTable = lPrintTable & "</tr>"


            ' Title row spans all five detail columns.
            lPrintTable = lPrintTable + "<tr height='" & lRowTitleHeight & "'>"
            lPrintTable = lPrintTable & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' >" & " IPD Receipt " & "</td>"
            lPrintTable = lPrintTable & "</tr>"

            ' Patient and guardian names are HTML-encoded so characters such as & or < in them
            ' cannot break the markup the renderer parses; the other database values are inserted
            ' as they come.
            Dim lstrng As String = "  Received with thanks from " & System.Net.WebUtility.HtmlEncode(Convert.ToString(objds.Rows(0).Item("Name"))) & " care of " & System.Net.WebUtility.HtmlEncode(Convert.ToString(objds.Rows(0).Item("GName"))) & " a sum of "

            ' FCurrency formats the same lPAmount that is printed again as Total Paid.
            lstrng = lstrng + " " & objFun.FCurrency(lPAmount) & " "

            lstrng = lstrng + " on account of services given below:"

            lPrintTable = lPrintTable + "<tr height='" & lRowTitleHeight & "'>"
            lPrintTable = lPrintTable & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid' align='justify' >" & " " & lstrng & " " & "</td>"
            lPrintTable = lPrintTable & "</tr>"


            lPrintTable = lPrintTable + "<tr height='" & lRowHeight & "'>"
            ' The services list is a seven-column table nested inside one cell that spans the five
            ' outer columns.
            lPrintTable = lPrintTable & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'  >"
            lPrintTable = lPrintTable & ""

            lPrintTable = lPrintTable & "<table  width='98%' cellpadding='0' cellspacing='0' align='center'>"
            lPrintTable = lPrintTable & "<tr bgcolor='Grey' height='31'>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & ">" & "#" & "</td>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & ">" & "Service Name" & "</td>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & ">" & "Rate" & "</td>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & ">" & "Qty" & "</td>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & ">" & "Amount" & "</td>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & ">" & "Disc." & "</td>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & ">" & "Net. Amt" & "</td>"
            lPrintTable = lPrintTable & "</tr>"



            ' Items query in two halves joined by UNION ALL. Lines marked IPDDETAIL='Y' are listed
            ' one per service line; lines marked 'N' are collapsed into one row per IPD,
            ' department, order type and consultant, named after the department, with Rate and Qty
            ' 0. The result columns take their names from the first half, so the second half's
            ' values must stay in the same positions. Cancelled lines contribute 0 to amounts.
            lComQry = "  Select DISTINCT ID.IPDID,S.SERVICENAME ,Quantity as Qty,if(CANCELSTATUS='C',0,rate) as Rate ,"
            lComQry = lComQry + " if(CANCELSTATUS='C',0,AMOUNT) as AMOUNT ,DISCPER, "
            lComQry = lComQry + " if(CANCELSTATUS='C',0,DISCAMT)  as DISCAMT,"
            lComQry = lComQry + " if(CANCELSTATUS='C',0,NETAMT) as NETAMT  , LineNo as linen, AMTPAID, "
            lComQry = lComQry + " REPEATORDERTYPE,id.paymentid,discremarks,ConsultantName "
            lComQry = lComQry + " FROM IPDDETAIL ID,SERVICEMASTER S,departmentmaster d,"
            lComQry = lComQry + " PAYMENTDETAIL N,ConsultantMaster C  "
            lComQry = lComQry + " Where Id.SERVICEID = s.SERVICEID And Id.BRANCHID = s.BRANCHID    "
            lComQry = lComQry + " And s.deptid=d.deptid and s.branchid=d.branchid AND "
            lComQry = lComQry + " ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID=N.BRANCHID "
            lComQry = lComQry + " AND ID.BRANCHID=" & Boid & "  AND ID.PAYMENTID=" & Val(pReceiptid) & "   and IPDDETAIL='Y' "
            lComQry = lComQry + " And ID.ConsultantID=C.ConsultantID and ID.Branchid=C.Branchid "
            lComQry = lComQry + " Union All "
            lComQry = lComQry + " Select ID.IPDID,d.deptname as SERVICENAME ,0 ,0,sum(if(CANCELSTATUS='C',0,Amount)) ,0,sum(if(CANCELSTATUS='C',0,DISCAMT)) , "
            lComQry = lComQry + " sum(if(CANCELSTATUS='C',0,NETAMT)) ,0 ,0,REPEATORDERTYPE, 0,'', ConsultantName"
            lComQry = lComQry + " FROM IPDDETAIL ID,SERVICEMASTER S,departmentmaster d,PAYMENTDETAIL N,ConsultantMaster C "
            lComQry = lComQry + " where Id.SERVICEID = s.SERVICEID And Id.BRANCHID = s.BRANCHID "
            lComQry = lComQry + " and s.deptid=d.deptid and s.branchid=d.branchid "
            lComQry = lComQry + " AND ID.PAYMENTID=N.PAYMENTID AND ID.BRANCHID=N.BRANCHID "
            lComQry = lComQry + " AND ID.BRANCHID=" & Boid & "  AND ID.PAYMENTID=" & Val(pReceiptid) & " and IPDDETAIL='N' "
            lComQry = lComQry + " And ID.ConsultantID=C.ConsultantID and ID.Branchid=C.Branchid "
            lComQry = lComQry + " group by  ID.IPDID,d.deptname ,REPEATORDERTYPE,ConsultantName"
            objds = Nothing

            objds = objFun.GetDataTable(lComQry)

            Dim RCnt As Integer
            Dim lTDiscTot As Double
            Dim lTAmount As Double
            Dim lTNetTot As Double
            ' Totals are summed while the rows are written, so the sub-total always matches the
            ' printed rows. Example: Amount 1000 and 500, Disc 100 and 0, Net 900 and 500 give
            ' 1500, 100 and 1400.
            For RCnt = 0 To objds.Rows.Count - 1
                lTAmount = lTAmount + objFun.CheckNullSetValue(objds.Rows(RCnt).Item("Amount"), "N")
                lTDiscTot = lTDiscTot + objFun.CheckNullSetValue(objds.Rows(RCnt).Item("DiscAmt"), "N")
                lTNetTot = lTNetTot + objFun.CheckNullSetValue(objds.Rows(RCnt).Item("NetAmt"), "N")

                lPrintTable = lPrintTable & "<tr height='31'>"
                ' Serial numbers start at 1 because RCnt is zero-based.
                lPrintTable = lPrintTable & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & RCnt + 1 & "</td>"
                lPrintTable = lPrintTable & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & objds.Rows(RCnt).Item("SERVICENAME") & "</td>"
                lPrintTable = lPrintTable & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & objds.Rows(RCnt).Item("Rate") & "</td>"
                lPrintTable = lPrintTable & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & objds.Rows(RCnt).Item("Qty") & "</td>"
                lPrintTable = lPrintTable & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & objds.Rows(RCnt).Item("Amount") & "</td>"
                lPrintTable = lPrintTable & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & objds.Rows(RCnt).Item("DISCAMT") & "</td>"
                lPrintTable = lPrintTable & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>" & objds.Rows(RCnt).Item("NetAmt") & "</td>"
                lPrintTable = lPrintTable & "</tr>"
            Next

            ' After For...Next, RCnt holds Rows.Count, and it stays 0 when there are no rows, so
            ' the list is padded to at least four lines. One item adds three "." rows; four or
            ' more add none. RCnt is then reused as the padding loop counter.
            If RCnt < 4 Then
                lBlankItemRows = 4 - RCnt
                For RCnt = 1 To lBlankItemRows
                    lPrintTable = lPrintTable & "<tr height='31'>"

                    lPrintTable = lPrintTable & "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & "." & "</td>"

                    lPrintTable = lPrintTable & "</tr>"
                Next
            End If


            ' Sub-totals are written with default Double formatting, not through FCurrency like
            ' the paid and balance figures.
            lPrintTable = lPrintTable + "<tr bgcolor='Grey' height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td colspan='4' style=" & lRowBgClrBlack & " align='center'>" & "Sub-Total" & "</td>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & ">" & lTAmount & "</td>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & ">" & lTDiscTot & "</td>"
            lPrintTable = lPrintTable & "<td  style=" & lRowBgClrBlack & " align='right'>" & lTNetTot & "</td>"
            lPrintTable = lPrintTable & "</tr>"


            ' Total Paid comes from the header payment amount, not from the item rows.
            lPrintTable = lPrintTable + "<tr height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>" & "Total Paid  " & "</td>"
            lPrintTable = lPrintTable & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'> " & objFun.FCurrency(lPAmount) & " "
            lPrintTable = lPrintTable & "</td>"

            lPrintTable = lPrintTable & "</tr>"


            lPrintTable = lPrintTable + "<tr height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'  align='right'>" & "Balance(if any)  " & "</td>"
            ' Balance is net total minus paid, e.g. 1400 - 1000 = 400; it prints negative when the
            ' paid amount exceeds the listed net total.
            lPrintTable = lPrintTable & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'> " & objFun.FCurrency(lTNetTot - lPAmount) & " "
            lPrintTable = lPrintTable & "</td>"
            lPrintTable = lPrintTable & "</tr>"

            lPrintTable = lPrintTable + "<tr bgcolor='Grey' height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 7pt;border: 0px solid '>" & " " & "</td>"
            lPrintTable = lPrintTable & "<td colspan='3' style='color: black;font-family:Century Gothic;font-size: 7pt;border: 0px solid '>"
            lPrintTable = lPrintTable & ""
            lPrintTable = lPrintTable & "</td>"
            lPrintTable = lPrintTable & "</tr>"


            ' A "." keeps this spacer row at its height before the signature row.
            lPrintTable = lPrintTable + "<tr height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & "." & "</td>"
            lPrintTable = lPrintTable & "</tr>"

            lPrintTable = lPrintTable + "<tr bgcolor='Grey' height='" & lRowHeight & "'>"
            lPrintTable = lPrintTable & "<td colspan='3' style=" & lRowBgClrBlack & ">" & " Auth. Sign." & "</td>"
            lPrintTable = lPrintTable & "<td colspan='2' style=" & lRowBgClrBlack & ">" & " Patient/Attendant Sign" & "</td>"
            ' The receiver's name comes from the module-level lUserName.
            lPrintTable = lPrintTable & "<td colspan='2' style=" & lRowBgClrBlack & ">" & " Received by " & lUserName & "</td>"
            lPrintTable = lPrintTable & "</tr>"
            ' These closings mirror the openings: first the nested items table, then the outer
            ' cell and row holding it, then the details table, so the markup passed to the
            ' renderer stays well formed.
            lPrintTable = lPrintTable & "</table>"
            lPrintTable = lPrintTable & "</td>"
            lPrintTable = lPrintTable & "</tr>"
            lPrintTable = lPrintTable & "</table>"



            ' Output files go into lImgFolderPath; CreateDirectory below also builds any missing
            ' parent folders.
            folderPath = lImgFolderPath


            'This section of code checks if a Folder exists on the specified path. 
            If Not Directory.Exists(folderPath) Then
                'If the Folder doesn't exist then create the folder.
                Directory.CreateDirectory(folderPath)
            End If

            ' folderPath is joined directly to the file name, so lImgFolderPath must end with a
            ' path separator. lFileName is built before the Pad call and uses the receipt ID as
            ' passed in.
            lFileName = folderPath & "IPFBILL" & pReceiptid & ".pdf"
            Dim lFilename1 As String
            pReceiptid = objFun.Pad(pReceiptid, "6", "L", "0")
            lFilename1 = folderPath & "FinalIPFBILL" & pReceiptid & ".pdf"

            ' The markup is rendered first into lFileName. PdfStampWithNewFile takes that name as
            ' its input and lFilename1 as its output, so it has to run after this call.
            GenerateXmlFromStr(lPrintTable, pReceiptid, lFileName, 0)
            PdfStampWithNewFile(lLogoPath, lFileName, lFilename1, Val(pDirectPrint))

        End If
        ' Runs in both the data and no-data paths.
        frmSt.Close()
    End Sub

End Module
