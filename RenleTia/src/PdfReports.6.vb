' Renders the printed result sheet for one inpatient lab order. A single joined query pulls the
' order header, each test result and its reference data, and the rows are written into one HTML
' string. That string is then handed on to be turned into a PDF and stamped into a second file.
' Layout reads module-level settings such as lPrintonLetterHead, lPrintNoOfBlankLineHdr,
' lRowHeight, lRowTitleHeight, lRowBgClrBlack and lOPDPrintHalfPage, plus lImgFolderPath and
' lLogoPath for output, so these must be set before the call. Header fields come from the first
' result row only, while the results table walks every row in query order; an order with no rows
' produces nothing, and any runtime error ends in a message box instead of reaching the caller.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Partial Module PdfReports
#Region " Print Auto Report As Per Records "
    ''' <summary>
    ''' pReceiptid is matched against the lab order's LabIpDID, not a payment receipt number;
    ''' pDirectPrint is only passed on to PdfStampWithNewFile.
    ''' </summary>
    Public Sub PrintHtmlIPDLABReport(ByVal pReceiptid As Long, ByVal pDirectPrint As Short)
        ' Holds the previous row's group. It starts at 0, so the first row always opens a group
        ' heading. A row whose LabGroupID is 0 leaves it at 0, which gives the next row a heading
        ' too.
        Dim llabgroupid As Long
        ' Any runtime error jumps to L0 at the end, which shows its message.
        On Error GoTo L0
        Dim lDtRcd As DataTable
        Dim i As Integer
        ' Set for each row when the result lies outside its normal bounds; it chooses a bold 9pt
        ' or a plain 8pt result cell.
        Dim lFlag As Boolean = False
        Dim Remarks, lQuery As String
        Dim lReportBody As String = ""
        ' The comma joins act as inner joins. A detail row with no match in any of these tables
        ' (consultant, panel, payment, unit, group, head, IPD header, patient) is left out of the
        ' report. The payment is the lab order's own (its LABID), not the IPD's other receipts.
        lQuery = " Select labsrno,labdate,L.ipdtime,concat_ws(' ', P.PREFIX,PatientName,P.ADDRESS1) as PName , P.AGEYRS,sex,LabHeadName,"
        lQuery = lQuery & " LabGroupDesc, d.actualvalues, LabUnitName,g.LabGroupID, "
        lQuery = lQuery & "  d.NORMALLOWERVALUE,D.NORMALUPPERVALUE, Concat(C.Prefix,' ',ConsultantName) as CName,  "
        lQuery = lQuery & "  d.NORMALVALUES,OLDRECEIPTNO,'' AS CARDNO,PANELNAME,TESTREMARKS,OH.OLDIPDNO AS OPDSRNO "
        lQuery = lQuery & "  from labIPDheader l,PatientMaster P,labIPDDetail D,"
        lQuery = lQuery & " LabGroupMaster G,Labheads H,LabUnitMaster U,IPDHEADER OH,"
        lQuery = lQuery & "  ConsultantMaster C,PANELMASTER PN,PAYMENTDETAIL N "
        lQuery = lQuery & "  Where L.labIpDid = d.labIpDid And L.branchid = d.branchid "
        lQuery = lQuery & " And L.Refdrid=C.ConsultantID and L.Branchid=C.Branchid "
        lQuery = lQuery & "  AND L.PANELID=PN.PANELID AND L.BRANCHID=PN.BRANCHID AND L.LABIPDID=N.LABID "
        lQuery = lQuery & " AND L.BRANCHID=N.BRANCHID AND L.IPDID=OH.IPDID AND L.BRANCHID=OH.BRANCHID "
        lQuery = lQuery & "  and l.PatientID=P.PatientID and L.Branchid=P.branchid "
        lQuery = lQuery & " And D.UnitID=U.LabUnitId and L.Branchid=U.Branchid "
        lQuery = lQuery & "  and d.Labheadid=H.LABHEADID and d.branchid=h.branchid "
        lQuery = lQuery & "  and H.LABGROUPID=g.LabGroupID and h.branchid=g.branchid "
        ' Val turns the id into a number before it is spliced into the SQL text. Ordering by group
        ' display order, then head display order, keeps each group's tests together when the
        ' groups' DispOrder values differ. The heading check in the loop depends on that.
        lQuery = lQuery & " and l.LabiPdID=" & Val(pReceiptid) & " Order by g.DispOrder, H.Disporder"
        lDtRcd = objFun.GetDataTable(lQuery)
        ' With no rows, nothing is built or written and the routine simply returns.
        If lDtRcd.Rows.Count > 0 Then
            ' Only the first row's remarks are used, printed once near the end of the report.
            Remarks = CStr(objFun.CheckNullSetValue(lDtRcd.Rows(0).Item("TestRemarks"), "S"))
            Dim lFinalReportName, normalvalues As String
            ' For pre-printed letterhead, rows each holding a dot replace the header image to
            ' reserve space. Their count is lPrintNoOfBlankLineHdr, and a value of 0 or less
            ' yields an empty table.
            If lPrintonLetterHead > 0 Then
                lReportBody = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                For i = 1 To lPrintNoOfBlankLineHdr
                    lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
                    lReportBody = lReportBody & "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>."
                    lReportBody = lReportBody & "</td>"
                    lReportBody = lReportBody & "</tr>"
                Next
                lReportBody = lReportBody & "</table>"
            Else
                ' Otherwise the header image is embedded with a relative path, which is passed
                ' through to GenerateXmlFromStr unchanged.
                lReportBody = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
                lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
                lReportBody = lReportBody & "<td colspan='4'>"
                lReportBody = lReportBody & "<img src='Imgs/ircchdrhmis.png' alt='' />"
                lReportBody = lReportBody & "</td>"
                lReportBody = lReportBody & "</tr>"
                lReportBody = lReportBody & "</table>"
            End If

            ' In the patient block, each row has five cells whose widths 2+18+40+20+20 add up to
            ' 100%, the first being an empty indent. The title row and the results cell below span
            ' all five.
            lReportBody = lReportBody & " <table width='100%' cellpadding='0' cellspacing='0' border='1'>"
            lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
            lReportBody = lReportBody & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lReportBody = lReportBody & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lReportBody = lReportBody & "Lab No."
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:5px'>"
            lReportBody = lReportBody & "" & lDtRcd.Rows(0).Item("labsrno") & ""
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lReportBody = lReportBody & "Date"
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Date and time are joined with a space using their default string conversion, so the
            ' shown format follows the values' types.
            lReportBody = lReportBody & "" & lDtRcd.Rows(0).Item("labdate") & " " & lDtRcd.Rows(0).Item("ipdtime") & ""
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "</tr>"

            lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
            lReportBody = lReportBody & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lReportBody = lReportBody & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lReportBody = lReportBody & "Patient Name & Address."
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' Only this field is HTML-encoded, so characters such as & or < in the name or address
            ' appear as text instead of being read as markup.
            lReportBody = lReportBody & "" & System.Net.WebUtility.HtmlEncode(Convert.ToString(lDtRcd.Rows(0).Item("PName"))) & ""
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lReportBody = lReportBody & "Gender / Age"
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lReportBody = lReportBody & "" & lDtRcd.Rows(0).Item("Sex") & "/" & lDtRcd.Rows(0).Item("AGEYRS") & ""
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "</tr>"

            lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
            lReportBody = lReportBody & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lReportBody = lReportBody & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'    >"
            lReportBody = lReportBody & "Consultant Name"
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lReportBody = lReportBody & "" & lDtRcd.Rows(0).Item("CName") & ""
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lReportBody = lReportBody & "Panel"
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lReportBody = lReportBody & "" & lDtRcd.Rows(0).Item("PanelName") & ""
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "</tr>"

            lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
            lReportBody = lReportBody & "<td width='2%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'></td>"
            lReportBody = lReportBody & "<td width='18%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid;padding:15px'  >"
            lReportBody = lReportBody & "Receipt No"
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='40%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lReportBody = lReportBody & "" & lDtRcd.Rows(0).Item("OLDRECEIPTNO") & ""
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            lReportBody = lReportBody & "Reg No."
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "<td width='20%' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
            ' OPDSRNO is the alias the query gives to the IPD header's OLDIPDNO, shown here as the
            ' registration number.
            lReportBody = lReportBody & "" & lDtRcd.Rows(0).Item("OPDSRNO") & ""
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "</tr>"

            lReportBody = lReportBody & "<tr height='" & lRowTitleHeight & "'>"
            lReportBody = lReportBody & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 1px solid' align='center' >"
            lReportBody = lReportBody & " IPD Lab Report"
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "</tr>"


            lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
            lReportBody = lReportBody & "<td colspan='5' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'  >"
            lReportBody = lReportBody & ""
            ' The results go in a nested six-column table inside one cell spanning the outer
            ' table.
            lReportBody = lReportBody & "<table  width='98%' cellpadding='0' cellspacing='0' align='center'>"

            lReportBody = lReportBody & "<tr   height='" & lRowHeight & "'>"
            ' lRowBgClrBlack is placed straight after style= with no quotes added, so its value
            ' has to be a complete attribute value, quotes included if it contains spaces.
            lReportBody = lReportBody & "<td  style=" & lRowBgClrBlack & " >#</td>"
            lReportBody = lReportBody & "<td  style=" & lRowBgClrBlack & ">Test Name</td>"
            lReportBody = lReportBody & "<td  style=" & lRowBgClrBlack & "> Result </td>"
            lReportBody = lReportBody & "<td  style=" & lRowBgClrBlack & "> Unit </td>"
            lReportBody = lReportBody & "<td  style=" & lRowBgClrBlack & "> Normal Values </td>"
            lReportBody = lReportBody & "<td  style=" & lRowBgClrBlack & "> Remarks </td>"
            lReportBody = lReportBody & "</tr>"

            For i = 0 To lDtRcd.Rows.Count - 1
                ' Flags a result below NORMALLOWERVALUE or above NORMALUPPERVALUE; a value equal
                ' to either bound counts as normal. With bounds 4 and 11, a result of 12 or 3 is
                ' bolded and 11 is not. The comparisons run on the raw column values, so their
                ' outcome depends on the columns' data types.
                If lDtRcd.Rows(i).Item("actualvalues") < lDtRcd.Rows(i).Item("NORMALLOWERVALUE") Then
                    lFlag = True
                Else
                    If lDtRcd.Rows(i).Item("actualvalues") > lDtRcd.Rows(i).Item("NORMALUPPERVALUE") Then
                        lFlag = True
                    Else
                        lFlag = False
                    End If
                End If

                ' A heading row with the group description is written whenever the group differs
                ' from the previous row's. Both branches then write the same test row. The #
                ' column uses i + 1, so numbering runs across the whole report rather than per
                ' group: groups A, A, B give heading A, 1, 2, heading B, 3.
                If llabgroupid = 0 Or llabgroupid <> lDtRcd.Rows(i).Item("LabGroupID") Then
                    llabgroupid = lDtRcd.Rows(i).Item("LabGroupID")
                    lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
                    lReportBody = lReportBody & "<td  colspan='6' style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'><b>" & lDtRcd.Rows(i).Item("LabGroupDesc") & "</b></td>"
                    lReportBody = lReportBody & "</tr>"

                    ' The range text joins the two bounds with a hyphen, so bounds 4 and 11 read
                    ' as 4-11.
                    normalvalues = lDtRcd.Rows(i).Item("NORMALLOWERVALUE") & "-" & lDtRcd.Rows(i).Item("NORMALUPPERVALUE")
                    lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & i + 1 & "</td>"
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lDtRcd.Rows(i).Item("LabHeadName") & "</td>"
                    If lFlag = True Then
                        lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid'><b>" & lDtRcd.Rows(i).Item("actualvalues") & "</b></td>"
                    Else
                        lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lDtRcd.Rows(i).Item("actualvalues") & "</td>"
                    End If
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lDtRcd.Rows(i).Item("LabUnitName") & "</td>"
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & normalvalues & "</td>"
                    ' The Remarks column shows the detail row's NORMALVALUES text, passed through
                    ' CheckNullSetValue to cope with nulls.
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & CStr(objFun.CheckNullSetValue(lDtRcd.Rows(i).Item("NormalValues"), "S")) & "</td>"
                    lReportBody = lReportBody & "</tr>"

                Else

                    ' This is the same test row as above without a heading, so any change to the
                    ' row layout has to be made in both branches.
                    normalvalues = lDtRcd.Rows(i).Item("NORMALLOWERVALUE") & "-" & lDtRcd.Rows(i).Item("NORMALUPPERVALUE")
                    lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & i + 1 & "</td>"
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lDtRcd.Rows(i).Item("LabHeadName") & "</td>"
                    If lFlag = True Then
                        lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid'><b>" & lDtRcd.Rows(i).Item("actualvalues") & "</b></td>"
                    Else
                        lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lDtRcd.Rows(i).Item("actualvalues") & "</td>"
                    End If
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & lDtRcd.Rows(i).Item("LabUnitName") & "</td>"
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & normalvalues & "</td>"
                    lReportBody = lReportBody & "<td style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>" & CStr(objFun.CheckNullSetValue(lDtRcd.Rows(i).Item("NormalValues"), "S")) & "</td>"
                    lReportBody = lReportBody & "</tr>"
                End If
            Next
            ' After the For loop, i holds the row count, since a For counter ends one past its
            ' last value. In half-page mode, fewer than 4 rows are padded up to 4, so one row gets
            ' three blank rows. i is then reused as the padding counter.
            If lOPDPrintHalfPage > 0 Then
                If i < 4 Then
                    lBlankItemRows = 4 - i
                    For i = 1 To lBlankItemRows
                        lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
                        lReportBody = lReportBody & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
                        lReportBody = lReportBody & "</tr>"
                    Next
                End If
            Else
                If i < 14 Then
                    ' Here the padding is 10 - i, so 3 rows get 7 blank rows. For 10 to 13 rows
                    ' the count is zero or negative and the loop does not run, and 14 or more rows
                    ' skip this block.
                    lBlankItemRows = 10 - i
                    For i = 1 To lBlankItemRows
                        lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
                        lReportBody = lReportBody & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
                        lReportBody = lReportBody & "</tr>"
                    Next
                End If
            End If
            ' The closing section holds a spacer, the order remarks (HTML-encoded), another
            ' spacer, three signature captions each spanning two of the six columns, and the end
            ' marker. After it come the tags closing the nested table, its cell, its row and the
            ' outer table.
            lReportBody = lReportBody & "<tr height='" & lRowHeight & "'>"
            lReportBody = lReportBody & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
            lReportBody = lReportBody & "</tr>"
            lReportBody = lReportBody & "<tr height='31'>"
            lReportBody = lReportBody & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'> " & System.Net.WebUtility.HtmlEncode(Remarks) & " </td>"
            lReportBody = lReportBody & "</tr>"
            lReportBody = lReportBody & "<tr height='31'>"
            lReportBody = lReportBody & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid'>.</td>"
            lReportBody = lReportBody & "</tr>"
            lReportBody = lReportBody & "<tr bgcolor='Grey' height='31'>"
            lReportBody = lReportBody & "<td colspan='2' style=" & lRowBgClrBlack & "> Auth. Sign.</td>"
            lReportBody = lReportBody & "<td colspan='2' style=" & lRowBgClrBlack & "> Patient/Attendant Sign</td>"
            lReportBody = lReportBody & "<td colspan='2' style=" & lRowBgClrBlack & "> Prepared By</td>"
            lReportBody = lReportBody & "</tr>"
            lReportBody = lReportBody & "<tr height='31'>"
            lReportBody = lReportBody & "<td colspan=6 style='color: black;font-family:Century Gothic;font-size: 8pt;border: 0px solid' align='center'>***************Report Ends Here***************</td>"
            lReportBody = lReportBody & "</tr>"
            lReportBody = lReportBody & "</table>"
            lReportBody = lReportBody & "</td>"
            lReportBody = lReportBody & "</tr>"
            lReportBody = lReportBody & "</table>"
            ' The output folder is created if missing. File names are appended directly to
            ' lImgFolderPath, so it needs a trailing path separator.
            folderPath = lImgFolderPath
            If (Not System.IO.Directory.Exists(folderPath)) Then
                System.IO.Directory.CreateDirectory(folderPath)
            End If
            ' Two names are built, one for the first PDF and one for the stamped result, each with
            ' its own call to GetRandomNumber.
            lFileName = folderPath & "OPFBILL" & objFun.GetRandomNumber & ".pdf"
            lFinalReportName = folderPath & "FinalOPFBILL" & objFun.GetRandomNumber & ".pdf"
            ' lFileName goes to GenerateXmlFromStr first and then to PdfStampWithNewFile with the
            ' logo path and lFinalReportName. The order id travels as text, and pDirectPrint is
            ' narrowed back to Short after Val.
            GenerateXmlFromStr(lReportBody, CStr(pReceiptid), lFileName, 0)
            PdfStampWithNewFile(lLogoPath, lFileName, lFinalReportName, CShort(Val(pDirectPrint)))
        End If
        ' Exit Sub keeps the normal path from falling into the error handler.
        Exit Sub
L0:
        ' An error ends here with only a message box. The caller is not told, and any file already
        ' written is left in place.
        MsgBox(Err.Description)
    End Sub
#End Region
End Module
