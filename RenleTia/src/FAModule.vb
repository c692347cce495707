' Shared accounting helpers: voucher type codes, writing single voucher rows, generating voucher
' numbers, looking up voucher type ids, building SQL for ledger pick lists, and computing account
' balances from voucher sums. Most methods build SQL text and hand it to objFun (SaveStrSqlFun,
' GetDataTable, ControlValue). Most also read module-level values set elsewhere, such as lDbName,
' Boid, BoFilter, CompanyID, lUserId and lFyId, so those must be set before the methods are
' called. GenerateVoucherno derives numbers from the same voucher table that SaveVoucherEntry
' writes to and that the balance functions sum.
Imports MySql.Data.MySqlClient
Imports ZenleRio.clsFunction
Module FAModule
    ''' <summary>
    ''' Single-letter voucher type codes shared by callers; each must stay distinct, because a code
    ''' is the only thing that tells voucher kinds apart.
    ''' </summary>
    Public Const vcAdvanceReceipt = "A"
    Public Const vcReceipt = "R"
    Public Const vcPurchaseOldGold = "O"
    Public Const vcPurchase = "P"
    Public Const vcSale = "S"
    Public Const vcSaleReturn = "N"
    Public Const vcPurchaseReturn = "M"
    Public Const vcFreight = "F"
    Public FormBackColor As String
    Public Const LabelForecolor = ""

    ''' <summary>
    ''' Inserts one row into the Voucher table of database lDbName. UserId, BranchId and CompanyId
    ''' come from the module-level lUserId, Boid and CompanyID rather than from parameters. It
    ''' returns 1 when SaveStrSqlFun returns an empty string, and 0 when it returns any other text
    ''' or when a runtime error jumps to L0.
    ''' </summary>
    Function SaveVoucherEntry(ByVal pAccountid As Long, ByVal pVoucherNo As Long, ByVal pVoucherDate As Date, ByVal pvoucherType As String, ByVal pDrCr As String, ByVal pVoucherAmount As Double, ByVal pVoucherDesc As String, ByVal pVoucherCategory As String, Optional ByVal pLineNo As Integer = 0, Optional ByVal pCCId As Long = 0, Optional ByVal pSubCCId As Long = 0, Optional ByVal pChqNo As Long = 0, Optional ByVal pChqDt As Long = 1, Optional ByVal pchqamt As Double = 0, Optional ByVal pDDcharge As Double = 0, Optional ByVal pWithdrawlby As Double = 0 _
      , Optional ByVal pTdsamount As Double = 0, Optional ByVal pTdsID As Double = 0, Optional ByVal pIsTDS As Double = 0, Optional ByVal pOppositeAccountid As Double = 0, Optional ByVal pAdvFlag As String = "N", Optional ByVal pIsFactory As Long = 0, Optional ByVal pIsImprestReceipt As String = "N", Optional ByVal pCheckedB As Long = 0, Optional ByVal pPassedBy As Long = 0, Optional ByVal pTDSScAmt As Double = 0, Optional ByVal pEDUCessAmt As Double = 0, Optional ByVal pAmtForTds As Double = 0, Optional ByVal pIsSavingVoucher As Integer = 0 _
      ) As Integer

        On Error GoTo L0
        Dim SqlStr As String

        Dim pVoucherQuery As String = " Insert into " & lDbName & ".Voucher(Accountid,VoucherNO,VoucherDate,"
        pVoucherQuery = pVoucherQuery & " VoucherType,VoucherCategory,DrCr,  "
        pVoucherQuery = pVoucherQuery & " description,Checkedby,Passedby,eDate,"
        pVoucherQuery = pVoucherQuery & " UserId,Branchid,CompanyId,CCId,"
        pVoucherQuery = pVoucherQuery & " SubCCid,"
        pVoucherQuery = pVoucherQuery & " ChqNo,"
        pVoucherQuery = pVoucherQuery & " ChqAmt,"
        pVoucherQuery = pVoucherQuery & " WITHDRAWLBY,"
        pVoucherQuery = pVoucherQuery & " TDSID,ISTDS,AMTFORTDS,TDSAMOUNT,TDSSCAMT,"
        pVoucherQuery = pVoucherQuery & " TDSEDUCESSAMT , LineNo, "
        pVoucherQuery = pVoucherQuery & " OPPOSITEACCOUNTID,ADVANCEPENDINGFLAG,ISIMPRESTRECEIPT,voucheramount,IsSavingVoucher )"
        pVoucherQuery = pVoucherQuery & " Values ("
        pVoucherQuery = pVoucherQuery & Val(pAccountid) & ","
        pVoucherQuery = pVoucherQuery & pVoucherNo & ",'"
        ' The voucher date keeps its time part. The eDate column written below gets today's date
        ' at midnight, because Now.Date drops the time.
        pVoucherQuery = pVoucherQuery & pVoucherDate.ToString("yyyy-MM-dd HH:mm:ss") & "',"
        ' Only the string arguments are escaped. Numeric arguments go through Val, so each is
        ' written as a number.
        pVoucherQuery = pVoucherQuery & " '" & MySqlHelper.EscapeString(Trim(pvoucherType)) & "','" & MySqlHelper.EscapeString(Trim(pVoucherCategory)) & "','" & MySqlHelper.EscapeString(Trim(pDrCr)) & "',"
        pVoucherQuery = pVoucherQuery & " '" & MySqlHelper.EscapeString(Trim(pVoucherDesc)) & "', " & Val(pCheckedB) & " ,"
        pVoucherQuery = pVoucherQuery & " '" & pPassedBy & "','" & Now.Date.ToString("yyyy-MM-dd HH:mm:ss") & "',"
        pVoucherQuery = pVoucherQuery & " " & Val(lUserId) & "," & Boid & ","

        pVoucherQuery = pVoucherQuery & " " & CompanyID & "," & Val(pCCId) & ","
        pVoucherQuery = pVoucherQuery & " " & Val(pSubCCId) & ","
        pVoucherQuery = pVoucherQuery & " '" & Trim(pChqNo) & "',"
        pVoucherQuery = pVoucherQuery & "  " & Val(pchqamt) & " ,"
        pVoucherQuery = pVoucherQuery & " " & Val(pWithdrawlby) & ","
        ' ISTDS is derived from pTdsID, not from pIsTDS. For example, a pTdsID of 4 writes 'Y' and
        ' a pTdsID of 0 writes 'N'.
        pVoucherQuery = pVoucherQuery & " " & Val(pTdsID) & ",'" & IIf(Val(pTdsID) > 0, "Y", "N") & "',"
        pVoucherQuery = pVoucherQuery & " " & Val(pAmtForTds) & ", " & Val(pTdsamount) & " ,"
        pVoucherQuery = pVoucherQuery & " " & Val(pTDSScAmt) & ","
        pVoucherQuery = pVoucherQuery & " " & Val(pEDUCessAmt) & "," & Val(pLineNo) & ","
        pVoucherQuery = pVoucherQuery & " '" & Val(Val(pOppositeAccountid)) & "',"
        pVoucherQuery = pVoucherQuery & " '" & MySqlHelper.EscapeString(Trim(pAdvFlag)) & "',"
        pVoucherQuery = pVoucherQuery & " '" & MySqlHelper.EscapeString(Trim(pIsImprestReceipt)) & "',"
        pVoucherQuery = pVoucherQuery & " " & Val(pVoucherAmount) & "," & Val(pIsSavingVoucher) & " )"
        SqlStr = objFun.SaveStrSqlFun(pVoucherQuery)

        If Len(SqlStr) = 0 Then
            Return (1)
        End If
        Return 0

