<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegistration
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.PanelPyt = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRegNo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpkRegDate = New System.Windows.Forms.DateTimePicker()
        Me.dtpkRegTime = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.tcPreFix = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbSex = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAgeY = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAgeM = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtAgeD = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.dtpkDob = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbGradian = New System.Windows.Forms.ComboBox()
        Me.txtGName = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtOcuupation = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tcReligion = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAadharNo = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtDiscrict = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtAdd = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tcDept = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tcDr = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tcReferedBy = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.tcPanel = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tcOpdType = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.tcVisitType = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtConsultationFee = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtPaid = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtBal = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.btnMaximize = New System.Windows.Forms.Button()
        Me.btnRestore = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtBillAmt = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtPytPaidAmt = New System.Windows.Forms.TextBox()
        Me.cmdAddtoGrid = New System.Windows.Forms.Button()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtGrdPytTotal = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.cmdPaid = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PanelPyt.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.Color.White
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(990, 48)
        Me.lblHdr.TabIndex = 0
        Me.lblHdr.Text = "OPD Registration"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelPyt
        '
        Me.PanelPyt.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.PanelPyt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelPyt.Controls.Add(Me.Label32)
        Me.PanelPyt.Controls.Add(Me.Label33)
        Me.PanelPyt.Controls.Add(Me.txtBillAmt)
        Me.PanelPyt.Controls.Add(Me.Label34)
        Me.PanelPyt.Controls.Add(Me.ComboBox1)
        Me.PanelPyt.Controls.Add(Me.Label35)
        Me.PanelPyt.Controls.Add(Me.txtPytPaidAmt)
        Me.PanelPyt.Controls.Add(Me.cmdAddtoGrid)
        Me.PanelPyt.Controls.Add(Me.DataGridView3)
        Me.PanelPyt.Controls.Add(Me.Label36)
        Me.PanelPyt.Controls.Add(Me.txtGrdPytTotal)
        Me.PanelPyt.Controls.Add(Me.Label37)
        Me.PanelPyt.Controls.Add(Me.txtDiscount)
        Me.PanelPyt.Controls.Add(Me.cmdPaid)
        Me.PanelPyt.Controls.Add(Me.Button6)
        Me.PanelPyt.Location = New System.Drawing.Point(245, 60)
        Me.PanelPyt.Name = "PanelPyt"
        Me.PanelPyt.Size = New System.Drawing.Size(500, 335)
        Me.PanelPyt.TabIndex = 100
        Me.PanelPyt.Visible = False
        '
        'Label1
        '
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(12, 58)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.Text = "Mobile No."
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(100, 58)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(140, 23)
        Me.txtMobile.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(255, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.Text = "Search"
        '
        'txtSearch
        '
        Me.txtSearch.Location = New System.Drawing.Point(345, 58)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(140, 23)
        Me.txtSearch.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(500, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 23)
        Me.Label3.Text = "Reg. No"
        '
        'txtRegNo
        '
        Me.txtRegNo.Location = New System.Drawing.Point(590, 58)
        Me.txtRegNo.Name = "txtRegNo"
        Me.txtRegNo.Size = New System.Drawing.Size(140, 23)
        Me.txtRegNo.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(745, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 23)
        Me.Label4.Text = "Date / Time"
        '
        'dtpkRegDate
        '
        Me.dtpkRegDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpkRegDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkRegDate.Location = New System.Drawing.Point(835, 58)
        Me.dtpkRegDate.Name = "dtpkRegDate"
        Me.dtpkRegDate.Size = New System.Drawing.Size(90, 23)
        Me.dtpkRegDate.TabIndex = 4
        '
        'dtpkRegTime
        '
        Me.dtpkRegTime.CustomFormat = "HH:mm"
        Me.dtpkRegTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkRegTime.Location = New System.Drawing.Point(928, 58)
        Me.dtpkRegTime.Name = "dtpkRegTime"
        Me.dtpkRegTime.Size = New System.Drawing.Size(52, 23)
        Me.dtpkRegTime.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(12, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 23)
        Me.Label5.Text = "Prefix"
        '
        'tcPreFix
        '
        Me.tcPreFix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcPreFix.FormattingEnabled = True
        Me.tcPreFix.Location = New System.Drawing.Point(100, 100)
        Me.tcPreFix.Name = "tcPreFix"
        Me.tcPreFix.Size = New System.Drawing.Size(140, 23)
        Me.tcPreFix.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(255, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.Text = "First Name"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(345, 100)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(140, 23)
        Me.txtFirstName.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(500, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 23)
        Me.Label7.Text = "Last Name"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(590, 100)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(140, 23)
        Me.txtLastName.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(745, 100)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 23)
        Me.Label8.Text = "Gender"
        '
        'cmbSex
        '
        Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSex.FormattingEnabled = True
        Me.cmbSex.Location = New System.Drawing.Point(835, 100)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.Size = New System.Drawing.Size(140, 23)
        Me.cmbSex.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(12, 132)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 23)
        Me.Label9.Text = "Age(Y)"
        '
        'txtAgeY
        '
        Me.txtAgeY.Location = New System.Drawing.Point(100, 132)
        Me.txtAgeY.Name = "txtAgeY"
        Me.txtAgeY.Size = New System.Drawing.Size(140, 23)
        Me.txtAgeY.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(255, 132)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 23)
        Me.Label10.Text = "Age(M)"
        '
        'txtAgeM
        '
        Me.txtAgeM.Location = New System.Drawing.Point(345, 132)
        Me.txtAgeM.Name = "txtAgeM"
        Me.txtAgeM.Size = New System.Drawing.Size(140, 23)
        Me.txtAgeM.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(500, 132)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(88, 23)
        Me.Label11.Text = "Age(D)"
        '
        'txtAgeD
        '
        Me.txtAgeD.Location = New System.Drawing.Point(590, 132)
        Me.txtAgeD.Name = "txtAgeD"
        Me.txtAgeD.Size = New System.Drawing.Size(140, 23)
        Me.txtAgeD.TabIndex = 12
        '
        'Label12
        '
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(745, 132)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 23)
        Me.Label12.Text = "DOB"
        '
        'dtpkDob
        '
        Me.dtpkDob.CustomFormat = "dd/MM/yyyy"
        Me.dtpkDob.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkDob.Location = New System.Drawing.Point(835, 132)
        Me.dtpkDob.Name = "dtpkDob"
        Me.dtpkDob.Size = New System.Drawing.Size(140, 23)
        Me.dtpkDob.TabIndex = 13
        '
        'Label13
        '
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(12, 164)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 23)
        Me.Label13.Text = "Gardian"
        '
        'cmbGradian
        '
        Me.cmbGradian.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGradian.FormattingEnabled = True
        Me.cmbGradian.Location = New System.Drawing.Point(100, 164)
        Me.cmbGradian.Name = "cmbGradian"
        Me.cmbGradian.Size = New System.Drawing.Size(55, 23)
        Me.cmbGradian.TabIndex = 14
        '
        'txtGName
        '
        Me.txtGName.Location = New System.Drawing.Point(158, 164)
        Me.txtGName.Name = "txtGName"
        Me.txtGName.Size = New System.Drawing.Size(82, 23)
        Me.txtGName.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(255, 164)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 23)
        Me.Label14.Text = "Occupation"
        '
        'txtOcuupation
        '
        Me.txtOcuupation.Location = New System.Drawing.Point(345, 164)
        Me.txtOcuupation.Name = "txtOcuupation"
        Me.txtOcuupation.Size = New System.Drawing.Size(140, 23)
        Me.txtOcuupation.TabIndex = 16
        '
        'Label15
        '
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(500, 164)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 23)
        Me.Label15.Text = "Religion"
        '
        'tcReligion
        '
        Me.tcReligion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcReligion.FormattingEnabled = True
        Me.tcReligion.Location = New System.Drawing.Point(590, 164)
        Me.tcReligion.Name = "tcReligion"
        Me.tcReligion.Size = New System.Drawing.Size(140, 23)
        Me.tcReligion.TabIndex = 17
        '
        'Label16
        '
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Location = New System.Drawing.Point(745, 164)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(88, 23)
        Me.Label16.Text = "Aadhaar No."
        '
        'txtAadharNo
        '
        Me.txtAadharNo.Location = New System.Drawing.Point(835, 164)
        Me.txtAadharNo.Name = "txtAadharNo"
        Me.txtAadharNo.Size = New System.Drawing.Size(140, 23)
        Me.txtAadharNo.TabIndex = 18
        '
        'Label17
        '
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(12, 196)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(88, 23)
        Me.Label17.Text = "E-mail"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(100, 196)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(140, 23)
        Me.txtEmail.TabIndex = 19
        '
        'Label18
        '
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Location = New System.Drawing.Point(255, 196)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 23)
        Me.Label18.Text = "State"
        '
        'txtState
        '
        Me.txtState.Location = New System.Drawing.Point(345, 196)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(140, 23)
        Me.txtState.TabIndex = 20
        '
        'Label19
        '
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(500, 196)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(88, 23)
        Me.Label19.Text = "District"
        '
        'txtDiscrict
        '
        Me.txtDiscrict.Location = New System.Drawing.Point(590, 196)
        Me.txtDiscrict.Name = "txtDiscrict"
        Me.txtDiscrict.Size = New System.Drawing.Size(140, 23)
        Me.txtDiscrict.TabIndex = 21
        '
        'Label20
        '
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Location = New System.Drawing.Point(745, 196)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(88, 23)
        Me.Label20.Text = "City"
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(835, 196)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(140, 23)
        Me.txtCity.TabIndex = 22
        '
        'Label21
        '
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(12, 228)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(88, 23)
        Me.Label21.Text = "Address"
        '
        'txtAdd
        '
        Me.txtAdd.Location = New System.Drawing.Point(100, 228)
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(875, 23)
        Me.txtAdd.TabIndex = 23
        '
        'Label22
        '
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(12, 270)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(88, 23)
        Me.Label22.Text = "Deptt."
        '
        'tcDept
        '
        Me.tcDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcDept.FormattingEnabled = True
        Me.tcDept.Location = New System.Drawing.Point(100, 270)
        Me.tcDept.Name = "tcDept"
        Me.tcDept.Size = New System.Drawing.Size(140, 23)
        Me.tcDept.TabIndex = 24
        '
        'Label23
        '
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Location = New System.Drawing.Point(255, 270)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(88, 23)
        Me.Label23.Text = "Consultant"
        '
        'tcDr
        '
        Me.tcDr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcDr.FormattingEnabled = True
        Me.tcDr.Location = New System.Drawing.Point(345, 270)
        Me.tcDr.Name = "tcDr"
        Me.tcDr.Size = New System.Drawing.Size(140, 23)
        Me.tcDr.TabIndex = 25
        '
        'Label24
        '
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(500, 270)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(88, 23)
        Me.Label24.Text = "Ref. by"
        '
        'tcReferedBy
        '
        Me.tcReferedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcReferedBy.FormattingEnabled = True
        Me.tcReferedBy.Location = New System.Drawing.Point(590, 270)
        Me.tcReferedBy.Name = "tcReferedBy"
        Me.tcReferedBy.Size = New System.Drawing.Size(140, 23)
        Me.tcReferedBy.TabIndex = 26
        '
        'Label25
        '
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Location = New System.Drawing.Point(745, 270)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(88, 23)
        Me.Label25.Text = "Panel"
        '
        'tcPanel
        '
        Me.tcPanel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcPanel.FormattingEnabled = True
        Me.tcPanel.Location = New System.Drawing.Point(835, 270)
        Me.tcPanel.Name = "tcPanel"
        Me.tcPanel.Size = New System.Drawing.Size(140, 23)
        Me.tcPanel.TabIndex = 27
        '
        'Label26
        '
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Location = New System.Drawing.Point(12, 302)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(88, 23)
        Me.Label26.Text = "OPD Type"
        '
        'tcOpdType
        '
        Me.tcOpdType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcOpdType.FormattingEnabled = True
        Me.tcOpdType.Location = New System.Drawing.Point(100, 302)
        Me.tcOpdType.Name = "tcOpdType"
        Me.tcOpdType.Size = New System.Drawing.Size(140, 23)
        Me.tcOpdType.TabIndex = 28
        '
        'Label27
        '
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Location = New System.Drawing.Point(255, 302)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 23)
        Me.Label27.Text = "Visit Type"
        '
        'tcVisitType
        '
        Me.tcVisitType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcVisitType.FormattingEnabled = True
        Me.tcVisitType.Location = New System.Drawing.Point(345, 302)
        Me.tcVisitType.Name = "tcVisitType"
        Me.tcVisitType.Size = New System.Drawing.Size(140, 23)
        Me.tcVisitType.TabIndex = 29
        '
        'Label28
        '
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Location = New System.Drawing.Point(500, 302)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(88, 23)
        Me.Label28.Text = "Fee"
        '
        'txtConsultationFee
        '
        Me.txtConsultationFee.Location = New System.Drawing.Point(590, 302)
        Me.txtConsultationFee.Name = "txtConsultationFee"
        Me.txtConsultationFee.Size = New System.Drawing.Size(140, 23)
        Me.txtConsultationFee.TabIndex = 30
        '
        'Label29
        '
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.Location = New System.Drawing.Point(745, 302)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(88, 23)
        Me.Label29.Text = "Paid"
        '
        'txtPaid
        '
        Me.txtPaid.Location = New System.Drawing.Point(835, 302)
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.Size = New System.Drawing.Size(140, 23)
        Me.txtPaid.TabIndex = 31
        '
        'Label30
        '
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.Location = New System.Drawing.Point(745, 334)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(88, 23)
        Me.Label30.Text = "Balance"
        '
        'txtBal
        '
        Me.txtBal.Enabled = False
        Me.txtBal.Location = New System.Drawing.Point(835, 334)
        Me.txtBal.Name = "txtBal"
        Me.txtBal.Size = New System.Drawing.Size(140, 23)
        Me.txtBal.TabIndex = 32
        '
        'Label31
        '
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label31.Location = New System.Drawing.Point(12, 384)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(330, 23)
        Me.Label31.Text = "F7 for Payment  Method other than Cash"
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(700, 380)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(132, 30)
        Me.cmdOK.TabIndex = 33
        Me.cmdOK.Text = "Show Details"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(845, 380)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(125, 30)
        Me.Button1.TabIndex = 34
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'btnMinimize
        '
        Me.btnMinimize.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnMinimize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinimize.ForeColor = System.Drawing.Color.White
        Me.btnMinimize.FlatAppearance.BorderSize = 0
        Me.btnMinimize.Location = New System.Drawing.Point(834, 6)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(36, 36)
        Me.btnMinimize.TabIndex = 35
        Me.btnMinimize.Text = "_"
        Me.btnMinimize.UseVisualStyleBackColor = False
        '
        'btnMaximize
        '
        Me.btnMaximize.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnMaximize.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMaximize.ForeColor = System.Drawing.Color.White
        Me.btnMaximize.FlatAppearance.BorderSize = 0
        Me.btnMaximize.Location = New System.Drawing.Point(868, 6)
        Me.btnMaximize.Name = "btnMaximize"
        Me.btnMaximize.Size = New System.Drawing.Size(36, 36)
        Me.btnMaximize.TabIndex = 36
        Me.btnMaximize.Text = "[ ]"
        Me.btnMaximize.UseVisualStyleBackColor = False
        '
        'btnRestore
        '
        Me.btnRestore.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRestore.ForeColor = System.Drawing.Color.White
        Me.btnRestore.FlatAppearance.BorderSize = 0
        Me.btnRestore.Location = New System.Drawing.Point(902, 6)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(36, 36)
        Me.btnRestore.TabIndex = 37
        Me.btnRestore.Text = "[=]"
        Me.btnRestore.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.Location = New System.Drawing.Point(944, 6)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(36, 36)
        Me.btnClose.TabIndex = 38
        Me.btnClose.Text = "X"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label32.ForeColor = System.Drawing.Color.White
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label32.Location = New System.Drawing.Point(0, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(498, 23)
        Me.Label32.Text = "Payment Details"
        '
        'Label33
        '
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label33.Location = New System.Drawing.Point(10, 45)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(105, 23)
        Me.Label33.Text = "Bill Amount"
        '
        'txtBillAmt
        '
        Me.txtBillAmt.Enabled = False
        Me.txtBillAmt.Location = New System.Drawing.Point(120, 45)
        Me.txtBillAmt.Name = "txtBillAmt"
        Me.txtBillAmt.Size = New System.Drawing.Size(110, 23)
        Me.txtBillAmt.TabIndex = 39
        '
        'Label34
        '
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label34.Location = New System.Drawing.Point(10, 80)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(105, 23)
        Me.Label34.Text = "Pay Mode"
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(120, 80)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(120, 23)
        Me.ComboBox1.TabIndex = 40
        '
        'Label35
        '
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label35.Location = New System.Drawing.Point(10, 115)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(105, 23)
        Me.Label35.Text = "Amount"
        '
        'txtPytPaidAmt
        '
        Me.txtPytPaidAmt.Location = New System.Drawing.Point(120, 115)
        Me.txtPytPaidAmt.Name = "txtPytPaidAmt"
        Me.txtPytPaidAmt.Size = New System.Drawing.Size(110, 23)
        Me.txtPytPaidAmt.TabIndex = 41
        '
        'cmdAddtoGrid
        '
        Me.cmdAddtoGrid.Location = New System.Drawing.Point(120, 150)
        Me.cmdAddtoGrid.Name = "cmdAddtoGrid"
        Me.cmdAddtoGrid.Size = New System.Drawing.Size(110, 30)
        Me.cmdAddtoGrid.TabIndex = 42
        Me.cmdAddtoGrid.Text = "Add to Grid"
        Me.cmdAddtoGrid.UseVisualStyleBackColor = True
        '
        'DataGridView3
        '
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView3.RowHeadersVisible = False
        Me.DataGridView3.Location = New System.Drawing.Point(250, 45)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(240, 175)
        Me.DataGridView3.TabIndex = 43
        '
        'Label36
        '
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label36.Location = New System.Drawing.Point(250, 230)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(105, 23)
        Me.Label36.Text = "Total Paid"
        '
        'txtGrdPytTotal
        '
        Me.txtGrdPytTotal.Enabled = False
        Me.txtGrdPytTotal.Location = New System.Drawing.Point(370, 230)
        Me.txtGrdPytTotal.Name = "txtGrdPytTotal"
        Me.txtGrdPytTotal.Size = New System.Drawing.Size(120, 23)
        Me.txtGrdPytTotal.TabIndex = 44
        '
        'Label37
        '
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label37.Location = New System.Drawing.Point(250, 262)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(105, 23)
        Me.Label37.Text = "Discount"
        '
        'txtDiscount
        '
        Me.txtDiscount.Location = New System.Drawing.Point(370, 262)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(120, 23)
        Me.txtDiscount.TabIndex = 45
        '
        'cmdPaid
        '
        Me.cmdPaid.Location = New System.Drawing.Point(250, 294)
        Me.cmdPaid.Name = "cmdPaid"
        Me.cmdPaid.Size = New System.Drawing.Size(110, 30)
        Me.cmdPaid.TabIndex = 46
        Me.cmdPaid.Text = "OK"
        Me.cmdPaid.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(380, 294)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(110, 30)
        Me.Button6.TabIndex = 47
        Me.Button6.Text = "Close"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'frmRegistration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(990, 425)
        Me.Controls.Add(Me.PanelPyt)
        Me.Controls.Add(Me.btnMinimize)
        Me.Controls.Add(Me.btnMaximize)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSearch)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRegNo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpkRegDate)
        Me.Controls.Add(Me.dtpkRegTime)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.tcPreFix)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbSex)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtAgeY)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtAgeM)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtAgeD)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.dtpkDob)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbGradian)
        Me.Controls.Add(Me.txtGName)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtOcuupation)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.tcReligion)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtAadharNo)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtState)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtDiscrict)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtAdd)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.tcDept)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.tcDr)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.tcReferedBy)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.tcPanel)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.tcOpdType)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.tcVisitType)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtConsultationFee)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtPaid)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtBal)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblHdr)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmRegistration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmRegistration"
        Me.PanelPyt.ResumeLayout(False)
        Me.PanelPyt.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpkRegDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpkRegTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpkDob As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents tcReligion As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnMaximize As System.Windows.Forms.Button
    Friend WithEvents btnRestore As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmdAddtoGrid As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cmdPaid As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
End Class
