' Holds the program's shared state as module-level globals: connection settings, the branch's
' company details, accounting group IDs, default IDs, report styling strings and the working date.
' OpenConn reads the connection settings from the registry and opens both objFun's connection and
' a separate MySqlConnection. SetCompanyDefValues then loads the first branch into Boid and calls
' SetDefValues, which reapplies SetCssColor once the header flag is loaded. Several queries filter
' on Boid, so they find nothing until a branch has been loaded. The other helpers fill ListViews,
' collect checked items, insert patients, format a patient summary, read single default values and
' run a mysqldump backup.
Imports MySql.Data.MySqlClient
Imports ZenleRio
Imports ZenleRio.ZenleRio
Module Module1
    ''' <summary>
    ''' Shared helper that runs every query in this module through GetDataTable. OpenConn creates it
    ''' only when all four registry settings are non-empty.
    ''' </summary>
    Public objFun As ZenleRio.ZenleRio
    ''' <summary>
    ''' Branchid of the first BRANCHMASTER row, set by SetCompanyDefValues. It is zero before that,
    ''' so queries filtered by it match no rows.
    ''' </summary>
    Public Boid As Integer
    'User information
    Public lUserId As Long
    Public lUserName As String
    Public lEmpUserId As Long
    Public lEmpUserMobile As Long
    'Database conection string
    Public DateFormatMySqlSave As String
    Public ldbUserName As String
    Public lDbName As String
    Public ldbPasssword As String
    Public lServerName As String
    ''' <summary>
    ''' Opened in OpenConn and used for parameterised commands. AddNewPatientID reopens it whenever
    ''' its state is Closed.
    ''' </summary>
    Public adocn As MySqlConnection
    Public lWorkingDate As Date
    Public lQryFilter As String
    Public lQryFilterStr As String
    Public CompanyID As Long
    Public CompanyName As String
    Public lCompanyName As String
    Public CompanyAdd1 As String
    Public CompanyAdd2 As String
    Public CompanyAdd3 As String
    Public CompanyPhone As String
    Public CompanyPhone1 As String
    Public CompanyPhone2 As String
    Public CompanyGSTIN As String
    Public CompanyCode As String
    Public lCompShortName As String
    Public lImgFolderPath As String
    Public lLogoPath As String
    Public lLogo1Path As String
    Public lWaterMarkPath As String


    Public ConString As String
    Public lSingleSearchId As Long
    Public lSingleSearchName As String
    Public lSingleSearchName1 As String
    Public VoucherFilter As String
    ''' <summary>
    ''' Holds a WHERE fragment such as "  Branchid=3", built from Boid in SetCompanyDefValues.
    ''' </summary>
    Public BoFilter As String
    Public lCashAccountId As Long
    Public lFyId As Long
    Public lServiceGroupId As Long
    Public lLabGroupId As Long
    Public lVtypeId As Long
    Public SUNDRYDEBTORS As Long
    Public SundryCreditor As Long
    Public lPurchaseGroupId As Long
    Public lSaleGroupId As Long
    Public lBankGroupId As Long
    Public lIncomeGroupId As Long
    Public lExpenseGroupId As Long
    Public lTDSGroupId As Long
    Public lRebateAcID As Long
    Public lRndOffAcID As Long
    Public lConsumptionRate As Long

    Public lCostCentreNotRequiredInIndent As Long
    Public lCCID As Long
    Public lSelftPartyId As Long
    Public lImprestAcID As Long
    Public lImprestVCTypeID As Long
    Public lSubCCID As Long
    Public lDefaultPurchaseAcId As Long
    ''' <summary>
    ''' Declared with no type, so it is an Object holding whatever CheckNullSetValue returns for
    ''' DefSaleAcId, not a Long.
    ''' </summary>
    Public lDefaultSaleAcID
    Public lFyStartDate As Date
    Public lEndDate As Date


    Public lDefaultPaymentTypteID As Long
    Public lDefaultPaymentModeID As Long
    Public lRefundID As Long
    Public lCreditNoteID As Long
    Public lDefaultPanelId As Long
    Public lDefaultInsuranceID As Long
    Public lDefStateId As Long
    Public lDefaultDrId As Long
    Public lDefaultDeptId As Long
    ''' <summary>
    ''' These two are filled by GetListofSelectionFromListView as comma-separated IDs and texts of
    ''' the checked items.
    ''' </summary>
    Public lUserSelectionID As String
    Public lUserSelectionText As String
    Public lMultiUserStr() As String
    Public lOPDPrintHalfPage As Integer
    Public lIPDPrintHalfPage As Integer
    Public lPrintOPDLabelAuto As Integer
    Public lPrintOPDReceiptAuto As Integer
    '---MySql Parameter
    Dim cmd As MySqlCommand
    Public lBranchAcId As Long
    Public lIPDNoManual As Short
    Public lPrintonLetterHead As Short
    Public lPrintNoOfBlankLineHdr As Short
    Public lPrintNoOfBlankLineFtr As Short
    '----Report Filter...
    Public lFromDate, lToDate As Date
    ''' <summary>
    ''' These starting heights hold only until SetCssColor runs, which sets the title height to 31
    ''' and the row height to 27.
    ''' </summary>
    Public lRowTitleHeight As Integer = 35
    Public lRowBlankHeight As Integer = 10
    Public lRowHeight As Integer = 31
    Public DatedispHorizontal As String
    ''' <summary>
    ''' Read by SetCssColor: 0 gives the light header style and any other value gives the black one.
    ''' </summary>
    Public lReportDarkBlackHdr As Integer
    Public lBlankItemRows As Integer
    Public lRowBgClrBlack As String
    Public lRowBgClrLight As String
    Public lRowBgClrDtl As String
    ''' <summary>
    ''' Loaded from dbBackUpPath. TakeBackup runs it as the dump program only when it is longer than
    ''' 2 characters.
    ''' </summary>
    Public lMySqlDbPath As String

    Public Sub OpenConn()
        ' Any error below skips the remaining steps, so adocn, CompanyID and the date formats may
        ' stay unset after the message box.
        On Error GoTo ErrHnd
        GetConParameter()
        ' All four settings must be present. If any is missing, the setup dialog is shown instead
        ' of building a connection string here.
        If Len(ldbUserName) > 0 And lDbName.Length > 0 And lServerName.Length > 0 And ldbPasssword.Length > 0 Then
            objFun = New ZenleRio.ZenleRio
            ' The port is fixed at 3306. For example, server "srv" and database "db" give
            ' "datasource=srv;port=3306;Initial Catalog=db;username=...;password=...".
            objFun.conString = "datasource=" & lServerName & ";port=3306;Initial Catalog=" & lDbName & ";username=" & ldbUserName & ";password=" & ldbPasssword & ""
        Else
            ' The dialog is modal. Execution then falls through to openCon with whatever objFun
            ' holds when the dialog closes.
            frmDbSetup.ShowDialog()
        End If

        objFun.openCon()
        ' objFun's routines close its own connection (GetNextId, SaveSqlWithoutCommit), which would
        ' end the forms' transactions on it, so the forms get a connection of their own.
        adocn = New MySqlConnection(objFun.conString)
        adocn.Open()
        ' The working date carries the current time of day as well as the date. CompanyID is
        ' always set to 1.
        lWorkingDate = Now
        CompanyID = 1
        DateFormatMySqlSave = "yyyy/MM/dd"
        DatedispHorizontal = "dd MMM yyyy"
        ' At this point lReportDarkBlackHdr still holds its earlier value, normally 0, so the
        ' light header applies until SetDefValues loads the real flag.
        SetCssColor()
        Exit Sub
