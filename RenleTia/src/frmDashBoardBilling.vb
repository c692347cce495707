' Builds a hospital billing dashboard. On load it fits itself into frmMain, then runs a series of
' MySQL queries through objFun to fill two per-date charts, six count-and-amount buttons and a
' grid of today's receipts split by payment mode. Each summary button opens a matching list form
' modally, after setting lFromDate and lToDate. A separate path, ShowItemsbyGroup, lays out
' colored buttons in pnlItems, sized with RoundToUpper and given the image path that GetAppPath
' stores in lTmpPath. Clicks on those buttons go to ClickButton.
Imports MySql.Data.MySqlClient
Public Class frmDashBoardBilling

    ''' <summary>
    ''' ShowItemsbyGroup resizes this array with ReDim and fills it, and the array's upper bound
    ''' drives the layout loop.
    ''' </summary>
    Dim btnArrayItm(3) As Button
    Dim ltmpButtonWidth As Long
    Dim lNextPostion As Long
    Dim lRowCntr As Long = 0

    ''' <summary>
    ''' Sets the number of buttons in each color band. FirstCtr through frthctr hold its multiples
    ''' as the band limits.
    ''' </summary>
    Dim lClrCntr As Long
    Dim lTotalRecord As Long
    ''' <summary>
    ''' Sets the number of rows the panel height is divided among. It is lTotalRecord / 6, rounded
    ''' up.
    ''' </summary>
    Dim lNoOfItemsRows As Long

    Dim FirstCtr As Long
    Dim SecondCtr As Long
    Dim Thrdctr As Long
    Dim frthctr As Long
    ''' <summary>
    ''' Holds the full image path, written by GetAppPath and read by Image.FromFile for every item
    ''' button.
    ''' </summary>
    Dim lTmpPath As String

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Me.Close()
    End Sub
    Private Sub ShowItemsbyGroup(ByVal pLocationId)
        lImgFolderPath = ".\Imgs\edit.png"
        ' Clearing first means a repeat call replaces the earlier buttons instead of stacking new
        ' ones on top of them.
        pnlItems.Controls.Clear()

        Dim pSql As Object

        Dim lRs As DataTable
        Dim j As Integer
        Dim lLeft As Integer
        Dim lTop As Integer
        Dim lCount As Long
        Dim lBtnRowCount As Long
        Dim lRowHeight As Long
        Dim lTempRecCount As Long
        Dim lRecCount As Long
        Dim i As Integer

        ' Val turns the id into a number, so non-numeric text gives 0 and only a number reaches
        ' the SQL text.
        pSql = "Select ITEMID, ITEMNAME,ItemRate " & _
                " From ITEMSMASTER " & _
                " WHERE GROUPID=" & Val(pLocationId) & _
                " Order by ITEMNAME"


        lLeft = 0
        lTop = 0
        lCount = 0
        lBtnRowCount = 0

        lClrCntr = 6
        lTotalRecord = 6
        ' Six buttons at six per row gives 6 / 6 = 1.0, which RoundToUpper leaves at 1, so there
        ' is a single row of full panel height.
        lNoOfItemsRows = RoundToUpper(lTotalRecord / 6)

        FirstCtr = lClrCntr
        SecondCtr = lClrCntr * 2
        Thrdctr = lClrCntr * 3
        frthctr = lClrCntr * 4

        ' ReDim with bound 6 gives seven slots, 0 to 6. The fill loop sets 0 to 5 and the layout
        ' loop stops at UBound - 1 = 5, so both loops touch the same six buttons.
        ReDim btnArrayItm(lTotalRecord)


        For i = 0 To lTotalRecord - 1
            btnArrayItm(i) = New Button
            btnArrayItm(i).Text = i
            btnArrayItm(i).Name = i
            ' Image.FromFile throws unless lTmpPath names a readable image, so GetAppPath has to
            ' set it first.
            btnArrayItm(i).Image = Image.FromFile(lTmpPath)
            ' Each band limit is compared plus one. With lClrCntr = 6, indexes 0 to 7 get the
            ' first color, 8 to 13 the second and 14 to 19 the third, so all six buttons here fall
            ' in the first band.
            If i <= lClrCntr + 1 Then
                btnArrayItm(i).BackColor = System.Drawing.Color.FromArgb(7, 90, 132)
                btnArrayItm(i).ForeColor = Color.White
            ElseIf i <= SecondCtr + 1 Then
                btnArrayItm(i).BackColor = System.Drawing.Color.FromArgb(89, 196, 197)
                btnArrayItm(i).ForeColor = Color.White
            ElseIf i <= Thrdctr + 1 Then
                btnArrayItm(i).BackColor = System.Drawing.Color.FromArgb(248, 198, 103)
                btnArrayItm(i).ForeColor = Color.White

            End If

        Next

        j = 0
        lCount = 0
        lBtnRowCount = 0

        ' Places the buttons left to right. lCount tracks the running width of the current row,
        ' and j follows i as the index.
        For i = 0 To UBound(btnArrayItm) - 1


            With btnArrayItm(j)
                .Tag = j + 1
                ' Each button is a sixth of the panel wide, so six fit per row. The Double
                ' quotient is rounded when it is stored in the Integer property.
                .Width = pnlItems.Width / 6
                .Height = (pnlItems.Height / lNoOfItemsRows) - 1
                .Font = New Font("Segoe UI Semibold", 10)
                .FlatStyle = FlatStyle.Flat
                lCount = lCount + .Width
            End With


            ' The row wraps once the running width passes the panel. With a 600-pixel panel and
            ' 100-pixel buttons, the sixth button brings lCount to exactly 600, which does not
            ' wrap, so a seventh would be the first to drop a row and restart lCount at its own
            ' width.
            If pnlItems.Width < lCount Then
                lRowHeight = lRowHeight + btnArrayItm(j).Height
                lBtnRowCount = lBtnRowCount + 1
                lLeft = 0
                ' Top is the row number times the button height, so row 1 begins one height down.
                lTop = btnArrayItm(j).Height * lBtnRowCount
                lCount = btnArrayItm(j).Width
            End If

            btnArrayItm(j).Left = lLeft
            btnArrayItm(j).Top = lTop

            pnlItems.Controls.Add(btnArrayItm(j))
            lLeft = lLeft + btnArrayItm(j).Width

            ' All buttons share one handler, and the sender tells which one was clicked.
            AddHandler btnArrayItm(j).Click, AddressOf ClickButton

            j = j + 1
        Next i


    End Sub


    ''' <summary>
    ''' Builds the image path from the startup folder, removing bin\debug or bin\release so the
    ''' imgs\btn folder is looked up beside the project rather than inside the build output.
    ''' </summary>
    Private Function GetAppPath() As String

        ' Lowercasing first lets both Replace calls match whatever the case of those folder names.
        lTmpPath = Application.StartupPath.ToLower.Replace("\bin\debug", "").Replace("\bin\release", "")
        lTmpPath = lTmpPath & "\imgs\btn\" & "edit.png"

    End Function
    ''' <summary>
    ''' Besides the item buttons wired in ShowItemsbyGroup, it also handles Me.Click, so a click on
    ''' the form itself reaches here too.
    ''' </summary>
    Public Sub ClickButton(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        On Error Resume Next
        Dim Btn As System.Windows.Forms.Button
        Btn = sender

        ' Text and Name both hold the button's index, so the message shows that number twice.
        MessageBox.Show("You clicked character [" & Btn.Text & " " & Btn.Name & " ]")
    End Sub
    ''' <summary>
    ''' Trims a positive amount to two decimals, then rounds it up to the next whole number. Whole
    ''' values come back unchanged.
    ''' </summary>
    Function RoundToUpper(ByVal pAmt) As Object
        Dim lDiff As Double

        pAmt = Math.Round(pAmt, 2)
        ' lDiff is the nearest whole number minus the amount. For 2.7 it is 0.3, so the amount
        ' rounds to 3. For 2.3 it is -0.3, so 1 + (-0.3) = 0.7 is added to reach 3.0. For 2.5,
        ' Math.Round gives 2 (round to even), so lDiff is -0.5 and 0.5 is added to reach 3.
        lDiff = Math.Round(Math.Round(pAmt) - pAmt, 2)
        If lDiff = 0 Then
        ElseIf lDiff > 0 Then
            pAmt = Math.Round(pAmt, 0)
        ElseIf lDiff < 0.5 Then
            pAmt = pAmt + (1 + lDiff)
        End If

        Return pAmt

    End Function

    ''' <summary>
    ''' Sizing runs first, and fillChart then reads DataGridView1.Width to set the column widths.
    ''' </summary>
    Private Sub frmDashBoardBilling_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        setcontrol()
        Call fillChart()

    End Sub
    Private Sub fillChart()
        Dim pSql As String

        Dim mRs As DataTable

        '------------------------REGISTRATION---------
        pSql = "SELECT DATE_FORMAT(regdate,'%d-%m-%Y') as RDate,COUNT(*) AS cnt FROM registration"

        ' Produces one chart point per distinct regdate, labelled as day-month-year text and
        ' plotted against the row count.
        pSql = pSql & " GROUP BY regdate"
        mRs = objFun.GetDataTable(pSql)
        If mRs.Rows.Count > 0 Then
            For i = 0 To mRs.Rows.Count - 1
                ' Each chart has to define a series named "IPD", because both charts write to that
                ' name.
                ChrtReg.Series("IPD").Points.AddXY(mRs.Rows(i).Item("RDate"), mRs.Rows(i).Item("cnt"))

            Next i
        End If
        mRs = Nothing
        '------------------------IPD FILL --------------------
        pSql = "SELECT DATE_FORMAT(ipddate,'%d-%m-%Y') as RDate,COUNT(*) AS cnt FROM ipdheader"
        pSql = pSql & " GROUP BY ipddate"
        mRs = objFun.GetDataTable(pSql)
        If mRs.Rows.Count > 0 Then
            For i = 0 To mRs.Rows.Count - 1
                ChrtIPD.Series("IPD").Points.AddXY(mRs.Rows(i).Item("RDate"), mRs.Rows(i).Item("cnt"))

            Next i
        End If
        mRs = Nothing
        '------------------------------------- Registration
        mRs = Nothing
        pSql = "SELECT COUNT(*) as cnt,SUM(regPaidAmt) AS pamt FROM registration"
        ' Both sides format the date as a four-digit year with two-digit month and day, so day 5
        ' of month 3 reads .../03/05 on each side and only today's rows match.
        pSql = pSql & " WHERE DATE_FORMAT(regdate,'%Y/%m/%d')     ='" & Now.Date.ToString("yyyy/MM/dd") & "'"
        mRs = objFun.GetDataTable(pSql)
        ' An aggregate with no GROUP BY returns one row even when nothing matches, so this test
        ' passes whenever the query runs. In that case the count is 0 and SUM is NULL.
        If mRs.Rows.Count > 0 Then
            cmdRegd.Text = mRs.Rows(0).Item("cnt") & " / " & mRs.Rows(0).Item("pamt")

        End If

        mRs = Nothing
        pSql = "SELECT COUNT(*) as cnt,SUM(regPaidAmt) AS pamt FROM registration"
        ' Matching the year as well as the month excludes the same month in earlier years.
        pSql = pSql & " WHERE Month(regdate) =" & Month(Now.Date) & " AND Year(regdate) =" & Year(Now.Date)

        mRs = objFun.GetDataTable(pSql)
        If mRs.Rows.Count > 0 Then
            ' The sum passes through objFun.CheckNullSetValue with "N", and then objFun.FCurrency
            ' formats it for the caption.
            cmdregM.Text = mRs.Rows(0).Item("cnt") & " / " & objFun.FCurrency(objFun.CheckNullSetValue(mRs.Rows(0).Item("pamt"), "N"))

        End If
        '------------------------------------------OPD-----------------------------
        mRs = Nothing
        pSql = "SELECT COUNT(*) as cnt,SUM(PaidAmt) AS pamt FROM opdheader "
        pSql = pSql & " WHERE DATE_FORMAT(opddate,'%Y/%m/%d')     ='" & Now.Date.ToString("yyyy/MM/dd") & "'"

        mRs = objFun.GetDataTable(pSql)
        If mRs.Rows.Count > 0 Then
            cmdOPDD.Text = mRs.Rows(0).Item("cnt") & " / " & objFun.FCurrency(objFun.CheckNullSetValue(mRs.Rows(0).Item("pamt"), "N"))

        End If

        mRs = Nothing
        pSql = "SELECT COUNT(*) as cnt,SUM(PaidAmt) AS pamt FROM opdheader"
        pSql = pSql & " WHERE Month(opddate) =" & Month(Now.Date) & " AND Year(opddate) =" & Year(Now.Date)

        mRs = objFun.GetDataTable(pSql)
        If mRs.Rows.Count > 0 Then
            cmdOPDM.Text = mRs.Rows(0).Item("cnt") & " / " & objFun.FCurrency(objFun.CheckNullSetValue(mRs.Rows(0).Item("pamt"), "N"))

        End If
        mRs = Nothing

        '-----------------------------IPD ||||||||||||||||||||

        mRs = Nothing
        mRs = Nothing

        pSql = "SELECT COUNT(*) as cnt,SUM(ipdAmt) AS pamt FROM ipdheader "
        ' The discharge figures have no date filter. The 'Y' rows sum ipdAmt, while the 'N' query
        ' below sums PaidAmt.
        pSql = pSql & " WHERE DischargeFlag='Y'  "

        mRs = objFun.GetDataTable(pSql)
        If mRs.Rows.Count > 0 Then
            cmdIPDDsrgD.Text = mRs.Rows(0).Item("cnt") & " / " & objFun.FCurrency(objFun.CheckNullSetValue(mRs.Rows(0).Item("pamt"), "N"))

        End If

        mRs = Nothing
        pSql = "SELECT COUNT(*) as cnt,SUM(PaidAmt) AS pamt FROM ipdheader"
        pSql = pSql & " WHERE DischargeFlag='N'"

        mRs = objFun.GetDataTable(pSql)
        If mRs.Rows.Count > 0 Then
            cmdIPDDsrgM.Text = mRs.Rows(0).Item("cnt") & " / " & objFun.FCurrency(objFun.CheckNullSetValue(mRs.Rows(0).Item("pamt"), "N"))

        End If

        mRs = Nothing
        '------------------------------DashBoard------------------

        pSql = " SELECT * FROM ( "
        ' Three blocks total today's receipts per Transname: ID 1 for registration, 2 for OPD and
        ' 3 for IPD. The outer ORDER BY A.ID keeps that block order.
        pSql = pSql & "  SELECT  1 AS ID  ,  DATE_FORMAT(ReceiptDate,'%d-%m-%Y') AS TDATE,Transname as Dept, "
        ' The payment mode id decides which column PAIDAMOUNT goes into: 1 is Cash, 2 and 3 are
        ' both Card, 4 is PayTm and 5 is Bank. Any other id counts in none of them.
        pSql = pSql & "  SUM(IF(m.pytmodeid=1,PAIDAMOUNT,0)) AS Cash,SUM(IF((m.pytmodeid=2 OR m.pytmodeid=3),PAIDAMOUNT,0)) AS Card,"
        pSql = pSql & "  SUM(IF(m.pytmodeid=4,PAIDAMOUNT,0)) AS PayTm,SUM(IF(m.pytmodeid=5,PAIDAMOUNT,0)) AS Bank"
        pSql = pSql & "  FROM paymentdetail p,paymentmode m,Usermaster U,Registration R,"
        pSql = pSql & "  PatientMaster PM WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID AND p.userid=u.userid  "
        ' A receipt joins its header by TRANSID and branch, and the header joins the patient by
        ' patient id and branch, so this block holds only receipts tied to a registration.
        pSql = pSql & "  AND R.REGID=P.TRANSID AND R.BRANCHID=P.BRANCHID AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID "
        pSql = pSql & "  AND DATE_FORMAT(ReceiptDate,'%Y/%m/%d')='" & Now.Date.ToString("yyyy/MM/dd") & "'   "

        pSql = pSql & "  GROUP BY Transname,ReceiptDate "
        pSql = pSql & "  UNION ALL"
        pSql = pSql & "  SELECT  2 AS ID  , DATE_FORMAT(ReceiptDate,'%d-%m-%Y') AS TDATE, Transname  as Dept, SUM(IF(m.pytmodeid=1,PAIDAMOUNT,0)) AS Cash,SUM(IF((m.pytmodeid=2 OR m.pytmodeid=3),PAIDAMOUNT,0)) AS Card,"

        pSql = pSql & "  SUM(IF(m.pytmodeid=4,PAIDAMOUNT,0)) AS PayTm,SUM(IF(m.pytmodeid=5,PAIDAMOUNT,0)) AS Bank "
        pSql = pSql & "  FROM paymentdetail p,paymentmode m,Usermaster U,opdheader R,PatientMaster PM "
        pSql = pSql & "  WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID AND p.userid=u.userid  AND R.OPDID=P.TRANSID "
        pSql = pSql & "  AND R.BRANCHID=P.BRANCHID"
        pSql = pSql & "  AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID "
        pSql = pSql & "  AND DATE_FORMAT(ReceiptDate,'%Y/%m/%d')='" & Now.Date.ToString("yyyy/MM/dd") & "'   "
        pSql = pSql & "  GROUP BY Transname,ReceiptDate "
        pSql = pSql & "  UNION ALL"
        pSql = pSql & "  SELECT 3 AS ID  ,  DATE_FORMAT(ReceiptDate,'%d-%m-%Y') AS TDATE,Transname  as Dept,    SUM(IF(m.pytmodeid=1,PAIDAMOUNT,0)) AS Cash,SUM(IF((m.pytmodeid=2 OR m.pytmodeid=3),PAIDAMOUNT,0)) AS Card,"
        pSql = pSql & "  SUM(IF(m.pytmodeid=4,PAIDAMOUNT,0)) AS PayTm,SUM(IF(m.pytmodeid=5,PAIDAMOUNT,0)) AS Bank"
        pSql = pSql & "  FROM paymentdetail p,paymentmode m,Usermaster U,Ipdheader R,PatientMaster PM "
        pSql = pSql & "  WHERE p.`PAYMENTMODEID`=m.`PYTMODEID` AND p.branchid=m.BRANCHID AND p.userid=u.userid  "
        pSql = pSql & "  AND R.IPDID=P.TRANSID AND R.BRANCHID=P.BRANCHID AND R.PATIENTID=PM.PATIENTID AND R.BRANCHID=PM.BRANCHID "
        pSql = pSql & "  AND DATE_FORMAT(ReceiptDate,'%Y/%m/%d')='" & Now.Date.ToString("yyyy/MM/dd") & "'   "
        ' This block also groups by the mode's PYTTYPE, so one Transname can give several IPD
        ' rows, one per payment type.
        pSql = pSql & "  GROUP BY Transname, m.`PYTTYPE` ,ReceiptDate "

        pSql = pSql & " ) a"
        pSql = pSql & "  ORDER BY A.ID"
        objFun.FillGridView(pSql, DataGridView1, 0)
        ' The columns follow the SELECT order: ID, TDATE, Dept, Cash, Card, PayTm, Bank. Hiding ID
        ' and TDATE leaves Dept and the four amounts.
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).Visible = False
        ' Four columns at 20% and Bank at 17% use 97% of the grid width.
        DataGridView1.Columns(2).Width = (DataGridView1.Width * 20) / 100
        DataGridView1.Columns(3).Width = (DataGridView1.Width * 20) / 100
        DataGridView1.Columns(4).Width = (DataGridView1.Width * 20) / 100
        DataGridView1.Columns(5).Width = (DataGridView1.Width * 20) / 100
        DataGridView1.Columns(6).Width = (DataGridView1.Width * 17) / 100
    End Sub
    Private Sub SetRegParam()

    End Sub
    Private Sub setcontrol()
        ' If any frmMain lookup fails, the remaining lines still run.
        On Error Resume Next

        ' Fits the form into the frmMain area to the right of Panel1 and below its PanelHeader.
        Me.Width = frmMain.Width - frmMain.Panel1.Width
        Me.Left = frmMain.Panel1.Width
        Me.Top = frmMain.PanelHeader.Height
        ' Panel3 takes half of Panel2's width and Panel4 matches it, so the two get equal halves.
        Panel3.Width = Panel2.Width / 2
        Panel4.Width = Panel3.Width

    End Sub

    Private Sub ChrtIPD_Click(sender As Object, e As EventArgs) Handles ChrtIPD.Click

    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub cmdIPDDsrgM_Click(sender As Object, e As EventArgs) Handles cmdIPDDsrgM.Click
        ' The list opens modally, so the dashboard waits until it closes.
        frmIPDPatientList.ShowDialog()
    End Sub

    Private Sub Label7_Click(sender As Object, e As EventArgs) Handles Label7.Click

    End Sub

    Private Sub cmdIPDDsrgD_Click(sender As Object, e As EventArgs) Handles cmdIPDDsrgD.Click
        frmIPDDischargedPatients.ShowDialog()

    End Sub

    Private Sub cmdregM_Click(sender As Object, e As EventArgs) Handles cmdregM.Click
        Dim obj As New frmRegList
        obj.lCalledFromDashboard = 1
        ' Month view covers the first day of the current month through today. MakeMonthFirstDate
        ' gives that day as 01/M/yyyy text, which is read by that pattern rather than by the
        ' machine's date format.
        lFromDate = Date.ParseExact(objFun.MakeMonthFirstDate(Now.Date), "dd/M/yyyy", Globalization.CultureInfo.InvariantCulture)
        ' The month range runs from the parsed first day to today.
        lToDate = Now.Date

        obj.dtpkFrom.Value = lFromDate
        obj.dtpkFrom.Value = Now.Date

        obj.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so Dispose releases it
        ' here.
        obj.Dispose()
    End Sub

    Private Sub cmdRegd_Click(sender As Object, e As EventArgs) Handles cmdRegd.Click
        Dim obj As New frmRegList
        obj.lCalledFromDashboard = 1
        ' For the day view, both ends of the range are today.
        lFromDate = Now.Date
        lToDate = Now.Date
        obj.dtpkFrom.Value = lFromDate
        obj.dtpkFrom.Value = Now.Date
        obj.ShowDialog()
        obj.Dispose()

    End Sub

    Private Sub cmdOPDD_Click(sender As Object, e As EventArgs) Handles cmdOPDD.Click
        Dim obj As New frmOPDBillList
        obj.lCalledFromDashboard = 1
        lFromDate = Now.Date
        lToDate = Now.Date
        obj.dtpkFrom.Value = lFromDate
        obj.dtpkFrom.Value = Now.Date
        obj.ShowDialog()
        obj.Dispose()

    End Sub

    Private Sub cmdOPDM_Click(sender As Object, e As EventArgs) Handles cmdOPDM.Click
        Dim obj As New frmOPDBillList

        obj.lCalledFromDashboard = 1
        ' Uses the same month-to-date range as cmdregM_Click, applied to the OPD bill list.
        lFromDate = Date.ParseExact(objFun.MakeMonthFirstDate(Now.Date), "dd/M/yyyy", Globalization.CultureInfo.InvariantCulture)
        lToDate = Now.Date

        obj.dtpkFrom.Value = lFromDate
        obj.dtpkFrom.Value = Now.Date

        obj.ShowDialog()
        obj.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the discharged-patient list for the month to date. It has no Handles clause, so it
    ''' runs only if attached with AddHandler.
    ''' </summary>
    Private Sub cmdIPDD_Click(sender As Object, e As EventArgs)
        Dim obj As New frmIPDDischargedPatients
        obj.lCalledFromDashboard = 1
        lFromDate = objFun.MakeMonthFirstDate(Now.Date)
        lToDate = Now.Date

        obj.dtpkFrom.Value = lFromDate
        obj.dtpkFrom.Value = Now.Date
        obj.ShowDialog()
        obj.Dispose()
    End Sub
End Class
