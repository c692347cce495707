<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIPDBilling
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
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dtpkOPTime = New System.Windows.Forms.DateTimePicker
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblPatientGeneralDt = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.dtpkOPDate = New System.Windows.Forms.DateTimePicker
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtMobile = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtPatientID = New System.Windows.Forms.TextBox
        Me.pnlBtmBtn = New System.Windows.Forms.Panel
        Me.lblNet = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtPaid = New System.Windows.Forms.TextBox
        Me.lblDiscount = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblTotal = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.lblHdr = New System.Windows.Forms.Label
        Me.pnlKOT = New System.Windows.Forms.GroupBox
        Me.cmdAdd = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtAmt = New System.Windows.Forms.TextBox
        Me.txtRate = New System.Windows.Forms.TextBox
        Me.txtQty = New System.Windows.Forms.TextBox
        Me.lblPkg = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtPackage = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.txtGrdPytTotal = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.DataGridView3 = New System.Windows.Forms.DataGridView
        Me.txtPytPaidAmt = New System.Windows.Forms.TextBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.cmdAddtoGrid = New System.Windows.Forms.Button
        Me.txtDiscount = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtBal = New System.Windows.Forms.TextBox
        Me.cmdPaid = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtBillAmt = New System.Windows.Forms.TextBox
        Me.PanelPyt = New System.Windows.Forms.Panel
        Me.Label12 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.pnlBtmBtn.SuspendLayout()
        Me.pnlKOT.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.PanelPyt.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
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
        'DataGridView1
        '
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.Silver
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView1.ColumnHeadersHeight = 32
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(6, 77)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridView1.Size = New System.Drawing.Size(869, 181)
        Me.DataGridView1.TabIndex = 49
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
        'lblPatientGeneralDt
        '
        Me.lblPatientGeneralDt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblPatientGeneralDt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblPatientGeneralDt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPatientGeneralDt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPatientGeneralDt.ForeColor = System.Drawing.Color.Green
        Me.lblPatientGeneralDt.Location = New System.Drawing.Point(0, 0)
        Me.lblPatientGeneralDt.Name = "lblPatientGeneralDt"
        Me.lblPatientGeneralDt.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblPatientGeneralDt.Size = New System.Drawing.Size(1108, 91)
        Me.lblPatientGeneralDt.TabIndex = 58
        Me.lblPatientGeneralDt.Text = "Total Count"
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
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lblPatientGeneralDt)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel7.Location = New System.Drawing.Point(0, 39)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(1108, 91)
        Me.Panel7.TabIndex = 76
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Controls.Add(Me.dtpkOPTime)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.dtpkOPDate)
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.txtMobile)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.txtPatientID)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 48)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1108, 130)
        Me.Panel6.TabIndex = 84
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
        Me.dtpkOPDate.TabIndex = 124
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
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.White
        Me.txtMobile.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMobile.Enabled = False
        Me.txtMobile.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobile.Location = New System.Drawing.Point(287, 8)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(123, 25)
        Me.txtMobile.TabIndex = 74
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
        Me.txtPatientID.Enabled = False
        Me.txtPatientID.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPatientID.Location = New System.Drawing.Point(73, 8)
        Me.txtPatientID.Name = "txtPatientID"
        Me.txtPatientID.Size = New System.Drawing.Size(126, 25)
        Me.txtPatientID.TabIndex = 72
        '
        'pnlBtmBtn
        '
        Me.pnlBtmBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.pnlBtmBtn.Controls.Add(Me.lblNet)
        Me.pnlBtmBtn.Controls.Add(Me.Label7)
        Me.pnlBtmBtn.Controls.Add(Me.Label10)
        Me.pnlBtmBtn.Controls.Add(Me.txtPaid)
        Me.pnlBtmBtn.Controls.Add(Me.lblDiscount)
        Me.pnlBtmBtn.Controls.Add(Me.Label5)
        Me.pnlBtmBtn.Controls.Add(Me.lblTotal)
        Me.pnlBtmBtn.Controls.Add(Me.Label3)
        Me.pnlBtmBtn.Controls.Add(Me.Button4)
        Me.pnlBtmBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBtmBtn.Location = New System.Drawing.Point(0, 518)
        Me.pnlBtmBtn.Name = "pnlBtmBtn"
        Me.pnlBtmBtn.Size = New System.Drawing.Size(1108, 49)
        Me.pnlBtmBtn.TabIndex = 81
        '
        'lblNet
        '
        Me.lblNet.BackColor = System.Drawing.Color.PaleVioletRed
        Me.lblNet.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNet.ForeColor = System.Drawing.Color.White
        Me.lblNet.Location = New System.Drawing.Point(665, 6)
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblNet.Size = New System.Drawing.Size(87, 31)
        Me.lblNet.TabIndex = 101
        Me.lblNet.Text = "0.00"
        Me.lblNet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.PaleVioletRed
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(574, 6)
        Me.Label7.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(89, 31)
        Me.Label7.TabIndex = 100
        Me.Label7.Text = "Net Amt"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(771, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(129, 30)
        Me.Label10.TabIndex = 98
        Me.Label10.Text = "Paid Amt"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPaid
        '
        Me.txtPaid.AllowDrop = True
        Me.txtPaid.BackColor = System.Drawing.Color.White
        Me.txtPaid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPaid.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPaid.Font = New System.Drawing.Font("Century Gothic", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaid.ForeColor = System.Drawing.Color.Crimson
        Me.txtPaid.Location = New System.Drawing.Point(903, 6)
        Me.txtPaid.Margin = New System.Windows.Forms.Padding(0)
        Me.txtPaid.MaxLength = 10
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.Size = New System.Drawing.Size(119, 30)
        Me.txtPaid.TabIndex = 99
        Me.txtPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblDiscount
        '
        Me.lblDiscount.BackColor = System.Drawing.Color.White
        Me.lblDiscount.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiscount.ForeColor = System.Drawing.Color.Red
        Me.lblDiscount.Location = New System.Drawing.Point(473, 6)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblDiscount.Size = New System.Drawing.Size(93, 30)
        Me.lblDiscount.TabIndex = 97
        Me.lblDiscount.Text = "0.00"
        Me.lblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(375, 6)
        Me.Label5.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(93, 30)
        Me.Label5.TabIndex = 96
        Me.Label5.Text = "Discount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.PaleVioletRed
        Me.lblTotal.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.White
        Me.lblTotal.Location = New System.Drawing.Point(284, 6)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblTotal.Size = New System.Drawing.Size(87, 31)
        Me.lblTotal.TabIndex = 95
        Me.lblTotal.Text = "0.00"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.PaleVioletRed
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(193, 6)
        Me.Label3.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(89, 31)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "Total"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(12, 8)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(113, 28)
        Me.Button4.TabIndex = 93
        Me.Button4.Text = "Pay Now"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(1108, 48)
        Me.lblHdr.TabIndex = 79
        Me.lblHdr.Text = "IPD Billing"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKOT
        '
        Me.pnlKOT.Controls.Add(Me.cmdAdd)
        Me.pnlKOT.Controls.Add(Me.Label2)
        Me.pnlKOT.Controls.Add(Me.Label19)
        Me.pnlKOT.Controls.Add(Me.Label20)
        Me.pnlKOT.Controls.Add(Me.txtAmt)
        Me.pnlKOT.Controls.Add(Me.txtRate)
        Me.pnlKOT.Controls.Add(Me.txtQty)
        Me.pnlKOT.Controls.Add(Me.lblPkg)
        Me.pnlKOT.Controls.Add(Me.Label21)
        Me.pnlKOT.Controls.Add(Me.txtPackage)
        Me.pnlKOT.Controls.Add(Me.txtName)
        Me.pnlKOT.Controls.Add(Me.DataGridView1)
        Me.pnlKOT.Location = New System.Drawing.Point(3, 184)
        Me.pnlKOT.Name = "pnlKOT"
        Me.pnlKOT.Size = New System.Drawing.Size(869, 264)
        Me.pnlKOT.TabIndex = 80
        Me.pnlKOT.TabStop = False
        Me.pnlKOT.Text = " "
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAdd.BackgroundImage = My.Resources.Resources.add_sq
        Me.cmdAdd.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdAdd.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.cmdAdd.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(57, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.cmdAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(46, Byte), Integer), CType(CType(59, Byte), Integer))
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdd.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.Color.White
        Me.cmdAdd.Location = New System.Drawing.Point(800, 35)
        Me.cmdAdd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(46, 35)
        Me.cmdAdd.TabIndex = 90
        Me.cmdAdd.Text = " "
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(647, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 20)
        Me.Label2.TabIndex = 95
        Me.Label2.Text = "Amount"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label19.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Green
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(518, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(120, 20)
        Me.Label19.TabIndex = 94
        Me.Label19.Text = "Rate"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label20.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Green
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Location = New System.Drawing.Point(444, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(71, 20)
        Me.Label20.TabIndex = 93
        Me.Label20.Text = "Qty"
        '
        'txtAmt
        '
        Me.txtAmt.BackColor = System.Drawing.Color.White
        Me.txtAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAmt.Enabled = False
        Me.txtAmt.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmt.Location = New System.Drawing.Point(651, 44)
        Me.txtAmt.Name = "txtAmt"
        Me.txtAmt.Size = New System.Drawing.Size(123, 26)
        Me.txtAmt.TabIndex = 89
        Me.txtAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtRate
        '
        Me.txtRate.BackColor = System.Drawing.Color.White
        Me.txtRate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRate.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRate.Location = New System.Drawing.Point(522, 44)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(123, 26)
        Me.txtRate.TabIndex = 88
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtQty
        '
        Me.txtQty.BackColor = System.Drawing.Color.White
        Me.txtQty.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQty.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(448, 44)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(68, 26)
        Me.txtQty.TabIndex = 87
        Me.txtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPkg
        '
        Me.lblPkg.BackColor = System.Drawing.Color.Transparent
        Me.lblPkg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPkg.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPkg.ForeColor = System.Drawing.Color.Green
        Me.lblPkg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPkg.Location = New System.Drawing.Point(16, 16)
        Me.lblPkg.Name = "lblPkg"
        Me.lblPkg.Size = New System.Drawing.Size(133, 20)
        Me.lblPkg.TabIndex = 91
        Me.lblPkg.Text = "Package"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Green
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(223, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(133, 20)
        Me.Label21.TabIndex = 92
        Me.Label21.Text = "Service Name"
        '
        'txtPackage
        '
        Me.txtPackage.BackColor = System.Drawing.Color.White
        Me.txtPackage.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPackage.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPackage.Location = New System.Drawing.Point(20, 44)
        Me.txtPackage.Name = "txtPackage"
        Me.txtPackage.Size = New System.Drawing.Size(201, 26)
        Me.txtPackage.TabIndex = 85
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(227, 44)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(212, 26)
        Me.txtName.TabIndex = 86
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.Controls.Add(Me.txtGrdPytTotal)
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Location = New System.Drawing.Point(17, 384)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(429, 45)
        Me.Panel5.TabIndex = 83
        '
        'txtGrdPytTotal
        '
        Me.txtGrdPytTotal.BackColor = System.Drawing.Color.SeaShell
        Me.txtGrdPytTotal.Enabled = False
        Me.txtGrdPytTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrdPytTotal.Location = New System.Drawing.Point(286, 10)
        Me.txtGrdPytTotal.Name = "txtGrdPytTotal"
        Me.txtGrdPytTotal.Size = New System.Drawing.Size(125, 26)
        Me.txtGrdPytTotal.TabIndex = 71
        Me.txtGrdPytTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 25)
        Me.Label4.TabIndex = 70
        Me.Label4.Text = "Total Paid"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.DataGridView3)
        Me.Panel4.Controls.Add(Me.txtPytPaidAmt)
        Me.Panel4.Controls.Add(Me.ComboBox1)
        Me.Panel4.Controls.Add(Me.cmdAddtoGrid)
        Me.Panel4.Location = New System.Drawing.Point(17, 196)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(432, 180)
        Me.Panel4.TabIndex = 82
        '
        'DataGridView3
        '
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.Silver
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridView3.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView3.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView3.ColumnHeadersHeight = 32
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView3.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView3.GridColor = System.Drawing.Color.White
        Me.DataGridView3.Location = New System.Drawing.Point(181, 16)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.DataGridView3.RowsDefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridView3.Size = New System.Drawing.Size(233, 142)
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
        Me.cmdAddtoGrid.Location = New System.Drawing.Point(17, 126)
        Me.cmdAddtoGrid.Name = "cmdAddtoGrid"
        Me.cmdAddtoGrid.Size = New System.Drawing.Size(134, 32)
        Me.cmdAddtoGrid.TabIndex = 82
        Me.cmdAddtoGrid.Text = "OK"
        Me.cmdAddtoGrid.UseVisualStyleBackColor = True
        '
        'txtDiscount
        '
        Me.txtDiscount.BackColor = System.Drawing.Color.SeaShell
        Me.txtDiscount.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Location = New System.Drawing.Point(246, 46)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(168, 26)
        Me.txtDiscount.TabIndex = 85
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(14, 47)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 25)
        Me.Label13.TabIndex = 84
        Me.Label13.Text = "Discount"
        '
        'txtBal
        '
        Me.txtBal.BackColor = System.Drawing.Color.SeaShell
        Me.txtBal.Enabled = False
        Me.txtBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBal.Location = New System.Drawing.Point(246, 78)
        Me.txtBal.Name = "txtBal"
        Me.txtBal.Size = New System.Drawing.Size(168, 26)
        Me.txtBal.TabIndex = 83
        Me.txtBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cmdPaid
        '
        Me.cmdPaid.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.cmdPaid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPaid.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPaid.ForeColor = System.Drawing.Color.White
        Me.cmdPaid.Location = New System.Drawing.Point(328, 6)
        Me.cmdPaid.Name = "cmdPaid"
        Me.cmdPaid.Size = New System.Drawing.Size(125, 32)
        Me.cmdPaid.TabIndex = 47
        Me.cmdPaid.Text = "Paid"
        Me.cmdPaid.UseVisualStyleBackColor = False
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(169, 6)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(114, 32)
        Me.Button6.TabIndex = 45
        Me.Button6.Text = "Close"
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel3.Controls.Add(Me.cmdPaid)
        Me.Panel3.Controls.Add(Me.Button6)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 431)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(464, 46)
        Me.Panel3.TabIndex = 64
        '
        'txtBillAmt
        '
        Me.txtBillAmt.BackColor = System.Drawing.Color.SeaShell
        Me.txtBillAmt.Enabled = False
        Me.txtBillAmt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillAmt.Location = New System.Drawing.Point(246, 14)
        Me.txtBillAmt.Name = "txtBillAmt"
        Me.txtBillAmt.Size = New System.Drawing.Size(168, 26)
        Me.txtBillAmt.TabIndex = 81
        Me.txtBillAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PanelPyt
        '
        Me.PanelPyt.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.PanelPyt.Controls.Add(Me.Panel4)
        Me.PanelPyt.Controls.Add(Me.Label12)
        Me.PanelPyt.Controls.Add(Me.Panel5)
        Me.PanelPyt.Controls.Add(Me.Panel2)
        Me.PanelPyt.Controls.Add(Me.Panel3)
        Me.PanelPyt.Location = New System.Drawing.Point(436, 22)
        Me.PanelPyt.Name = "PanelPyt"
        Me.PanelPyt.Size = New System.Drawing.Size(464, 477)
        Me.PanelPyt.TabIndex = 83
        Me.PanelPyt.Visible = False
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label12.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label12.Location = New System.Drawing.Point(0, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(464, 48)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "Bill Payment Details"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.txtDiscount)
        Me.Panel2.Controls.Add(Me.Label13)
        Me.Panel2.Controls.Add(Me.txtBal)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.txtBillAmt)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Location = New System.Drawing.Point(17, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(434, 122)
        Me.Panel2.TabIndex = 73
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(14, 79)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 25)
        Me.Label14.TabIndex = 82
        Me.Label14.Text = "Balance"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(14, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 25)
        Me.Label15.TabIndex = 80
        Me.Label15.Text = "Bill Amount"
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cmdSave.BackgroundImage = My.Resources.Resources.SAVE_ICON
        Me.cmdSave.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.cmdSave.FlatAppearance.BorderSize = 0
        Me.cmdSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.cmdSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSave.Location = New System.Drawing.Point(8, 0)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(67, 48)
        Me.cmdSave.TabIndex = 85
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Button1.BackgroundImage = My.Resources.Resources.ICON_CERRARF
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(1029, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(67, 48)
        Me.Button1.TabIndex = 86
        Me.Button1.UseVisualStyleBackColor = False
        '
        'frmIPDBilling
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1108, 567)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.PanelPyt)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.pnlBtmBtn)
        Me.Controls.Add(Me.lblHdr)
        Me.Controls.Add(Me.pnlKOT)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmIPDBilling"
        Me.Text = "frmIPDBilling"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.pnlBtmBtn.ResumeLayout(False)
        Me.pnlBtmBtn.PerformLayout()
        Me.pnlKOT.ResumeLayout(False)
        Me.pnlKOT.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.PanelPyt.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dtpkOPTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblPatientGeneralDt As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents dtpkOPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPatientID As System.Windows.Forms.TextBox
    Friend WithEvents pnlBtmBtn As System.Windows.Forms.Panel
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents pnlKOT As System.Windows.Forms.GroupBox
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents txtGrdPytTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents txtPytPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents cmdAddtoGrid As System.Windows.Forms.Button
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtBal As System.Windows.Forms.TextBox
    Friend WithEvents cmdPaid As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents txtBillAmt As System.Windows.Forms.TextBox
    Friend WithEvents PanelPyt As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents lblPkg As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtPackage As System.Windows.Forms.TextBox
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtPaid As System.Windows.Forms.TextBox
    Friend WithEvents lblDiscount As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblNet As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