ErrHnd:
        MsgBox(Err.Description)
    End Sub

    ''' <summary>
    ''' Reads the four settings from the VB registry area under application "MSP", section "hmisdb".
    ''' A missing key yields "", which makes OpenConn show the setup dialog.
    ''' </summary>
    Sub GetConParameter()
        ldbUserName = GetSetting("MSP", "hmisdb", "UserName", "")
        lDbName = GetSetting("MSP", "hmisdb", "dbName", "")
        ldbPasssword = GetSetting("MSP", "hmisdb", "UserPwd", "")
        lServerName = GetSetting("MSP", "hmisdb", "lServerName", "")
    End Sub
    Public Sub FillListRecord(ByVal pStrSql As String, ByVal pListView As ListView)
        '*** Purpose: Creates a list of records
        On Error GoTo ErrHnd
        Dim i As Integer, j As Integer
        Dim adoTable As System.Data.DataTable, LItem As ListViewItem
        ' The query's first column must be the record key and the second the display text; fewer
        ' than two columns raises an error that goes to ErrHnd.
        adoTable = objFun.GetDataTable(pStrSql)
        With adoTable
            If .Rows.Count > 0 Then
                ' Query column 0 goes only into Tag and is never shown. The item text is column 1,
                ' and the sub-items that follow are columns 2 onward, one per list column. Rows
                ' are appended to what is already in the list, and an
                ' error partway leaves the rows added so far.
                For i = 0 To .Rows.Count - 1
                    LItem = New ListViewItem
                    ' For example, the row (7, " ram ", "delhi") gives Text "RAM", one sub-item
                    ' "DELHI" and Tag 7. The Tag keeps the raw value, not upper-cased or trimmed.
                    LItem.Text = UCase(Trim(adoTable.Rows(i).Item(1).ToString))
                    For j = 2 To .Columns.Count - 1
                        LItem.SubItems.Add(UCase(Trim(adoTable.Rows(i).Item(j).ToString)))
                    Next
                    LItem.Tag = adoTable.Rows(i).Item(0)
                    pListView.Items.Add(LItem)
                Next
            End If
        End With
        Exit Sub