L0:
        Return (0)
    End Function
    ''' <summary>
    ''' Returns the VtypeID of the first row whose VtypeChar matches the trimmed type code. The
    ''' match also requires VCategory when pVCategoryRequired is True. It returns 0 when no row
    ''' matches. It opens adocn if it is closed and leaves it open afterwards.
    ''' </summary>
    Function FindVoucherTypeID(ByVal pVoucherType As String, ByVal pVoucherCategory As String, ByVal pVCategoryRequired As Boolean) As Integer

        If adocn.State = ConnectionState.Closed Then adocn.Open()
        Dim pSqlStr As String = "Select VtypeID from VoucherTypeMaster Where  VtypeChar=@VtypeChar "
        If pVCategoryRequired Then pSqlStr = pSqlStr & " And VCategory=@VCategory"
        Dim cmd As New MySqlCommand(pSqlStr, adocn)
        cmd.Parameters.AddWithValue("@VtypeChar", Trim(pVoucherType))
        If pVCategoryRequired Then cmd.Parameters.AddWithValue("@VCategory", Trim(pVoucherCategory))
        Dim reader As MySqlDataReader = cmd.ExecuteReader()
        If reader.HasRows Then
            reader.Read()
            ' The column value is trimmed as text and then converted to Integer by the function's
            ' return type.
            FindVoucherTypeID = Trim(reader.Item(0))
        Else
            FindVoucherTypeID = 0
        End If
        reader.Close()
        cmd.Dispose()
    End Function
    ''' <summary>
    ''' All three UNION branches must keep the same column count and order. UNION also drops rows
    ''' that repeat exactly. Only AccountHeads is limited to the current branch, and patient and
    ''' supplier ids share the AccountId column with ledger ids. Patients have group 0.
    ''' </summary>
    Function GetQueryAllLedgers() As String
        Dim SqlStr As String = " SELECT  AccountId, AccountHead,branchid,GroupId "
        SqlStr = SqlStr & " FROM AccountHeads WHERE   BRANCHID=" & Boid & " "
        SqlStr = SqlStr & " UNION "
        ' CONCAT_WS skips NULL arguments. A patient with no mobile number therefore gets a label
        ' with no trailing separator.
        SqlStr = SqlStr & " SELECT PatientId, CONCAT_WS('-',PatientId,Prefix,PatientName,MobileNo) AS AccountHead, "
        SqlStr = SqlStr & " PatientMaster.branchid,0 FROM PatientMaster"
        SqlStr = SqlStr & " WHERE PatientId > 0 "
        SqlStr = SqlStr & " UNION "
        SqlStr = SqlStr & " SELECT accountid, CONCAT_WS('-',AccountId,NAME,Address1,MobileNo) AS AccountHead,branchid,groupid"
        SqlStr = SqlStr & " FROM supplier WHERE accountid>0"
        SqlStr = SqlStr & "  "

        Return SqlStr
    End Function
    Function GetQueryPatientWithDetail() As String
        ' The label includes guardian fields. The id column is aliased AccountID to match the
        ' ledger queries. Unlike GetQueryAllLedgers, only patients of branch Boid are returned.
        Dim SqlStr As String = " SELECT PatientId AS AccountID, CONCAT_WS('-',PatientId,Prefix,PatientName,GPREGIX,GARDIANNAME,MobileNo) AS AccountHead, "
        SqlStr = SqlStr & " PatientMaster.branchid FROM PatientMaster"
        SqlStr = SqlStr & " WHERE BranchId=" & Boid & " And  PatientId > 0 "
        Return SqlStr
    End Function
    ''' <summary>
    ''' UNION takes its column names from the first SELECT. In the patient and supplier branches,
    ''' the concatenated label therefore appears under GroupName, and the group id sits in the
    ''' second column. AccountHeads is joined to AccountGroups on both branch and group, with no
    ''' Boid filter.
    ''' </summary>
    Function GetQueryAllLedgersWithGroup() As String
        Dim SqlStr As String = " SELECT  a.accountid,a.GroupId, GroupName,a.branchid  "
        SqlStr = SqlStr & " FROM AccountHeads A,AccountGroups G WHERE  A.BRANCHID=G.BRANCHID AND A.GroupID=G.GroupId  "
        SqlStr = SqlStr & " UNION "
        SqlStr = SqlStr & " SELECT PatientId,0 AS groupid,CONCAT_WS('-',PatientId,Prefix,PatientName,GPREGIX,GardianName,AgeYrs,MobileNo,Address1) ,branchid FROM PatientMaster "
        SqlStr = SqlStr & " WHERE PatientId > 0 "
        SqlStr = SqlStr & " UNION "
        SqlStr = SqlStr & " SELECT accountid,groupid,  CONCAT_WS('-',AccountId,NAME,Address1,MobileNo) AS AccountHead,branchid "
        SqlStr = SqlStr & "   FROM supplier WHERE accountid>0 "

        Return SqlStr
    End Function

    ''' <summary>
    ''' The control value VOUCHERNOSELECTION picks the numbering scheme. "Y" uses per-type counters
    ''' in the Control table. "D" uses date-encoded numbers for each day. "M" uses the maximum
    ''' number for the month plus one. Any other value returns 0. On a runtime error it shows the
    ''' message and returns 0, the default Long.
    ''' </summary>
    Function GenerateVoucherno(ByVal pVouchertypeFilter As String, ByVal pVtypeID As Integer, Optional ByVal pVoucherDate As String = "", Optional ByVal VoucherType As String = "J", Optional ByVal pBVCV As String = "X") As Long
        On Error GoTo L0
        Dim VVoucherno As String = objFun.ControlValue("VOUCHERNOSELECTION")
        Dim SqlStr As String
        Dim lVoucherno As Long
        Dim VMonthNo As String
        Dim dttbl As DataTable
        Dim DateNumberString As String
        If VVoucherno = "Y" Then
            Select Case VoucherType
                Case "J"
                    ' The counter is read, incremented and written back as separate calls, so the
                    ' new number is the stored counter plus 1. A VoucherType other than J, C or B
                    ' leaves the number at 0 and updates nothing.
                    lVoucherno = objFun.ControlValue("JournalVoucherNo") + 1
                    Dim sqlstr1 As String = "Update Control Set JournalVoucherNo = " & lVoucherno & " Where " & BoFilter
                    objFun.SaveStrSqlFun(sqlstr1)
                Case "C"
                    lVoucherno = objFun.ControlValue("CashVoucherNo") + 1
                    Dim sqlstr1 As String = " Update Control Set CashVoucherNo = " & lVoucherno & " Where " & BoFilter
                    objFun.SaveStrSqlFun(sqlstr1)
                Case "B"
                    lVoucherno = objFun.ControlValue("BankVoucherNo") + 1
                    Dim sqlstr1 As String = "Update Control Set BankVoucherNo = " & lVoucherno & " Where " & BoFilter
                    objFun.SaveStrSqlFun(sqlstr1)
            End Select
        ElseIf VVoucherno = "D" Then
            ' pVoucherDate is compared against DATE_FORMAT '%d-%m-%Y', so it must be given as a
            ' dd-mm-yyyy string. The same string is later passed to CDate.
            SqlStr = " select ifnull(max(voucherno),0) vno from voucher where " & pVouchertypeFilter & " And " _
            & "   DATE_FORMAT(voucherdate,'%d-%m-%Y') ='" & MySqlHelper.EscapeString(pVoucherDate) & "' And " & BoFilter
            dttbl = objFun.GetDataTable(SqlStr)
            If dttbl.Rows.Count > 0 Then
                lVoucherno = objFun.CheckNullSetValue(dttbl.Rows(0).Item("vno"), "N")
                ' A maximum shorter than four digits, including 0, is treated as not yet
                ' date-encoded, and a new number is built. For example, with a maximum of 0, a
                ' date of 5 March 2024 gives the date digits 050324, followed by the padded type
                ' id and a sequence of 1. Assigning the result to a Long drops the leading zero.
                ' Later maximums already have four or more digits, so they are simply incremented.
                If lVoucherno = 0 Or Len(Trim(lVoucherno)) < 4 Then
                    lVoucherno = lVoucherno + 1
                    DateNumberString = GetDateNumbesOnly(CDate(pVoucherDate))
                    lVoucherno = DateNumberString & objFun.Pad(Val(pVtypeID), 2, "L", "0") & objFun.Pad(lVoucherno, 4, "L", "0")
                Else
                    lVoucherno = lVoucherno + 1
                End If

            End If

        ElseIf VVoucherno = "M" Then
            ' Month is formatted as two digits, for example 03 for March. It is compared
            ' numerically with Month(voucherdate), so only the month is matched.
            VMonthNo = Format(Month(CDate(pVoucherDate)), "00")
            ' pBVCV defaults to "X". With an empty pBVCV, the caller's pVouchertypeFilter is used.
            ' Otherwise the filter is on the VOUCHERTYPE column built from pBVCV.
            If Len(pBVCV) = 0 Then
                SqlStr = " select IF(ISNULL(MAX(VOUCHERNO)),0,MAX(VOUCHERNO)) AS  vno from voucher  where  " & pVouchertypeFilter & " And  Month(voucherdate) = " & VMonthNo & " And " & BoFilter
            Else
                If Len(pBVCV) > 0 Then
                    SqlStr = " select IF(ISNULL(MAX(VOUCHERNO)),0,MAX(VOUCHERNO)) AS vno from voucher  where VOUCHERTYPE='" & MySqlHelper.EscapeString(pBVCV) & " ' And  month(voucherdate) = " & VMonthNo & " And " & BoFilter
                End If
            End If

            dttbl = objFun.GetDataTable(SqlStr)
            If dttbl.Rows.Count > 0 Then
                lVoucherno = objFun.CheckNullSetValue(dttbl.Rows(0).Item("vno"), "N")
                lVoucherno = lVoucherno + 1
            End If
        Else

        End If

        Return lVoucherno

