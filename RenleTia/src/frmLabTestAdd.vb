' Adds or edits one lab test in LabHeads, together with its interpretation, precaution and
' normal-value rows. On load, populatecombo fills the group, gender and unit combos. When frmId is
' 2, ShowRecord then reads the test with this id and its three child lists into the grids through
' the Fill helpers. The user adds grid rows with the picture-box buttons and removes them through
' each grid's trailing image column. SaveRecord checks the fields with Validata, then either
' deletes the stored rows for an edited id or takes a new id. It then inserts the head and one row
' per grid line, all scoped by Boid.
Imports MySql.Data.MySqlClient

Public Class frmLabTestAdd

    ''' <summary>
    ''' Shared SQL text buffer; ShowRecord and SaveRecord rebuild it before every query, so its
    ''' value between calls carries no meaning.
    ''' </summary>
    Dim StrSql As String
    Public lItemId As Long
    ''' <summary>
    ''' 1 means a new test and 2 means editing the test in id; the Load handler turns any value
    ''' other than 2 into 1, and SaveRecord branches on it.
    ''' </summary>
    Public frmId As Integer
    ''' <summary>
    ''' LabHeadID of the test: set by the caller for editing, or replaced by the next free id in
    ''' SaveRecord when frmId is 1. Every query and insert here keys on this field.
    ''' </summary>
    Public id As Long
    Dim cmd As MySqlCommand
    ''' <summary>
    ''' Loop counter shared by the loops in ShowRecord and SaveRecord.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' ServiceID of the linked billing service, filled by ShowRecord or by the search dialog in
    ''' txtServiceHead_KeyUp, and written into LabHeads on save.
    ''' </summary>
    Dim lServiceId As Long

    ''' <summary>
    ''' Column positions in the grids; the Nor values match the cell indexes SaveRecord reads from
    ''' tgNormalValues, e.g. cell 3 is the lower value and cell 7 the unit id.
    ''' </summary>
    Private Const Col_IntSrNo As Integer = 0
    Private Const Col_IntDesc As Integer = 1
    Private Const Col_PreSrNo As Integer = 0
    Private Const Col_PreDesc As Integer = 1
    Private Const Col_NorSrNo As Integer = 0
    Private Const Col_NorSex As Integer = 1
    Private Const Col_NorUnit As Integer = 2
    Private Const Col_NorLowerValue As Integer = 3
    Private Const Col_NorUpperValue As Integer = 4
    Private Const Col_NorRemarks As Integer = 5
    Private Const Col_NorGenderID As Integer = 6
    Private Const Col_NorUnitID As Integer = 7
    Private Const Col_NorResultType As Integer = 8

    Private Sub ShowRecord(ByVal pItemID As Long)

        ' Any failure jumps to L0, which shows the error text and leaves whatever fields were
        ' already filled.
        On Error GoTo L0

        StrSql = " Select LabHeadId,LabGroupDesc,LabHeadName,LabOPRate,LabIPDRate,"
        StrSql = StrSql & " L.LabGroupId,L.Notinuse,ServiceID,L.disporder"
        StrSql = StrSql & "  from LabHeads L,LabGroupMaster G "
        StrSql = StrSql & "  Where L.LabGroupID = G.LabGroupID And L.Branchid = G.Branchid "
        ' Filters on the id field; Val turns it into a plain number inside the SQL text.
        StrSql = StrSql & "  And L.LabHeadID=" & Val(id) & " "
        StrSql = StrSql & "  Order by  LabGroupDesc"

        Dim dtTemp As DataTable
        dtTemp = objFun.GetDataTable(StrSql)
        ' If no head row matches, the child grids stay empty and only the column widths are set
        ' below.
        If dtTemp.Rows.Count > 0 Then
            ' A Notinuse value above zero ticks the not-in-use box; zero leaves it clear.
            If objFun.CheckNullSetValue(dtTemp.Rows(0)("Notinuse").ToString, "N") > 0 Then
                ChkNotInUse.Checked = True
            Else
                ChkNotInUse.Checked = False
            End If
            lServiceId = objFun.CheckNullSetValue(dtTemp.Rows(0)("ServiceID").ToString, "N")
            ' The displayed service name is looked up separately in ServiceMaster by the stored
            ' ServiceID.
            txtServiceHead.Text = Trim(objFun.FindField("ServiceMaster", "ServiceName", "ServiceID", CStr(dtTemp.Rows(0)("ServiceID"))))
            txtServiceName.Text = objFun.CheckNullSetValue(dtTemp.Rows(0)("LabHeadName").ToString, "S")
            txtOPRate.Text = objFun.CheckNullSetValue(dtTemp.Rows(0)("LabOPRate").ToString, "N")
            txtIPDRate.Text = objFun.CheckNullSetValue(dtTemp.Rows(0)("LabIPDRate").ToString, "N")
            txtDispOrder.Text = objFun.CheckNullSetValue(dtTemp.Rows(0)("disporder").ToString, "N")
            ' Selecting by value works because Load runs populatecombo before ShowRecord, so
            ' tcDept already holds the LabGroupId values.
            tcDept.SelectedValue = objFun.CheckNullSetValue(dtTemp.Rows(0)("LabGroupId").ToString, "N")

            StrSql = " Select HeadID,InterpretationDesc From LabHeadInterpretations  "
            ' Child lists are filtered by the branch in Boid as well as by the head id.
            StrSql = StrSql & "   Where  Branchid=" & Boid & "  "
            StrSql = StrSql & "   And HeadID= " & Val(id) & " "

            dtTemp = objFun.GetDataTable(StrSql)
            If dtTemp.Rows.Count > 0 Then
                For i = 0 To dtTemp.Rows.Count - 1
                    ' The first argument is ignored by the Fill helpers, which number rows
                    ' themselves from the grid's row count.
                    FillInterPretations(0, dtTemp.Rows(i)("InterpretationDesc"), id)
                Next
            End If


            StrSql = " Select HeadID,PrecautionDesc From LabHeadPrecautions "
            StrSql = StrSql & "   Where  Branchid=" & Boid & "  "
            StrSql = StrSql & "   And HeadID= " & Val(id) & " "

            dtTemp = objFun.GetDataTable(StrSql)
            If dtTemp.Rows.Count > 0 Then
                For i = 0 To dtTemp.Rows.Count - 1
                    FillPrecautions(0, dtTemp.Rows(i)("PrecautionDesc"), id)
                Next
            End If


            ' The join with LabUnitMaster supplies the unit name shown in the grid; a normal value
            ' whose UnitID has no unit row in the same branch is not returned.
            StrSql = " Select LabHeadId, SEX,L.Sexid,ResultType,"
            StrSql = StrSql & "   LOWERVALUE,UPPERVALUE,LabUNITID,LabUnitName,TestNormalvalue "
            StrSql = StrSql & "   From LabHeadsNormalValues L,LabUnitMaster U "
            StrSql = StrSql & "  Where L.UnitID=U.LabUnitID and L.Branchid=U.Branchid And  L.Branchid=" & Boid & "  "
            StrSql = StrSql & "   And LabHeadID= " & Val(id) & " "


            dtTemp = objFun.GetDataTable(StrSql)
            If dtTemp.Rows.Count > 0 Then
                For i = 0 To dtTemp.Rows.Count - 1
                    ' Only the first letter of SEX is shown, e.g. a stored 'Female' appears as
                    ' 'F'; TestNormalvalue lands in cell 5 and ResultType in cell 8, the same
                    ' cells SaveRecord writes back.
                    FillTestValues(0, (Mid(dtTemp.Rows(i)("SEX"), 1, 1)), dtTemp.Rows(i)("LabUnitName"), objFun.CheckNullSetValue(dtTemp.Rows(i)("LOWERVALUE"), "N"), objFun.CheckNullSetValue(dtTemp.Rows(i)("UPPERVALUE"), "N"), objFun.CheckNullSetValue(dtTemp.Rows(i)("TestNormalvalue"), "N"), objFun.CheckNullSetValue(dtTemp.Rows(i)("Sexid"), "N"), dtTemp.Rows(i)("LabUNITID"), objFun.CheckNullSetValue(dtTemp.Rows(i)("ResultType"), "S"))
                Next
            End If


        End If
        ' Runs after the grids are filled so the freshly built columns get their widths, even when
        ' no record was found.
        setColWidth()
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub
    Private Sub SaveRecord()

        On Error GoTo L0

        ' Validata shows its own message, so a failed check ends the save before anything is
        ' written.
        If Validata() = False Then
            Exit Sub
        End If
        StrSql = ""
        If frmId = 1 Then
            ' New tests get the next free LabHeadID before any insert below uses id.
            id = objFun.GetNextIdbyTable("LabHeadID", "LabHeads", "")
        Else
            If frmId = 2 Then
                ' Editing replaces rather than updates: the head and all three child lists for
                ' this id and branch are deleted here, then reinserted below from the form and
                ' grids, so grid rows the user removed are gone after the save.
                StrSql = " DELETE FROM LabHeads WHERE LabHeadID=" & Val(id) & " AND BRANCHID=" & Boid & ""
                StrSql = objFun.SaveStrSqlFun(StrSql)
                StrSql = " DELETE FROM LabHeadInterpretations WHERE HeadId=" & Val(id) & " AND BRANCHID=" & Boid & ""
                StrSql = objFun.SaveStrSqlFun(StrSql)
                StrSql = " DELETE FROM LabHeadPrecautions WHERE HeadId=" & Val(id) & " AND BRANCHID=" & Boid & ""
                StrSql = objFun.SaveStrSqlFun(StrSql)
                StrSql = " DELETE FROM LabHeadsNormalValues WHERE LabHeadId=" & Val(id) & " AND BRANCHID=" & Boid & ""
                StrSql = objFun.SaveStrSqlFun(StrSql)
            End If
        End If

        ' The head row stores ChkNotInUse as 1 or 0 and the current time to the minute; Val on the
        ' rate and order boxes turns an empty or non-numeric box into 0.
        StrSql = " Insert into  LabHeads (LabHeadID, LabHeadName,notinuse,"
        StrSql = StrSql & " branchid, CompanyID,  userid, edate, "
        StrSql = StrSql & " LabGroupID,laboprate,labipdrate,"
        StrSql = StrSql & " DispOrder,ServiceID "
        StrSql = StrSql & " ) values "

        StrSql = StrSql & " ('" & Val(id) & "',@LabHeadName," & IIf(ChkNotInUse.Checked = True, 1, 0) & ","
        StrSql = StrSql & " " & Boid & " ," & CompanyID & "," & lUserId & ",'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "',"
        StrSql = StrSql & " " & Val(tcDept.SelectedValue) & "," & Val(txtOPRate.Text) & "," & Val(txtIPDRate.Text) & ","
        StrSql = StrSql & " " & Val(txtDispOrder.Text) & "," & Val(lServiceId) & ")"

        cmd = New MySqlCommand(StrSql, adocn)
        ' Only the test name goes in as a parameter; the other values are written into the SQL
        ' text.
        cmd.Parameters.AddWithValue("@LabHeadName", Trim(txtServiceName.Text))
        cmd.ExecuteNonQuery()

        ' One insert per grid row; the description comes from cell 1, and each child row copies
        ' the head's not-in-use flag.
        For i = 0 To tgInterpretations.RowCount - 1
            StrSql = " Insert into  LabHeadInterpretations (HeadId, InterPretationDesc,notinuse,"
            StrSql = StrSql & " branchid,companyid,userid,edate"
            StrSql = StrSql & " ) values "

            StrSql = StrSql & " ('" & Val(id) & "',@InterpretationDesc," & IIf(ChkNotInUse.Checked = True, 1, 0) & ","
            StrSql = StrSql & " " & Boid & "," & CompanyID & "," & lUserId & ",'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "' "
            StrSql = StrSql & "   )"
            cmd = New MySqlCommand(StrSql, adocn)
            cmd.Parameters.AddWithValue("@InterpretationDesc", Trim(tgInterpretations.Rows(i).Cells(1).Value))
            cmd.ExecuteNonQuery()
        Next
        For i = 0 To tgPrecautions.RowCount - 1
            StrSql = " Insert into  LabHeadPrecautions (HeadId, PRECAUTIONDesc,notinuse,"
            StrSql = StrSql & " branchid,companyid,userid,edate"
            StrSql = StrSql & " ) values "

            StrSql = StrSql & " ('" & Val(id) & "',@PrecautionDesc," & IIf(ChkNotInUse.Checked = True, 1, 0) & ","
            StrSql = StrSql & " " & Boid & "," & CompanyID & "," & lUserId & ",'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "' "
            StrSql = StrSql & "   )"
            cmd = New MySqlCommand(StrSql, adocn)
            cmd.Parameters.AddWithValue("@PrecautionDesc", Trim(tgPrecautions.Rows(i).Cells(1).Value))
            cmd.ExecuteNonQuery()
        Next

        ' Cells follow the Col_Nor layout: 1 is gender (first letter only), 3 lower, 4 upper, 5
        ' normal value text, 6 gender id, 7 unit id and 8 result type.
        For i = 0 To tgNormalValues.RowCount - 1
            StrSql = " Insert into  LabHeadsNormalValues (LabHeadId, SEX,Sexid,TESTNORMALVALUE,"
            StrSql = StrSql & " branchid, CompanyID, userid, edate, "
            StrSql = StrSql & "  LOWERVALUE,UPPERVALUE,UNITID, "
            StrSql = StrSql & "  ResultType ) values "
            StrSql = StrSql & " ('" & Val(id) & "',@Sex,@Sexid,@TestNormalValue,"
            StrSql = StrSql & " " & Boid & "," & CompanyID & "," & lUserId & ",'" & Date.Now.ToString("yyyy-MM-dd HH:mm") & "', "

            ' Val makes an empty lower, upper or unit cell 0, e.g. a Normal Value row with no
            ' range saves 0 and 0.
            StrSql = StrSql & "  " & Val(tgNormalValues.Rows(i).Cells(3).Value) & "," & Val(tgNormalValues.Rows(i).Cells(4).Value) & "," & Val(tgNormalValues.Rows(i).Cells(7).Value) & ",@ResultType)"
            cmd = New MySqlCommand(StrSql, adocn)
            cmd.Parameters.AddWithValue("@Sex", Mid(Trim(tgNormalValues.Rows(i).Cells(1).Value), 1, 1))
            cmd.Parameters.AddWithValue("@Sexid", Val(tgNormalValues.Rows(i).Cells(6).Value))
            cmd.Parameters.AddWithValue("@TestNormalValue", Trim(tgNormalValues.Rows(i).Cells(5).Value))
            cmd.Parameters.AddWithValue("@ResultType", Trim(tgNormalValues.Rows(i).Cells(8).Value))
            cmd.ExecuteNonQuery()

        Next

        ' Reached only when every statement succeeded; the form then closes.
        MsgBox("Item Record Saved ", MsgBoxStyle.Information)
        Me.Close()
        Exit Sub
