' Builds a one-page outpatient registration slip as HTML for a single registration and turns it
' into a PDF. A MySQL-style query joins patient, registration, consultant, panel, OPD type and
' department rows for the current branch (Boid). The first row returned fills a fixed five-column
' table, followed by a consultation form area and a fee footer. The method relies on module-level
' settings such as letterhead mode, row heights and folder paths, and hands the finished HTML
' first to GenerateXmlFromStr and then to PdfStampWithNewFile, in that order, through a shared
' file name.
Imports System
Imports System.IO
Imports itextsharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Partial Module PdfReports

#Region "Patient Registration Report"

    ''' <summary>
    ''' pRegId selects the registration; a value of zero or less drops the RegID filter, so the slip
    ''' is then built from whichever branch registration the query returns first. pDirectPrint is
    ''' only passed on, as a number, to the final stamping call.
    ''' </summary>
    Public Sub PrintHtmlRegLable(ByVal pRegId As Long, ByVal pDirectPrint As Short)

        Dim ldt As DataTable
        ' lXmlO holds the path of the second PDF, the one passed only to PdfStampWithNewFile;
        ' strQr is the SQL text first and later serves as a scratch HTML buffer.
        Dim strQr, lXmlO As String
        Dim lStr As String = ""
        ' In MySQL, CONCAT returns NULL if any part is NULL, so a missing PREFIX blanks the whole
        ' NAME. For example, 'Mr' and 'Ram' give "Mr-Ram", but NULL and 'Ram' give NULL.
        strQr = " Select P.PatientId,P.PatientCode,CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,"
        ' CONCAT_WS skips NULL parts, so ages 25, 3 and NULL give "25-3". Years, months and days
        ' therefore can't be told apart once a part is missing.
        strQr += " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge, "
        strQr += " P.SEX,P.PATIENTEMAIL,CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName,"
        strQr += " d.deptName,IsNew,CONCAT_WS( '-',ADDRESS1,ADDRESS2) as address,"
        strQr += " PHONE2,MOBILENO,P.RELIGIONID,"
        ' DName is looked up per registration with both department and branch matched. It is this
        ' column, not the joined d.deptName, that the Department cell prints.
        strQr += "  ( SELECT DeptName FROM Departmentmaster d "
        strQr += "   WHERE d.DeptID=R.DeptID AND d.branchid=R.Branchid) AS DName,   "
        strQr += " P.COUNTRYID,OCCUPATION,PaymentNo, "
        strQr += " CITYNAME,R.OPDTYPEID,REFDRID,DRINCHARGEID,"
        strQr += " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME,VISITTYPEID,REGAMOUNT,"
        strQr += " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid ,"
        ' RDate is formatted as two-digit day, two-digit month and four-digit year joined by
        ' dashes, and it is printed next to the raw REGTIME value.
        strQr += " OPDTYPE,REGTIME,DATE_FORMAT(regdate,'%d-%m-%Y') as RDate ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,PaymentID , "
        strQr += " P.FIRSTNAME,P.LASTNAME,ISNEW"
        ' Tables are joined by comma with the join conditions in the WHERE clause. Registration
        ' must therefore have matching consultant, panel, OPD type and department rows, or the
        ' registration drops out of the result entirely.
        strQr += " from PatientMaster P,Registration R ,"
        strQr += " ConsultantMaster C,PanelMaster N,OPDTYPE O,Departmentmaster d "
        strQr += " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "
        ' The id is concatenated into the SQL as a number via Val, so only its numeric value
        ' reaches the query.
        If Val(pRegId) > 0 Then
            strQr = strQr & "  And R.RegID=" & Val(pRegId) & " "
        End If
        ' Every joined master table except Departmentmaster is also matched on R.BRANCHID, which
        ' keeps consultant, panel and OPD type names from another branch out of the slip.
        strQr = strQr & " and r.Branchid=" & Boid & " "
        strQr = strQr & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        strQr = strQr & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        strQr = strQr & " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "

        ldt = objFun.GetDataTable(strQr)
        ' With no matching row, lStr stays empty, yet the folder, file names and both PDF calls
        ' below still run on that empty HTML.
        If ldt.Rows.Count > 0 Then
            ' In letterhead mode, the header image is replaced by lPrintNoOfBlankLineHdr rows,
            ' each lRowHeight high, so the slip content starts below the preprinted area.
            If lPrintonLetterHead > 0 Then
                lStr = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                ' Each spacer row carries a "." so it keeps its height when rendered. A count of
                ' zero or less yields an empty table.
                For i = 1 To lPrintNoOfBlankLineHdr
                    lStr = lStr & "<tr height='" & lRowHeight & "'>"
                    lStr = lStr & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
                    lStr = lStr & "."
                    lStr = lStr & "</td>"
                    lStr = lStr & "</tr>"
                Next
                lStr = lStr & "</table>"


            Else
                ' Without letterhead mode, the header is an image loaded by relative path, so it
                ' only resolves if the HTML renderer's base location contains the Imgs folder.
                lStr = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                lStr = lStr & "<tr height='31'>"
                lStr = lStr & "<td colspan='4'>"
                lStr = lStr & "<img src='Imgs/ircchdrhmis.png' alt='' />"
                lStr = lStr & "</td>"
                lStr = lStr & "</tr>"
                lStr = lStr & "</table>"
            End If
            ' The main table has five cells per row: a 2% spacer, then label/value, label/value at
            ' 18, 40, 20 and 20 percent. The full-width rows further down span all five with
            ' colspan='5'.
            lStr = lStr & " <table width='100%' cellpadding='0' cellspacing='0' border='1'>"
            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lStr = lStr & "Reg. No"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:5px'>"
            ' The slip shows REGSRNO under "Reg. No", not REGNO, even though both are selected.
            lStr = lStr & "" & ldt.Rows(0)("REGSRNO") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "Date"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & ldt.Rows(0)("RDate") & " : " & ldt.Rows(0)("RegTime") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"

            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lStr = lStr & "Patient Name"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Name, guardian name and address are passed through Convert.ToString first, which
            ' turns DBNull into an empty string. They are then HTML-encoded, so characters such as
            ' < or & in these fields don't break the markup.
            lStr = lStr & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(ldt.Rows(0)("Name"))) & ""
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "Gender"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & ldt.Rows(0)("Sex") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"

            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'   >"
            lStr = lStr & "UHID"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' The UHID cell is filled from the PatientID column.
            lStr = lStr & "" & ldt.Rows(0)("PatientID") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "AGE"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' PAge is the dash-joined years-months-days string built by CONCAT_WS in the query.
            lStr = lStr & "" & ldt.Rows(0)("PAge") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"


            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lStr = lStr & "Guardian Name"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(ldt.Rows(0)("GName"))) & ""
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "Panel"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & ldt.Rows(0)("PANELNAME") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"

            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lStr = lStr & "Department"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & ldt.Rows(0)("DName") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "Consultant"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & ldt.Rows(0)("CName") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"
            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'  >"
            lStr = lStr & "OLD/New"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Only a value of "Y" shows New; any other value, including whatever CheckNullSetValue
            ' returns for a null, shows OLD. The same test decides the form layout further down.
            If objFun.CheckNullSetValue(ldt.Rows(0)("ISNEW"), "S") = "Y" Then
                lStr = lStr & "New"
            Else
                lStr = lStr & "OLD"
            End If

            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "OPD Type."
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & ldt.Rows(0)("OPDType") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"

            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "Receipt No."
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' PaymentNo comes straight from the joined rows with no payment table join, so
            ' whatever the selected column holds is printed as the receipt number.
            lStr = lStr & "" & ldt.Rows(0)("PaymentNo") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'  >"
            lStr = lStr & "Contact No."
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & ldt.Rows(0)("MobileNo") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"
            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'  >"
            lStr = lStr & "Paid Amt."
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & ldt.Rows(0)("REGPAIDAMT") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "Patient Address"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(ldt.Rows(0)("address"))) & ""
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"
            ' The two title-height rows span all five columns: first a centred heading, then a
            ' nested table that holds the doctor list and the form area.
            lStr = lStr & "<tr height='" & lRowTitleHeight & "'>"
            lStr = lStr & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' >"
            lStr = lStr & " Routine / Emergency "
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"

            lStr = lStr & "<tr height='" & lRowTitleHeight & "'>"
            lStr = lStr & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' valign='top' >"
            lStr = lStr & "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
            lStr = lStr & "<tr height='31'>"
            lStr = lStr & "<td   width='32%' style='color: black;font-family:Century Gothic;font-size: 9pt;border: 1px solid' align='left' valign='top'>"
            ' GetDrList is called once per slip, and its return value is inserted unchanged into
            ' the left 32% cell.
            lStr = lStr & "" & GetDrList() & ""
            lStr = lStr & "</td>"
            ' New patients get the full consultation form in the right cell; returning patients
            ' get an empty writing area of the same cell, ending in the same disclaimer and
            ' consent lines.
            If objFun.CheckNullSetValue(ldt.Rows(0)("ISNEW"), "S") = "Y" Then
                lStr = lStr & "<td   width='68%' style='color: black;font-family:Century Gothic;font-size: 9pt;border: 1px solid' align='left' valign='top' >"
                ' strQr is reused here as an HTML buffer, since the query has already run. Field
                ' positions come from runs of &nbsp; and <br />, so changing the font size or a
                ' label length shifts the layout.
                strQr = "<br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Prescription&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Time of Exam."
                strQr = strQr & "<br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; OPD Assessment"
                strQr = strQr & "<br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;BP:&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Pulse&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Weight&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Height&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Temp&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Drug Allergies&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Valnerable <br /><br />"
                strQr = strQr & "<br /><br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;History&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Present Complaints<br /><br /><br />"
                strQr = strQr & "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Diagnosis<br /><br /><br /><br /><br /><br />"
                strQr = strQr & "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Treatment<br /><br /><br /> "
                strQr = strQr & "<br /><br /><br /><br /><br /><br /><br /><br /><br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Plan of Care<br /><br /><br />"
                strQr = strQr & "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Precautions<br /><br /><br /><br /><br /><br />"
                strQr = strQr & "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp; Consultant Sign.<br /><br />"
                ' The disclaimer and consent text here is duplicated in the returning-patient
                ' branch below; any wording change has to be made in both places.
                strQr = strQr & "<br /> NOT FOR MEDICO LEGAL CASES,&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Emergency 24 Hours,&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Sunday Evening Closed"
                strQr = strQr & " <br />I hereby give consent for Examination and consultation along with uses of prescribed drugs and injections as advised by Consultant"
                lStr = lStr & " " & strQr & ""
                lStr = lStr & "</td>"

            Else
                lStr = lStr & "<td   width='68%' style='color: black;font-family:Century Gothic;font-size: 9pt;border: 1px solid' align='left' valign='top'>"
                ' The loop runs 48 times (0 to 47), giving 48 line breaks, which stand in for the
                ' height the new-patient form text would otherwise take.
                For i = 0 To 47
                    lStr = lStr & "<br />"
                Next
                strQr = " NOT FOR MEDICO LEGAL CASES,&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Emergency 24 Hours,&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Sunday Evening Closed"
                strQr = strQr & " <br />I hereby give consent for Examination and consultation along with uses of prescribed drugs and injections as advised by Consultant"
                lStr = lStr & " " & strQr & ""
                lStr = lStr & "</td>"
            End If
            ' These closing tags end the nested table and the spanning cell and row that hold it,
            ' in the reverse order they were opened.
            lStr = lStr & "</tr>"
            lStr = lStr & "</table>"
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"
            strQr = ""

            ' The fee schedule and panel notice are fixed strings, not read from the database, so
            ' changing fees means editing this text.
            strQr = " Fee : Registration Fee:- 100, Consultation Fee:-400 within 3 days. 200 from 3-10 days. After 10 Days 400 <br />"
            strQr = strQr & " 30 Beded on Haryana Govt Panel, Cashless Facility available for leading Insurance companies and TPA's "


            ' The inline style sets a black background and white text. The Grey bgcolor attribute
            ' on the row is a separate setting, and how the two combine depends on the renderer.
            lStr = lStr & "<tr bgcolor='Grey' height='31'>"
            lStr = lStr & "<td colspan='5' style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;border: 0px solid ' align='center'> " & strQr & "</td> "
            lStr = lStr & "</tr>"
            lStr = lStr & "</table>"
        End If
        ' folderPath is shared module state and is overwritten here. CreateDirectory makes any
        ' missing parent folders as well.
        folderPath = lImgFolderPath
        If Not System.IO.Directory.Exists(folderPath) Then
            System.IO.Directory.CreateDirectory(folderPath)
        End If
        ' The path is built by plain concatenation, so lImgFolderPath must end with a directory
        ' separator. Otherwise "REG..." is appended to the folder's own name. Two GetRandomNumber
        ' calls are joined to form the name.
        lFileName = folderPath & "REG" & objFun.GetRandomNumber() & objFun.GetRandomNumber() & ".pdf"
        lXmlO = folderPath & "FinaREG" & objFun.GetRandomNumber() & ".pdf"

        ' The intermediate file lFileName is passed here first, then to the stamping call with the
        ' logo. Swapping the two calls would hand PdfStampWithNewFile a file name that this method
        ' has not yet passed to GenerateXmlFromStr.
        GenerateXmlFromStr(lStr, CStr(pRegId), lFileName, 0)
        ' pDirectPrint is converted with Val to a Double before being passed, and the logo path
        ' comes from module state.
        PdfStampWithNewFile(lLogoPath, lFileName, lXmlO, Val(pDirectPrint))

    End Sub

#End Region


End Module