L0:
        MsgBox(Err.Description)

    End Function

    ''' <summary>
    ''' Returns day, month and two-digit year as one digit string. For example, 5 March 2024 gives
    ''' 050324.
    ''' </summary>
    Function GetDateNumbesOnly(ByVal pDate As Date) As String
        GetDateNumbesOnly = Format(pDate, "dd") & Format(pDate, "MM") & Format(pDate, "yy")
    End Function
    ''' <summary>
    ''' Balance = opening balance for financial year lFyId + all debits − all credits over every
    ''' voucher of the account, with no date or branch limit. For example, an opening balance of
    ''' 1000, debits of 500 and credits of 200 give 1300.
    ''' </summary>
    Function GetCurrentBalance(ByVal pAccountid As Long) As Double
        Dim drtbl As DataTable

        Dim pDrAmt As Double
        Dim pCrAmt As Double
        Dim pOpBal As Double
        Dim SqlStr As String = " SELECT AccountId, "
        ' If the account has no AccountOpbalance row for lFyId, this subquery yields NULL despite
        ' IFNULL, because IFNULL only applies to a row that exists. The NULL is then passed
        ' through CheckNullSetValue.
        SqlStr = SqlStr & " (SELECT IFNULL(yob,0)  FROM AccountOpbalance A    "
        SqlStr = SqlStr & " WHERE  AccountId=" & Val(pAccountid) & " And FYID=" & lFyId & " ) AS OpBal ,"
        SqlStr = SqlStr & " sum(IF(drcr='D', voucheramount,0)) AS DrAmt,sum(IF(drcr='C', voucheramount,0)) AS CrAmt "
        SqlStr = SqlStr & "  FROM voucher "
        SqlStr = SqlStr & " WHERE accountid =" & Val(pAccountid)
        drtbl = objFun.GetDataTable(SqlStr)

        ' An aggregate query without GROUP BY returns one row even when there are no vouchers, in
        ' which case the sums are NULL. If no row comes back, the function returns 0.
        If Not drtbl.Rows.Count = 0 Then
            pOpBal = objFun.CheckNullSetValue(drtbl.Rows(0).Item("OpBal"), "N")
            pDrAmt = objFun.CheckNullSetValue(drtbl.Rows(0).Item("DrAmt"), "N")
            pCrAmt = objFun.CheckNullSetValue(drtbl.Rows(0).Item("CrAmt"), "N")
            GetCurrentBalance = pOpBal + pDrAmt - pCrAmt
        End If

    End Function
    ''' <summary>
    ''' Sums vouchers dated from pFromDate inclusive up to pTodate exclusive, then adds the opening
    ''' balance for lFyId whatever the dates are. For example, dates from 1 April to 1 May cover
    ''' April only.
    ''' </summary>
    Function GetBalBetween2Dates(ByVal pFromDate As Date, ByVal pTodate As Date, ByVal pAccountid As Long, ByVal pCB As String) As Double
        Dim drtbl As DataTable

        Dim pDrAmt As Double
        Dim pCrAmt As Double
        Dim pOpBal As Double
        Dim SqlStr As String = " SELECT AccountId, "
        SqlStr = SqlStr & " (SELECT IFNULL(yob,0)  FROM AccountOpbalance A    "
        SqlStr = SqlStr & " WHERE  AccountId=" & Val(pAccountid) & " And FYID=" & lFyId & " ) AS OpBal ,"
        SqlStr = SqlStr & " sum(IF(drcr='D', voucheramount,0)) AS DrAmt,sum(IF(drcr='C', voucheramount,0)) AS CrAmt "
        SqlStr = SqlStr & "  FROM voucher "
        SqlStr = SqlStr & " WHERE accountid =" & Val(pAccountid) & ""
        SqlStr = SqlStr & " AND  VoucherDate >='" & Format(pFromDate, "yyyy/MM/dd") & "' "
        SqlStr = SqlStr & " AND  VoucherDate <'" & Format(pTodate, "yyyy/MM/dd") & "'"
        drtbl = objFun.GetDataTable(SqlStr)

        If drtbl.Rows.Count > 0 Then
            ' Both branches compute the same opening balance + debits − credits; pCB only changes
            ' the order in which the columns are read.
            If pCB = "C" Or pCB = "B" Then
                pOpBal = objFun.CheckNullSetValue(drtbl.Rows(0).Item("OpBal"), "N")
                pCrAmt = objFun.CheckNullSetValue(drtbl.Rows(0).Item("CrAmt"), "N")
                pDrAmt = objFun.CheckNullSetValue(drtbl.Rows(0).Item("DrAmt"), "N")
                GetBalBetween2Dates = pOpBal + pDrAmt - pCrAmt
            Else
                pOpBal = objFun.CheckNullSetValue(drtbl.Rows(0).Item("OpBal"), "N")
                pDrAmt = objFun.CheckNullSetValue(drtbl.Rows(0).Item("DrAmt"), "N")
                pCrAmt = objFun.CheckNullSetValue(drtbl.Rows(0).Item("CrAmt"), "N")
                GetBalBetween2Dates = pOpBal + pDrAmt - pCrAmt
            End If
        End If
    End Function
End Module
