<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLabTestAdd
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.lblHdr = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtServiceHead = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtDispOrder = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.ChkNotInUse = New System.Windows.Forms.CheckBox
        Me.tcDept = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtIPDRate = New System.Windows.Forms.TextBox
        Me.txtOPRate = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtServiceName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.PicAddInterpretation = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtInterpret = New System.Windows.Forms.TextBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.tgInterpretations = New System.Windows.Forms.DataGridView
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPrecautions = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.tgPrecautions = New System.Windows.Forms.DataGridView
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.cmbType = New System.Windows.Forms.ComboBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtRemarks = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtUpperValue = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.tdUnit = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.tdSex = New System.Windows.Forms.ComboBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtLowerValue = New System.Windows.Forms.TextBox
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.tgNormalValues = New System.Windows.Forms.DataGridView
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PicAddInterpretation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.tgInterpretations, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.tgPrecautions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.tgNormalValues, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.PictureBox4)
        Me.Panel1.Controls.Add(Me.lblHdr)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(948, 47)
        Me.Panel1.TabIndex = 80
        '
        'PictureBox4
        '
        Me.PictureBox4.BackgroundImage = My.Resources.Resources.close
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox4.Location = New System.Drawing.Point(890, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(58, 47)
        Me.PictureBox4.TabIndex = 84
        Me.PictureBox4.TabStop = False
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHdr.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.Color.White
        Me.lblHdr.Location = New System.Drawing.Point(58, 0)
        Me.lblHdr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(890, 47)
        Me.lblHdr.TabIndex = 83
        Me.lblHdr.Text = "Add Lab Test"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.useradds
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(58, 47)
        Me.PictureBox3.TabIndex = 82
        Me.PictureBox3.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 47)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(948, 498)
        Me.Panel2.TabIndex = 81
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(115, 34)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(948, 498)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.txtServiceHead)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.txtDispOrder)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.ChkNotInUse)
        Me.TabPage1.Controls.Add(Me.tcDept)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.txtIPDRate)
        Me.TabPage1.Controls.Add(Me.txtOPRate)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.txtServiceName)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(940, 456)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "    Head Name   "
        '
        'txtServiceHead
        '
        Me.txtServiceHead.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServiceHead.Location = New System.Drawing.Point(176, 25)
        Me.txtServiceHead.Name = "txtServiceHead"
        Me.txtServiceHead.Size = New System.Drawing.Size(212, 27)
        Me.txtServiceHead.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(31, 237)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 21)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Display Sr. No"
        '
        'txtDispOrder
        '
        Me.txtDispOrder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDispOrder.Location = New System.Drawing.Point(176, 236)
        Me.txtDispOrder.Name = "txtDispOrder"
        Me.txtDispOrder.Size = New System.Drawing.Size(212, 27)
        Me.txtDispOrder.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(31, 292)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(89, 21)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Not In Use"
        '
        'ChkNotInUse
        '
        Me.ChkNotInUse.AutoSize = True
        Me.ChkNotInUse.Location = New System.Drawing.Point(176, 296)
        Me.ChkNotInUse.Name = "ChkNotInUse"
        Me.ChkNotInUse.Size = New System.Drawing.Size(15, 14)
        Me.ChkNotInUse.TabIndex = 20
        Me.ChkNotInUse.UseVisualStyleBackColor = True
        '
        'tcDept
        '
        Me.tcDept.FormattingEnabled = True
        Me.tcDept.Location = New System.Drawing.Point(176, 190)
        Me.tcDept.Name = "tcDept"
        Me.tcDept.Size = New System.Drawing.Size(212, 29)
        Me.tcDept.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 150)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(78, 21)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "IPD Rate"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(31, 193)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 21)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Lab Group"
        '
        'txtIPDRate
        '
        Me.txtIPDRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIPDRate.Location = New System.Drawing.Point(176, 149)
        Me.txtIPDRate.Name = "txtIPDRate"
        Me.txtIPDRate.Size = New System.Drawing.Size(212, 27)
        Me.txtIPDRate.TabIndex = 3
        '
        'txtOPRate
        '
        Me.txtOPRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOPRate.Location = New System.Drawing.Point(176, 108)
        Me.txtOPRate.Name = "txtOPRate"
        Me.txtOPRate.Size = New System.Drawing.Size(212, 27)
        Me.txtOPRate.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(31, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 21)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "OPD Rate"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 21)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Test Name"
        '
        'txtServiceName
        '
        Me.txtServiceName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtServiceName.Location = New System.Drawing.Point(176, 67)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(212, 27)
        Me.txtServiceName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 21)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Service Name"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.Panel6)
        Me.TabPage2.Controls.Add(Me.Panel3)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(940, 456)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "    Interpretations    "
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.LightSlateGray
        Me.Panel6.Controls.Add(Me.PicAddInterpretation)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.txtInterpret)
        Me.Panel6.ForeColor = System.Drawing.Color.White
        Me.Panel6.Location = New System.Drawing.Point(16, 11)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(874, 59)
        Me.Panel6.TabIndex = 1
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(23, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(127, 21)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Interpretations"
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
        Me.Panel3.Location = New System.Drawing.Point(19, 84)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(871, 287)
        Me.Panel3.TabIndex = 0
        '
        'tgInterpretations
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.tgInterpretations.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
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
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.tgInterpretations.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.tgInterpretations.Size = New System.Drawing.Size(842, 253)
        Me.tgInterpretations.TabIndex = 72
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage3.Controls.Add(Me.Panel7)
        Me.TabPage3.Controls.Add(Me.Panel5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(940, 456)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "    Precautions    "
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.LightSlateGray
        Me.Panel7.Controls.Add(Me.PictureBox1)
        Me.Panel7.Controls.Add(Me.Label9)
        Me.Panel7.Controls.Add(Me.txtPrecautions)
        Me.Panel7.Location = New System.Drawing.Point(15, 18)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(874, 59)
        Me.Panel7.TabIndex = 3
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(23, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 21)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Precautions"
        '
        'txtPrecautions
        '
        Me.txtPrecautions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPrecautions.Location = New System.Drawing.Point(131, 17)
        Me.txtPrecautions.Name = "txtPrecautions"
        Me.txtPrecautions.Size = New System.Drawing.Size(661, 27)
        Me.txtPrecautions.TabIndex = 13
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel5.Controls.Add(Me.tgPrecautions)
        Me.Panel5.Location = New System.Drawing.Point(15, 97)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(881, 288)
        Me.Panel5.TabIndex = 2
        '
        'tgPrecautions
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.tgPrecautions.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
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
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.tgPrecautions.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.tgPrecautions.Size = New System.Drawing.Size(851, 253)
        Me.tgPrecautions.TabIndex = 72
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage4.Controls.Add(Me.Panel8)
        Me.TabPage4.Controls.Add(Me.Panel4)
        Me.TabPage4.Location = New System.Drawing.Point(4, 38)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(940, 456)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "   Normal Values   "
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.LightSlateGray
        Me.Panel8.Controls.Add(Me.cmbType)
        Me.Panel8.Controls.Add(Me.Label15)
        Me.Panel8.Controls.Add(Me.Label14)
        Me.Panel8.Controls.Add(Me.txtRemarks)
        Me.Panel8.Controls.Add(Me.Label13)
        Me.Panel8.Controls.Add(Me.txtUpperValue)
        Me.Panel8.Controls.Add(Me.Label12)
        Me.Panel8.Controls.Add(Me.tdUnit)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Controls.Add(Me.tdSex)
        Me.Panel8.Controls.Add(Me.PictureBox2)
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Controls.Add(Me.txtLowerValue)
        Me.Panel8.Location = New System.Drawing.Point(18, 16)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(914, 93)
        Me.Panel8.TabIndex = 2
        '
        'cmbType
        '
        Me.cmbType.FormattingEnabled = True
        Me.cmbType.Items.AddRange(New Object() {"Range Value", "Normal Text", "Descriptive"})
        Me.cmbType.Location = New System.Drawing.Point(207, 44)
        Me.cmbType.Name = "cmbType"
        Me.cmbType.Size = New System.Drawing.Size(115, 29)
        Me.cmbType.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.White
        Me.Label15.Location = New System.Drawing.Point(203, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(74, 21)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "Creteria"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.White
        Me.Label14.Location = New System.Drawing.Point(578, 14)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(152, 21)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Normal Text Value"
        '
        'txtRemarks
        '
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.Location = New System.Drawing.Point(582, 43)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(252, 27)
        Me.txtRemarks.TabIndex = 22
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.White
        Me.Label13.Location = New System.Drawing.Point(456, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 21)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Lower Value"
        '
        'txtUpperValue
        '
        Me.txtUpperValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUpperValue.Location = New System.Drawing.Point(460, 43)
        Me.txtUpperValue.Name = "txtUpperValue"
        Me.txtUpperValue.Size = New System.Drawing.Size(116, 27)
        Me.txtUpperValue.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(324, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(105, 21)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Lower Value"
        '
        'tdUnit
        '
        Me.tdUnit.FormattingEnabled = True
        Me.tdUnit.Location = New System.Drawing.Point(107, 44)
        Me.tdUnit.Name = "tdUnit"
        Me.tdUnit.Size = New System.Drawing.Size(94, 29)
        Me.tdUnit.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(103, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 21)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Unit"
        '
        'tdSex
        '
        Me.tdSex.FormattingEnabled = True
        Me.tdSex.Location = New System.Drawing.Point(13, 44)
        Me.tdSex.Name = "tdSex"
        Me.tdSex.Size = New System.Drawing.Size(88, 29)
        Me.tdSex.TabIndex = 16
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.add_sq
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox2.Location = New System.Drawing.Point(843, 25)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(58, 47)
        Me.PictureBox2.TabIndex = 15
        Me.PictureBox2.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(9, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 21)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Gender"
        '
        'txtLowerValue
        '
        Me.txtLowerValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLowerValue.Location = New System.Drawing.Point(328, 44)
        Me.txtLowerValue.Name = "txtLowerValue"
        Me.txtLowerValue.Size = New System.Drawing.Size(126, 27)
        Me.txtLowerValue.TabIndex = 13
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel4.Controls.Add(Me.tgNormalValues)
        Me.Panel4.Location = New System.Drawing.Point(18, 115)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(914, 289)
        Me.Panel4.TabIndex = 1
        '
        'tgNormalValues
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        Me.tgNormalValues.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.tgNormalValues.BackgroundColor = System.Drawing.Color.White
        Me.tgNormalValues.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tgNormalValues.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.tgNormalValues.ColumnHeadersHeight = 45
        Me.tgNormalValues.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.tgNormalValues.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.tgNormalValues.EnableHeadersVisualStyles = False
        Me.tgNormalValues.GridColor = System.Drawing.Color.White
        Me.tgNormalValues.Location = New System.Drawing.Point(13, 14)
        Me.tgNormalValues.Name = "tgNormalValues"
        Me.tgNormalValues.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.tgNormalValues.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.tgNormalValues.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.tgNormalValues.Size = New System.Drawing.Size(888, 253)
        Me.tgNormalValues.TabIndex = 72
        '
        'frmLabTestAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(948, 545)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmLabTestAdd"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "frmLabTestAdd"
        Me.Panel1.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PicAddInterpretation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.tgInterpretations, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.tgPrecautions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.tgNormalValues, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tcDept As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtIPDRate As System.Windows.Forms.TextBox
    Friend WithEvents txtOPRate As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtServiceName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tgInterpretations As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents tgNormalValues As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents tgPrecautions As System.Windows.Forms.DataGridView
    Friend WithEvents ChkNotInUse As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDispOrder As System.Windows.Forms.TextBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtInterpret As System.Windows.Forms.TextBox
    Friend WithEvents PicAddInterpretation As System.Windows.Forms.PictureBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPrecautions As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLowerValue As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtUpperValue As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tdUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tdSex As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents txtServiceHead As System.Windows.Forms.TextBox
    Friend WithEvents cmbType As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
