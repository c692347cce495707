<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIPDAddmission
    Inherits System.Windows.Forms.Form

    Public Sub New()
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtRegNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpkRegDate = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtpkRegTime = New System.Windows.Forms.DateTimePicker()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.tcPreFix = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbSex = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAgeY = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtAgeM = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtAgeD = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dtpkDob = New System.Windows.Forms.DateTimePicker()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmbGradian = New System.Windows.Forms.ComboBox()
        Me.txtGName = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtOcuupation = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbState = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbDistrict = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAdd = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tcDept = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tcDr = New System.Windows.Forms.ComboBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.tcSurgion = New System.Windows.Forms.ComboBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tcReferedBy = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.tcIPDType = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tcPanel = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtRoomType = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtRoomNo = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.tcInsurance = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.tcReferedType = New System.Windows.Forms.ComboBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.tcReligion = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdCancle = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(1115, 48)
        Me.lblHdr.TabIndex = 129
        Me.lblHdr.Text = "IPD Admission"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtMobile)
        Me.Panel1.Controls.Add(Me.Label31)
        Me.Panel1.Controls.Add(Me.txtRegNo)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.dtpkRegDate)
        Me.Panel1.Controls.Add(Me.Label14)
        Me.Panel1.Controls.Add(Me.dtpkRegTime)
        Me.Panel1.Controls.Add(Me.Label35)
        Me.Panel1.Controls.Add(Me.txtSearch)
        Me.Panel1.Location = New System.Drawing.Point(0, 51)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(964, 40)
        Me.Panel1.TabIndex = 130
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 25)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Mobile No."
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtMobile.Location = New System.Drawing.Point(106, 9)
        Me.txtMobile.MaxLength = 10
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(132, 23)
        Me.txtMobile.TabIndex = 0
        Me.txtMobile.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(244, 8)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(84, 25)
        Me.Label31.TabIndex = 51
        Me.Label31.Text = "IPD No."
        '
        'txtRegNo
        '
        Me.txtRegNo.BackColor = System.Drawing.Color.White
        Me.txtRegNo.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtRegNo.Location = New System.Drawing.Point(323, 9)
        Me.txtRegNo.Name = "txtRegNo"
        Me.txtRegNo.Size = New System.Drawing.Size(152, 23)
        Me.txtRegNo.TabIndex = 1
        Me.txtRegNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(481, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(58, 25)
        Me.Label7.TabIndex = 52
        Me.Label7.Text = "Date"
        '
        'dtpkRegDate
        '
        Me.dtpkRegDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpkRegDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpkRegDate.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.dtpkRegDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkRegDate.Location = New System.Drawing.Point(545, 9)
        Me.dtpkRegDate.Name = "dtpkRegDate"
        Me.dtpkRegDate.Size = New System.Drawing.Size(113, 23)
        Me.dtpkRegDate.TabIndex = 2
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(665, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 25)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "Time"
        '
        'dtpkRegTime
        '
        Me.dtpkRegTime.CustomFormat = "HH:mm"
        Me.dtpkRegTime.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpkRegTime.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.dtpkRegTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkRegTime.Location = New System.Drawing.Point(722, 9)
        Me.dtpkRegTime.Name = "dtpkRegTime"
        Me.dtpkRegTime.Size = New System.Drawing.Size(80, 23)
        Me.dtpkRegTime.TabIndex = 3
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.White
        Me.Label35.Location = New System.Drawing.Point(808, 8)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(58, 25)
        Me.Label35.TabIndex = 54
        Me.Label35.Text = "UHID"
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.White
        Me.txtSearch.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtSearch.Location = New System.Drawing.Point(868, 9)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(90, 23)
        Me.txtSearch.TabIndex = 4
        Me.txtSearch.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.TabControl1)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(12, 95)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(928, 434)
        Me.GroupBox3.TabIndex = 131
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = " "
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.tcPreFix)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtFirstName)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtLastName)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.cmbSex)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtAgeY)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtAgeM)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtAgeD)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.dtpkDob)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.cmbGradian)
        Me.GroupBox2.Controls.Add(Me.txtGName)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtOcuupation)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(903, 125)
        Me.GroupBox2.TabIndex = 114
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Patient Details"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label6.Location = New System.Drawing.Point(3, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(100, 25)
        Me.Label6.TabIndex = 100
        Me.Label6.Text = "Prefix"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcPreFix
        '
        Me.tcPreFix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcPreFix.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcPreFix.FormattingEnabled = True
        Me.tcPreFix.Location = New System.Drawing.Point(106, 24)
        Me.tcPreFix.Name = "tcPreFix"
        Me.tcPreFix.Size = New System.Drawing.Size(73, 23)
        Me.tcPreFix.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label1.Location = New System.Drawing.Point(185, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(107, 25)
        Me.Label1.TabIndex = 101
        Me.Label1.Text = "First Name"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.White
        Me.txtFirstName.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtFirstName.Location = New System.Drawing.Point(298, 24)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(170, 23)
        Me.txtFirstName.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label11.Location = New System.Drawing.Point(475, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label11.Size = New System.Drawing.Size(98, 25)
        Me.Label11.TabIndex = 102
        Me.Label11.Text = "Last Name"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.Color.White
        Me.txtLastName.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtLastName.Location = New System.Drawing.Point(579, 24)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(170, 23)
        Me.txtLastName.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label13.Location = New System.Drawing.Point(755, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label13.Size = New System.Drawing.Size(74, 25)
        Me.Label13.TabIndex = 103
        Me.Label13.Text = "Gender"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSex
        '
        Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSex.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmbSex.FormattingEnabled = True
        Me.cmbSex.Location = New System.Drawing.Point(829, 24)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.Size = New System.Drawing.Size(64, 23)
        Me.cmbSex.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label8.Location = New System.Drawing.Point(3, 53)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(85, 25)
        Me.Label8.TabIndex = 104
        Me.Label8.Text = "Age(Y)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAgeY
        '
        Me.txtAgeY.BackColor = System.Drawing.Color.White
        Me.txtAgeY.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtAgeY.Location = New System.Drawing.Point(106, 54)
        Me.txtAgeY.Name = "txtAgeY"
        Me.txtAgeY.Size = New System.Drawing.Size(73, 23)
        Me.txtAgeY.TabIndex = 9
        Me.txtAgeY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label15.Location = New System.Drawing.Point(185, 53)
        Me.Label15.Name = "Label15"
        Me.Label15.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label15.Size = New System.Drawing.Size(85, 25)
        Me.Label15.TabIndex = 105
        Me.Label15.Text = "Age(M)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAgeM
        '
        Me.txtAgeM.BackColor = System.Drawing.Color.White
        Me.txtAgeM.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtAgeM.Location = New System.Drawing.Point(298, 54)
        Me.txtAgeM.Name = "txtAgeM"
        Me.txtAgeM.Size = New System.Drawing.Size(73, 23)
        Me.txtAgeM.TabIndex = 10
        Me.txtAgeM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label16.Location = New System.Drawing.Point(475, 53)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label16.Size = New System.Drawing.Size(85, 25)
        Me.Label16.TabIndex = 106
        Me.Label16.Text = "Age(D)"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAgeD
        '
        Me.txtAgeD.BackColor = System.Drawing.Color.White
        Me.txtAgeD.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtAgeD.Location = New System.Drawing.Point(579, 54)
        Me.txtAgeD.Name = "txtAgeD"
        Me.txtAgeD.Size = New System.Drawing.Size(73, 23)
        Me.txtAgeD.TabIndex = 11
        Me.txtAgeD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label17.Location = New System.Drawing.Point(675, 53)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label17.Size = New System.Drawing.Size(85, 25)
        Me.Label17.TabIndex = 107
        Me.Label17.Text = "DOB"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkDob
        '
        Me.dtpkDob.CustomFormat = "dd-MMM-yyyy"
        Me.dtpkDob.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpkDob.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.dtpkDob.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkDob.Location = New System.Drawing.Point(771, 54)
        Me.dtpkDob.Name = "dtpkDob"
        Me.dtpkDob.Size = New System.Drawing.Size(118, 23)
        Me.dtpkDob.TabIndex = 12
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label18.Location = New System.Drawing.Point(3, 84)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label18.Size = New System.Drawing.Size(85, 25)
        Me.Label18.TabIndex = 108
        Me.Label18.Text = "Gardian"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGradian
        '
        Me.cmbGradian.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGradian.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmbGradian.FormattingEnabled = True
        Me.cmbGradian.Location = New System.Drawing.Point(106, 85)
        Me.cmbGradian.Name = "cmbGradian"
        Me.cmbGradian.Size = New System.Drawing.Size(73, 23)
        Me.cmbGradian.TabIndex = 13
        '
        'txtGName
        '
        Me.txtGName.BackColor = System.Drawing.Color.White
        Me.txtGName.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtGName.Location = New System.Drawing.Point(196, 85)
        Me.txtGName.Name = "txtGName"
        Me.txtGName.Size = New System.Drawing.Size(272, 23)
        Me.txtGName.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label19.Location = New System.Drawing.Point(475, 84)
        Me.Label19.Name = "Label19"
        Me.Label19.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label19.Size = New System.Drawing.Size(98, 25)
        Me.Label19.TabIndex = 109
        Me.Label19.Text = "Occupation"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOcuupation
        '
        Me.txtOcuupation.BackColor = System.Drawing.Color.White
        Me.txtOcuupation.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtOcuupation.Location = New System.Drawing.Point(579, 85)
        Me.txtOcuupation.Name = "txtOcuupation"
        Me.txtOcuupation.Size = New System.Drawing.Size(310, 23)
        Me.txtOcuupation.TabIndex = 15
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.cmbState)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.cmbDistrict)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtEmail)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtCity)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtAdd)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 150)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(903, 101)
        Me.GroupBox1.TabIndex = 115
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Address"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label9.Location = New System.Drawing.Point(6, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(85, 25)
        Me.Label9.TabIndex = 110
        Me.Label9.Text = "State"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbState
        '
        Me.cmbState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmbState.FormattingEnabled = True
        Me.cmbState.Location = New System.Drawing.Point(106, 19)
        Me.cmbState.Name = "cmbState"
        Me.cmbState.Size = New System.Drawing.Size(186, 23)
        Me.cmbState.TabIndex = 16
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label12.Location = New System.Drawing.Point(302, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label12.Size = New System.Drawing.Size(85, 25)
        Me.Label12.TabIndex = 111
        Me.Label12.Text = "District"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbDistrict
        '
        Me.cmbDistrict.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDistrict.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.cmbDistrict.FormattingEnabled = True
        Me.cmbDistrict.Location = New System.Drawing.Point(409, 19)
        Me.cmbDistrict.Name = "cmbDistrict"
        Me.cmbDistrict.Size = New System.Drawing.Size(164, 23)
        Me.cmbDistrict.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label3.Location = New System.Drawing.Point(6, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(85, 25)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "E-mail"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.White
        Me.txtEmail.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtEmail.Location = New System.Drawing.Point(106, 59)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(186, 23)
        Me.txtEmail.TabIndex = 18
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label4.Location = New System.Drawing.Point(302, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(85, 25)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "City"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtCity.Location = New System.Drawing.Point(409, 59)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(164, 23)
        Me.txtCity.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label5.Location = New System.Drawing.Point(579, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(85, 25)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "Address"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdd
        '
        Me.txtAdd.BackColor = System.Drawing.Color.White
        Me.txtAdd.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtAdd.Location = New System.Drawing.Point(692, 19)
        Me.txtAdd.MaxLength = 100
        Me.txtAdd.Multiline = True
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(197, 65)
        Me.txtAdd.TabIndex = 20
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(13, 260)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(903, 171)
        Me.TabControl1.TabIndex = 21
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.tcDept)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.tcDr)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.tcSurgion)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Controls.Add(Me.tcReferedBy)
        Me.TabPage1.Controls.Add(Me.Label23)
        Me.TabPage1.Controls.Add(Me.tcIPDType)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.tcPanel)
        Me.TabPage1.Controls.Add(Me.Label34)
        Me.TabPage1.Controls.Add(Me.txtRoomType)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.txtRoomNo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(895, 143)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label20.Location = New System.Drawing.Point(10, 13)
        Me.Label20.Name = "Label20"
        Me.Label20.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label20.Size = New System.Drawing.Size(101, 25)
        Me.Label20.TabIndex = 120
        Me.Label20.Text = "Deptt."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcDept
        '
        Me.tcDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcDept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcDept.FormattingEnabled = True
        Me.tcDept.Location = New System.Drawing.Point(117, 15)
        Me.tcDept.Name = "tcDept"
        Me.tcDept.Size = New System.Drawing.Size(175, 23)
        Me.tcDept.TabIndex = 22
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label21.Location = New System.Drawing.Point(295, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label21.Size = New System.Drawing.Size(108, 25)
        Me.Label21.TabIndex = 121
        Me.Label21.Text = "Consultant"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcDr
        '
        Me.tcDr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcDr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcDr.FormattingEnabled = True
        Me.tcDr.Location = New System.Drawing.Point(409, 15)
        Me.tcDr.Name = "tcDr"
        Me.tcDr.Size = New System.Drawing.Size(175, 23)
        Me.tcDr.TabIndex = 23
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label32.Location = New System.Drawing.Point(596, 13)
        Me.Label32.Name = "Label32"
        Me.Label32.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label32.Size = New System.Drawing.Size(108, 25)
        Me.Label32.TabIndex = 122
        Me.Label32.Text = "Surgion"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcSurgion
        '
        Me.tcSurgion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcSurgion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcSurgion.FormattingEnabled = True
        Me.tcSurgion.Location = New System.Drawing.Point(710, 15)
        Me.tcSurgion.Name = "tcSurgion"
        Me.tcSurgion.Size = New System.Drawing.Size(175, 23)
        Me.tcSurgion.TabIndex = 24
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label22.Location = New System.Drawing.Point(10, 58)
        Me.Label22.Name = "Label22"
        Me.Label22.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label22.Size = New System.Drawing.Size(101, 25)
        Me.Label22.TabIndex = 123
        Me.Label22.Text = "Ref. by"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcReferedBy
        '
        Me.tcReferedBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcReferedBy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcReferedBy.FormattingEnabled = True
        Me.tcReferedBy.Location = New System.Drawing.Point(117, 60)
        Me.tcReferedBy.Name = "tcReferedBy"
        Me.tcReferedBy.Size = New System.Drawing.Size(175, 23)
        Me.tcReferedBy.TabIndex = 25
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label23.Location = New System.Drawing.Point(295, 58)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label23.Size = New System.Drawing.Size(108, 25)
        Me.Label23.TabIndex = 124
        Me.Label23.Text = "IPD Type"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcIPDType
        '
        Me.tcIPDType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcIPDType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcIPDType.FormattingEnabled = True
        Me.tcIPDType.Location = New System.Drawing.Point(409, 60)
        Me.tcIPDType.Name = "tcIPDType"
        Me.tcIPDType.Size = New System.Drawing.Size(175, 23)
        Me.tcIPDType.TabIndex = 26
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label10.Location = New System.Drawing.Point(596, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(108, 25)
        Me.Label10.TabIndex = 125
        Me.Label10.Text = "Panel"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcPanel
        '
        Me.tcPanel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcPanel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcPanel.FormattingEnabled = True
        Me.tcPanel.Location = New System.Drawing.Point(710, 60)
        Me.tcPanel.Name = "tcPanel"
        Me.tcPanel.Size = New System.Drawing.Size(175, 23)
        Me.tcPanel.TabIndex = 27
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label34.Location = New System.Drawing.Point(10, 103)
        Me.Label34.Name = "Label34"
        Me.Label34.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label34.Size = New System.Drawing.Size(101, 25)
        Me.Label34.TabIndex = 126
        Me.Label34.Text = "Room Type"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRoomType
        '
        Me.txtRoomType.BackColor = System.Drawing.Color.White
        Me.txtRoomType.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtRoomType.Location = New System.Drawing.Point(117, 105)
        Me.txtRoomType.Name = "txtRoomType"
        Me.txtRoomType.Size = New System.Drawing.Size(175, 23)
        Me.txtRoomType.TabIndex = 28
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label29.Location = New System.Drawing.Point(295, 103)
        Me.Label29.Name = "Label29"
        Me.Label29.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label29.Size = New System.Drawing.Size(108, 25)
        Me.Label29.TabIndex = 127
        Me.Label29.Text = "Room No."
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRoomNo
        '
        Me.txtRoomNo.BackColor = System.Drawing.Color.White
        Me.txtRoomNo.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.txtRoomNo.Location = New System.Drawing.Point(409, 105)
        Me.txtRoomNo.Name = "txtRoomNo"
        Me.txtRoomNo.Size = New System.Drawing.Size(175, 23)
        Me.txtRoomNo.TabIndex = 29
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label26)
        Me.TabPage2.Controls.Add(Me.tcInsurance)
        Me.TabPage2.Controls.Add(Me.Label28)
        Me.TabPage2.Controls.Add(Me.tcReferedType)
        Me.TabPage2.Controls.Add(Me.Label27)
        Me.TabPage2.Controls.Add(Me.tcReligion)
        Me.TabPage2.Controls.Add(Me.ComboBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(895, 143)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Other Details"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label26.Location = New System.Drawing.Point(10, 13)
        Me.Label26.Name = "Label26"
        Me.Label26.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label26.Size = New System.Drawing.Size(101, 25)
        Me.Label26.TabIndex = 130
        Me.Label26.Text = "Insurance"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcInsurance
        '
        Me.tcInsurance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcInsurance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcInsurance.FormattingEnabled = True
        Me.tcInsurance.Location = New System.Drawing.Point(117, 15)
        Me.tcInsurance.Name = "tcInsurance"
        Me.tcInsurance.Size = New System.Drawing.Size(175, 23)
        Me.tcInsurance.TabIndex = 0
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label28.Location = New System.Drawing.Point(295, 13)
        Me.Label28.Name = "Label28"
        Me.Label28.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label28.Size = New System.Drawing.Size(108, 25)
        Me.Label28.TabIndex = 131
        Me.Label28.Text = "Refered Type"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcReferedType
        '
        Me.tcReferedType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcReferedType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcReferedType.FormattingEnabled = True
        Me.tcReferedType.Location = New System.Drawing.Point(409, 15)
        Me.tcReferedType.Name = "tcReferedType"
        Me.tcReferedType.Size = New System.Drawing.Size(175, 23)
        Me.tcReferedType.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.Label27.Location = New System.Drawing.Point(596, 13)
        Me.Label27.Name = "Label27"
        Me.Label27.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label27.Size = New System.Drawing.Size(108, 25)
        Me.Label27.TabIndex = 132
        Me.Label27.Text = "Religion"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcReligion
        '
        Me.tcReligion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcReligion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.tcReligion.FormattingEnabled = True
        Me.tcReligion.Location = New System.Drawing.Point(710, 15)
        Me.tcReligion.Name = "tcReligion"
        Me.tcReligion.Size = New System.Drawing.Size(175, 23)
        Me.tcReligion.TabIndex = 2
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(117, 60)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(175, 23)
        Me.ComboBox5.TabIndex = 3
        Me.ComboBox5.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Button1)
        Me.Panel4.Controls.Add(Me.cmdCancle)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 550)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1115, 39)
        Me.Panel4.TabIndex = 133
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.LavenderBlush
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Lucida Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Crimson
        Me.Button1.Location = New System.Drawing.Point(618, 5)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(112, 29)
        Me.Button1.TabIndex = 30
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'cmdCancle
        '
        Me.cmdCancle.BackColor = System.Drawing.Color.LavenderBlush
        Me.cmdCancle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdCancle.Font = New System.Drawing.Font("Lucida Sans", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancle.ForeColor = System.Drawing.Color.Crimson
        Me.cmdCancle.Location = New System.Drawing.Point(784, 5)
        Me.cmdCancle.Name = "cmdCancle"
        Me.cmdCancle.Size = New System.Drawing.Size(112, 29)
        Me.cmdCancle.TabIndex = 31
        Me.cmdCancle.Text = "&Close"
        Me.cmdCancle.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.Label24.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label24.Location = New System.Drawing.Point(0, 589)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(1115, 10)
        Me.Label24.TabIndex = 132
        '
        'frmIPDAddmission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1115, 599)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.lblHdr)
        Me.Controls.Add(Me.Label24)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmIPDAddmission"
        Me.Text = "IPD Admission"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmdCancle As System.Windows.Forms.Button
End Class
