Partial Class frmIPDLabReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIPDLabReport))
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtPanel = New System.Windows.Forms.TextBox()
        Me.txtIns = New System.Windows.Forms.TextBox()
        Me.txtConsultantName = New System.Windows.Forms.TextBox()
        Me.txtDept = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtAdd = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtOcuupation = New System.Windows.Forms.TextBox()
        Me.txtGName = New System.Windows.Forms.TextBox()
        Me.cmbGradian = New System.Windows.Forms.ComboBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.dtpkDob = New System.Windows.Forms.DateTimePicker()
        Me.txtAgeD = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAgeM = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbSex = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.tcPreFix = New System.Windows.Forms.ComboBox()
        Me.txtFirstName = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtAgeY = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPatientID = New System.Windows.Forms.TextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtGrdPytTotal = New System.Windows.Forms.TextBox()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.txtPytPaidAmt = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.cmdAddtoGrid = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.dtpkOPTime = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.dtpkOPDate = New System.Windows.Forms.DateTimePicker()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PicAddInterpretation = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtInterpret = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.tgInterpretations = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.tgPrecautions = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtPrecautions = New System.Windows.Forms.TextBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.txtRemarks = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lblBillBalance = New System.Windows.Forms.Label()
        Me.lblReturn = New System.Windows.Forms.Label()
        Me.txtPaid = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtServiceTotal = New System.Windows.Forms.Label()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.pnlBtmBtn = New System.Windows.Forms.Panel()
        Me.lblNetAmt = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel7.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PicAddInterpretation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.tgInterpretations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.tgPrecautions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage5.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.pnlBtmBtn.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupBox1)
        Me.Panel7.Controls.Add(Me.GroupBox2)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 38)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1090, 223)
        Me.Panel7.TabIndex = 76
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.txtPanel)
        Me.GroupBox1.Controls.Add(Me.txtIns)
        Me.GroupBox1.Controls.Add(Me.txtConsultantName)
        Me.GroupBox1.Controls.Add(Me.txtDept)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.Label26)
        Me.GroupBox1.Controls.Add(Me.Label27)
        Me.GroupBox1.Controls.Add(Me.txtAdd)
        Me.GroupBox1.Controls.Add(Me.Label28)
        Me.GroupBox1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(580, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(498, 203)
        Me.GroupBox1.TabIndex = 116
        Me.GroupBox1.TabStop = False
        '
        'txtPanel
        '
        Me.txtPanel.BackColor = System.Drawing.Color.White
        Me.txtPanel.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPanel.Location = New System.Drawing.Point(19, 162)
        Me.txtPanel.Name = "txtPanel"
        Me.txtPanel.Size = New System.Drawing.Size(201, 27)
        Me.txtPanel.TabIndex = 63
        '
        'txtIns
        '
        Me.txtIns.BackColor = System.Drawing.Color.White
        Me.txtIns.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIns.Location = New System.Drawing.Point(226, 162)
        Me.txtIns.Name = "txtIns"
        Me.txtIns.Size = New System.Drawing.Size(255, 27)
        Me.txtIns.TabIndex = 62
        '
        'txtConsultantName
        '
        Me.txtConsultantName.BackColor = System.Drawing.Color.White
        Me.txtConsultantName.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConsultantName.Location = New System.Drawing.Point(226, 100)
        Me.txtConsultantName.Name = "txtConsultantName"
        Me.txtConsultantName.Size = New System.Drawing.Size(255, 27)
        Me.txtConsultantName.TabIndex = 61
        '
        'txtDept
        '
        Me.txtDept.BackColor = System.Drawing.Color.White
        Me.txtDept.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDept.Location = New System.Drawing.Point(19, 100)
        Me.txtDept.Name = "txtDept"
        Me.txtDept.Size = New System.Drawing.Size(201, 27)
        Me.txtDept.TabIndex = 60
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label30.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label30.Location = New System.Drawing.Point(226, 132)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(113, 25)
        Me.Label30.TabIndex = 59
        Me.Label30.Text = "Insurance"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label25.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label25.Location = New System.Drawing.Point(20, 132)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(113, 25)
        Me.Label25.TabIndex = 57
        Me.Label25.Text = "Panel"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label26.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label26.Location = New System.Drawing.Point(226, 75)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(113, 25)
        Me.Label26.TabIndex = 56
        Me.Label26.Text = "Consultant"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label27.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label27.Location = New System.Drawing.Point(22, 75)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(101, 25)
        Me.Label27.TabIndex = 55
        Me.Label27.Text = "Deptt."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdd
        '
        Me.txtAdd.BackColor = System.Drawing.Color.White
        Me.txtAdd.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdd.Location = New System.Drawing.Point(19, 46)
        Me.txtAdd.MaxLength = 100
        Me.txtAdd.Name = "txtAdd"
        Me.txtAdd.Size = New System.Drawing.Size(462, 27)
        Me.txtAdd.TabIndex = 20
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label28.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label28.Location = New System.Drawing.Point(20, 18)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(85, 25)
        Me.Label28.TabIndex = 37
        Me.Label28.Text = "Address"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtOcuupation)
        Me.GroupBox2.Controls.Add(Me.txtGName)
        Me.GroupBox2.Controls.Add(Me.cmbGradian)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.dtpkDob)
        Me.GroupBox2.Controls.Add(Me.txtAgeD)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtAgeM)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.cmbSex)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.txtLastName)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.tcPreFix)
        Me.GroupBox2.Controls.Add(Me.txtFirstName)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.txtAgeY)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Font = New System.Drawing.Font("Lucida Sans Typewriter", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 10)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.Size = New System.Drawing.Size(543, 203)
        Me.GroupBox2.TabIndex = 115
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Patient Details"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(398, 75)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(110, 25)
        Me.Label19.TabIndex = 134
        Me.Label19.Text = "Occupation"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtOcuupation
        '
        Me.txtOcuupation.BackColor = System.Drawing.Color.White
        Me.txtOcuupation.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOcuupation.Location = New System.Drawing.Point(393, 100)
        Me.txtOcuupation.Name = "txtOcuupation"
        Me.txtOcuupation.Size = New System.Drawing.Size(118, 27)
        Me.txtOcuupation.TabIndex = 11
        '
        'txtGName
        '
        Me.txtGName.BackColor = System.Drawing.Color.White
        Me.txtGName.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGName.Location = New System.Drawing.Point(115, 100)
        Me.txtGName.Name = "txtGName"
        Me.txtGName.Size = New System.Drawing.Size(272, 27)
        Me.txtGName.TabIndex = 10
        '
        'cmbGradian
        '
        Me.cmbGradian.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGradian.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGradian.FormattingEnabled = True
        Me.cmbGradian.Location = New System.Drawing.Point(32, 100)
        Me.cmbGradian.Name = "cmbGradian"
        Me.cmbGradian.Size = New System.Drawing.Size(73, 29)
        Me.cmbGradian.TabIndex = 9
        Me.cmbGradian.TabStop = False
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label29.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label29.Location = New System.Drawing.Point(114, 75)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(216, 25)
        Me.Label29.TabIndex = 130
        Me.Label29.Text = "Gardian Name"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(28, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 25)
        Me.Label12.TabIndex = 130
        Me.Label12.Text = "Relation"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(398, 132)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 25)
        Me.Label13.TabIndex = 129
        Me.Label13.Text = "DOB"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkDob
        '
        Me.dtpkDob.CalendarFont = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkDob.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpkDob.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkDob.CustomFormat = "dd/MM/yyyy"
        Me.dtpkDob.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkDob.Location = New System.Drawing.Point(393, 160)
        Me.dtpkDob.Name = "dtpkDob"
        Me.dtpkDob.Size = New System.Drawing.Size(118, 27)
        Me.dtpkDob.TabIndex = 15
        '
        'txtAgeD
        '
        Me.txtAgeD.BackColor = System.Drawing.Color.White
        Me.txtAgeD.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeD.Location = New System.Drawing.Point(222, 160)
        Me.txtAgeD.Name = "txtAgeD"
        Me.txtAgeD.Size = New System.Drawing.Size(90, 27)
        Me.txtAgeD.TabIndex = 14
        Me.txtAgeD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(219, 132)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(93, 25)
        Me.Label14.TabIndex = 127
        Me.Label14.Text = "Age(D)"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAgeM
        '
        Me.txtAgeM.BackColor = System.Drawing.Color.White
        Me.txtAgeM.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeM.Location = New System.Drawing.Point(118, 162)
        Me.txtAgeM.Name = "txtAgeM"
        Me.txtAgeM.Size = New System.Drawing.Size(90, 27)
        Me.txtAgeM.TabIndex = 13
        Me.txtAgeM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label15.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(118, 132)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 25)
        Me.Label15.TabIndex = 125
        Me.Label15.Text = "Age(M)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSex
        '
        Me.cmbSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSex.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSex.FormattingEnabled = True
        Me.cmbSex.Location = New System.Drawing.Point(393, 46)
        Me.cmbSex.Name = "cmbSex"
        Me.cmbSex.Size = New System.Drawing.Size(118, 29)
        Me.cmbSex.TabIndex = 8
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label20.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Location = New System.Drawing.Point(398, 18)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 25)
        Me.Label20.TabIndex = 122
        Me.Label20.Text = "Gender"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(254, 18)
        Me.Label21.Name = "Label21"
        Me.Label21.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label21.Size = New System.Drawing.Size(108, 25)
        Me.Label21.TabIndex = 121
        Me.Label21.Text = "Last Name"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.Color.White
        Me.txtLastName.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(249, 46)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(138, 27)
        Me.txtLastName.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(110, 18)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(107, 25)
        Me.Label22.TabIndex = 119
        Me.Label22.Text = "First Name"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcPreFix
        '
        Me.tcPreFix.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcPreFix.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcPreFix.FormattingEnabled = True
        Me.tcPreFix.Location = New System.Drawing.Point(32, 46)
        Me.tcPreFix.Name = "tcPreFix"
        Me.tcPreFix.Size = New System.Drawing.Size(73, 29)
        Me.tcPreFix.TabIndex = 5
        Me.tcPreFix.TabStop = False
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.White
        Me.txtFirstName.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(114, 46)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(129, 27)
        Me.txtFirstName.TabIndex = 6
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label23.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label23.Location = New System.Drawing.Point(28, 18)
        Me.Label23.Name = "Label23"
        Me.Label23.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label23.Size = New System.Drawing.Size(78, 25)
        Me.Label23.TabIndex = 114
        Me.Label23.Text = "Prefix"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAgeY
        '
        Me.txtAgeY.BackColor = System.Drawing.Color.White
        Me.txtAgeY.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgeY.Location = New System.Drawing.Point(32, 162)
        Me.txtAgeY.Name = "txtAgeY"
        Me.txtAgeY.Size = New System.Drawing.Size(73, 27)
        Me.txtAgeY.TabIndex = 12
        Me.txtAgeY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label24.Location = New System.Drawing.Point(28, 132)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(85, 25)
        Me.Label24.TabIndex = 113
        Me.Label24.Text = "Age(Y)"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMobile.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.Location = New System.Drawing.Point(287, 8)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(123, 25)
        Me.txtMobile.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(5, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(62, 20)
        Me.Label1.TabIndex = 73
        Me.Label1.Text = "UHID"
        '
        'txtPatientID
        '
        Me.txtPatientID.BackColor = System.Drawing.Color.White
        Me.txtPatientID.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPatientID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatientID.Location = New System.Drawing.Point(73, 8)
        Me.txtPatientID.Name = "txtPatientID"
        Me.txtPatientID.Size = New System.Drawing.Size(126, 25)
        Me.txtPatientID.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridView1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1051, 227)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "    Lab Services Detail        "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.Silver
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView1.ColumnHeadersHeight = 32
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(3, 3)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView1.Size = New System.Drawing.Size(1045, 221)
        Me.DataGridView1.TabIndex = 69
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.Green
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Location = New System.Drawing.Point(205, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label16.Size = New System.Drawing.Size(77, 20)
        Me.Label16.TabIndex = 75
        Me.Label16.Text = "Mobile"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.txtGrdPytTotal)
        Me.Panel4.Controls.Add(Me.DataGridView3)
        Me.Panel4.Controls.Add(Me.txtPytPaidAmt)
        Me.Panel4.Controls.Add(Me.ComboBox1)
        Me.Panel4.Controls.Add(Me.cmdAddtoGrid)
        Me.Panel4.Location = New System.Drawing.Point(15, 20)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(992, 198)
        Me.Panel4.TabIndex = 83
        '
        'txtGrdPytTotal
        '
        Me.txtGrdPytTotal.BackColor = System.Drawing.Color.SeaShell
        Me.txtGrdPytTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrdPytTotal.Location = New System.Drawing.Point(795, 158)
        Me.txtGrdPytTotal.Name = "txtGrdPytTotal"
        Me.txtGrdPytTotal.Size = New System.Drawing.Size(134, 26)
        Me.txtGrdPytTotal.TabIndex = 86
        Me.txtGrdPytTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'DataGridView3
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Silver
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView3.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView3.ColumnHeadersHeight = 32
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView3.GridColor = System.Drawing.Color.White
        Me.DataGridView3.Location = New System.Drawing.Point(181, 16)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.DataGridView3.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView3.Size = New System.Drawing.Size(748, 136)
        Me.DataGridView3.TabIndex = 85
        '
        'txtPytPaidAmt
        '
        Me.txtPytPaidAmt.BackColor = System.Drawing.Color.SeaShell
        Me.txtPytPaidAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPytPaidAmt.Location = New System.Drawing.Point(17, 66)
        Me.txtPytPaidAmt.Name = "txtPytPaidAmt"
        Me.txtPytPaidAmt.Size = New System.Drawing.Size(134, 26)
        Me.txtPytPaidAmt.TabIndex = 84
        Me.txtPytPaidAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(17, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(134, 28)
        Me.ComboBox1.TabIndex = 83
        '
        'cmdAddtoGrid
        '
        Me.cmdAddtoGrid.BackColor = System.Drawing.Color.LavenderBlush
        Me.cmdAddtoGrid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAddtoGrid.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddtoGrid.ForeColor = System.Drawing.Color.Crimson
        Me.cmdAddtoGrid.Location = New System.Drawing.Point(17, 149)
        Me.cmdAddtoGrid.Name = "cmdAddtoGrid"
        Me.cmdAddtoGrid.Size = New System.Drawing.Size(134, 32)
        Me.cmdAddtoGrid.TabIndex = 82
        Me.cmdAddtoGrid.Text = "OK"
        Me.cmdAddtoGrid.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.txtSearch)
        Me.Panel6.Controls.Add(Me.dtpkOPTime)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.dtpkOPDate)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.txtMobile)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.txtPatientID)
        Me.Panel6.Location = New System.Drawing.Point(0, 48)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1090, 261)
        Me.Panel6.TabIndex = 136
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(743, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(80, 20)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "Search"
        '
        'txtSearch
        '
        Me.txtSearch.BackColor = System.Drawing.Color.White
        Me.txtSearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtSearch.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(829, 9)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(232, 27)
        Me.txtSearch.TabIndex = 128
        '
        'dtpkOPTime
        '
        Me.dtpkOPTime.CustomFormat = "HH:mm"
        Me.dtpkOPTime.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpkOPTime.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.dtpkOPTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkOPTime.Location = New System.Drawing.Point(657, 9)
        Me.dtpkOPTime.Name = "dtpkOPTime"
        Me.dtpkOPTime.Size = New System.Drawing.Size(80, 23)
        Me.dtpkOPTime.TabIndex = 127
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label17.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(600, 8)
        Me.Label17.Name = "Label17"
        Me.Label17.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label17.Size = New System.Drawing.Size(74, 25)
        Me.Label17.TabIndex = 126
        Me.Label17.Text = "Time"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Location = New System.Drawing.Point(416, 7)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label18.Size = New System.Drawing.Size(52, 25)
        Me.Label18.TabIndex = 125
        Me.Label18.Text = "Date"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkOPDate
        '
        Me.dtpkOPDate.DropDownAlign = System.Windows.Forms.LeftRightAlignment.Right
        Me.dtpkOPDate.Font = New System.Drawing.Font("Lucida Sans Typewriter", 9.75!)
        Me.dtpkOPDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpkOPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkOPDate.Location = New System.Drawing.Point(480, 9)
        Me.dtpkOPDate.Name = "dtpkOPDate"
        Me.dtpkOPDate.Size = New System.Drawing.Size(113, 23)
        Me.dtpkOPDate.TabIndex = 2
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(163, 34)
        Me.TabControl1.Location = New System.Drawing.Point(2, 315)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1059, 269)
        Me.TabControl1.TabIndex = 137
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel2)
        Me.TabPage3.Controls.Add(Me.Panel3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1051, 227)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Interpretations"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.LightSlateGray
        Me.Panel2.Controls.Add(Me.PicAddInterpretation)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txtInterpret)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.ForeColor = System.Drawing.Color.White
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1051, 59)
        Me.Panel2.TabIndex = 3
        '
        'PicAddInterpretation
        '
        Me.PicAddInterpretation.BackgroundImage = My.Resources.Resources.add_sq
        Me.PicAddInterpretation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicAddInterpretation.Location = New System.Drawing.Point(810, 16)
        Me.PicAddInterpretation.Name = "PicAddInterpretation"
        Me.PicAddInterpretation.Size = New System.Drawing.Size(38, 27)
        Me.PicAddInterpretation.TabIndex = 15
        Me.PicAddInterpretation.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(127, 21)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Interpretations"
        '
        'txtInterpret
        '
        Me.txtInterpret.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInterpret.Location = New System.Drawing.Point(156, 17)
        Me.txtInterpret.Name = "txtInterpret"
        Me.txtInterpret.Size = New System.Drawing.Size(636, 27)
        Me.txtInterpret.TabIndex = 13
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel3.Controls.Add(Me.tgInterpretations)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 65)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1051, 162)
        Me.Panel3.TabIndex = 2
        '
        'tgInterpretations
        '
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Silver
        Me.tgInterpretations.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.tgInterpretations.BackgroundColor = System.Drawing.Color.White
        Me.tgInterpretations.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tgInterpretations.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.tgInterpretations.ColumnHeadersHeight = 45
        Me.tgInterpretations.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.tgInterpretations.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.tgInterpretations.EnableHeadersVisualStyles = False
        Me.tgInterpretations.GridColor = System.Drawing.Color.White
        Me.tgInterpretations.Location = New System.Drawing.Point(13, 14)
        Me.tgInterpretations.Name = "tgInterpretations"
        Me.tgInterpretations.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.tgInterpretations.RowHeadersVisible = False
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.tgInterpretations.RowsDefaultCellStyle = DataGridViewCellStyle11
        Me.tgInterpretations.Size = New System.Drawing.Size(842, 137)
        Me.tgInterpretations.TabIndex = 72
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel8)
        Me.TabPage4.Controls.Add(Me.Panel5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 38)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1051, 227)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "  Precautions  "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel8.Controls.Add(Me.tgPrecautions)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel8.Location = New System.Drawing.Point(0, 65)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(1051, 162)
        Me.Panel8.TabIndex = 5
        '
        'tgPrecautions
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.tgPrecautions.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.tgPrecautions.BackgroundColor = System.Drawing.Color.White
        Me.tgPrecautions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tgPrecautions.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.tgPrecautions.ColumnHeadersHeight = 45
        Me.tgPrecautions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.tgPrecautions.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.tgPrecautions.EnableHeadersVisualStyles = False
        Me.tgPrecautions.GridColor = System.Drawing.Color.White
        Me.tgPrecautions.Location = New System.Drawing.Point(13, 14)
        Me.tgPrecautions.Name = "tgPrecautions"
        Me.tgPrecautions.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.tgPrecautions.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.tgPrecautions.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.tgPrecautions.Size = New System.Drawing.Size(851, 136)
        Me.tgPrecautions.TabIndex = 72
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.LightSlateGray
        Me.Panel5.Controls.Add(Me.PictureBox1)
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.txtPrecautions)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1051, 59)
        Me.Panel5.TabIndex = 4
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.add_sq
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(810, 16)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(38, 27)
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.White
        Me.Label31.Location = New System.Drawing.Point(23, 19)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(101, 21)
        Me.Label31.TabIndex = 14
        Me.Label31.Text = "Precautions"
        '
        'txtPrecautions
        '
        Me.txtPrecautions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrecautions.Location = New System.Drawing.Point(131, 17)
        Me.txtPrecautions.Name = "txtPrecautions"
        Me.txtPrecautions.Size = New System.Drawing.Size(661, 27)
        Me.txtPrecautions.TabIndex = 13
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel9)
        Me.TabPage5.Location = New System.Drawing.Point(4, 38)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(1051, 227)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Result Description"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel9.Controls.Add(Me.txtRemarks)
        Me.Panel9.Controls.Add(Me.Label32)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(1051, 227)
        Me.Panel9.TabIndex = 6
        '
        'txtRemarks
        '
        Me.txtRemarks.BackColor = System.Drawing.Color.White
        Me.txtRemarks.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRemarks.Location = New System.Drawing.Point(6, 38)
        Me.txtRemarks.MaxLength = 100
        Me.txtRemarks.Multiline = True
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(1042, 167)
        Me.txtRemarks.TabIndex = 38
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label32.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label32.Location = New System.Drawing.Point(9, 10)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(214, 25)
        Me.Label32.TabIndex = 39
        Me.Label32.Text = "Result Description "
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Panel4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1051, 227)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "   Payment Details     "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lblBillBalance
        '
        Me.lblBillBalance.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblBillBalance.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblBillBalance.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblBillBalance.ForeColor = System.Drawing.Color.Black
        Me.lblBillBalance.Location = New System.Drawing.Point(987, 7)
        Me.lblBillBalance.Name = "lblBillBalance"
        Me.lblBillBalance.Size = New System.Drawing.Size(100, 24)
        Me.lblBillBalance.TabIndex = 101
        Me.lblBillBalance.Text = " "
        Me.lblBillBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblReturn
        '
        Me.lblReturn.BackColor = System.Drawing.Color.Transparent
        Me.lblReturn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblReturn.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblReturn.ForeColor = System.Drawing.Color.White
        Me.lblReturn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblReturn.Location = New System.Drawing.Point(888, 8)
        Me.lblReturn.Name = "lblReturn"
        Me.lblReturn.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblReturn.Size = New System.Drawing.Size(101, 20)
        Me.lblReturn.TabIndex = 102
        Me.lblReturn.Text = "Net Payable"
        '
        'txtPaid
        '
        Me.txtPaid.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtPaid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaid.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaid.ForeColor = System.Drawing.Color.White
        Me.txtPaid.Location = New System.Drawing.Point(773, 8)
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.Size = New System.Drawing.Size(100, 27)
        Me.txtPaid.TabIndex = 100
        Me.txtPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(666, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(101, 20)
        Me.Label7.TabIndex = 99
        Me.Label7.Text = "Paid Amount"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(431, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(100, 24)
        Me.Label6.TabIndex = 98
        Me.Label6.Text = "Net Payable"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(209, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(109, 20)
        Me.Label4.TabIndex = 97
        Me.Label4.Text = "Total Discount"
        '
        'txtDiscount
        '
        Me.txtDiscount.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtDiscount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtDiscount.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.txtDiscount.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtDiscount.Location = New System.Drawing.Point(324, 8)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(100, 24)
        Me.txtDiscount.TabIndex = 96
        Me.txtDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(-1, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(107, 20)
        Me.Label3.TabIndex = 95
        Me.Label3.Text = "Total Amount"
        '
        'txtServiceTotal
        '
        Me.txtServiceTotal.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtServiceTotal.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.txtServiceTotal.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtServiceTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtServiceTotal.Location = New System.Drawing.Point(110, 8)
        Me.txtServiceTotal.Name = "txtServiceTotal"
        Me.txtServiceTotal.Size = New System.Drawing.Size(100, 24)
        Me.txtServiceTotal.TabIndex = 91
        Me.txtServiceTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHdr.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(1090, 48)
        Me.lblHdr.TabIndex = 73
        Me.lblHdr.Text = "IPD LAB Report"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBtmBtn
        '
        Me.pnlBtmBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.pnlBtmBtn.Controls.Add(Me.lblReturn)
        Me.pnlBtmBtn.Controls.Add(Me.lblBillBalance)
        Me.pnlBtmBtn.Controls.Add(Me.txtPaid)
        Me.pnlBtmBtn.Controls.Add(Me.Label7)
        Me.pnlBtmBtn.Controls.Add(Me.Label6)
        Me.pnlBtmBtn.Controls.Add(Me.Label4)
        Me.pnlBtmBtn.Controls.Add(Me.txtDiscount)
        Me.pnlBtmBtn.Controls.Add(Me.Label3)
        Me.pnlBtmBtn.Controls.Add(Me.txtServiceTotal)
        Me.pnlBtmBtn.Controls.Add(Me.lblNetAmt)
        Me.pnlBtmBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBtmBtn.Location = New System.Drawing.Point(0, 592)
        Me.pnlBtmBtn.Name = "pnlBtmBtn"
        Me.pnlBtmBtn.Size = New System.Drawing.Size(1090, 37)
        Me.pnlBtmBtn.TabIndex = 138
        '
        'lblNetAmt
        '
        Me.lblNetAmt.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblNetAmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblNetAmt.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblNetAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblNetAmt.Location = New System.Drawing.Point(534, 8)
        Me.lblNetAmt.Name = "lblNetAmt"
        Me.lblNetAmt.Size = New System.Drawing.Size(100, 24)
        Me.lblNetAmt.TabIndex = 90
        Me.lblNetAmt.Text = " "
        Me.lblNetAmt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.lblHdr)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1090, 48)
        Me.Panel1.TabIndex = 139
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cmdSave.BackgroundImage = My.Resources.Resources.SAVE_ICON
        Me.cmdSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.cmdSave.FlatAppearance.BorderSize = 0
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSave.Location = New System.Drawing.Point(0, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(67, 48)
        Me.cmdSave.TabIndex = 75
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Image = My.Resources.Resources.ICON_CERRARF
        Me.btnClose.Location = New System.Drawing.Point(1031, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(59, 48)
        Me.btnClose.TabIndex = 74
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'frmIPDLabReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1090, 629)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.pnlBtmBtn)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmIPDLabReport"
        Me.Text = "frmIPDLabReport"
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PicAddInterpretation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.tgInterpretations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        CType(Me.tgPrecautions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.pnlBtmBtn.ResumeLayout(False)
        Me.pnlBtmBtn.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