ErrHnd:
        MsgBox(Err.Description)
    End Sub
    Public Function GetListofSelectionFromListView(ByVal lv1 As ListView) As String
        '*** Generates item list from a checked ListView.

        lUserSelectionID = ""
        lUserSelectionText = ""
        Dim vItem As ListViewItem


        Dim lUserID, lUserName As Long
        Dim str As String
        str = ""
        ' SubItems(0) is the item's own text. Checked items "RAM" (Tag 7) and "SITA" (Tag 9) give
        ' the text list "RAM,SITA" here and the ID list "7,9" below.
        For Each vItem In lv1.CheckedItems
            str = str & vItem.SubItems.Item(0).Text & ","
        Next
        If Len(str) > 0 Then
            ' Drops the trailing comma. When nothing is checked, both lists become a single
            ' apostrophe instead of an empty string.
            str = Mid(str, 1, Len(str) - 1)
        Else
            str = "'"
        End If

        lUserSelectionText = str
        str = ""

        For Each vItem In lv1.CheckedItems
            str = str & vItem.Tag & ","
        Next
        If Len(str) > 0 Then
            str = Mid(str, 1, Len(str) - 1)
        Else
            str = "'"
        End If
        ' Results are passed back only through the two globals. Callers read lUserSelectionID and
        ' lUserSelectionText after the call.
        lUserSelectionID = str

    End Function
    ''' <summary>
    ''' Dumps the database with mysqldump (ipddefaultvalues.dbBackUpPath, else the mysqldump on
    ''' the PATH) into lImgFolderPath as autobkp<n>.sql, n being the next idcontrol bkpID, and
    ''' returns that file once the dump has ended. frmMain's closing and frmTakeBackup call it.
    ''' </summary>
    Public Function TakeBackup() As String
        Dim lmysql As String
        Dim lBkpFile As String
        ' GetNextId is called before the dump starts, so a bkpID number is drawn even if mysqldump
        ' later fails.
        lBkpFile = System.IO.Path.Combine(lImgFolderPath, "autobkp" & objFun.GetNextId("bkpID") & ".sql")
        ' A configured path of 0 to 2 characters counts as unset and falls back to the mysqldump
        ' found on the PATH.
        If Len(lMySqlDbPath) > 2 Then
            lmysql = lMySqlDbPath
        Else
            lmysql = "mysqldump"
        End If
        ' The dump runs as user root with the stored password placed directly after -p. The -r
        ' option writes the dump to the file, and WaitForExit blocks the caller until mysqldump
        ' ends.
        Process.Start(lmysql, "-u root -p" & ldbPasssword & " " & lDbName & " -r " & lBkpFile & "").WaitForExit()
        Return lBkpFile
    End Function

    ''' <summary>
    ''' Inserts one PatientMaster row keyed by the caller-supplied pPatientID; no ID is generated
    ''' here. Text values go in as command parameters, while numbers and dates are concatenated into
    ''' the SQL. Errors are not trapped and propagate to the caller.
    ''' </summary>
    Public Function AddNewPatientID(ByVal pPatientID As Long, ByVal pPreFix As String, ByVal pFirstName As String, ByVal pLastName As String, ByVal pPatientName As String,
                                    ByVal pAgeYr As Long, ByVal pAgeMN As Long, ByVal pAgeDys As Long, ByVal PSex As String, ByVal pAdd1 As String,
                                    ByVal pAdd2 As String, ByVal pCity As String,
                                    ByVal pPINCODE As Long, ByVal pPHone As String, ByVal pPhone2 As String, ByVal pMobile As String,
                                     ByVal pOCCU As String,
                                    ByVal pGpreFix As String, ByVal pGName As String,
                                    ByVal pPanNO As String, ByVal pMaryStatus As String, ByVal pMotherName As String, ByVal pDob As Date,
                                    ByVal pStateID As Long, ByVal pDistrictID As Long, Optional ByVal pUID As Double = 0) As Long
        Dim mStrSql As String, lKeyFldValue As String
        Dim lNewID As Long
        lNewID = pPatientID
        ' PatientCode is "P" followed by objFun.Pad applied to the ID with width 6.
        lKeyFldValue = "P" & objFun.Pad(lNewID, 6, "L", 0)
        mStrSql = " Insert into PatientMaster ("
        mStrSql = mStrSql & "  PATIENTID, PATIENTCODE, PREFIX, "
        mStrSql = mStrSql & "  firstName,LastName,"
        mStrSql = mStrSql & "  PATIENTNAME, AGEYRS,  PATIENTAGEMONTHS, "
        mStrSql = mStrSql & "  PATIENTAGEDAYS, SEX, PATIENTEMAIL, "
        mStrSql = mStrSql & "  ADDRESS1, ADDRESS2,CITYNAME, "
        mStrSql = mStrSql & "  PINCODE, PHONE1, PHONE2, "
        mStrSql = mStrSql & "  MOBILENO, RELIGIONID, COUNTRYID, "
        mStrSql = mStrSql & "  OCCUPATION, STATEID,DistrictID, GPREGIX, "
        mStrSql = mStrSql & "  GARDIANNAME, PANELID, HSNO, "
        mStrSql = mStrSql & "  HSTYPE, PANNO, MARRIED, "
        mStrSql = mStrSql & "  MOTHERNAME, BRANCHID, CompanyId, "
        ' The column list and the values below are matched by position. Adding or removing a
        ' column means changing both in the same order.
        mStrSql = mStrSql & "  userId, EDATE,dob,UID ) values ("
        mStrSql = mStrSql & "  " & pPatientID & ",@PatientCode,@PreFix,"
        mStrSql = mStrSql & "  @FirstName,@LastName,"
        mStrSql = mStrSql & "  @PatientName," & Val(pAgeYr) & "," & Val(objFun.CheckNullSetValue(pAgeMN, "N")) & ","
        ' PATIENTEMAIL is always stored as '-'. Later fixed values set RELIGIONID, COUNTRYID and
        ' PANELID to 1, and HSNO and HSTYPE to '-'.
        mStrSql = mStrSql & "  " & Val(objFun.CheckNullSetValue(pAgeDys, "N")) & ",@Sex,'-', @Add1,"
        mStrSql = mStrSql & "  @Add2,@City," & Val(pPINCODE) & ", "
        ' The mobile number is stored as a number through Val, which skips spaces and stops at the
        ' first non-digit: "98765 43210" gives 9876543210, and "98a" gives 98.
        mStrSql = mStrSql & "  @Phone,@Phone2," & Val(pMobile) & ","
        mStrSql = mStrSql & "  1,1,@Occu,"
        mStrSql = mStrSql & "  " & Val(pStateID) & "," & Val(pDistrictID) & ",   @GPreFix,@GName,"
        mStrSql = mStrSql & "  1,'-','-',"
        mStrSql = mStrSql & "  @PanNo,@MaryStatus, @MotherName, "
        ' Branch, company and user come from globals, so SetCompanyDefValues and the login must
        ' have set them first.
        mStrSql = mStrSql & "  " & Boid & "," & CompanyID & "," & lUserId & " ,"
        ' EDATE is today's date without the time. Both dates are quoted text in
        ' DateFormatMySqlSave, for example '2020/01/31' shape.
        mStrSql = mStrSql & "  '" & Format(Now.Date, DateFormatMySqlSave) & "','" & Format(pDob, DateFormatMySqlSave) & "',"
        If Len(pUID) > 2 Then
            mStrSql = mStrSql & " " & Val(pUID) & ""
        Else
            mStrSql = mStrSql & "0"
        End If
        mStrSql = mStrSql & "  )"
        If adocn.State = ConnectionState.Closed Then
            adocn.Open()
        End If
        cmd = New MySqlCommand
        cmd.Connection = adocn
        cmd.CommandText = mStrSql
        cmd.Parameters.AddWithValue("@PatientCode", Trim(lKeyFldValue))
        cmd.Parameters.AddWithValue("@PreFix", Trim(pPreFix))
        cmd.Parameters.AddWithValue("@FirstName", Trim(pFirstName))
        cmd.Parameters.AddWithValue("@LastName", Trim(pLastName))
        cmd.Parameters.AddWithValue("@PatientName", Trim(pPatientName))
        cmd.Parameters.AddWithValue("@Sex", Trim(PSex))
        cmd.Parameters.AddWithValue("@Add1", Trim(pAdd1))
        cmd.Parameters.AddWithValue("@Add2", Trim(pAdd2))
        cmd.Parameters.AddWithValue("@City", Trim(pCity))
        cmd.Parameters.AddWithValue("@Phone", Trim(pPHone))
        cmd.Parameters.AddWithValue("@Phone2", Trim(pPhone2))
        cmd.Parameters.AddWithValue("@Occu", Trim(pOCCU))
        cmd.Parameters.AddWithValue("@GPreFix", Trim(pGpreFix))
        cmd.Parameters.AddWithValue("@GName", Trim(pGName))
        cmd.Parameters.AddWithValue("@PanNo", Trim(pPanNO))
        ' Keeps only the first character, so "Married" is stored as "M". Unlike the other fields
        ' it is not trimmed, so a leading space would be stored.
        cmd.Parameters.AddWithValue("@MaryStatus", "" & Mid(pMaryStatus, 1, 1))
        cmd.Parameters.AddWithValue("@MotherName", Trim(pMotherName))
        cmd.ExecuteNonQuery()
    End Function
    Public Sub SetCompanyDefValues()
        On Error GoTo ErrHndl
        Dim adotemp As System.Data.DataTable
        Dim mstrsql As String
        ' There is no WHERE clause, so the first row returned decides the branch when several
        ' exist.
        mstrsql = "Select Branchid,BranchName,Address1,Address2,Address3, BranchCode,Phone1,Phone2,Phone3,BshortName  "
        mstrsql = mstrsql & " FROM BRANCHMASTER "
        adotemp = New DataTable
        adotemp = objFun.GetDataTable(mstrsql)
        With adotemp

            If .Rows.Count > 0 Then
                ' Boid must be set before SetDefValues is called below, because that query filters
                ' on it.
                Boid = .Rows(0)("Branchid")
                BoFilter = "  Branchid=" & Boid & ""
                ' BranchName is assigned straight from the row, while most of the fields that
                ' follow pass through CheckNullSetValue first.
                CompanyName = .Rows(0)("BranchName")
                lCompanyName = .Rows(0)("BranchName")
                lCompShortName = objFun.CheckNullSetValue(.Rows(0)("BshortName").ToString, "S")
                CompanyAdd1 = .Rows(0)("Address1").ToString
                CompanyAdd2 = objFun.CheckNullSetValue(.Rows(0)("Address2").ToString, "S")
                CompanyAdd3 = objFun.CheckNullSetValue(.Rows(0)("Address3").ToString, "S")
                CompanyPhone = objFun.CheckNullSetValue(.Rows(0)("Phone1").ToString, "S")
                CompanyPhone1 = objFun.CheckNullSetValue(.Rows(0)("Phone2").ToString, "S")
                CompanyPhone2 = objFun.CheckNullSetValue(.Rows(0)("Phone3").ToString, "S")
                CompanyCode = objFun.CheckNullSetValue(.Rows(0)("BranchCode").ToString, "S")
                ' Branch defaults load only when a branch row exists. With an empty BRANCHMASTER,
                ' the SetDefValues globals keep their earlier values.
                SetDefValues()
            End If
        End With
        adotemp.Dispose()
        Exit Sub
ErrHndl:
        ' Error 91 is the "object variable not set" run-time error. Only that case calls
        ' PosReports.AlterStatement, but every error shows the message.
        If Err.Number = 91 Then
            PosReports.AlterStatement()
        End If
        MsgBox("Could not set Branch Parameters", MsgBoxStyle.Information)
    End Sub
    Public Sub SetAccountGroupID()
        On Error GoTo ErrHndl
        Dim adotemp As System.Data.DataTable
        Dim mstrsql As String
        ' Uses select *, so every column read below must exist in FAVoucherSetting or the handler
        ' runs.
        mstrsql = "select * from FAVoucherSetting WHERE BRANCHID=" & Boid & ""
        adotemp = objFun.GetDataTable(mstrsql)
        With adotemp
            If .Rows.Count > 0 Then
                lCashAccountId = objFun.CheckNullSetValue(.Rows(0)("CashAccountID"), "N")
                lImprestAcID = objFun.CheckNullSetValue(.Rows(0)("ImprestAcID"), "N")
                lImprestVCTypeID = objFun.CheckNullSetValue(.Rows(0)("ImprestVcID"), "N")
                lConsumptionRate = objFun.CheckNullSetValue(.Rows(0)("ConsumptionRate"), "N")
                SUNDRYDEBTORS = objFun.CheckNullSetValue(.Rows(0)("debitorGpID"), "N")
                SundryCreditor = objFun.CheckNullSetValue(.Rows(0)("CreditorGPID"), "N")
                lSaleGroupId = objFun.CheckNullSetValue(.Rows(0)("SaleGPID"), "N")
                lPurchaseGroupId = objFun.CheckNullSetValue(.Rows(0)("PurchaseGPID"), "N")
                lRndOffAcID = objFun.CheckNullSetValue(.Rows(0)("RndOffAcID"), "N")
                lBankGroupId = objFun.CheckNullSetValue(.Rows(0)("BankGPID"), "N")
                lIncomeGroupId = objFun.CheckNullSetValue(.Rows(0)("IncomeGroupID"), "N")
                lExpenseGroupId = objFun.CheckNullSetValue(.Rows(0)("ExpenseGroupID"), "N")
                lTDSGroupId = objFun.CheckNullSetValue(.Rows(0)("TDSGroupID"), "N")
                lDefaultPurchaseAcId = objFun.CheckNullSetValue(.Rows(0)("DefPurchaseAcId"), "N")
                lDefaultSaleAcID = objFun.CheckNullSetValue(.Rows(0)("DefSaleAcId"), "N")
                ' Only a zero TDS group produces a warning. The other zero IDs are accepted
                ' without notice.
                If lTDSGroupId = 0 Then
                    MsgBox("TDS Group not mapped", MsgBoxStyle.Information)
                End If
            End If
        End With
        Exit Sub
ErrHndl:
        ' On any error it runs both PosReports statements, then End stops the whole program at
        ' once. That is why the message asks the user to restart.
        PosReports.CreateTableStatement()
        PosReports.AlterStatement()
        MsgBox("Please restart the Software", MsgBoxStyle.Information)
        End
    End Sub

    ''' <summary>
    ''' Fixes the report row heights and picks the header style from lReportDarkBlackHdr. Each style
    ''' string is wrapped in single quotes with spaces around it, ready to be used as a quoted
    ''' attribute value in markup.
    ''' </summary>
    Sub SetCssColor()
        lRowTitleHeight = 31
        lRowBlankHeight = 10
        lBlankItemRows = 10
        lRowHeight = 27
        If lReportDarkBlackHdr = 0 Then
            lRowBgClrBlack = " 'background-color: #E8EAF6;color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid;' "
        Else
            lRowBgClrBlack = " 'background-color: black;color: white;font-family:Century Gothic;font-size: 9pt;border: 0px solid;' "
        End If


        lRowBgClrLight = " 'background-color: #E8EAF6;color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid;' "
        lRowBgClrDtl = " 'color: black;font-family:Century Gothic;font-size: 9pt;border: 0px solid;' "
    End Sub
    Public Sub SetDefValues()
        On Error GoTo ErrHndl
        Dim adotemp As System.Data.DataTable
        Dim mstrsql As String
        ' Many columns are selected, but only some are copied into globals below. The rest are not
        ' read here.
        mstrsql = "SELECT "
        mstrsql = mstrsql & "  PAYMENTMODEID,  PAYMENTTYPEID,  BRANCHID,"
        mstrsql = mstrsql & "  REFUNDID,  CREDITNOTEID,  PANELID,"
        mstrsql = mstrsql & "  IPDTYPEID,  VISITTYPEID,  INSURANCEID,"
        mstrsql = mstrsql & "  REFEREDTYPEID,  RELIGIONID,  DRID,"
        mstrsql = mstrsql & "  DEPTID,  IPDADVTYPEID,  MANUALIPDNO,"
        mstrsql = mstrsql & "    STOREITPID,  STORERFSID,  STORERFPID,"
        mstrsql = mstrsql & "    PHARMACYSTOCKDATE,  PREVSERVICEID,  STOREITSID,"
        mstrsql = mstrsql & "  LABDEPTID,  DISCHARGESTATUSID,  REVISITID,"
        mstrsql = mstrsql & "  RegLablePrint,ImgFolderPath,IPDNoManual,logopath,logopath1,"
        mstrsql = mstrsql & "  WaterMarkPath,NoOfLinesForHdr,NoOfLinesForFooter,dbBackUpPath,"
        mstrsql = mstrsql & "  PrintonLetterHead,ReportHeaderBlack,ipdRctHalfPage,opdRctHalfPage,"
        mstrsql = mstrsql & "  PrintOPDLabelAuto,PrintOPDReceiptAuto   "
        mstrsql = mstrsql & "  FROM ipddefaultvalues "
        ' Before SetCompanyDefValues has run, Boid is 0 and no row matches.
        mstrsql = mstrsql & "  Where Branchid=" & Boid
        adotemp = New DataTable
        adotemp = objFun.GetDataTable(mstrsql)
        With adotemp
            If .Rows.Count > 0 Then
                lOPDPrintHalfPage = objFun.CheckNullSetValue(.Rows(0)("opdRctHalfPage").ToString, "N")
                lIPDPrintHalfPage = objFun.CheckNullSetValue(.Rows(0)("ipdRctHalfPage").ToString, "N")
                lPrintOPDLabelAuto = objFun.CheckNullSetValue(.Rows(0)("PrintOPDLabelAuto").ToString, "N")
                lPrintOPDReceiptAuto = objFun.CheckNullSetValue(.Rows(0)("PrintOPDReceiptAuto").ToString, "N")
                lReportDarkBlackHdr = objFun.CheckNullSetValue(.Rows(0)("ReportHeaderBlack").ToString, "N")
                ' Runs right after the header flag is read, so the styles follow it. For example,
                ' ReportHeaderBlack 1 gives a black background with white text.
                SetCssColor()

                lRefundID = objFun.CheckNullSetValue(.Rows(0)("REFUNDID").ToString, "N")
                lCreditNoteID = objFun.CheckNullSetValue(.Rows(0)("CREDITNOTEID").ToString, "N")
                lPrintonLetterHead = objFun.CheckNullSetValue(.Rows(0)("PrintonLetterHead").ToString, "N")
                lPrintNoOfBlankLineHdr = objFun.CheckNullSetValue(.Rows(0)("NoOfLinesForHdr").ToString, "N")
                lPrintNoOfBlankLineFtr = objFun.CheckNullSetValue(.Rows(0)("NoOfLinesForFooter").ToString, "N")
                lLabGroupId = objFun.CheckNullSetValue(.Rows(0)("LABDEPTID").ToString, "N")
                lIPDNoManual = objFun.CheckNullSetValue(.Rows(0)("IPDNoManual").ToString, "N")
                lDefaultPaymentTypteID = objFun.CheckNullSetValue(.Rows(0)("PaymentTypeID").ToString, "N")
                lDefaultPaymentModeID = objFun.CheckNullSetValue(.Rows(0)("PaymentModeID").ToString, "N")
                lDefaultPanelId = objFun.CheckNullSetValue(.Rows(0)("PanelID").ToString, "N")
                lDefaultDeptId = objFun.CheckNullSetValue(.Rows(0)("DeptID").ToString, "N")
                lDefaultDrId = objFun.CheckNullSetValue(.Rows(0)("DrID").ToString, "N")
                lDefaultInsuranceID = objFun.CheckNullSetValue(.Rows(0)("InsuranceID").ToString, "N")
                ' This folder is also where TakeBackup writes its dump files.
                lImgFolderPath = objFun.CheckNullSetValue(.Rows(0)("ImgFolderPath").ToString, "S")
                lLogoPath = objFun.CheckNullSetValue(.Rows(0)("logopath").ToString, "S")
                lLogo1Path = objFun.CheckNullSetValue(.Rows(0)("logopath1").ToString, "S")
                lWaterMarkPath = objFun.CheckNullSetValue(.Rows(0)("WaterMarkPath").ToString, "S")
                lMySqlDbPath = objFun.CheckNullSetValue(.Rows(0)("dbBackUpPath").ToString, "S")
            End If
        End With
        adotemp.Dispose()
        Exit Sub
ErrHndl:
        ' After an error, globals already assigned above keep their new values and the rest keep
        ' their old ones.
        adotemp.Dispose()
        PosReports.AlterStatement()
        MsgBox("Issue in setting Default parameters", MsgBoxStyle.Information)
    End Sub
    ''' <summary>
    ''' Reads the single column named by FName from this branch's IPDDEFAULTVALUES row. FName is
    ''' placed straight into the SQL, so it must be a valid column name or expression.
    ''' </summary>
    Public Function IPDDEFAULTValue(ByVal FName As String) As String
        On Error GoTo ErrHndl
        Dim adotemp As System.Data.DataTable
        Dim mstrsql As String
        Dim lDefValue As String
        ' Assigning 0 to a String stores "0". That value is returned when the query fails.
        lDefValue = 0
        mstrsql = "Select " & FName & "  from IPDDEFAULTVALUES WHERE BRANCHID=" & Boid
        adotemp = objFun.GetDataTable(mstrsql)
        With adotemp
            If .Rows.Count > 0 Then
                IPDDEFAULTValue = objFun.CheckNullSetValue(.Rows(0)(0), "N")
            Else
                ' A missing row also gives "0", so callers cannot tell it apart from a stored zero
                ' or from a failed query.
                IPDDEFAULTValue = 0
            End If
        End With
        Exit Function
ErrHndl:
        IPDDEFAULTValue = lDefValue
    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns an Object. It builds three text lines of label
    ''' and value pairs, each passed through MAKELONG with widths 20/60/20/50 and then 20/120.
    ''' </summary>
    Public Function GetPatientInfoStr(ByVal pPatientId As Long)
        On Error GoTo ErrHndl
        Dim mstrsql As String, lHtml As String
        mstrsql = " Select P.PatientId,P.PatientCode,P.PREFIX,P.FIRSTNAME,P.LASTNAME,P.PATIENTNAME,P.AGEYRS,"
        mstrsql = mstrsql & " P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS, CONCAT (P.PREFIX ,'-',P.PATIENTNAME) AS NAME, "
        mstrsql = mstrsql & " P.SEX,P.PATIENTEMAIL,ADDRESS1, CONCAT( P.GPREGIX,'-',P.GARDIANNAME) AS GName,"
        ' CONCAT_WS joins the age parts with dashes, so 35 years, 2 months and 10 days give
        ' "35-2-10".
        mstrsql = mstrsql & " ADDRESS2, PHONE1,CONCAT_WS( '-',P.AGEYRS,P.PATIENTAGEMONTHS,P.PATIENTAGEDAYS) AS PAge,"
        mstrsql = mstrsql & " PHONE2,MOBILENO,P.RELIGIONID,PanelID,"
        mstrsql = mstrsql & " P.COUNTRYID,OCCUPATION, "
        mstrsql = mstrsql & " CITYNAME,P.dob,"
        mstrsql = mstrsql & " P.STATEID,P.DistrictID,P.PINCODE,P.GPREGIX,P.GARDIANNAME,"
        mstrsql = mstrsql & " P.FIRSTNAME,P.LASTNAME"
        mstrsql = mstrsql & " from PatientMaster P"
        mstrsql = mstrsql & " Where Branchid=" & Boid
        mstrsql = mstrsql & " And PatientID=" & pPatientId & " "
        Dim adoTemp As System.Data.DataTable, lName As String, lGname As String
        Dim m, h, d, mob As Long
        adoTemp = objFun.GetDataTable(mstrsql)
        If adoTemp.Rows.Count > 0 Then
            lName = objFun.CheckNullSetValue(adoTemp.Rows(0)("Name"), "S")
            lGname = objFun.CheckNullSetValue(adoTemp.Rows(0)("GName"), "S")
            m = objFun.CheckNullSetValue(adoTemp.Rows(0)("AGEYRS"), "N")
            h = objFun.CheckNullSetValue(adoTemp.Rows(0)("PATIENTAGEMONTHS"), "N")
            d = objFun.CheckNullSetValue(adoTemp.Rows(0)("PATIENTAGEDAYS"), "N")
            ' The mobile number is read as a Long and then formatted back into the Mobile/Email
            ' pair below.
            mob = objFun.CheckNullSetValue(adoTemp.Rows(0)("MobileNo"), "N")
            lHtml = objFun.MAKELONG("Name", 20) & objFun.MAKELONG(lName, 60) & objFun.MAKELONG("Gardian", 20) & objFun.MAKELONG("" & lGname, 50) & vbNewLine & vbNewLine
            lHtml = lHtml & objFun.MAKELONG("Age/Gender", 20) & objFun.MAKELONG(objFun.CheckNullSetValue(adoTemp.Rows(0)("PAge"), "N") & "/" & objFun.CheckNullSetValue(adoTemp.Rows(0)("Sex"), "S"), 60) & objFun.MAKELONG("Mobile/Email", 20) & objFun.MAKELONG(objFun.CheckNullSetValue(mob, "N") & "/" & objFun.CheckNullSetValue(adoTemp.Rows(0)("PATIENTEMAIL"), "S"), 50) & vbNewLine & vbNewLine
            ' City and Address1 are joined with no separator, so "DELHI" and "12 MG ROAD" give
            ' "DELHI12 MG ROAD".
            lHtml = lHtml & objFun.MAKELONG("Address", 20, False) & objFun.MAKELONG(objFun.CheckNullSetValue(adoTemp.Rows(0)("CityName"), "S") & objFun.CheckNullSetValue(adoTemp.Rows(0)("Address1"), "N"), 120) & vbNewLine

            GetPatientInfoStr = lHtml
        Else
            GetPatientInfoStr = ""
        End If
        Return lHtml
ErrHndl:
        ' After the message, the function exits without assigning a result.
        MsgBox(Err.Description)
        Exit Function
    End Function

End Module
