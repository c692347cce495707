' Builds a patient registration slip as an HTML table string and turns it into PDF files. The
' single procedure queries one joined set of patient, registration, consultant, panel, OPD type
' and department data for the current branch. It renders the first returned row as label/value
' rows, a vitals and consent block, and a footer. It then writes an intermediate PDF and a stamped
' final PDF. The module-level folder and file name fields are shared state that every call
' overwrites, and the layout depends on shared settings such as the letterhead flag, header line
' count, row heights, branch id and folder paths.
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports System.Data
Imports Microsoft
Imports iTextSharp.text.html
Partial Module PdfReports
    Dim lFontName As String
    Dim lFontSize As Integer
    ''' <summary>
    ''' Module-level rather than local, so each call replaces the previous folder and intermediate
    ''' file name and any other member of this partial module reading them sees the latest values.
    ''' </summary>
    Dim folderPath As String
    Dim lFileName As String
    Dim frmSt As frmProgressBar
    Dim frmPdV As frmPDFViewer
    ''' <summary>
    ''' Builds and prints the slip for registration pRegId; a pRegId of zero or less adds no RegID
    ''' filter, so the query spans every registration in the branch and only the first row returned
    ''' is rendered. pDirectPrint is only forwarded to the stamping step.
    ''' </summary>
    Public Sub PrintHtmlRegLableNEWERA(ByVal pRegId As Long, ByVal pDirectPrint As Short)
        Dim Query As String
        Dim ldt As DataTable
        Dim lRows As Integer
        Dim lStr As String
        Dim lFinalStr As String
        Dim lNewGrid As Double
        Dim lOldGrid As Double
        Dim lGridForHPI As Double
        Dim lGridForVitals As Double
        Dim lDataDispStr As String
        Dim lTableLen As Double
        Dim lTableLenHT As Double
        Dim lGridHTYRF As Double
        Dim lSpaceGridHTYRM As Double
        Dim lSpaceGridHT As Double

        Dim lGridMaxTF As Double
        Dim lGridMaxTC As Double
        Dim lGridMinTF As Double
        Dim lGridMinTC As Double

        Dim lTmpStr As String
        lStr = ""
        ' CONCAT in MySQL yields NULL when any argument is NULL, so a missing prefix or name
        ' empties NAME entirely, while the CONCAT_WS age gives years-months-days (e.g. 34-2-10)
        ' and skips NULL parts.
        Query = " Select P.PatientId,P.PatientCode,CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME,"
        Query = Query & " CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge, "
        Query = Query & " P.SEX,P.PATIENTEMAIL,CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName,"
        Query = Query & " d.deptName,IsNew,CONCAT_WS( '-',ADDRESS1,ADDRESS2) as address,"
        Query = Query & " PHONE2,MOBILENO,P.RELIGIONID,"

        ' The correlated subquery fetches the registration's department name by both DeptID and
        ' branch, which is the value printed under Department below.
        Query = Query & "  ( SELECT DeptName FROM Departmentmaster d "
        Query = Query & "   WHERE d.DeptID=R.DeptID AND d.branchid=R.Branchid) AS DName,   "
        Query = Query & " P.COUNTRYID,OCCUPATION,PaymentNo, "
        Query = Query & " CITYNAME,R.OPDTYPEID,REFDRID,DRINCHARGEID,"
        Query = Query & " CONCAT (c.Prefix,'-',CONSULTANTNAME) AS CNAME,VISITTYPEID,REGAMOUNT,"
        Query = Query & " P.STATEID,P.DistrictID,P.PINCODE,R.PANELID,PANELNAME,R.deptid ,"
        Query = Query & " OPDTYPE,REGTIME,DATE_FORMAT(regdate,'%d-%m-%Y') as RDate ,CARDNO,RFILENO,REGPAIDAMT,R.REGNO,R.REGSRNO,PaymentID , "
        Query = Query & " P.FIRSTNAME,P.LASTNAME,ISNEW"

        Query = Query & " from PatientMaster P,Registration R ,"
        Query = Query & " ConsultantMaster C,PanelMaster N,OPDTYPE O,Departmentmaster d "
        ' Tables are joined in the WHERE clause, so a registration without a matching panel,
        ' consultant or OPD type row in the same branch returns no row at all.
        Query = Query & " Where R.Patientid=P.PatientID And R.DEPTID=D.DEPTID "
        ' Val on the Long returns a Double, and the number is concatenated into the SQL text, e.g.
        ' 1523 gives " And R.RegID=1523 ".
        If Val(pRegId) > 0 Then
            Query = Query & "  And R.RegID=" & Val(pRegId) & " "
        End If
        ' Every joined master except the department join is also matched on BranchID, keeping
        ' lookups within the current branch.
        Query = Query & " and r.Branchid=" & Boid & " "

        Query = Query & " AND R.PANELID=N.PANELID AND R.BRANCHID=N.BRANCHID "
        Query = Query & " AND R.DRINCHARGEID=C.CONSULTANTID AND R.BRANCHID=C.BRANCHID "
        Query = Query & " AND R.OPDTYPEID=O.OPDTYPEID AND R.BRANCHID=O.BRANCHID  "
        ldt = objFun.GetDataTable(Query)
        ' With no matching row the HTML stays an empty string, yet the folder creation and both
        ' PDF steps below still run.
        If ldt.Rows.Count > 0 Then
            ' With letterhead printing on, the top is padded with lPrintNoOfBlankLineHdr blank
            ' rows instead of the header image; each row holds a single period so the cell is not
            ' empty and keeps its height.
            If lPrintonLetterHead > 0 Then
                lStr = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                For i As Integer = 1 To lPrintNoOfBlankLineHdr
                    lStr = lStr & "<tr height='" & lRowHeight & "'>"
                    lStr = lStr & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
                    lStr = lStr & "."
                    lStr = lStr & "</td>"
                    lStr = lStr & "</tr>"
                Next
                lStr = lStr & "</table>"
            Else
                lStr = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                lStr = lStr & "<tr height='31'>"
                lStr = lStr & "<td colspan='4'>"
                ' Relative image path, resolved by whatever renders the HTML rather than by this
                ' procedure.
                lStr = lStr & "<img src='Imgs/ircchdrhmis.png' alt='' />"

                lStr = lStr & "</td>"

                lStr = lStr & "</tr>"
                lStr = lStr & "</table>"
            End If

            ' Main bordered table with five columns of 2, 18, 40, 20 and 20 percent (totalling
            ' 100); each detail row is a spacer cell plus two label/value pairs.
            lStr = lStr & " <table width='100%' cellpadding='0' cellspacing='0' border='1'>"
            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lStr = lStr & "Reg. No"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:5px'>"
            ' The Reg. No shown is REGSRNO, not the REGNO column that the query also selects.
            lStr = lStr & "" & ldt.Rows(0)("REGSRNO") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "Date"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' RDate is already dd-mm-yyyy from DATE_FORMAT, and the registration time follows
            ' after " : ".
            lStr = lStr & "" & ldt.Rows(0)("RDate") & " : " & ldt.Rows(0)("RegTime") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"
            lStr = lStr & "<tr height='" & lRowHeight & "'>"
            lStr = lStr & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lStr = lStr & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lStr = lStr & "Patient Name"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Name, guardian name and address are HTML-encoded so characters such as & or < print
            ' as text instead of breaking the markup; Convert.ToString turns a NULL column into an
            ' empty string.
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
            ' The UHID label prints the PatientID column, not PatientCode.
            lStr = lStr & "" & ldt.Rows(0)("PatientID") & ""
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "AGE"
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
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
            ' Any value from the null-checked ISNEW column other than "Y", including a NULL mapped
            ' to a default, prints as OLD.
            If objFun.CheckNullSetValue(ldt.Rows(0)("ISNEW"), "S") = "Y" Then
                lStr = lStr & "New"
            Else
                lStr = lStr & "OLD"
            End If
            lStr = lStr & "</td>"
            lStr = lStr & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lStr = lStr & "OPD Shift."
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
            ' From here the rows use lRowTitleHeight and a single cell spanning all five columns.
            lStr = lStr & "<tr height='" & lRowTitleHeight & "'>"
            lStr = lStr & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' >"
            lStr = lStr & " Routine / Emergency "
            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"
            lStr = lStr & "<tr height='" & lRowTitleHeight & "'>"
            ' This cell holds a nested two-column table and is closed only after that table ends.
            lStr = lStr & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' valign='top' >"

            ' Vitals labels, each preceded by two line breaks and five non-breaking spaces,
            ' leaving blank gaps beside and between them for handwritten entries.
            lTmpStr = "<br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;B.P.<br />"
            lTmpStr = lTmpStr & "<br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Spo2"
            lTmpStr = lTmpStr & "<br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;PR"
            lTmpStr = lTmpStr & "<br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Temp"
            lTmpStr = lTmpStr & "<br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Weight"
            lTmpStr = lTmpStr & "<br /><br />&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Height"

            lStr = lStr & "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
            lStr = lStr & "<tr height='31'>"

            ' Left 32 percent of the nested table carries the vitals labels; the right 68 percent
            ' carries the consent text.
            lStr = lStr & "<td   width='32%' style='color: black;font-family:Century Gothic;font-size: 9pt;border: 1px solid' align='left' valign='top'>"
            lStr = lStr & "" & lTmpStr & ""
            lStr = lStr & "</td>"

            ' Both arms emit the same 41 breaks and the same consent text, so the new/old flag
            ' does not change this cell's output.
            If objFun.CheckNullSetValue(ldt.Rows(0)("ISNEW"), "S") = "Y" Then
                lStr = lStr & "<td   width='68%' style='color: black;font-family:Century Gothic;font-size: 9pt;border: 1px solid' align='left' valign='top'>"
                ' Loop from 0 to 40 adds 41 line breaks, padding the cell so the consent text sits
                ' at its bottom with blank space above.
                For i As Integer = 0 To 40
                    lStr = lStr & "<br />"
                Next
                lTmpStr = " NOT FOR MEDICO LEGAL CASES,&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;<b>(Emergency 24 Hours)</b>,&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;"
                lTmpStr = lTmpStr & " <br />I hereby give consent for Examination and consultation along with uses of prescribed drugs and injections as advised by Consultant.  Medicines are prescribed according to the patients complaints."


                lStr = lStr & " " & lTmpStr & ""
                lStr = lStr & "</td>"
            Else
                lStr = lStr & "<td   width='68%' style='color: black;font-family:Century Gothic;font-size: 9pt;border: 1px solid' align='left' valign='top'>"
                For i As Integer = 0 To 40
                    lStr = lStr & "<br />"
                Next

                lTmpStr = " NOT FOR MEDICO LEGAL CASES,&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;<b>(Emergency 24 Hours)</b>,&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;"
                lTmpStr = lTmpStr & " <br />I hereby give consent for Examination and consultation along with uses of prescribed drugs and injections as advised by Consultant.  Medicines are prescribed according to the patients complaints."


                lStr = lStr & " " & lTmpStr & ""
                lStr = lStr & "</td>"
            End If
            lStr = lStr & "</tr>"

            ' Closes the nested table, then the spanning cell and row that contain it, before the
            ' footer row is added to the outer table.
            lStr = lStr & "</table>"

            lStr = lStr & "</td>"
            lStr = lStr & "</tr>"

            lTmpStr = ""
            lTmpStr = "   Cashless Facility available for leading Insurance companies and TPA's "
            lStr = lStr & "<tr bgcolor='Grey' height='31'>"
            ' The cell's own style sets a black background with white 9pt text for the footer
            ' line.
            lStr = lStr & "<td colspan='5' style='background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;border: 0px solid ' align='center'> " & lTmpStr & "</td> "
            lStr = lStr & "</tr>"

            lStr = lStr & "</table>"
        End If


        ' Output folder comes from the shared image folder path and is joined to file names by
        ' plain concatenation, so it must already end with a path separator.
        folderPath = lImgFolderPath

        ' Creating the folder when absent keeps the PDF writes below from failing on a missing
        ' directory.
        If System.IO.Directory.Exists(folderPath) = False Then
            System.IO.Directory.CreateDirectory(folderPath)
        End If
        ' Intermediate name is "REG" plus two random numbers, reducing the chance of clashing with
        ' an earlier slip in the same folder.
        lFileName = folderPath & "REG" & objFun.GetRandomNumber & objFun.GetRandomNumber & ".pdf"
        Dim lFinalReport As String = folderPath & "FinaREG" & objFun.GetRandomNumber & ".pdf"
        ' The HTML string is written to the intermediate PDF first, and the stamping step then
        ' reads that file, so this order must be kept.
        GenerateXmlFromStr(lStr, pRegId, lFileName, 0)
        ' The stamping step takes the logo path, the intermediate file and the "FinaREG" output
        ' name, with the direct-print flag converted through Val.
        PdfStampWithNewFile(lLogoPath, lFileName, lFinalReport, Val(pDirectPrint))

    End Sub
End Module
