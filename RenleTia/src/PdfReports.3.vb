' Builds a payment receipt for one patient registration as an HTML string and turns it into PDF
' files. PrintHtmlRegReceipt runs one query that joins the patient, registration, payment,
' consultant, panel, OPD type and department rows for the current branch. From the first result
' row it builds three parts: a letterhead spacer or image header, a grid of patient details, and a
' one-line service table. It then names an intermediate PDF and a final PDF under lImgFolderPath
' and passes both to the generation and stamping helpers. Row heights, colours, Boid, lUserName
' and lLogoPath come from module-level state, and the chosen paths are written back into the
' module-level folderPath and lFileName.
Imports System.IO

Partial Module PdfReports


    ''' <summary>
    ''' pRegId picks the registration to print; a value of 0 or below drops that filter.
    ''' pDirectPrint is not used for building the HTML and is only passed through Val to the
    ''' stamping call at the end.
    ''' </summary>
    Public Sub PrintHtmlRegReceipt(ByVal pRegId As Long, ByVal pDirectPrint As Short)


        Dim dtData As DataTable
        Dim i As Integer

        Dim lHtmlCodeHdr As String
        ' Despite its name, this variable holds only the "Received with thanks" sentence that goes
        ' into the receipt body; it never holds a path.
        Dim lReportFilePath As String

        Dim lStr As String

        lHtmlCodeHdr = ""
        Dim lConsultationFee As Double
        Dim lSubTotal As Double
        ' lDiscount is never assigned, so it keeps the Double default of 0 and prints as 0 in the
        ' Sub-Total row.
        Dim lDiscount As Double

        ' The query uses MySQL functions. CONCAT returns NULL if any part is NULL, so a missing
        ' prefix blanks the whole NAME. CONCAT_WS skips NULL parts and joins the rest with '-', so
        ' ages of 34, 2 and 5 give PAge "34-2-5". DATE_FORMAT gives RDate as day-month-year joined
        ' by hyphens.
        lStr = " Select P.PatientId,P.PatientCode,CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,"
        lStr = lStr & " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge, "
        lStr = lStr & " P.SEX,P.PATIENTEMAIL,CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName,"
        lStr = lStr & " d.deptName,IsNew,CONCAT_WS( '-',ADDRESS1,ADDRESS2) as address,"
        lStr = lStr & " PHONE2,MOBILENO,P.RELIGIONID,OLDRECEIPTNO,"
        lStr = lStr & "  ( SELECT DeptName FROM Departmentmaster d "
        lStr = lStr & "   WHERE d.DeptID=R.DeptID AND d.branchid=R.Branchid) AS DName,   "
        lStr = lStr & " P.COUNTRYID,OCCUPATION,PaymentNo, "
        lStr = lStr & " CITYNAME,R.OPDTYPEID,REFDRID,DRINCHARGEID,"
        lStr = lStr & " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME,VISITTYPEID,REGAMOUNT,"
        lStr = lStr & " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid ,"
        lStr = lStr & " OPDTYPE,REGTIME,DATE_FORMAT(regdate,'%d-%m-%Y') as RDate ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,t.PaymentID , "
        lStr = lStr & " P.FIRSTNAME,P.LASTNAME "
        ' The tables are joined with commas, and every join condition sits in the WHERE clause
        ' built below. Each lookup also matches on BRANCHID. If the panel, consultant, OPD type,
        ' department or payment row is missing, the registration is dropped from the result.
        lStr = lStr & " from PatientMaster P,Registration R , paymentdetail t,"
        lStr = lStr & " ConsultantMaster C,PanelMaster N,OPDTYPE O,Departmentmaster d "
        lStr = lStr & " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "

        ' When pRegId is 0 or below, no RegID condition is added. The query then returns every
        ' matching registration in the branch, but only Rows(0) is used below.
        If Val(pRegId) > 0 Then
            lStr = lStr & "  And R.RegID=" & Val(pRegId) & " "
        End If

        ' Boid limits the registration to the current branch. The same branch is then required of
        ' each joined lookup table.
        lStr = lStr & " and r.Branchid=" & Boid & " "
        lStr = lStr & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        lStr = lStr & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        lStr = lStr & " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "
        ' Payments are matched through TransId. A registration with several paymentdetail rows
        ' yields several result rows, and only the first is printed.
        lStr = lStr & " AND r.regid=t.TransId and r.branchid=t.branchid"

        dtData = objFun.GetDataTable(lStr)

        ' With no rows, lHtmlCodeHdr stays an empty string, yet the folder, file name and PDF
        ' steps after this block still run.
        If dtData.Rows.Count > 0 Then

            ' REGAMOUNT drives every money figure on the receipt. Sub-Total starts equal to it,
            ' and Rate, Amount, Net and Total Paid all print it.
            lConsultationFee = objFun.CheckNullSetValue(dtData.Rows(0)("REGAMOUNT"), "N")
            lSubTotal = lConsultationFee

            ' In letterhead mode the header is lPrintNoOfBlankLineHdr rows of height lRowHeight.
            ' Each row holds a single "." so it is not collapsed, which leaves room above the
            ' details. If the count is below 1, the loop is skipped and the table is empty.
            If lPrintonLetterHead > 0 Then
                lHtmlCodeHdr = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                For i = 1 To lPrintNoOfBlankLineHdr

                    lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='" & lRowHeight & "'>"
                    lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
                    lHtmlCodeHdr = lHtmlCodeHdr & "."
                    lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
                    lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

                Next
                lHtmlCodeHdr = lHtmlCodeHdr & "</table>"

            Else

                'Now Write Header HTML Code
                lHtmlCodeHdr = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='31'>"
                lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='4'>"
                ' The header image is referenced by a relative src path.
                lHtmlCodeHdr = lHtmlCodeHdr & "<img src='Imgs/ircchdrhmis.png' alt='' />"
                lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
                lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"
                lHtmlCodeHdr = lHtmlCodeHdr & "</table>"
            End If


            'Now Write Header HTML Code
            lHtmlCodeHdr = lHtmlCodeHdr & " <table width='100%' cellpadding='0' cellspacing='0' border='1'>"

            ' The details grid has five columns: a 2% spacer, an 18% label, a 40% value, a 20%
            ' label and a 20% value, which add up to 100%. The title row and the sentence row
            ' below span all five with colspan 5.
            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='" & lRowHeight & "'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lHtmlCodeHdr = lHtmlCodeHdr & "Receipt. No"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"


            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:5px'>"
            ' The "Receipt. No" cell shows OLDRECEIPTNO. PaymentNo and PaymentID are selected but
            ' not printed.
            lHtmlCodeHdr = lHtmlCodeHdr & "" & dtData.Rows(0)("OLDRECEIPTNO") & ""
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "Date"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' RDate is already formatted by the query. REGTIME is printed as returned, after " :
            ' ".
            lHtmlCodeHdr = lHtmlCodeHdr & "" & dtData.Rows(0)("RDate") & " : " & dtData.Rows(0)("RegTime") & ""
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"


            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='" & lRowHeight & "'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lHtmlCodeHdr = lHtmlCodeHdr & "Reg. No"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:5px'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "" & dtData.Rows(0)("REGSRNO") & ""
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "UHID"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' The UHID cell shows the numeric PatientID, not PatientCode.
            lHtmlCodeHdr = lHtmlCodeHdr & "" & dtData.Rows(0)("PatientID") & "  "
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='" & lRowHeight & "'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lHtmlCodeHdr = lHtmlCodeHdr & "Patient Name"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Only the name and address values are HTML-encoded. Convert.ToString turns DBNull
            ' into an empty string first. Every other value is written into the markup as it comes
            ' from the row.
            lHtmlCodeHdr = lHtmlCodeHdr & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(dtData.Rows(0)("Name"))) & ""
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "Mobile No."
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "" & dtData.Rows(0)("MobileNo") & ""
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='" & lRowHeight & "'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'   >"
            lHtmlCodeHdr = lHtmlCodeHdr & "Gender/Age"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Sex and the CONCAT_WS age string are joined with "/ ", for example "M/ 34-2-5".
            lHtmlCodeHdr = lHtmlCodeHdr & "" & dtData.Rows(0)("Sex") & "/ " & dtData.Rows(0)("PAge")
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "Consultant Name"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "" & dtData.Rows(0)("CName") & ""
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='" & lRowHeight & "'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lHtmlCodeHdr = lHtmlCodeHdr & "Address"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(dtData.Rows(0)("address"))) & ""
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "Panel"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "" & dtData.Rows(0)("PANELNAME") & ""
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            ' Title rows use lRowTitleHeight rather than lRowHeight.
            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='" & lRowTitleHeight & "'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' >"
            lHtmlCodeHdr = lHtmlCodeHdr & " Registration Payment Receipt "
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"


            ' The sentence joins the encoded name, guardian name and address in bold, then a sum
            ' formatted by objFun.FCurrency. The address is passed through
            ' objFun.CheckNullSetValue with "S" before encoding.
            lReportFilePath = "  Received with thanks from <b>" & System.Net.WebUtility.HtmlEncode(Convert.ToString(dtData.Rows(0)("Name"))) & " " & System.Net.WebUtility.HtmlEncode(Convert.ToString(dtData.Rows(0)("GName"))) _
                                & " R/o " & System.Net.WebUtility.HtmlEncode(Convert.ToString(objFun.CheckNullSetValue(dtData.Rows(0)("address"), "S"))) & " </b> a sum of "
            lReportFilePath = lReportFilePath & "<b> " & objFun.FCurrency(lConsultationFee) & " </b>"
            lReportFilePath = lReportFilePath & " on account of services given below:"
            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='" & lRowTitleHeight & "'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' >"
            ' The sentence is inserted without encoding because it carries its own <b> markup. Its
            ' parts were encoded separately above.
            lHtmlCodeHdr = lHtmlCodeHdr & lReportFilePath
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"


            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='" & lRowTitleHeight & "'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' valign='top' >"
            ' The service table is nested inside one cell that spans all five outer columns. It
            ' has seven columns of its own, so every row added below must total seven cells or
            ' colspans.
            lHtmlCodeHdr = lHtmlCodeHdr & "<table  width='98%' cellpadding='0' cellspacing='0' align='center'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<tr bgcolor='Grey' height='31'>"
            ' lRowBgClrBlack is placed right after style= and no quotes are added. Its value must
            ' therefore be the complete attribute value, including any quotes it needs.
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & "> # </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & "> Service Name </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & "> Rate </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & "> Qty </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & "> Amount </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & "> Disc. </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & "> Net. Amt </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            ' There is a single service row, with the serial number 1, quantity 1 and discount 0.
            ' Rate, Amount and Net print the Double with default string conversion, while Total
            ' Paid uses FCurrency. For example, a REGAMOUNT of 500 prints "500" in all three
            ' cells.
            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='31'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & 1 & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'> Consultation Fee </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lConsultationFee & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'> 1 </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lConsultationFee & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>0</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>" & lConsultationFee & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            ' These rows hold only "." and act as fixed-height spacers between the service line
            ' and the totals.
            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='31'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='31'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            lHtmlCodeHdr = lHtmlCodeHdr & "<tr bgcolor='Grey' height='31'>"
            ' The Sub-Total label spans 4 columns, and three value cells follow, making 7. With a
            ' fee of 500 the row reads 500, 0, 500.
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='4' style=" & lRowBgClrBlack & " align='center'> Sub-Total </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & " > " & lSubTotal & " </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & "> " & lDiscount & " </td>"
            ' The net cell prints lConsultationFee directly rather than a value derived from
            ' lSubTotal and lDiscount. The two match only because lDiscount stays 0.
            lHtmlCodeHdr = lHtmlCodeHdr & "<td  style=" & lRowBgClrBlack & " align='right'> " & lConsultationFee & " </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='31'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>Total Paid  </td>"
            ' A colspan of 4 plus 3 covers the seven columns. This is the only amount in the table
            ' formatted through FCurrency.
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'> " & objFun.FCurrency(lConsultationFee) & " </td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"


            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='31'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'  align='right'>Balance(if any)  </td>"
            ' The balance is fixed text "0" and is not computed from any amount.
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='3'style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='right'>0</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            lHtmlCodeHdr = lHtmlCodeHdr & "<tr height='31'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan=7 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            lHtmlCodeHdr = lHtmlCodeHdr & "<tr bgcolor='Grey' height='31'>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='3' style=" & lRowBgClrBlack & "> Auth. Sign.</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='2' style=" & lRowBgClrBlack & "> Patient/Attendant Sign</td>"
            ' lUserName is inserted as-is, so the receipt shows whoever is held in that
            ' module-level value.
            lHtmlCodeHdr = lHtmlCodeHdr & "<td colspan='2' style=" & lRowBgClrBlack & "> Received by " & lUserName & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            ' These lines close the nested service table, then the outer cell and row that hold
            ' it, and finally the outer details table. Dropping any of them would leave the HTML
            ' unbalanced.
            lHtmlCodeHdr = lHtmlCodeHdr & "</table>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</td>"
            lHtmlCodeHdr = lHtmlCodeHdr & "</tr>"

            lHtmlCodeHdr = lHtmlCodeHdr & "</table>"

        End If


        ' folderPath is module-level and is created here if it is missing. The file names below
        ' are appended to it directly, so lImgFolderPath must already end with a path separator.
        folderPath = lImgFolderPath
        If Not Directory.Exists(folderPath) Then
            Directory.CreateDirectory(folderPath)
        End If

        pRegId = objFun.Pad(pRegId, 7, "L", "0")

        ' lFileName is the module-level intermediate PDF path. A random number from
        ' objFun.GetRandomNumber is added to its name.
        lFileName = folderPath & "REGReceipt" & objFun.GetRandomNumber() & ".pdf"

        pRegId = objFun.Pad(pRegId, "6", "L", "0")
        Dim lFinalFileName As String
        ' The final file has its own prefix and its own random number. That keeps its name apart
        ' from the intermediate file, which is named separately above.
        lFinalFileName = folderPath & "FinaREGReceipt" & objFun.GetRandomNumber() & ".pdf"


        ' The generation helper receives the finished HTML, the registration id, the intermediate
        ' path and a 0 flag. It runs even when the HTML is empty.
        GenerateXmlFromStr(lHtmlCodeHdr, pRegId, lFileName, 0)

        ' The stamping helper receives the logo path, the same intermediate path and the final
        ' path. The two calls share lFileName, so generation must come first. pDirectPrint reaches
        ' the helper here as a number via Val.
        PdfStampWithNewFile(lLogoPath, lFileName, lFinalFileName, Val(pDirectPrint))
    End Sub


End Module
