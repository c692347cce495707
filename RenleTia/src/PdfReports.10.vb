' Builds report output in two forms. GenPdfWithImg writes a one-column A4 PDF table holding the
' logo image at two scales followed by the passed text, then opens the file, using ImageCell and
' PhraseCell to build the cells. GetDrList and GetHeaderHtmlForPdf return HTML fragments instead.
' GetDrList reads active consultants grouped under their specialities. GetHeaderHtmlForPdf reads
' the module-level letterhead settings and also sets the shared lRowHeight.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Data
Imports MySql.Data.MySqlClient
Imports iTextSharp
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports iTextSharp.text.html

Partial Module PdfReports
    ''' <summary>
    ''' Each call writes to the same fixed file, and FileMode.Create truncates it, so any earlier
    ''' report is overwritten.
    ''' </summary>
    Sub GenPdfWithImg(pString As String)
        Dim myPath As String = "d:\PDFs\"
        Dim bExists As Boolean = System.IO.Directory.Exists(myPath)
        If Not bExists Then
            System.IO.Directory.CreateDirectory(myPath)
        End If

        Dim fileName As String = String.Concat(myPath, "OPD122.pdf")
        Dim strImagePath As String = " D:\Clinic\cliniclogo.png"
        Dim strWatermarkPath As String = lWaterMarkPath

        ' The margins are, in points, left 10, right 25, top 20 and bottom 10.
        Dim doc As New Document(PageSize.A4, 10, 25, 20, 10)
        Using fs As New FileStream(fileName, FileMode.Create)
            Dim writer As PdfWriter = PdfWriter.GetInstance(doc, fs)
            Dim phrase As Phrase = Nothing
            Dim cell As PdfPCell = Nothing
            Dim table As PdfPTable = Nothing
            Dim color As System.Drawing.Color = Nothing

            doc.Open()

            table = New PdfPTable(1)
            ' A4 is 595 points wide, so the table width is 595 - 10 - 25 = 560 points.
            table.TotalWidth = doc.PageSize.Width - doc.LeftMargin - doc.RightMargin
            table.DefaultCell.Border = 3
            ' LockedWidth makes the table use the fixed TotalWidth, the page width inside the margins.
            table.LockedWidth = True
            table.SetWidths(New Single(0) {1.0F})

            ' The same image is added twice, first at 50% of its natural size and then at 18%.
            cell = ImageCell(strImagePath, 50.0F, PdfPCell.ALIGN_CENTER)
            cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
            cell.Colspan = 1
            table.AddCell(cell)

            cell = ImageCell(strImagePath, 18.0F, PdfPCell.ALIGN_CENTER)
            cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
            cell.Colspan = 1
            table.AddCell(cell)


            phrase = New Phrase()
            phrase.Add(New Chunk(pString.ToString))

            cell = PhraseCell(phrase, PdfPCell.ALIGN_CENTER)
            cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
            cell.Colspan = 8
            table.AddCell(cell)

            doc.Add(table)
            ' The document is closed before it is opened in the default viewer, so the viewer gets
            ' a finished file.
            doc.Close()
            Process.Start(fileName)
        End Using

    End Sub
    Function GetDrList() As String
        Dim s As String
        Dim i As Integer
        Dim sql As String
        Dim S_Spl As Long
        Dim dt01 As DataTable
        sql = "Select S.SPLID, PREFIX,SPLNAME, ConsultantName,DrSpl1,DrSpl2  From ConsultantMaster C,SpecialityMaster S"
        sql &= " Where C.CONSULTANTSPECIALITY=S.Splid and C.Branchid=S.Branchid  AND C.NOTINUSE=0 "
        sql &= " Order by s.DispOrder,c.DispOrder"
        dt01 = objFun.GetDataTable(sql)

        If dt01.Rows.Count > 0 Then
            For i = 0 To dt01.Rows.Count - 1
                ' The query orders rows by speciality display order. S_Spl starts at 0 and holds
                ' the previous row's SplID, so a bold speciality heading is written whenever the
                ' SplID changes.
                If S_Spl = 0 Or S_Spl <> dt01.Rows(i).Item("SplID") Then
                    S_Spl = dt01.Rows(i).Item("SplID")
                    s &= "<br /><b>&nbsp;&nbsp;&nbsp;&nbsp;" & dt01.Rows(i).Item("SPLNAME") & "</b><br />"
                End If
                s &= vbNewLine
                s &= "&nbsp;&nbsp;&nbsp;&nbsp;" & dt01.Rows(i).Item("Prefix") & "-" & dt01.Rows(i).Item("ConsultantName") & "<br />"
                ' Each extra speciality line is added only when its text is longer than two
                ' characters, so shorter values are dropped.
                If Len(objFun.CheckNullSetValue(dt01.Rows(i).Item("DrSpl1"), "S")) > 2 Then
                    s &= "&nbsp;&nbsp;&nbsp;&nbsp;" & objFun.CheckNullSetValue(dt01.Rows(i).Item("DrSpl1"), "S") & "<br />"
                End If

                If Len(objFun.CheckNullSetValue(dt01.Rows(i).Item("DrSpl2"), "S")) > 2 Then
                    s &= "&nbsp;&nbsp;&nbsp;&nbsp;" & objFun.CheckNullSetValue(dt01.Rows(i).Item("DrSpl2"), "S") & "<br />"
                End If
            Next
        End If
        ' If the query returns no rows, s is never assigned and the function returns Nothing.
        Return s
    End Function

    Function PhraseCell(phrase As Phrase, align As Integer) As PdfPCell
        Dim cell As New PdfPCell(phrase)
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.HorizontalAlignment = align
        cell.PaddingBottom = 4.0F
        cell.PaddingTop = 4.0F
        Return cell
    End Function

    Function ImageCell(ByVal path As String, ByVal scale As Single, align As Integer) As PdfPCell
        Dim image As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(path)
        ' ScalePercent is relative to the image's natural size; for example, 50 halves both width
        ' and height.
        image.ScalePercent(scale)
        Dim cell As New PdfPCell(image)
        cell.VerticalAlignment = PdfPCell.ALIGN_MIDDLE
        cell.HorizontalAlignment = align
        cell.PaddingBottom = 0.0F
        cell.PaddingTop = 1.0F
        Return cell
    End Function

    Function GetHeaderHtmlForPdf(ByVal pReportName As String) As String
        Dim s As String = ""
        ' Every call resets the shared lRowHeight to 21, whether or not any rows are built.
        lRowHeight = 21
        ' When lPrintonLetterHead is 0 or less, the result is an empty string.
        If lPrintonLetterHead > 0 Then
            s = "<table width='100%' cellpadding='0' cellspacing='0' border='0'>"
            ' The loop writes one more row than lPrintNoOfBlankLineHdr. For example, 3 gives 4
            ' rows of 21 each, 84 in total, and each row holds a single dot.
            For i As Integer = 1 To lPrintNoOfBlankLineHdr + 1
                s &= "<tr height='" & lRowHeight & "'>"
                s &= "<td colspan='4' style='color: black;font-family:Century Gothic;font-size: 10pt;border: 0px solid'>"
                s &= "."
                s &= "</td>"
                s &= "</tr>"
            Next
            s &= "</table>"
        End If
        Return s
    End Function
End Module
