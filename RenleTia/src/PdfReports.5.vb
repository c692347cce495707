' Builds a printable outpatient lab report for one lab order as an HTML string, then turns it into
' a PDF. PrintHtmlOPDLABReport runs one joined query for the order's test rows. It writes the
' patient and order details from the first row, then one table row per test, with a bold heading
' each time the lab group changes. Results outside the normal range are shown in bold, short
' reports are padded with blank rows, and the page ends with remarks, signature boxes and an end
' marker. The finished HTML goes to GenerateXmlFromStr to make a PDF, which PdfStampWithNewFile
' then writes to a second file together with the logo path. Row heights, the letterhead and
' half-page flags, styles and folder paths come from module-level values that these steps read.
Partial Module PdfReports


    ''' <summary>
    ''' pReceiptid is matched against opdlabheader.LabOPID, not a receipt number, and pDirectPrint
    ''' is only passed on through Val to PdfStampWithNewFile; when the query finds no rows, no HTML
    ''' or file is produced at all.
    ''' </summary>
    Public Sub PrintHtmlOPDLABReport(ByVal pReceiptid As Long, ByVal pDirectPrint As Int16)
        Dim lGrpServiceDesc As String : Dim rsItem As DataTable
        Dim lGrpServiceDesc2 As String
        Dim lLabResult As String, lNormalValue As String, lActualValues As String
        Dim lgrtr As Boolean
        Dim i As Integer, x As Integer
        Dim lActualValue As Double, lNormalLowerValue As Double, lNormalUpperValue As Double
        Dim lPrintText As String = ""
        Dim targetPDF As String
        Dim pReportHeading As String
        Dim lgrpName As Long

        Dim lLabRemarks As String
        Dim lSql As String
        ' Ten tables are inner-joined, each on the branch id as well as its key, so a test row
        ' appears only if every linked consultant, panel, payment, OPD header, patient, unit, head
        ' and group record exists; each payment row matching the OPD id repeats the full set of
        ' test rows.
        lSql = " Select labsrno,labdate,L.opdtime,concat_ws(' ', P.PREFIX,PatientName,P.ADDRESS1) as PName , P.AGEYRS,sex,LabHeadName,"
        lSql = lSql & " LabGroupDesc, d.actualvalues, LabUnitName,g.LabGroupID, "
        lSql = lSql & "  d.NORMALLOWERVALUE,D.NORMALUPPERVALUE, Concat(C.Prefix,' ',ConsultantName) as CName,  "
        lSql = lSql & "  d.NORMALVALUES,OLDRECEIPTNO,OH.CARDNO,PANELNAME,TESTREMARKS,OH.OPDSRNO "
        lSql = lSql & "  from opdlabheader l,PatientMaster P,OPDLabDetail D,"
        lSql = lSql & " LabGroupMaster G,Labheads H,LabUnitMaster U,OPDHEADER OH,"
        lSql = lSql & "  ConsultantMaster C,PANELMASTER PN,PAYMENTDETAIL N "
        lSql = lSql & "  Where L.labopid = d.labopid And L.branchid = d.branchid "
        lSql = lSql & " And L.Refdrid=C.ConsultantID and L.Branchid=C.Branchid "
        lSql = lSql & "  AND L.PANELID=PN.PANELID AND L.BRANCHID=PN.BRANCHID AND L.OPDID=N.TRANSID "
        lSql = lSql & " AND L.BRANCHID=N.BRANCHID AND L.OPDID=OH.OPDID AND L.BRANCHID=OH.BRANCHID "
        lSql = lSql & "  and l.PatientID=P.PatientID and L.Branchid=P.branchid "
        lSql = lSql & " And D.UnitID=U.LabUnitId and L.Branchid=U.Branchid "
        lSql = lSql & "  and d.Labheadid=H.LABHEADID and d.branchid=h.branchid "
        lSql = lSql & "  and H.LABGROUPID=g.LabGroupID and h.branchid=g.branchid "
        ' The id is concatenated into the SQL as a number through Val. Ordering by group display
        ' order, then head display order, keeps each group's tests together, and the heading logic
        ' in the row loop depends on that.
        lSql = lSql & " and l.LabOPID=" & Val(pReceiptid) & " Order by g.DispOrder, H.Disporder"
        rsItem = objFun.GetDataTable(lSql)
        If rsItem.Rows.Count > 0 Then

            ' Test remarks are read from the first row only and printed once near the bottom of
            ' the report, HTML-encoded there.
            lLabRemarks = objFun.CheckNullSetValue(rsItem.Rows(0)!TestRemarks, "S")

            ' With letterhead printing on, blank dotted rows reserve space for the pre-printed
            ' header, and lPrintNoOfBlankLineHdr sets how many; otherwise a header image is placed
            ' at the top instead.
            If lPrintonLetterHead > 0 Then
                lPrintText = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                For x = 1 To lPrintNoOfBlankLineHdr
                    lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
                    lPrintText = lPrintText & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
                    lPrintText = lPrintText & "."
                    lPrintText = lPrintText & "</td>"
                    lPrintText = lPrintText & "</tr>"
                Next
                lPrintText = lPrintText & "</table>"
            Else
                lPrintText = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
                lPrintText = lPrintText & "<td colspan='4'>"
                lPrintText = lPrintText & "<img src='Imgs/ircchdrhmis.png' alt='' />"
                lPrintText = lPrintText & "</td>"
                lPrintText = lPrintText & "</tr>"
                lPrintText = lPrintText & "</table>"
            End If

            ' Outer bordered table: four two-label rows of order and patient details, each with an
            ' empty 2% spacer cell first, so every row has five cells.
            lPrintText = lPrintText & " <table width='100%' cellpadding='0' cellspacing='0' border='1'>"
            lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"

            lPrintText = lPrintText & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>" 'empty
            lPrintText = lPrintText & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lPrintText = lPrintText & "Lab No."
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:5px'>"
            ' Only the patient name and the remarks are HTML-encoded; lab number, date,
            ' consultant, panel and the other fields are inserted as they come from the database.
            lPrintText = lPrintText & "" & rsItem.Rows(0)!labsrno & ""
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "Date"
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Date and time are joined with a space in their default string form, so their format
            ' follows the column types and the current culture.
            lPrintText = lPrintText & "" & rsItem.Rows(0)!labdate & " " & rsItem.Rows(0)!opdtime & ""
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "</tr>"


            lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
            lPrintText = lPrintText & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>" 'empty
            lPrintText = lPrintText & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lPrintText = lPrintText & "Patient Name & Address."
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(rsItem.Rows(0)!PName)) & ""
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "Gender / Age"
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "" & rsItem.Rows(0)!Sex & "/" & rsItem.Rows(0)!AGEYRS & ""
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "</tr>"

            lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
            lPrintText = lPrintText & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>" 'empty
            lPrintText = lPrintText & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lPrintText = lPrintText & "Consultant Name"
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "" & rsItem.Rows(0)!CName & ""
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "Panel"
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "" & rsItem.Rows(0)!PanelName & ""
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "</tr>"

            lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
            lPrintText = lPrintText & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>" 'empty
            lPrintText = lPrintText & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'  >"
            lPrintText = lPrintText & "Receipt No"
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "" & rsItem.Rows(0)!OLDRECEIPTNO & ""
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "Reg No."
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lPrintText = lPrintText & "" & rsItem.Rows(0)!OPDSRNO & ""
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "</tr>"

            ' Title row spans all five cells of the outer table.
            lPrintText = lPrintText & "<tr height='" & lRowTitleHeight & "'>"
            lPrintText = lPrintText & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' >"
            lPrintText = lPrintText & " OPD Lab Report"
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "</tr>"


            ' The test list is a nested six-column table placed inside a single five-column cell
            ' of the outer table; it is closed only at the very end, after the signature and
            ' end-marker rows.
            lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
            lPrintText = lPrintText & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'  >"
            lPrintText = lPrintText & ""
            lPrintText = lPrintText & "<table  width='98%' cellpadding='0' cellspacing='0' align='center'>"
            lPrintText = lPrintText & "<tr   height='" & lRowHeight & "'>"
            lPrintText = lPrintText & "<td  style=" & lRowBgClrBlack & " >#</td>"
            lPrintText = lPrintText & "<td  style=" & lRowBgClrBlack & ">Test Name</td>"
            lPrintText = lPrintText & "<td  style=" & lRowBgClrBlack & "> Result </td>"
            lPrintText = lPrintText & "<td  style=" & lRowBgClrBlack & "> Unit </td>"
            lPrintText = lPrintText & "<td  style=" & lRowBgClrBlack & "> Normal Values </td>"
            lPrintText = lPrintText & "<td  style=" & lRowBgClrBlack & "> Remarks </td>"
            lPrintText = lPrintText & "</tr>"


            ' lgrpName starts at 0, so the first row always gets a group heading, and a new
            ' heading is written whenever LabGroupID differs from the previous row's. For example,
            ' group ids 3, 3, 5 give headings before rows 1 and 3. A group id of 0 keeps lgrpName
            ' at 0, so every row in that group gets its own heading.
            For x = 0 To rsItem.Rows.Count - 1
                If lgrpName = 0 Or lgrpName <> rsItem.Rows(x)!LabGroupID Then
                    lgrpName = rsItem.Rows(x)!LabGroupID
                    lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
                    lPrintText = lPrintText & "<td  colspan='6' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'><b>" & rsItem.Rows(x)!LabGroupDesc & "</b></td>"
                    lPrintText = lPrintText & "</tr>"

                    ' A result is flagged only when strictly outside the bounds. With a range of 4
                    ' to 10, 12 is flagged, while 10 and 4 are not. The comparison uses the raw
                    ' column values through late binding.
                    If rsItem.Rows(x)!actualvalues < rsItem.Rows(x)!NORMALLOWERVALUE Then
                        lgrtr = True
                    ElseIf rsItem.Rows(x)!actualvalues > rsItem.Rows(x)!NORMALUPPERVALUE Then
                        lgrtr = True
                    Else
                        lgrtr = False
                    End If

                    ' Range text is simply lower and upper joined by a hyphen, for example "4-10".
                    lNormalValue = rsItem.Rows(x)!NORMALLOWERVALUE & "-" & rsItem.Rows(x)!NORMALUPPERVALUE
                    lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
                    ' The serial number is x + 1 over the whole result set, so numbering runs on
                    ' across groups rather than restarting under each heading.
                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & x + 1 & "</td>"
                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & rsItem.Rows(x)!LabHeadName & "</td>"

                    If lgrtr Then
                        ' Flagged results are bold and 9pt; unflagged ones are plain 8pt.
                        lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid'><b>" & rsItem.Rows(x)!actualvalues & "</b></td>"
                    Else
                        lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & rsItem.Rows(x)!actualvalues & "</td>"
                    End If

                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & rsItem.Rows(x)!LabUnitName & "</td>"
                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lNormalValue & "</td>"
                    ' The Remarks column shows the NormalValues text passed through
                    ' CheckNullSetValue with "S", not the test remarks.
                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & objFun.CheckNullSetValue(rsItem.Rows(x)!NormalValues, "S") & "</td>"
                    lPrintText = lPrintText & "</tr>"
                Else
                    If rsItem.Rows(x)!actualvalues < rsItem.Rows(x)!NORMALLOWERVALUE Then
                        lgrtr = True
                    ElseIf rsItem.Rows(x)!actualvalues > rsItem.Rows(x)!NORMALUPPERVALUE Then
                        lgrtr = True
                    Else
                        lgrtr = False
                    End If
                    lNormalValue = rsItem.Rows(x)!NORMALLOWERVALUE & "-" & rsItem.Rows(x)!NORMALUPPERVALUE
                    lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & x + 1 & "</td>"
                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & rsItem.Rows(x)!LabHeadName & "</td>"

                    If lgrtr Then
                        lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid'><b>" & rsItem.Rows(x)!actualvalues & "</b></td>"
                    Else
                        lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & rsItem.Rows(x)!actualvalues & "</td>"
                    End If

                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & rsItem.Rows(x)!LabUnitName & "</td>"
                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lNormalValue & "</td>"
                    lPrintText = lPrintText & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & objFun.CheckNullSetValue(rsItem.Rows(x)!NormalValues, "S") & "</td>"
                    lPrintText = lPrintText & "</tr>"
                End If
            Next

            ' After the For loop, x equals Rows.Count. Half-page reports are padded up to four
            ' test rows, so one test adds three blank rows.
            If lOPDPrintHalfPage > 0 Then
                If x < 4 Then
                    lBlankItemRows = 4 - x
                    For i = 1 To lBlankItemRows
                        lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
                        lPrintText = lPrintText & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
                        lPrintText = lPrintText & "</tr>"
                    Next
                End If
            Else
                ' On a full page, fewer than 14 rows get 10 - x blank rows. Three tests add seven,
                ' while 10 to 13 tests give zero or a negative count, and the loop adds nothing.
                If x < 14 Then
                    lBlankItemRows = 10 - x
                    For i = 1 To lBlankItemRows
                        lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
                        lPrintText = lPrintText & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
                        lPrintText = lPrintText & "</tr>"
                    Next
                End If
            End If

            ' The header-level test remarks go in a fixed 31-high row, encoded so their text
            ' cannot break the markup.
            lPrintText = lPrintText & "<tr height='31'>"
            lPrintText = lPrintText & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'> " & System.Net.WebUtility.HtmlEncode(lLabRemarks) & " </td>"
            lPrintText = lPrintText & "</tr>"

            ' Two dotted spacer rows leave room above the signature line.
            lPrintText = lPrintText & "<tr height='" & lRowHeight & "'>"
            lPrintText = lPrintText & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
            lPrintText = lPrintText & "</tr>"
            lPrintText = lPrintText & "<tr height='31'>"
            lPrintText = lPrintText & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
            lPrintText = lPrintText & "</tr>"



            ' Three two-column cells fill the six columns of the nested table with the signature
            ' captions.
            lPrintText = lPrintText & "<tr bgcolor='Grey' height='31'>"
            lPrintText = lPrintText & "<td colspan='2' style=" & lRowBgClrBlack & "> Auth. Sign.</td>"
            lPrintText = lPrintText & "<td colspan='2' style=" & lRowBgClrBlack & "> Patient/Attendant Sign</td>"
            lPrintText = lPrintText & "<td colspan='2' style=" & lRowBgClrBlack & "> Prepared By</td>"
            lPrintText = lPrintText & "</tr>"

            lPrintText = lPrintText & "<tr height='31'>"
            lPrintText = lPrintText & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='center'>***************Report Ends Here***************</td>"
            lPrintText = lPrintText & "</tr>"

            ' Closing order matters: nested table, then the outer cell and row, then the outer
            ' table, matching how they were opened.
            lPrintText = lPrintText & "</table>"
            lPrintText = lPrintText & "</td>"
            lPrintText = lPrintText & "</tr>"
            lPrintText = lPrintText & "</table>"

            ' folderPath and lFileName are module-level, so this call overwrites whatever they
            ' held. The folder is created if missing so the PDF writes below do not fail.
            folderPath = lImgFolderPath
            If (Not System.IO.Directory.Exists(folderPath)) Then
                System.IO.Directory.CreateDirectory(folderPath)
            End If

            ' The intermediate and final PDFs get separate random numbers in their names, so
            ' repeated reports do not reuse the same file names.
            lFileName = folderPath & "OPFBILL" & objFun.GetRandomNumber() & ".pdf"
            targetPDF = folderPath & "FinalOPFBILL" & objFun.GetRandomNumber() & ".pdf"

            ' The HTML is rendered to the intermediate PDF at lFileName, with the id passed as
            ' text.
            GenerateXmlFromStr(lPrintText, CStr(pReceiptid), lFileName, 0)
            ' The intermediate PDF and the logo path produce the final file at targetPDF, and the
            ' direct-print flag goes along as a number.
            PdfStampWithNewFile(lLogoPath, lFileName, targetPDF, Val(pDirectPrint))
        End If
    End Sub

End Module
