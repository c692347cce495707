' Creates, alters and seeds the MySQL schema of a hospital and accounts application, and renumbers
' registration payment ids, all over the shared adocn connection, which each routine opens when it
' finds it closed. Every statement is a hand-built SQL string. Three of the routines run under On
' Error Resume Next, so a failing statement is passed over and the next one still runs; that is
' what lets them be run again on a database that already has some of the changes. The menu and
' report seeding inserts write to columns that the ALTER routine adds, so it has to have run
' first. Because it ends the process, the seeding happens in a later session. Only the menu
' rewrite uses a transaction and reports its own failure; the payment renumbering has no error
' handling at all, so an exception stops it part way.
Imports MySql.Data.MySqlClient
Module PosReports
    ''' <summary>
    ''' Command object reused by the report-seeding, ALTER and CREATE routines. Each of them
    ''' replaces it with a new MySqlCommand and binds it to adocn before use, so nothing in it
    ''' carries over from one routine to the next.
    ''' </summary>
    Dim cmd As MySqlCommand
    ''' <summary>
    ''' Replaces the whole menu catalogue with the fixed list below. The insert needs the frmName,
    ''' TCODEorder, IsSubMenu and TCode columns on useractivitiesmaster, which AlterStatement adds.
    ''' Without them the insert fails, and the catalogue is left as it was.
    ''' </summary>
    Function DefaultUserMenu()
        Dim tstr As String
        Dim lngpartyaccid As Long

        ' Opened here if closed, because BeginTransaction below needs an open connection.
        If adocn.State = ConnectionState.Closed Then adocn.Open()

        ' The delete and the insert below run on one transaction: if the insert fails, the
        ' rollback keeps the old catalogue. An error in the delete itself is not caught here.
        tstr = "DELETE FROM useractivitiesmaster"
        Dim Tr As MySqlTransaction = adocn.BeginTransaction()
        Dim adocmd As New MySqlCommand(tstr, adocn, Tr)
        adocmd.ExecuteNonQuery()
        Try


            ' This is one multi-row statement, and the values in each row follow this column
            ' order. Any failing row throws to the Catch, which rolls the delete back.
            tstr = "insert  into useractivitiesmaster("
            tstr = tstr & "activityid,activityname,department,menuname,"
            tstr = tstr & "discountinued,edate,etime,userid,BRANCHID,COMPANYID,"
            tstr = tstr & "frmName,TCODEorder,IsSubMenu,TCode) "
            tstr = tstr & " values  "
            ' The last four values of each row fill frmName, TCODEorder, IsSubMenu and TCode. In
            ' this list IsSubMenu is 0, 1 or 2. The four rows with 1 are all 'Setup' with frmName
            ' '-', one each for OPD, IPD, ACCOUNTS and LAB. The seven columns from menuname to
            ' COMPANYID are NULL in every row.
            tstr = tstr & " ('1','Department','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmDeptList',1,2,'1'),"
            tstr = tstr & " ('2','My Patients','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmDrPatients',2,0,'2'),"
            tstr = tstr & " ( '3','OPD Billing','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmOPDBillList',3,0,'3'),"
            ' Ids are quoted and not in numeric order, but across the list each id from 1 to 63
            ' occurs exactly once. TCODEorder repeats within a department: in OPD, both Department
            ' (id 1) and REGISTRATION (id 4) have 1, so it does not pick out a row on its own.
            tstr = tstr & " ('4','REGISTRATION','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmRegList',1,0,'1'),"
            tstr = tstr & " ('5','Setup','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'-',8,1,'4'),"
            tstr = tstr & " ( '6','Services','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmServiceList',2,2,'2'),"
            tstr = tstr & " ( '7','Consultants','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmDrList',3,2,'3'),"
            tstr = tstr & " ( '8','Advance Admission','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmIPDAdvRegList',1,0,'0'),"
            tstr = tstr & " ( '9','IPD Admission','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmIPDAddmission',2,0,'0'),"
            tstr = tstr & " ( '10','IPD Details','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmIPDDetails',3,0,'0'),"
            tstr = tstr & " ( '11','Admitted Patients','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmIPDPatientList',4,0,'0'),"
            tstr = tstr & " ( '12','Discharged Patients','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmIPDDischargedPatients',5,0,'0'),"
            tstr = tstr & " ( '13','IPD Register','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmIPDRegister',6,0,'0'),"
            tstr = tstr & " ( '14','Setup','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'-',8,1,'0'),"
            tstr = tstr & " ( '15','Journal Voucher','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmJournalVoucher',1,0,'1'),"
            tstr = tstr & " ( '16','Contra Voucher','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmContraVoucher',2,0,'2'),"
            tstr = tstr & " ( '17','Cash Voucher','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmCashVoucher',3,0,'3'),"
            tstr = tstr & " ( '18','Bank Voucher','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmBankVoucher',4,0,'4'),"
            tstr = tstr & " ( '19','Approve Voucher','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmVoucherList',5,0,'5'),"
            tstr = tstr & " ( '20','Account Statement','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmACLedger',6,0,'6'),"
            tstr = tstr & " ( '21','Ledger Balance','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmLedgersTrial',8,0,'7'),"
            tstr = tstr & " ( '22','Trial Balance','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmAcTrialBalance',9,0,'8'),"
            tstr = tstr & " ( '23','Setup','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'-',10,1,'9'),"
            tstr = tstr & " ( '24','Account Groups','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmAcGroups',1,2,'1'),"
            tstr = tstr & " ( '25','Account Ledgers','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmAccountHeadList',2,2,'2'),"
            ' frmName is '-' here even though IsSubMenu is 2, and ids 27, 28 and 36 carry an empty
            ' frmName, so frmName does not always name a form.
            tstr = tstr & " ( '26','Opening Balance','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'-',3,2,'0'),"
            tstr = tstr & " ( '27','IPD Type','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'',1,2,'0'),"
            tstr = tstr & " ( '28','Discharge Status','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'',2,2,'0'),"
            tstr = tstr & " ( '30','User Login','ADMIN',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmUserList',1,0,'0'),"
            tstr = tstr & " ( '31','Database Setup','ADMIN',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmDbSetup',3,0,'0'),"
            tstr = tstr & " ( '32','Admin','ADMIN',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmAdmin',2,0,'0'),"
            tstr = tstr & " ( '33','Backup','ADMIN',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmTakeBackup',4,0,'0'),"
            tstr = tstr & " ( '34','FA Settings','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'FaAdmin',4,2,'0'),"
            tstr = tstr & " ( '35','Day Books','ACCOUNTS',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmAcReports',7,0,'0'),"
            tstr = tstr & " ( '36','Opening Stock','STORES',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'',0,0,'0'),"
            tstr = tstr & " ( '37','MRN','STORES',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmMRN',0,0,'0'),"
            ' Ids 57 to 63 sit between 37 and 38; the insert depends only on the values, not on
            ' where a row appears in the statement.
            tstr = tstr & " ( '57','Items','STORES',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmItemList',1,0,'0'),"
            tstr = tstr & " ( '58','Item Groups','STORES',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmItemGroupList',2,0,'0'),"
            tstr = tstr & " ( '59','Item Categories','STORES',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmItemCategoryList',3,0,'0'),"
            tstr = tstr & " ( '60','Purchase List','STORES',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmPurchaseList',4,0,'0'),"
            tstr = tstr & " ( '61','Stock Ledger','STORES',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmStockLedger',5,0,'0'),"
            tstr = tstr & " ( '62','Stock Summary','STORES',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmStockSummary',6,0,'0'),"
            tstr = tstr & " ( '63','Sale Bill Series','STORES',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmbill_books',7,0,'0'),"
            tstr = tstr & " ( '38','Populate Menus','ADMIN',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmPopulateMenus',5,0,'0'),"
            tstr = tstr & " ( '39','Patient List','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmPatientList',4,2,'4'),"
            tstr = tstr & " ( '40','IPD Units','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmIPDUnitList',3,2,'5'),"
            tstr = tstr & " ( '29','Wards','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmRoomTypeList',4,2,'0'),"
            tstr = tstr & " ( '41','Panel','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmPanelList',0,2,'0'),"
            tstr = tstr & " ( '42','Specialities','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmSpecialityList',0,2,'0'),"
            tstr = tstr & " ( '43','OPD Refund','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmOPDREFUNDS',4,0,'0'),"
            tstr = tstr & " ( '44','Daily Collection','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmDailyCollection',6,0,'0'),"
            tstr = tstr & " ( '45','Collection Summary','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmCollectionSummary',7,0,'0'),"
            tstr = tstr & " ( '46','Reports','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmHMISReports',8,0,'0'),"
            tstr = tstr & " ( '47','Cancel Receipt','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmCancelReceipt',5,0,'0'),"
            ' The same frmHMISReports form is listed twice, under IPD (id 46) and OPD (id 48),
            ' with TCODEorder 8 and 9 respectively.
            tstr = tstr & " ( '48','Reports','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmHMISReports',9,0,'0'),"
            tstr = tstr & " ( '49','Rooms','IPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmRoomList',4,2,'0'),"
            tstr = tstr & " ( '50','Packages','OPD',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmPackageList',3,2,'3'), "
            tstr = tstr & " ( '51','OPD Lab','LAB',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmLabOPDList',1,0,'3'), "
            tstr = tstr & " ( '52','IPD Lab','LAB',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmLabIPDList',2,0,'3'), "
            tstr = tstr & " ( '53','Setup','LAB',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'-',3,1,'3'), "
            tstr = tstr & " ( '54','Lab Groups','LAB',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmLabGroups',1,2,'3'), "
            tstr = tstr & " ( '55','Lab Units','LAB',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmLabUnits',2,2,'3'), "
            ' The final row has no trailing comma. When adding a row, put a comma after the
            ' previous last row and none after the new one; otherwise the whole statement fails
            ' and the rollback restores the old catalogue.
            tstr = tstr & " ( '56','Lab Heads','LAB',NULL,NULL,NULL,NULL,NULL,NULL,NULL,'frmLabTests',3,2,'3')  "

            ' Passing Tr puts the insert in the same transaction as the delete, so the commit
            ' below makes the removal and the new rows visible together.
            adocmd = New MySqlCommand(tstr, adocn, Tr)
            adocmd.ExecuteNonQuery()
            adocmd.Dispose()
            ' Committed only after the insert returns; from this point the previous rows are gone
            ' for good.
            Tr.Commit()
        Catch ex As Exception
            Tr.Rollback()
            ' Visual Basic fills the Err object when a Catch block is entered, so Err.Description
            ' carries the message of the exception just caught.
            MsgBox(Err.Description)
            ' Leaving here skips the success message, so the user sees only the error text.
            Exit Function
        End Try

        MsgBox("Statement Executed Sucessfully", MsgBoxStyle.Information)

    End Function


    ''' <summary>
    ''' Seeds six report filter definitions in reportmaster, MASTERID 1 to 6. Each names an id
    ''' column, a text column, a table alias and the SELECT that lists the choices. Nothing is
    ''' deleted first, so a second run tries the same rows again. Under On Error Resume Next, any
    ''' insert that fails is passed over, including one that fails on a missing SqlQuery column
    ''' before AlterStatement has run, and the success message still appears.
    ''' </summary>
    Sub DefaultReportMaster()
        On Error Resume Next

        cmd = New MySqlCommand
        If adocn.State = ConnectionState.Closed Then
            adocn.Open()
        End If
        cmd.Connection = adocn
        Dim str As String
        ' Only this row sets COMPANYID and USERID, both to '1'; the other five leave them NULL.
        ' All six use the fixed BRANCHID '1000001'.
        str = " insert into reportmaster (MASTERID, DISPLAYNAME, BRANCHID, COMPANYID, USERID, EDATE, IDFIELDNAME, TABLENAME, ALIASNAME, TEXTFILEDNAME, SqlQuery) values('1','Department Wise','1000001','1','1',NULL,'DeptID','DepartmentMaster','D','DeptName','SELECT DEPTID,DEPTNAME FROM departmentmaster ');"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        str = "insert into reportmaster (MASTERID, DISPLAYNAME, BRANCHID, COMPANYID, USERID, EDATE, IDFIELDNAME, TABLENAME, ALIASNAME, TEXTFILEDNAME, SqlQuery) values('2','Consultant Wise','1000001',NULL,NULL,NULL,'ConsultantID','ConsultantMaster','C','ConsultantId','SELECT consultantid,consultantname FROM consultantmaster');"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        str = "insert into reportmaster (MASTERID, DISPLAYNAME, BRANCHID, COMPANYID, USERID, EDATE, IDFIELDNAME, TABLENAME, ALIASNAME, TEXTFILEDNAME, SqlQuery) values('3','Service Wise','1000001',NULL,NULL,NULL,'ServiceId','ServiceMaster','S','ServiceName','SELECT ServiceId,ServiceName FROM servicemaster');"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        ' In rows 4 and 5 the query renames the name column with AS (Panel, Company), so the
        ' second column heading in the result differs from the TEXTFILEDNAME value stored beside
        ' it.
        str = "insert into reportmaster (MASTERID, DISPLAYNAME, BRANCHID, COMPANYID, USERID, EDATE, IDFIELDNAME, TABLENAME, ALIASNAME, TEXTFILEDNAME, SqlQuery) values('4','Panel Wise','1000001',NULL,NULL,NULL,'PanelId','PanelMaster','N','PanelName','SELECT panelid,panelname AS Panel FROM Panelmaster');"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        str = "insert into reportmaster (MASTERID, DISPLAYNAME, BRANCHID, COMPANYID, USERID, EDATE, IDFIELDNAME, TABLENAME, ALIASNAME, TEXTFILEDNAME, SqlQuery) values('5','Insurance Commpany Wise','1000001',NULL,NULL,NULL,'InsuranceID','InsuranceMaster','I','insurancecompname','SELECT Insuranceid,insurancecompname AS Company FROM insurancemaster');"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        str = "insert into reportmaster (MASTERID, DISPLAYNAME, BRANCHID, COMPANYID, USERID, EDATE, IDFIELDNAME, TABLENAME, ALIASNAME, TEXTFILEDNAME, SqlQuery) values('6','User Wise','1000001',NULL,NULL,NULL,'UserId','UserName','U','UserName','Select UserId,UserName from Usermaster');"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        ' Shown even when every insert failed, because On Error Resume Next hides the errors.
        MsgBox("Statement Executed Sucessfully", MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Adds columns one ALTER at a time, and makes the MRN's Billno text. Once a column exists, its
    ''' ALTER raises a duplicate-column error that On Error Resume Next skips, so the routine can be
    ''' run again. Any other failure is skipped the same way and no message is shown.
    ''' </summary>
    Sub AlterStatement()
        On Error Resume Next

        cmd = New MySqlCommand
        If adocn.State = ConnectionState.Closed Then
            adocn.Open()
        End If
        cmd.Connection = adocn
        Dim str As String

        ' The decimal(1) columns hold a single digit, -9 to 9, and existing rows receive the
        ' default 0 when the column is added.
        str = "Alter table ipddefaultvalues Add PrintOPDReceiptAuto decimal(1) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add PrintOPDLabelAuto decimal(1) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add NewERAOPDLabel decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        ' LABID is not in the OPDLABHEADER definition in CreateTableStatement, so a table created
        ' there gets LABID only from this ALTER. This routine ends the program, so to run both in
        ' one session, CreateTableStatement has to come first.
        str = "Alter table opdlabheader Add LABID decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table PaymentDetail Add LABID decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table PaymentDetail Add IPDLabBilling decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table OPDHEADER Add IsLabBilling decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        ' CreateTableStatement already defines CFyID on opdlabheader and labipdheader, and
        ' disporder on labgroupmaster. For tables it created, these ALTERs hit the
        ' duplicate-column error and are skipped.
        str = "Alter table opdlabheader Add CFyID decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table labipdheader Add CFyID decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table labgroupmaster Add disporder decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add ipdRctHalfPage decimal(1) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add opdRctHalfPage decimal(1) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        ' DefaultReportMaster writes this column, so its inserts fail until this has run. Existing
        ' report rows get '-' here.
        str = "Alter table ReportMaster  Add SqlQuery varchar(1000) Default '-'"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add ReportHeaderBlack decimal(1) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        ' decimal(18,0) keeps no digits after the point.
        str = "Alter table PaymentDetail Add  OriginalAmt  decimal(18,0) Default 0 "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        ' These four columns are the ones DefaultUserMenu's insert lists. Existing menu rows get 0
        ' or '-' in them until the catalogue is rewritten.
        str = "Alter table Useractivitiesmaster Add  TCODEorder  int Default 0 "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        str = "Alter table Useractivitiesmaster Add frmName Varchar(100) Default '-' "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        str = "Alter table Useractivitiesmaster Add IsSubMenu Int Default 0 "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        str = "Alter table Useractivitiesmaster Add TCode varchar(10) Default '-' "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()


        ' In MySQL numeric is the same type as decimal, so these two behave like the decimal(10)
        ' columns around them.
        str = "Alter table Userdepartmentrights Add  TCODESR  numeric(10) Default 0 "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        str = "Alter table Userdepartmentrights Add  CURRENTTCODE  numeric(10) Default 0 "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()


        ' MySQL column names ignore case, so cFyID matches a CFyID already on any of these tables,
        ' and the ALTER is then skipped as a duplicate.
        str = "Alter table paymentdetail Add cFyID decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table registration Add cFyID decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table opdheader Add cFyID decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipdheader Add cFyID decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()


        str = "Alter table ipddefaultvalues Add PrintonLetterHead decimal(1) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add NoOfLinesForHdr decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()


        str = "Alter table ipddefaultvalues Add NoOfLinesForFooter decimal(10) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        ' No default is given here or for patientmaster.UID below, so existing rows get NULL in
        ' both columns.
        str = "Alter table IDControl Add bkpID decimal(15)"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table patientmaster Add UID decimal(15)"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add IPDNoManual decimal(1) Default 0"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        ' These path columns default to '-' rather than NULL, so existing rows read '-'.
        str = "Alter table ipddefaultvalues Add LogoPath varchar(150) Default '-' "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add LogoPath1 varchar(150) Default '-' "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add WaterMarkPath varchar(150) Default '-' "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add dbBackUpPath varchar(150) Default '-' "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add DStateID decimal(15)  Default 0 "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipddefaultvalues Add DDistrictID decimal(15)  Default 0 "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = "Alter table ipdadvreg Add IPDTYPE decimal(18,0) Default 0 "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        ' MODIFY restates the whole column, so any NOT NULL or DEFAULT that Billno had before is
        ' dropped. Repeating it on a column that is already varchar(50) succeeds rather than
        ' raising an error.
        str = "Alter table STITEMSINWARDHEADER Modify Billno varchar(50) "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        str = "Alter table STITEMSINWARDHEADER Add CancelKOT int Default 0 "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()
        ' No default is given, so existing rows get NULL here, while CancelKOT above starts at 0.
        str = "Alter table STITEMSINWARDHEADER Add CancelKOTRemarks varchar(250) "
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        ' After the message, End stops the whole application at once, so the caller never regains
        ' control; this is why the message asks for a restart.
        MsgBox("Statement Executed Sucessfully" & vbCrLf & " Please re-Start Software", MsgBoxStyle.Information)
        End
    End Sub

    ''' <summary>
    ''' Creates lab billing header and detail tables for OPD and IPD, package lines, voucher
    ''' settings, interest postings and lab master tables, then reseeds the sex lookup for branch
    ''' Boid. None of the CREATE TABLE statements say IF NOT EXISTS. On a table that already exists,
    ''' the statement errors, On Error Resume Next moves on, and the old table stays as it is
    ''' without gaining any column listed here. The final message appears whatever failed.
    ''' </summary>
    Sub CreateTableStatement()
        On Error Resume Next

        cmd = New MySqlCommand
        If adocn.State = ConnectionState.Closed Then
            adocn.Open()
        End If
        cmd.Connection = adocn
        Dim str As String

        str = " Create Table LABIPDHEADER "
        str = str & " ("
        ' Header rows for IPD lab bills; the LABIPDDETAIL lines join back to them through
        ' LABIPDID. The amount columns are decimal(18,0), so whole units only. No primary key is
        ' set, so duplicate LABIPDID values are not refused.
        str = str & " LABIPDID decimal(18,0), LABNO	decimal(18,0),"
        str = str & " LABDATE  DateTime, IPDTIME varchar(10),PATIENTID decimal(18,0),"
        str = str & " AGEYRS decimal(18,0), PATIENTAGEMONTHS decimal(18,0),"
        str = str & " PATIENTAGEDAYS   decimal(18,0), REFDRID decimal(18,0),"
        str = str & " PANELID   decimal(18,0), DRINCHARGEID decimal(18,0),"
        str = str & " DEPTID decimal(18,0), INSURANCEID decimal(18,0),"
        str = str & "  TOTALSERVICEAMT decimal(18,0),PAIDAMT decimal(18,0),"
        str = str & "  LABBALANCE decimal(18,0) ,  "
        str = str & " LABSRNO varchar(15) ,CARDNO varchar(15),IPDID decimal(18,0),"
        str = str & " IPDTYPEID decimal(18,0) ,TESTREMARKS varchar(250),BRANCHID decimal(18,0),"
        str = str & " CompanyId decimal(18,0),userId decimal(18,0),"
        str = str & " EDATE DateTime , CFyID decimal(18,0) "
        str = str & " )"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = " Create Table LABIPDDETAIL "
        str = str & " ("
        ' Rate and the normal and actual values keep two decimals, while Amount, NETAMT and the
        ' discount and cut fields keep none.
        str = str & " LABIPDID decimal(18,0), LABHEADID	decimal(18,0),"
        str = str & " QUANTITY  decimal(18,0), Rate decimal(18,2),"
        str = str & " Amount    decimal(18,0), ORGIONALRATE decimal(18,0),"
        str = str & " DISCPER   decimal(18,0), DISCAMT decimal(18,0),"
        str = str & " NETAMT   decimal(18,0), CONSULTANTID decimal(18,0),"
        str = str & " CONSULTANTCUTPER decimal(18,0),CONSULTANTCUTAMT decimal(18,0),"
        str = str & " ItemLineNo decimal(18,0),"
        str = str & " REPEATORDERTYPE decimal(18,0),BRANCHID decimal(18,0),"
        str = str & " CompanyId decimal(18,0),userId decimal(18,0),"
        str = str & " EDATE DateTime, NORMALLOWERVALUE decimal(18,2),"
        str = str & " NORMALUPPERVALUE decimal(18,2),ACTUALVALUES decimal(18,2),"
        str = str & " UnitId decimal(18,0),NormalValues varchar(100),"

        str = str & " AMTPAID decimal(18,0), PaymentId decimal(18,0), PACKAGEID decimal(18,0)"
        str = str & " )"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = " Create Table OPDLABHEADER "
        str = str & " ("
        ' Same layout as LABIPDHEADER, with LABOPID, OPDTIME, OPDID and OPDTYPEID in place of the
        ' IPD columns. OPDLABDETAIL below links back on LABOPID.
        str = str & " LABOPID decimal(18,0), LABNO	decimal(18,0),"
        str = str & " LABDATE  DateTime, OPDTIME varchar(10),PATIENTID decimal(18,0),"
        str = str & " AGEYRS decimal(18,0), PATIENTAGEMONTHS decimal(18,0),"
        str = str & " PATIENTAGEDAYS   decimal(18,0), REFDRID decimal(18,0),"
        str = str & " PANELID   decimal(18,0), DRINCHARGEID decimal(18,0),"
        str = str & " DEPTID decimal(18,0), INSURANCEID decimal(18,0),"
        str = str & "  TOTALSERVICEAMT decimal(18,0),PAIDAMT decimal(18,0),"
        str = str & "  LABBALANCE decimal(18,0) ,  "
        str = str & " LABSRNO varchar(15) ,CARDNO varchar(15),OPDID decimal(18,0),"
        str = str & " OPDTYPEID decimal(18,0) ,TESTREMARKS varchar(250),BRANCHID decimal(18,0),"
        str = str & " CompanyId decimal(18,0),userId decimal(18,0),"
        str = str & " EDATE DateTime, CFyID decimal(18,0) "
        str = str & " )"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()

        str = " Create Table OPDLABDETAIL "
        str = str & " ("
        str = str & " LABOPID decimal(18,0), LABHEADID	decimal(18,0),"
        str = str & " QUANTITY  decimal(18,0), Rate decimal(18,2),"
        str = str & " Amount    decimal(18,0), ORGIONALRATE decimal(18,0),"
        str = str & " DISCPER   decimal(18,0), DISCAMT decimal(18,0),"
        str = str & " NETAMT   decimal(18,0), CONSULTANTID decimal(18,0),"
        str = str & " CONSULTANTCUTPER decimal(18,0),CONSULTANTCUTAMT decimal(18,0),"
        str = str & " ItemLineNo decimal(18,0),"
        str = str & " REPEATORDERTYPE decimal(18,0),BRANCHID decimal(18,0),"
        str = str & " CompanyId decimal(18,0),userId decimal(18,0),"
        str = str & " EDATE DateTime, NORMALLOWERVALUE decimal(18,2),"
        str = str & " NORMALUPPERVALUE decimal(18,2),ACTUALVALUES decimal(18,2),"
        str = str & " UnitId decimal(18,0),NormalValues varchar(100),"
        str = str & " AMTPAID decimal(18,0), PaymentId decimal(18,0), PACKAGEID decimal(18,0)"
        str = str & " )"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()



        ' Lines are tied to a package through PackageID and name a SERVICEID. Compared with the
        ' lab detail tables, there is no cut amount, no result values and no payment columns.
        str = " Create Table PackageDetail "
        str = str & " ("
        str = str & " PackageID decimal(18,0), SERVICEID	decimal(18,0),"
        str = str & " QUANTITY  decimal(18,0), Rate decimal(18,2),"
        str = str & " Amount    decimal(18,0), ORGIONALRATE decimal(18,0),"
        str = str & " DISCPER   decimal(18,0), DISCAMT decimal(18,0),"
        str = str & " NETAMT   decimal(18,0), CONSULTANTID decimal(18,0),"
        str = str & " CONSULTANTCUTPER decimal(18,0), ItemLineNo decimal(18,0),"
        str = str & " REPEATORDERTYPE decimal(18,0),BRANCHID decimal(18,0),"
        str = str & " CompanyId decimal(18,0),userId decimal(18,0),"
        str = str & " EDATE DateTime"
        str = str & " )"
        cmd.CommandText = str
        cmd.ExecuteNonQuery()


        ' BRANCHID is NOT NULL and the primary key, so the table holds at most one settings row
        ' per branch. Every other column may be NULL, and only CashAccountId defaults to 0.
        str = " CREATE TABLE favouchersetting ("
        str = str & " VTypeID decimal(10,0) DEFAULT NULL, AdvanceAgstSale decimal(10,0) DEFAULT NULL,"
        str = str & " ConfirmManually decimal(10,0) DEFAULT NULL, HOFactoryFlag decimal(10,0) DEFAULT NULL,"
        str = str & " VoucherNumbering varchar(1) DEFAULT NULL, BackDateEntry decimal(10,0) DEFAULT NULL,"
        str = str & " debitorGpID decimal(10,0) DEFAULT NULL,CreditorGpID decimal(10,0) DEFAULT NULL,"
        str = str & " RndOffAcID decimal(10,0) DEFAULT NULL, PurchaseGpID decimal(10,0) DEFAULT NULL,"
        str = str & " SaleGpID decimal(10,0) DEFAULT NULL,RebateAcID decimal(10,0) DEFAULT NULL,"
        str = str & " BRANCHID decimal(10,0) NOT NULL,COMPANYID decimal(10,0) DEFAULT NULL,"
        str = str & " UserID decimal(10,0) DEFAULT NULL,Edate datetime DEFAULT NULL,"
        str = str & " BankGPID decimal(10,0) DEFAULT NULL,SaleReturnSeriesID decimal(10,0) DEFAULT NULL,"
        str = str & " StoreMRNNo varchar(1) DEFAULT NULL,  SaleBillNo varchar(1) DEFAULT NULL,"
        str = str & " CashSalePartyId decimal(10,0) DEFAULT NULL,CashPurchasePartyId decimal(10,0) DEFAULT NULL,"
        str = str & " ExciseOnBasic decimal(10,0) DEFAULT NULL,ShowFGInIssue decimal(10,0) DEFAULT NULL,"
        str = str & " DefaultBankId decimal(10,0) DEFAULT NULL,PaymentModeId decimal(10,0) DEFAULT NULL,"
        str = str & " AdvVoucherNo decimal(10,0) DEFAULT NULL, OrderZeroAmtRecord decimal(10,0) DEFAULT NULL,"
        str = str & " SaleZeroAmtRecord decimal(10,0) DEFAULT NULL,ExcisePayableAcID decimal(10,0) DEFAULT NULL,"
        str = str & " ExciseAnnRow decimal(10,0) DEFAULT NULL,  ExcisePosting decimal(10,0) DEFAULT NULL,"
        str = str & " SaleExcisePosting decimal(10,0) DEFAULT NULL,  PurchaseExcisePosting decimal(10,0) DEFAULT NULL,"
        str = str & " SaleOrderPhotoPrint decimal(10,0) DEFAULT NULL,  OrderQtyInCarons decimal(10,0) DEFAULT NULL,"
        str = str & " BillFormat varchar(1) DEFAULT NULL,  IsPharmaClient decimal(10,0) DEFAULT NULL,"
        str = str & " VenderType decimal(10,0) DEFAULT NULL,  IncomeGroupId decimal(10,0) DEFAULT NULL,  ExpenseGroupID decimal(10,0) DEFAULT NULL,"
        str = str & " TDSGroupId decimal(10,0) DEFAULT NULL,  PONUMBERS varchar(1) DEFAULT NULL,  NRGPNUMBERS varchar(1) DEFAULT NULL,"
        str = str & " RGPNUMBERS varchar(1) DEFAULT NULL,  SONUMBERS varchar(1) DEFAULT NULL,  POAmmendmentNo decimal(10,0) DEFAULT NULL,"
        str = str & " ShowTollBar decimal(10,0) DEFAULT NULL, IssueStartNo decimal(10,0) DEFAULT NULL,  IndentStartNo decimal(10,0) DEFAULT NULL,"
        str = str & " ConsumptionRate decimal(10,0) DEFAULT NULL,  ShowInputCreditLine decimal(10,0) DEFAULT NULL,"
        str = str & " POIPytProcessId decimal(10,0) DEFAULT NULL,  POPrintLandScape decimal(10,0) DEFAULT NULL,"
        str = str & " VoucherPrintHalfPage decimal(10,0) DEFAULT NULL,  InvioceProcedure varchar(255) DEFAULT NULL,"
        str = str & " ItemStageFGID decimal(10,0) DEFAULT NULL,  ItemStageRMID decimal(10,0) DEFAULT NULL,"
        str = str & " ItemStageTDID decimal(10,0) DEFAULT NULL,  ShowAboutUs decimal(10,0) DEFAULT NULL,"
        str = str & " ImprestAcID decimal(10,0) DEFAULT NULL,  ImprestVcID decimal(10,0) DEFAULT NULL,  HdrFnt decimal(10,0) DEFAULT NULL,"
        str = str & " GSTAPPLICABLE decimal(10,0) DEFAULT NULL,  logoPath varchar(255) DEFAULT NULL,  DefPurchaseAcId decimal(18,0) DEFAULT NULL,"
        str = str & " DefSaleAcId decimal(18,0) DEFAULT NULL,CashAccountId decimal(18) Default 0 ,       PRIMARY KEY (BRANCHID) "
        str = str & " )  "

        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        ' Due and interest amounts keep two decimals, and IntPeriod is free text of up to 200
        ' characters.
        str = "Create table IntPosting( AccountID Decimal(15), AcCatID Decimal(15), AcTypeID Decimal(15),DueAmt Decimal(15,2), IntAmt Decimal(15,2), "
        str = str & " PostingDate DateTime,UserID decimal(10), edate datetime,branchid decimal(10),IntPeriod Varchar(200) , VoucherNo decimal(15)"
        str = str & ")"
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        str = "Create table IntPosting( AccountID Decimal(15), AcCatID Decimal(15), AcTypeID Decimal(15),DueAmt Decimal(15,2), IntAmt Decimal(15,2), "
        str = str & "PostingDate DateTime,UserID decimal(10), edate datetime,branchid decimal(10),IntPeriod Varchar(200) , VoucherNo decimal(15)"
        str = str & ")"
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        str = " CREATE TABLE labgroupmaster (  LabGroupID decimal(11,0) DEFAULT NULL,  LabGroupDesc varchar(100) DEFAULT NULL,"
        str = str & "  Branchid decimal(10,0) DEFAULT NULL,  companyid decimal(10,0) DEFAULT NULL,"
        str = str & "  userid decimal(10,0) DEFAULT NULL,"
        str = str & "   edate datetime DEFAULT NULL,  notinuse int(11) DEFAULT '0' ,disporder decimal(10,0) DEFAULT 0       ) "
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        str = "  CREATE TABLE labheadinterpretations (  HeadId decimal(11,0) DEFAULT NULL,"
        str = str & "  InterPretationDesc varchar(250) DEFAULT NULL,"
        str = str & "    Branchid decimal(10,0) DEFAULT NULL,  CompanyId decimal(10,0) DEFAULT NULL,"
        str = str & "  UserId decimal(10,0) DEFAULT NULL,  edate datetime DEFAULT NULL,"
        str = str & "    notinuse int(11) DEFAULT '0')  "
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        str = "  CREATE TABLE labheadprecautions (  HeadId decimal(10,0) DEFAULT NULL,"
        str = str & "  PRECAUTIONDesc varchar(250) DEFAULT NULL,"
        str = str & "    Branchid decimal(10,0) DEFAULT NULL,  CompanyId decimal(10,0) DEFAULT NULL,"
        str = str & "  UserId decimal(10,0) DEFAULT NULL,  edate datetime DEFAULT NULL,"
        str = str & "  notinuse int(11) DEFAULT '0') "
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        ' labheads is keyed on LabHeadID, so a second head with the same id is refused. Its two
        ' rates, group, display order and service link all default to 0.
        str = "  CREATE TABLE labheads (  LabHeadID decimal(10,0) NOT NULL,  LabHeadName varchar(100) DEFAULT NULL,"
        str = str & "  Branchid decimal(10,0) DEFAULT NULL,"
        str = str & "  Companyid decimal(10,0) DEFAULT NULL,  userid decimal(10,0) DEFAULT NULL,  edate datetime DEFAULT NULL,"
        str = str & "   notinuse int(11) DEFAULT '0',        "
        str = str & "  LabOPRate decimal(10,0) DEFAULT '0',"
        str = str & "  LabIPDRate decimal(10,0) DEFAULT '0',"
        str = str & "  LabGroupId decimal(10,0) DEFAULT '0',"
        str = str & "  DISPORDER decimal(10,0) DEFAULT '0',"
        str = str & "  SERVICEID decimal(10,0) DEFAULT '0',"
        str = str & "  PRIMARY KEY(LabHeadID) )"
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        ' Rows hold a lower and an upper value per head and Sexid, each with two decimals. SEX
        ' defaults to 'X', and ResultType's default 0 is stored as the one-character text '0'.
        str = "  CREATE TABLE labheadsnormalvalues (LabHeadId decimal(10,0) DEFAULT NULL,"
        str = str & "  Sexid decimal(10,0) DEFAULT NULL,  TESTNORMALVALUE varchar(100) DEFAULT '-',"
        str = str & "  LOWERVALUE decimal(15,2) DEFAULT NULL,  UPPERVALUE decimal(15,2) DEFAULT NULL,  UNITID decimal(10,0) DEFAULT NULL,"
        str = str & "    Branchid decimal(10,0) DEFAULT NULL,  CompanyId decimal(10,0) DEFAULT NULL,  UserID decimal(10,0) DEFAULT NULL,"
        str = str & "   edate datetime DEFAULT NULL,  notinuse int(11) DEFAULT '0',SEX varchar(1) default  'X',ResultType varchar(1) default 0 )  "
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        str = "  CREATE TABLE labunitmaster (LABUNITID decimal(10,0) DEFAULT NULL,  LABUNITNAME varchar(50) DEFAULT NULL,"
        str = str & "   Branchid decimal(10,0) DEFAULT NULL,  CompanyId decimal(10,0) DEFAULT NULL,"
        str = str & "   UserID decimal(10,0) DEFAULT NULL,Edate datetime DEFAULT NULL,  notinuse int(11) DEFAULT '0')  "
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        ' SexID alone is the primary key, not SexID together with Branchid, so ids 1 and 2 can
        ' exist only once across all branches.
        str = "  CREATE TABLE sexmaster (SexID decimal(10,0) NOT NULL,  SexName varchar(20) DEFAULT NULL,"
        str = str & "  Branchid decimal(10,0) DEFAULT NULL,  CompanyId decimal(10,0) DEFAULT NULL,"
        str = str & "   Userid decimal(10,0) DEFAULT NULL,  edate date DEFAULT NULL,"
        str = str & "   notinuse int(11) DEFAULT '0',        PRIMARY KEY(SexID))  "
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        ' Removing this branch's rows first lets the two inserts below be run again. If another
        ' branch already holds SexID 1 or 2, the delete leaves those rows, the inserts fail on the
        ' key, and the failure is skipped.
        str = " delete from  sexmaster where branchid=" & Boid
        cmd.CommandText = str


        cmd.ExecuteNonQuery()

        ' There is no column list, so the seven values must follow the table's column order:
        ' SexID, SexName, Branchid, CompanyId, Userid, edate, notinuse. Boid, CompanyID and
        ' lUserId go in unquoted, and today's date is quoted after formatting with
        ' DateFormatMySqlSave.
        str = " Insert Into SexMaster VALUES (1,'Male'," & Boid & "," & CompanyID & "," & lUserId & ", '" & Format(Now.Date, DateFormatMySqlSave) & "',0)  "
        cmd.CommandText = str

        cmd.ExecuteNonQuery()

        str = " Insert Into SexMaster VALUES (2,'FeMale'," & Boid & "," & CompanyID & "," & lUserId & ", '" & Format(Now.Date, DateFormatMySqlSave) & "',0)  "
        cmd.CommandText = str

        cmd.ExecuteNonQuery()

        ' As in the other setup routines, this appears whichever statements failed.
        MsgBox("Statement Executed Sucessfully", MsgBoxStyle.Information)
    End Sub

    Sub RenumerRegistration()
        Dim tStr As String

    End Sub


    ''' <summary>
    ''' Gives every Registration row a fresh PaymentID obtained from objFun.GetNextIdbyTable on
    ''' PAYMENTDETAIL, and moves the matching PaymentDetail rows of branch Boid to the same id.
    ''' There is no transaction and no error handler, so an exception stops the loop with earlier
    ''' rows already renumbered and later ones untouched.
    ''' </summary>
    Sub UpdateRegistrationPaymentID()
        Dim tStr As String

        Dim rsData As DataTable
        Dim adocmd2 As MySqlCommand
        Dim intcnt As Integer
        Dim lngPayID As Long

        ' Reads every registration without a branch filter; only RegID and PaymentID are used
        ' below.
        tStr = "Select RegID,regdate,RegPaidAmt,PaymentID From Registration "
        rsData = objFun.GetDataTable(tStr)
        ' With no rows the loop is skipped and nothing changes.
        If rsData.Rows.Count > 0 Then
            For intcnt = 0 To rsData.Rows.Count - 1

                ' Fetched once per registration, before either update runs.
                lngPayID = objFun.GetNextIdbyTable("PaymentID", "PAYMENTDETAIL", "")

                ' PaymentDetail rows must match the old PaymentID, TransID = RegID, TransName
                ' 'REG' and Branchid = Boid, so payments of other kinds or other branches sharing
                ' that id stay as they are. Example: RegID 15 holding PaymentID 7, with new id
                ' 120, moves only rows with PaymentId 7, TransID 15 and TransName 'REG' in branch
                ' Boid to 120.
                tStr = "Update PaymentDetail Set PaymentID=" & lngPayID & " Where PaymentId=" & rsData.Rows(intcnt).Item("PaymentID")
                tStr = tStr & " And TransID=" & rsData.Rows(intcnt).Item("RegID") & " And TransName='REG' And Branchid=" & Boid
                ' Checked inside the loop, so the connection is open before the first command of
                ' each pass.
                If adocn.State = ConnectionState.Closed Then adocn.Open()
                adocmd2 = New MySqlCommand(tStr, adocn)
                adocmd2.ExecuteNonQuery()

                ' Registration is matched on RegID alone, so the row gets the new id even when no
                ' PaymentDetail row matched above.
                tStr = "Update Registration  Set PaymentID=" & lngPayID & " Where RegID=" & rsData.Rows(intcnt).Item("RegID")
                adocmd2 = New MySqlCommand(tStr, adocn)
                adocmd2.ExecuteNonQuery()

            Next
        End If

    End Sub

End Module
