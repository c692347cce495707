''' <summary>
''' Adds a consultant (frmId 1) or edits the ConsultantMaster row held in ID (frmId 2) for the
''' current branch.
''' </summary>
Public Class frmDrAdd
    Dim StrSql As String
    Public ID As Long
    Public frmId As Integer

    Private Sub frmDrAdd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send(objFun.KeyPressed(Me.ActiveControl, e.KeyCode))
        End If
    End Sub

    Private Sub frmDrAdd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L0
        ' The lists are filled before ShowRecord, so the stored ids find their items.
        FillBranchCombo(cmbDept, "Select DeptId,DeptName From DepartmentMaster Where Branchid=@p0 Order by DeptName", "DeptName", "DeptId")
        FillBranchCombo(cmbSpeciality, "Select SplId,SplName From SpecialityMaster Where Branchid=@p0 Order by SplName", "SplName", "SplId")
        ' The login is stored in EmpUserId; frmAddNewUser keeps EmpID equal to UserId, so the
        ' joins on U.UserID (frmDrList) and on U.EmpID (consultation lists) find the same user.
        objFun.FillCombo("Select UserId,UserName From UserMaster Order by UserName", cmbLogin, "UserName", "UserId")
        ' Under Mono FillCombo leaves the first name selected, not its blank first row.
        cmbLogin.SelectedIndex = 0
        ' frmId 2 means edit the consultant held in ID; any other value is forced to 1, meaning add.
        If frmId = 2 Then
            ShowRecord()
        Else
            frmId = 1
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub FillBranchCombo(ByVal pCombo As ComboBox, ByVal pSql As String, ByVal pText As String, ByVal pValue As String)
        pCombo.DataSource = GetTableP(pSql, Boid)
        pCombo.DisplayMember = pText
        pCombo.ValueMember = pValue
        pCombo.SelectedIndex = -1
    End Sub

    Private Sub ShowRecord()
        On Error GoTo L0
        Dim dt As DataTable
        StrSql = "Select Prefix,ConsultantName,DeptID,ConsultantSpeciality,ConsultantOPDRate,ConsultantIPDRate,"
        StrSql += " DrSpl1,DrSpl2,DispOrder,EmpUserId,NotInUse From ConsultantMaster Where ConsultantID=@p0 And BranchID=@p1"
        dt = GetTableP(StrSql, ID, Boid)
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                txtPrefix.Text = .Item("Prefix").ToString
                txtName.Text = .Item("ConsultantName").ToString
                SelectComboValue(cmbDept, .Item("DeptID"))
                SelectComboValue(cmbSpeciality, .Item("ConsultantSpeciality"))
                txtOPRate.Text = objFun.CheckNullSetValue(.Item("ConsultantOPDRate"), "N")
                txtIPDRate.Text = objFun.CheckNullSetValue(.Item("ConsultantIPDRate"), "N")
                txtDrSpl1.Text = .Item("DrSpl1").ToString
                txtDrSpl2.Text = .Item("DrSpl2").ToString
                txtDisporder.Text = objFun.CheckNullSetValue(.Item("DispOrder"), "N")
                SelectComboValue(cmbLogin, .Item("EmpUserId"))
                chkNotInUse.Checked = Val(.Item("NotInUse").ToString) > 0
            End With
        End If
        Exit Sub
L0:
        MsgBox(Err.Description)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        If Not Validata() Then Exit Sub
        ' Both statements take the same values in the same order.
        If frmId = 1 Then
            ID = objFun.GetNextIdbyTable("ConsultantID", "ConsultantMaster", "")
            StrSql = "Insert into ConsultantMaster (Prefix,ConsultantName,DeptID,ConsultantSpeciality,ConsultantOPDRate,"
            StrSql += " ConsultantIPDRate,DrSpl1,DrSpl2,DispOrder,EmpUserId,NotInUse,ConsultantID,BranchID)"
            StrSql += " Values (@p0,@p1,@p2,@p3,@p4,@p5,@p6,@p7,@p8,@p9,@p10,@p11,@p12)"
        Else
            ' An edit updates the row in place, so columns this form does not show keep their values.
            StrSql = "Update ConsultantMaster Set Prefix=@p0,ConsultantName=@p1,DeptID=@p2,ConsultantSpeciality=@p3,"
            StrSql += " ConsultantOPDRate=@p4,ConsultantIPDRate=@p5,DrSpl1=@p6,DrSpl2=@p7,DispOrder=@p8,EmpUserId=@p9,"
            StrSql += " NotInUse=@p10 Where ConsultantID=@p11 And BranchID=@p12"
        End If
        ' NotInUse is written as 0 or 1, never null: the admission forms list only NotInUse=0.
        StrSql = SaveSqlP(StrSql, Trim(txtPrefix.Text), Trim(txtName.Text), Val(cmbDept.SelectedValue), Val(cmbSpeciality.SelectedValue), _
                          Val(txtOPRate.Text), Val(txtIPDRate.Text), Trim(txtDrSpl1.Text), Trim(txtDrSpl2.Text), Val(txtDisporder.Text), _
                          Val(cmbLogin.SelectedValue), IIf(chkNotInUse.Checked, 1, 0), ID, Boid)
        If Len(StrSql) > 0 Then
            MsgBox("Error in saving the record" & vbCrLf & StrSql, MsgBoxStyle.Information)
        Else
            MsgBox("Consultant Record Saved ", MsgBoxStyle.Information)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The department is required because every consultant list joins DepartmentMaster.
    ''' </summary>
    Private Function Validata() As Boolean
        Dim msg As String
        Validata = True
        msg = "Please resolve following errors" & vbCrLf
        If Len(Trim(txtName.Text)) = 0 Then
            Validata = False
            msg = msg & " Consultant Name Can't be blank" & vbCrLf
        End If
        If Val(cmbDept.SelectedValue) = 0 Then
            Validata = False
            msg = msg & " Department Can't be blank" & vbCrLf
        End If
        If Validata = False Then
            MsgBox(msg)
        End If
    End Function

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