L0:
        ' Any failure after validation lands here with the error text appended, and the form stays
        ' open.
        MsgBox(Err.Description & "Error in saving the record", MsgBoxStyle.Information)
    End Sub

    Private Function Validata() As Boolean
        ' Starts true; each failed check sets it false and appends a line, so one message lists
        ' every problem at once. A blank name plus a blank OP rate gives two lines under the
        ' heading.
        Validata = True
        Dim strErr As String
        strErr = "Please resolve following errors" & vbCrLf
        If Len(Trim(txtServiceName.Text)) = 0 Then
            Validata = False
            strErr = strErr & " Lab Test Name Can't be blank" & vbCrLf
        End If

        If Len(Trim(tcDept.Text)) = 0 Then
            Validata = False
            strErr = strErr & " Lab Group not mapped" & vbCrLf
        End If
        ' A name filled by the search dialog or by ShowRecord satisfies this check.
        If Len(Trim(txtServiceHead.Text)) = 0 Then
            Validata = False
            strErr = strErr & " Billing Service Name not mapped" & vbCrLf
        End If

        If Len(Trim(txtIPDRate.Text)) = 0 Then
            Validata = False
            strErr = strErr & " IPD Rate not mapped" & vbCrLf
        End If
        If Len(Trim(txtOPRate.Text)) = 0 Then
            Validata = False
            strErr = strErr & " OPD Rate not mapped" & vbCrLf
        End If

        If Validata = False Then
            MsgBox(strErr)
        End If
    End Function

    Private Sub FillTestValues(ByVal lSr As String, ByVal pGender As String, ByVal pUnit As String, ByVal pLower As String, ByVal VpUpper As String, ByVal pRemarks As String, ByVal pGenderId As Long, ByVal pUnitId As Long, ByVal pTestType As String)
        ' Errors are ignored line by line, so a failing style step does not stop the row from
        ' being added.
        On Error Resume Next

        ' Column setup repeats on every call. Setting ColumnCount back to 9 keeps the existing
        ' rows but drops the image column added by the previous call.
        tgNormalValues.ColumnCount = 9
        tgNormalValues.Columns(0).Name = "Sr."
        tgNormalValues.Columns(1).Name = "Gender"
        tgNormalValues.Columns(2).Name = "Unit"
        tgNormalValues.Columns(3).Name = "Lower Value"
        tgNormalValues.Columns(4).Name = "Uppder Value"
        tgNormalValues.Columns(5).Name = "Normal Value"
        tgNormalValues.Columns(6).Name = "GenderID"
        tgNormalValues.Columns(7).Name = "UnitID"
        tgNormalValues.Columns(8).Name = "CalType"

        ' The lSr argument is overwritten from the row count at call time; with two rows already
        ' listed, the new row gets 3.
        lSr = tgNormalValues.RowCount + 1
        tgNormalValues.AllowUserToAddRows = False
        tgNormalValues.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        tgNormalValues.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        Dim lTempImage As System.Windows.Forms.DataGridViewImageColumn
        Dim InImgItem As System.Drawing.Image
        tgNormalValues.RowTemplate.DefaultCellStyle.Padding = New Padding(10, 10, 2, 10)

        ' Values are placed in column order 0 to 8; the ids and result type ride in columns that
        ' setColWidth hides, so SaveRecord can read them back.
        Dim strTemp() As String = New String() {lSr, pGender, pUnit, pLower, VpUpper, pRemarks, pGenderId, pUnitId, pTestType}
        tgNormalValues.Rows.Add(strTemp)

        ' This re-adds the single image column at index 9, which tgNormalValues_CellContentClick
        ' treats as the delete button.
        lTempImage = New System.Windows.Forms.DataGridViewImageColumn
        InImgItem = My.Resources.dels
        lTempImage.Image = InImgItem
        tgNormalValues.Columns.Add(lTempImage)
        lTempImage.ImageLayout = DataGridViewImageCellLayout.Zoom
        'set column style

        tgNormalValues.CellBorderStyle = DataGridViewCellBorderStyle.None
        tgNormalValues.BackgroundColor = Color.WhiteSmoke
        tgNormalValues.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        tgNormalValues.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        tgNormalValues.AllowUserToResizeColumns = False
        tgNormalValues.DefaultCellStyle.Font = New Font("Century Gothic", 10)
        objFun.SetGridRowHeight(tgNormalValues)
        tgNormalValues.RowsDefaultCellStyle.BackColor = Color.White
        tgNormalValues.DefaultCellStyle.SelectionBackColor = Color.Gold
        tgNormalValues.DefaultCellStyle.SelectionForeColor = Color.White

        tgNormalValues.EnableHeadersVisualStyles = False
        tgNormalValues.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None

        tgNormalValues.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        tgNormalValues.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        tgNormalValues.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        tgNormalValues.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
    End Sub
    Private Sub FillPrecautions(ByVal lSr As String, ByVal pText As String, ByVal pId As Long)
        On Error Resume Next
        ' Same scheme as FillTestValues with three data columns. Column 2 holds pId (0 for rows
        ' the user types), and the delete image lands at index 3.
        tgPrecautions.ColumnCount = 3
        tgPrecautions.Columns(0).Name = "Sr."
        tgPrecautions.Columns(1).Name = "Description"
        tgPrecautions.Columns(2).Name = "LabHeadId"

        lSr = tgPrecautions.RowCount + 1
        tgPrecautions.AllowUserToAddRows = False
        tgPrecautions.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        tgPrecautions.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        Dim lTempImage As System.Windows.Forms.DataGridViewImageColumn
        Dim InImgItem As System.Drawing.Image
        tgPrecautions.RowTemplate.DefaultCellStyle.Padding = New Padding(10, 10, 2, 10)

        ' pId is only kept in the grid; SaveRecord writes the form's id for every row.
        Dim strTemp() As String = New String() {lSr, pText, pId}
        tgPrecautions.Rows.Add(strTemp)

        lTempImage = New System.Windows.Forms.DataGridViewImageColumn
        InImgItem = My.Resources.dels
        lTempImage.Image = InImgItem
        tgPrecautions.Columns.Add(lTempImage)
        lTempImage.ImageLayout = DataGridViewImageCellLayout.Zoom
        'set column style

        tgPrecautions.CellBorderStyle = DataGridViewCellBorderStyle.None
        tgPrecautions.BackgroundColor = Color.WhiteSmoke
        tgPrecautions.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        tgPrecautions.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        tgPrecautions.AllowUserToResizeColumns = False
        tgPrecautions.DefaultCellStyle.Font = New Font("Century Gothic", 10)
        objFun.SetGridRowHeight(tgPrecautions)
        tgPrecautions.RowsDefaultCellStyle.BackColor = Color.White
        tgPrecautions.DefaultCellStyle.SelectionBackColor = Color.Gold
        tgPrecautions.DefaultCellStyle.SelectionForeColor = Color.White

        tgPrecautions.EnableHeadersVisualStyles = False
        tgPrecautions.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None

        tgPrecautions.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        tgPrecautions.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        tgPrecautions.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        tgPrecautions.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
    End Sub
    Private Sub FillInterPretations(ByVal lSr As String, ByVal pText As String, ByVal pId As Long)
        On Error Resume Next
        ' Same scheme as FillPrecautions: three data columns, with the delete image re-added at
        ' index 3 after each ColumnCount reset.
        tgInterpretations.ColumnCount = 3
        tgInterpretations.Columns(0).Name = "Sr."
        tgInterpretations.Columns(1).Name = "Description"
        tgInterpretations.Columns(2).Name = "LabHeadId"

        lSr = tgInterpretations.RowCount + 1
        tgInterpretations.AllowUserToAddRows = False
        tgInterpretations.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells
        tgInterpretations.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True

        Dim lTempImage As System.Windows.Forms.DataGridViewImageColumn
        Dim InImgItem As System.Drawing.Image
        tgInterpretations.RowTemplate.DefaultCellStyle.Padding = New Padding(10, 10, 2, 10)

        Dim strTemp() As String = New String() {lSr, pText, pId}
        tgInterpretations.Rows.Add(strTemp)

        lTempImage = New System.Windows.Forms.DataGridViewImageColumn
        InImgItem = My.Resources.dels
        lTempImage.Image = InImgItem
        tgInterpretations.Columns.Add(lTempImage)
        lTempImage.ImageLayout = DataGridViewImageCellLayout.Zoom
        'set column style

        tgInterpretations.CellBorderStyle = DataGridViewCellBorderStyle.None
        tgInterpretations.BackgroundColor = Color.WhiteSmoke
        tgInterpretations.DefaultCellStyle.WrapMode = DataGridViewTriState.True
        tgInterpretations.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        tgInterpretations.AllowUserToResizeColumns = False
        tgInterpretations.DefaultCellStyle.Font = New Font("Century Gothic", 10)
        objFun.SetGridRowHeight(tgInterpretations)
        tgInterpretations.RowsDefaultCellStyle.BackColor = Color.White
        tgInterpretations.DefaultCellStyle.SelectionBackColor = Color.Gold
        tgInterpretations.DefaultCellStyle.SelectionForeColor = Color.White

        tgInterpretations.EnableHeadersVisualStyles = False
        tgInterpretations.ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None

        tgInterpretations.ColumnHeadersDefaultCellStyle.ForeColor = Color.White
        tgInterpretations.ColumnHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        tgInterpretations.RowHeadersDefaultCellStyle.BackColor = Color.FromArgb(111, 130, 147)
        tgInterpretations.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(239, 243, 246)
    End Sub
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ' Save button; SaveRecord validates, writes and closes the form on success.
        SaveRecord()
    End Sub
    Private Sub frmLabTestAdd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter is replaced by whatever key string objFun.KeyPressed returns for the active
        ' control.
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub
    Private Sub frmLabTestAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        populatecombo()
        ' Edit mode loads the stored test; any other frmId is forced to 1 so SaveRecord allocates
        ' a new id.
        If frmId = 2 Then
            ShowRecord(id)
        Else
            frmId = 1
        End If
    End Sub
    Private Sub frmLabTestAdd_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Sizes the form to frmMain's area below PanelHeader, above Panel9 and right of Panel1,
        ' then moves it to that area's top-left corner.
        Me.Height = My.Forms.frmMain.Height - My.Forms.frmMain.PanelHeader.Height - My.Forms.frmMain.Panel9.Height
        Me.Width = My.Forms.frmMain.Width - My.Forms.frmMain.Panel1.Width

        Me.Left = My.Forms.frmMain.Panel1.Width
        Me.Top = My.Forms.frmMain.PanelHeader.Height
    End Sub
    Private Sub populatecombo()
        Dim sQuery As String

        ' Each FillCombo call shows the description field and keeps the id as the value read later
        ' through SelectedValue.
        sQuery = " Select LabGroupID,LabGroupDesc From LabGroupMaster "
        sQuery = sQuery & "  Where     Branchid= " & Boid & "   "
        sQuery = sQuery & "  Order by  LabGroupDesc "
        objFun.FillCombo(sQuery, tcDept, "LabGroupDesc", "LabGroupID")


        sQuery = " Select ServiceID,ServiceName,OPDRate,IPDRate  From ServiceMaster  "
        sQuery = sQuery & "  Where  NOtinUse=0 "
        sQuery = sQuery & "   And   Branchid= " & Boid & " "
        sQuery = sQuery & "   Order by  ServiceName "

        'Below is to populate Gender combo and UNIT combo
        sQuery = " Select SexID,SexName From SexMaster  Where  NOtinUse=0 "
        sQuery = sQuery & "   And   Branchid= " & Boid & "   "
        sQuery = sQuery & "   Order by  SexName "
        objFun.FillCombo(sQuery, tdSex, "SexName", "SexID")

        sQuery = " Select LABUNITID,LABUNITNAME From LABUNITMASTER  Where  NOtinUse=0 "
        sQuery = sQuery & "   And   Branchid= " & Boid & "   "
        sQuery = sQuery & "   Order by  LABUNITNAME "
        objFun.FillCombo(sQuery, tdUnit, "LABUNITNAME", "LABUNITID")
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.Close()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        ' Lower and upper pass through Val, so an empty box becomes 0 and '12.5x' becomes 12.5.
        ' The result type is the first letter of cmbType, the same letter
        ' cmbType_SelectedIndexChanged tests.
        FillTestValues(1, Trim(tdSex.Text), Trim(tdUnit.Text), Val(txtLowerValue.Text), Val(txtUpperValue.Text), Trim(txtRemarks.Text), Val(tdSex.SelectedValue), Val(tdUnit.SelectedValue), Mid(cmbType.Text, 1, 1))
        ' Widths are reapplied because FillTestValues rebuilt the columns.
        setColWidth()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The precaution text goes in untrimmed with head id 0; SaveRecord trims it when writing.
        FillPrecautions(1, txtPrecautions.Text, 0)
        setColWidth()
    End Sub

    Private Sub PicAddInterpretation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PicAddInterpretation.Click
        FillInterPretations(1, txtInterpret.Text, 0)
        setColWidth()
    End Sub
    ''' <summary>
    ''' Every width is a share of tgInterpretations.Width, even for the other grids. At width 842,
    ''' 5% gives 42, 80% gives 674 and 7% gives 59 after rounding. If a grid has no columns yet, each
    ''' failing line is skipped without any message, and the remaining widths are still set.
    ''' </summary>
    Private Sub setColWidth()
        On Error Resume Next

        tgInterpretations.Columns(0).Width = tgInterpretations.Width * 5 / 100
        tgInterpretations.Columns(1).Width = tgInterpretations.Width * 80 / 100
        ' Column 2 holds the head id, kept in the grid but hidden.
        tgInterpretations.Columns(2).Visible = False

        tgPrecautions.Columns(0).Width = tgInterpretations.Width * 5 / 100
        tgPrecautions.Columns(1).Width = tgInterpretations.Width * 80 / 100
        tgPrecautions.Columns(2).Visible = False

        tgNormalValues.Columns(0).Width = tgInterpretations.Width * 5 / 100
        tgNormalValues.Columns(1).Width = tgInterpretations.Width * 20 / 100
        tgNormalValues.Columns(2).Width = tgInterpretations.Width * 20 / 100
        tgNormalValues.Columns(3).Width = tgInterpretations.Width * 20 / 100
        tgNormalValues.Columns(4).Width = tgInterpretations.Width * 15 / 100
        tgNormalValues.Columns(5).Width = tgInterpretations.Width * 15 / 100
        ' Column 9 is the delete image column; columns 6 to 8 carry the ids and result type that
        ' SaveRecord reads, so they stay hidden.
        tgNormalValues.Columns(9).Width = tgInterpretations.Width * 7 / 100
        tgNormalValues.Columns(6).Visible = False
        tgNormalValues.Columns(7).Visible = False
        tgNormalValues.Columns(8).Visible = False


        Exit Sub
L0:

    End Sub

    Private Sub txtServiceHead_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtServiceHead.KeyUp
        On Error Resume Next
        Dim frm As frmSearchSingleItem
        frm = New frmSearchSingleItem
        ' Each key release in the service box opens the search dialog, seeded with the text typed
        ' so far and the lTag value LS.
        frm.lTag = "LS"
        frm.lStartChar = Trim(txtServiceHead.Text)
        frm.txtName.Focus()
        frm.ShowDialog()
        frm.Dispose()
        ' Reads the shared search results after the dialog closes; the name fills both the service
        ' box and the test name box, so a picked service overwrites any typed test name.
        lServiceId = lSingleSearchId
        txtServiceHead.Text = lSingleSearchName
        txtServiceName.Text = lSingleSearchName
        txtServiceName.Focus()
    End Sub

    Private Sub txtServiceHead_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServiceHead.TextChanged

    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbType.SelectedIndexChanged
        ' R enables only the range boxes, N only the remarks box, and D disables all three; any
        ' other first letter leaves the boxes as they were.
        If Mid(Trim(cmbType.Text), 1, 1) = "R" Then
            txtRemarks.Enabled = False
            txtLowerValue.Enabled = True
            txtUpperValue.Enabled = True
        ElseIf Mid(Trim(cmbType.Text), 1, 1) = "N" Then
            txtRemarks.Enabled = True
            txtLowerValue.Enabled = False
            txtUpperValue.Enabled = False
        ElseIf Mid(Trim(cmbType.Text), 1, 1) = "D" Then
            txtRemarks.Enabled = False
            txtLowerValue.Enabled = False
            txtUpperValue.Enabled = False
        End If
    End Sub

    Private Sub tgNormalValues_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tgNormalValues.CellContentClick
        ' Header clicks come with row index -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 9 is the image column FillTestValues adds after the nine data columns.
        If e.ColumnIndex = 9 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                ' Removes the first selected row; FillTestValues sets FullRowSelect, so whole rows
                ' are the selection unit.
                tgNormalValues.Rows.RemoveAt(tgNormalValues.SelectedRows(0).Index)
            End If
        End If
    End Sub

    Private Sub tgPrecautions_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tgPrecautions.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 3 is the image column FillPrecautions adds after its three data columns.
        If e.ColumnIndex = 3 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                tgPrecautions.Rows.RemoveAt(tgPrecautions.SelectedRows(0).Index)
            End If
        End If
    End Sub

    Private Sub tgInterpretations_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tgInterpretations.CellContentClick
        If e.RowIndex < 0 Then Exit Sub
        ' Column 3 is the image column FillInterPretations adds after its three data columns.
        If e.ColumnIndex = 3 Then
            If MessageBox.Show("Do you want to delete this row ?", "Delete", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.Yes Then
                tgInterpretations.Rows.RemoveAt(tgInterpretations.SelectedRows(0).Index)
            End If
        End If
    End Sub

End Class
