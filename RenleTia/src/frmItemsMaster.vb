''' <summary>
''' Add and edit form for a single item master record. Load fills the five lookup combos first and,
''' in edit mode (frmId = 2), reads the row for the id in lblItemid into the controls. Save checks
''' the required fields, then either inserts under a new id or updates that branch's row in place.
''' The form closes only when the save routine returns an empty string. StrSql is scratch text that
''' each method overwrites.
''' </summary>
Public Class frmItemsMaster
    Dim StrSql As String
    ''' <summary>
    ''' Set only in add mode, to the id given to the new item.
    ''' </summary>
    Public lItemId As Long
    ''' <summary>
    ''' Mode flag: 2 edits an existing item, and any other value is forced to 1 (add) on Load.
    ''' </summary>
    Public frmId As Integer

    Private Sub frmItemsMaster_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Populating Combo Box
        Call PopulateData()
        If frmId = 2 Then
            Call ShowRecord(Val(lblItemid.Text))
        Else
            frmId = 1
        End If
    End Sub

    ''' <summary>
    ''' Enter is mapped through objFun.KeyPressed for the focused control, and the returned keys are
    ''' sent instead.
    ''' </summary>
    Private Sub frmItemsMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Enter Then
            System.Windows.Forms.SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub PopulateData()
        StrSql = " SELECT   ItemGroupId,  ItemGroupDesc,  DISPLAYORDER FROM   ITEMGROUPMASTER"
        Call objFun.FillCombo(StrSql, cmbGroup, "ItemGroupDesc", "ItemGroupId")

        StrSql = " SELECT   ItemCategoryId,  ItemCategoryName  FROM ITEMCATEGORYMASTER ORDER BY  displayorder "
        Call objFun.FillCombo(StrSql, cmbCat, "ItemCategoryName", "ItemCategoryId")

        StrSql = " SELECT   UnitId,  UNITNAME  FROM UNITMASTER ORDER BY  UNITNAME "
        Call objFun.FillCombo(StrSql, cmbUnit, "UNITNAME", "UnitId")

        ' The inward unit combo gets its own copy of the same unit list, so the two can hold
        ' different selections.
        StrSql = " SELECT   UnitId,  UNITNAME  FROM UNITMASTER ORDER BY  UNITNAME "
        Call objFun.FillCombo(StrSql, cmbInUnit, "UNITNAME", "UnitId")

        StrSql = " SELECT   LEVISID,  LEVIS FROM LEVISMASTER ORDER BY  LEVIS "
        Call objFun.FillCombo(StrSql, cmbGST, "LEVIS", "LEVISID")

    End Sub
    ''' <summary>
    ''' Runs any error to the handler below, which only shows its description, so a failed read
    ''' leaves the form partly filled.
    ''' </summary>
    Private Sub ShowRecord(ByVal pItemID As Long)
        On Error GoTo Last

        'To show the selected Item properties
        StrSql = "SELECT ITEMID,IG.ItemGroupDesc,ITEMNAME,ITEMRATE,I.GROUPID,UNITID, "
        StrSql += " I.ItemCategoryId,GSTID,BillOnMRP,GSTInclusive,InUnitID "
        StrSql += " FROM ITEMSMASTER I,ITEMGROUPMASTER IG "
        ' The group join also matches on BRANCHID, so an item whose group has no row for the same
        ' branch returns nothing.
        StrSql += "  WHERE  I.GROUPID = IG.ItemGroupId And I.BRANCHID = IG.BRANCHID "
        StrSql += " AND ITEMID=" & Val(pItemID)

        Dim RsTmp As DataTable
        RsTmp = objFun.GetDataTable(StrSql)
        ' With no matching row the controls keep their empty add-mode state.
        If RsTmp.Rows.Count > 0 Then
            ' The flags are stored as numbers, and any positive value ticks the box.
            If objFun.CheckNullSetValue(RsTmp.Rows(0).Item("BillOnMRP").ToString, "N") > 0 Then
                chkBillOnMrp.Checked = True
            Else
                chkBillOnMrp.Checked = False
            End If
            If objFun.CheckNullSetValue(RsTmp.Rows(0).Item("GSTInclusive").ToString, "N") > 0 Then
                chkGstInclusive.Checked = True
            Else
                chkGstInclusive.Checked = False
            End If
            cmbInUnit.SelectedValue = objFun.CheckNullSetValue(RsTmp.Rows(0).Item("InUNITID").ToString, "N")
            txtItemName.Text = objFun.CheckNullSetValue(RsTmp.Rows(0).Item("ItemName").ToString, "S")
            txtRate.Text = objFun.CheckNullSetValue(RsTmp.Rows(0).Item("ITEMRATE").ToString, "N")
            cmbGroup.SelectedValue = objFun.CheckNullSetValue(RsTmp.Rows(0).Item("GROUPID").ToString, "N")
            cmbUnit.SelectedValue = objFun.CheckNullSetValue(RsTmp.Rows(0).Item("UNITID").ToString, "N")
            cmbCat.SelectedValue = objFun.CheckNullSetValue(RsTmp.Rows(0).Item("ItemCategoryId").ToString, "N")
            cmbGST.SelectedValue = objFun.CheckNullSetValue(RsTmp.Rows(0).Item("GSTID").ToString, "N")

        End If
        Exit Sub
Last:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Validata() = False Then Exit Sub
        StrSql = ""
        If frmId = 1 Then
            lItemId = objFun.GetNextIdbyTable("ItemID", "ITEMSMASTER", "")
            ' Both modes save using the id held in lblItemid.
            lblItemid.Text = lItemId
        End If
        ' The insert text is built in both modes, but in edit mode it is replaced by the UPDATE
        ' below.
        StrSql = " INSERT INTO itemsmaster (ITEMID,ITEMNAME,ITEMRATE,UNITID,GROUPID,ITEMCATEGORYID,"
        StrSql += " GSTID,"
        StrSql += " BRANCHID,USERID,EDATE ,BillOnMRP,GSTInclusive,InUnitID)"
        ' In the literal, backslashes and single quotes are doubled, so O'Brien is written as
        ' 'O''Brien'. The UPDATE instead passes the trimmed name as a parameter.
        StrSql += " VALUES (" & Val(lblItemid.Text) & ",'" & Replace(Replace(Trim(txtItemName.Text), "\", "\\"), "'", "''") & "'," & Val(txtRate.Text) & ","
        StrSql += " " & Val(cmbUnit.SelectedValue) & "," & Val(cmbGroup.SelectedValue) & "," & Val(cmbCat.SelectedValue) & ","
        StrSql += " " & Val(cmbGST.SelectedValue) & ","
        ' BRANCHID comes from Boid, USERID is fixed at 1, and EDATE is kept to the minute, e.g.
        ' 2024-03-05 14:07.
        StrSql += " " & Boid & " ,1,'" & DateTime.Now.ToString("yyyy-MM-dd HH:mm") & "',"

        If chkBillOnMrp.Checked = True Then
            StrSql += " 1,"
        Else
            StrSql += " 0,"
        End If
        If chkGstInclusive.Checked = True Then
            StrSql += " 1,"
        Else
            StrSql += " 0,"
        End If
        ' The columns after EDATE must follow the column list order: BillOnMRP, GSTInclusive, then
        ' InUnitID.
        StrSql += "  " & Val(cmbInUnit.SelectedValue) & ")"

        ' Editing updates this branch's row in place under the same ItemID; adding inserts it.
        If frmId = 2 Then
            StrSql = SaveSqlP(" UPDATE itemsmaster SET ITEMNAME=@p0, ITEMRATE=@p1, UNITID=@p2, GROUPID=@p3, ITEMCATEGORYID=@p4, GSTID=@p5, USERID=1, EDATE=@p6," & _
                              " BillOnMRP=@p7, GSTInclusive=@p8, InUnitID=@p9 WHERE ITEMID=@p10 AND BRANCHID=@p11", _
                              Trim(txtItemName.Text), Val(txtRate.Text), Val(cmbUnit.SelectedValue), Val(cmbGroup.SelectedValue), Val(cmbCat.SelectedValue), Val(cmbGST.SelectedValue), _
                              DateTime.Now.ToString("yyyy-MM-dd HH:mm"), IIf(chkBillOnMrp.Checked, 1, 0), IIf(chkGstInclusive.Checked, 1, 0), Val(cmbInUnit.SelectedValue), Val(lblItemid.Text), Boid)
        Else
            StrSql = objFun.SaveStrSqlFun(StrSql)
        End If
        ' Both save routines return an empty string on success, and any text counts as a failure,
        ' which keeps the form open.
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record", MsgBoxStyle.Information)
        Else
            MsgBox("Item Record Saved ", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Checks every rule before it reports, so the user sees all missing fields in one message
    ''' rather than one at a time.
    ''' </summary>
    Private Function Validata() As Boolean

        Dim bResult As Boolean
        bResult = True
        Dim StrErrmsg As String
        'Check for the required fields before saving
        StrErrmsg = "Please resolve following errors" & vbCrLf
        If Len(Trim(txtItemName.Text)) = 0 Then
            bResult = False
            StrErrmsg = StrErrmsg & " Item Name Can't be blank" & vbCrLf
        End If
        ' Checks the combo Text rather than SelectedValue, so a blank display text counts as
        ' unmapped. The GST combo is not among the required fields.
        If Len(Trim(cmbGroup.Text)) = 0 Then
            bResult = False
            StrErrmsg = StrErrmsg & " Item Group not mapped" & vbCrLf
        End If
        If Len(Trim(cmbCat.Text)) = 0 Then
            bResult = False
            StrErrmsg = StrErrmsg & " Item Category not mapped" & vbCrLf
        End If

        If Len(Trim(cmbUnit.Text)) = 0 Then
            bResult = False
            StrErrmsg = StrErrmsg & " Item Unit not mapped" & vbCrLf
        End If
        If Len(Trim(cmbInUnit.Text)) = 0 Then
            bResult = False
            StrErrmsg = StrErrmsg & " Inward Item Unit not mapped" & vbCrLf
        End If
        If bResult = False Then
            MsgBox(StrErrmsg)
        End If
        Validata = bResult


    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub txtItemName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItemName.LostFocus
        ' Proper cases the name when focus leaves the box, so "green tea" becomes "Green Tea"
        ' before it is validated or saved.
        txtItemName.Text = StrConv(txtItemName.Text, vbProperCase)
    End Sub

    Private Sub txtItemName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItemName.TextChanged

    End Sub
End Class
