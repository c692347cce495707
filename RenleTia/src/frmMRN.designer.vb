<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMRN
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMRN))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.lblNet = New System.Windows.Forms.Label()
        Me.lblRndoff = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PanelRight = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblSGST = New System.Windows.Forms.Label()
        Me.lblGST = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblBasic = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblDiscount = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblSubTotal = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.PanelBottom = New System.Windows.Forms.Panel()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PanelTotal = New System.Windows.Forms.Panel()
        Me.lblTotalQty = New System.Windows.Forms.Label()
        Me.lblTotalAmt = New System.Windows.Forms.Label()
        Me.pnlKOT = New System.Windows.Forms.Panel()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.PanelParty = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.dtpkInwardtime = New System.Windows.Forms.DateTimePicker()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.dtpkInwardDate = New System.Windows.Forms.DateTimePicker()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpkBillDate = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtBillNo = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.lblPartyID = New System.Windows.Forms.Label()
        Me.lblAdd = New System.Windows.Forms.Label()
        Me.txtPartyName = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PanelAddToGrid = New System.Windows.Forms.Panel()
        Me.txtRate = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.dtpkExpiry = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtBatchNo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMRP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.txtNet = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbGst = New System.Windows.Forms.ComboBox()
        Me.txtDiscAmt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDiscPer = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAmt = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtQty = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.Panel1.SuspendLayout()
        Me.PanelRight.SuspendLayout()
        Me.PanelBottom.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.PanelTotal.SuspendLayout()
        Me.pnlKOT.SuspendLayout()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelParty.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.PanelAddToGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.cmdSave)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 419)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(226, 37)
        Me.Panel1.TabIndex = 82
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.cmdSave.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Segoe UI Symbol", 11.0!, System.Drawing.FontStyle.Bold)
        Me.cmdSave.ForeColor = System.Drawing.Color.White
        Me.cmdSave.Location = New System.Drawing.Point(0, 1)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(226, 36)
        Me.cmdSave.TabIndex = 88
        Me.cmdSave.Text = "Save "
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'lblNet
        '
        Me.lblNet.BackColor = System.Drawing.Color.PaleVioletRed
        Me.lblNet.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNet.ForeColor = System.Drawing.Color.White
        Me.lblNet.Location = New System.Drawing.Point(125, 177)
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblNet.Size = New System.Drawing.Size(101, 30)
        Me.lblNet.TabIndex = 75
        Me.lblNet.Text = "0.00"
        Me.lblNet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRndoff
        '
        Me.lblRndoff.BackColor = System.Drawing.Color.White
        Me.lblRndoff.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRndoff.ForeColor = System.Drawing.Color.Red
        Me.lblRndoff.Location = New System.Drawing.Point(125, 147)
        Me.lblRndoff.Name = "lblRndoff"
        Me.lblRndoff.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblRndoff.Size = New System.Drawing.Size(102, 30)
        Me.lblRndoff.TabIndex = 73
        Me.lblRndoff.Text = "0.00"
        Me.lblRndoff.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.PaleVioletRed
        Me.Label9.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(-4, 177)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(129, 30)
        Me.Label9.TabIndex = 74
        Me.Label9.Text = "Net"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelRight
        '
        Me.PanelRight.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelRight.Controls.Add(Me.Panel1)
        Me.PanelRight.Controls.Add(Me.lblNet)
        Me.PanelRight.Controls.Add(Me.Label9)
        Me.PanelRight.Controls.Add(Me.lblRndoff)
        Me.PanelRight.Controls.Add(Me.Label8)
        Me.PanelRight.Controls.Add(Me.lblSGST)
        Me.PanelRight.Controls.Add(Me.lblGST)
        Me.PanelRight.Controls.Add(Me.Label7)
        Me.PanelRight.Controls.Add(Me.lblBasic)
        Me.PanelRight.Controls.Add(Me.Label6)
        Me.PanelRight.Controls.Add(Me.lblDiscount)
        Me.PanelRight.Controls.Add(Me.Label5)
        Me.PanelRight.Controls.Add(Me.lblSubTotal)
        Me.PanelRight.Controls.Add(Me.Label3)
        Me.PanelRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelRight.Location = New System.Drawing.Point(975, 48)
        Me.PanelRight.Name = "PanelRight"
        Me.PanelRight.Size = New System.Drawing.Size(228, 458)
        Me.PanelRight.TabIndex = 76
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Location = New System.Drawing.Point(-4, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(129, 30)
        Me.Label8.TabIndex = 72
        Me.Label8.Text = "Round Off"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSGST
        '
        Me.lblSGST.BackColor = System.Drawing.Color.PaleVioletRed
        Me.lblSGST.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSGST.ForeColor = System.Drawing.Color.White
        Me.lblSGST.Location = New System.Drawing.Point(-4, 121)
        Me.lblSGST.Name = "lblSGST"
        Me.lblSGST.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblSGST.Size = New System.Drawing.Size(249, 26)
        Me.lblSGST.TabIndex = 71
        Me.lblSGST.Text = "GST"
        Me.lblSGST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGST
        '
        Me.lblGST.BackColor = System.Drawing.Color.White
        Me.lblGST.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGST.ForeColor = System.Drawing.Color.Red
        Me.lblGST.Location = New System.Drawing.Point(125, 91)
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblGST.Size = New System.Drawing.Size(102, 30)
        Me.lblGST.TabIndex = 70
        Me.lblGST.Text = "0.00"
        Me.lblGST.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(-4, 91)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(129, 30)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "GST"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBasic
        '
        Me.lblBasic.BackColor = System.Drawing.Color.PaleVioletRed
        Me.lblBasic.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBasic.ForeColor = System.Drawing.Color.White
        Me.lblBasic.Location = New System.Drawing.Point(125, 61)
        Me.lblBasic.Name = "lblBasic"
        Me.lblBasic.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblBasic.Size = New System.Drawing.Size(101, 30)
        Me.lblBasic.TabIndex = 68
        Me.lblBasic.Text = "0.00"
        Me.lblBasic.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.PaleVioletRed
        Me.Label6.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(-4, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(129, 30)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Taxable "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDiscount
        '
        Me.lblDiscount.BackColor = System.Drawing.Color.White
        Me.lblDiscount.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDiscount.ForeColor = System.Drawing.Color.Red
        Me.lblDiscount.Location = New System.Drawing.Point(125, 31)
        Me.lblDiscount.Name = "lblDiscount"
        Me.lblDiscount.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblDiscount.Size = New System.Drawing.Size(101, 30)
        Me.lblDiscount.TabIndex = 66
        Me.lblDiscount.Text = "0.00"
        Me.lblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(-4, 31)
        Me.Label5.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(129, 30)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Total Discount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSubTotal
        '
        Me.lblSubTotal.BackColor = System.Drawing.Color.PaleVioletRed
        Me.lblSubTotal.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubTotal.ForeColor = System.Drawing.Color.White
        Me.lblSubTotal.Location = New System.Drawing.Point(125, 0)
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblSubTotal.Size = New System.Drawing.Size(102, 31)
        Me.lblSubTotal.TabIndex = 64
        Me.lblSubTotal.Text = "0.00"
        Me.lblSubTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.PaleVioletRed
        Me.Label3.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(-4, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(20, 0, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(129, 31)
        Me.Label3.TabIndex = 63
        Me.Label3.Text = "Sub Total"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Segoe UI Symbol", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Location = New System.Drawing.Point(37, 6)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(152, 30)
        Me.Button8.TabIndex = 93
        Me.Button8.Text = "Cancel Bill"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.MediumSeaGreen
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Segoe UI Symbol", 11.0!, System.Drawing.FontStyle.Bold)
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Location = New System.Drawing.Point(214, 6)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(152, 30)
        Me.Button7.TabIndex = 92
        Me.Button7.Text = "Close"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'PanelBottom
        '
        Me.PanelBottom.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.PanelBottom.Controls.Add(Me.Button8)
        Me.PanelBottom.Controls.Add(Me.Button7)
        Me.PanelBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottom.ForeColor = System.Drawing.Color.White
        Me.PanelBottom.Location = New System.Drawing.Point(0, 506)
        Me.PanelBottom.Name = "PanelBottom"
        Me.PanelBottom.Size = New System.Drawing.Size(1203, 43)
        Me.PanelBottom.TabIndex = 73
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(1203, 48)
        Me.lblHdr.TabIndex = 71
        Me.lblHdr.Text = "Material Receipt "
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.PanelTotal)
        Me.Panel6.Controls.Add(Me.pnlKOT)
        Me.Panel6.Controls.Add(Me.PanelParty)
        Me.Panel6.Controls.Add(Me.PanelAddToGrid)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel6.Location = New System.Drawing.Point(0, 48)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(975, 446)
        Me.Panel6.TabIndex = 80
        '
        'PanelTotal
        '
        Me.PanelTotal.BackColor = System.Drawing.Color.Coral
        Me.PanelTotal.Controls.Add(Me.lblTotalQty)
        Me.PanelTotal.Controls.Add(Me.lblTotalAmt)
        Me.PanelTotal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelTotal.Location = New System.Drawing.Point(0, 408)
        Me.PanelTotal.Name = "PanelTotal"
        Me.PanelTotal.Size = New System.Drawing.Size(975, 38)
        Me.PanelTotal.TabIndex = 83
        '
        'lblTotalQty
        '
        Me.lblTotalQty.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTotalQty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTotalQty.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalQty.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalQty.Location = New System.Drawing.Point(504, 6)
        Me.lblTotalQty.Name = "lblTotalQty"
        Me.lblTotalQty.Size = New System.Drawing.Size(110, 24)
        Me.lblTotalQty.TabIndex = 93
        Me.lblTotalQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotalAmt
        '
        Me.lblTotalAmt.BackColor = System.Drawing.Color.LemonChiffon
        Me.lblTotalAmt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTotalAmt.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotalAmt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblTotalAmt.Location = New System.Drawing.Point(615, 6)
        Me.lblTotalAmt.Name = "lblTotalAmt"
        Me.lblTotalAmt.Size = New System.Drawing.Size(131, 24)
        Me.lblTotalAmt.TabIndex = 92
        Me.lblTotalAmt.Text = " "
        Me.lblTotalAmt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlKOT
        '
        Me.pnlKOT.BackColor = System.Drawing.Color.White
        Me.pnlKOT.Controls.Add(Me.DataGridView2)
        Me.pnlKOT.Controls.Add(Me.DataGridView1)
        Me.pnlKOT.Location = New System.Drawing.Point(3, 173)
        Me.pnlKOT.Name = "pnlKOT"
        Me.pnlKOT.Size = New System.Drawing.Size(939, 217)
        Me.pnlKOT.TabIndex = 82
        '
        'DataGridView2
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.ColumnHeadersVisible = False
        Me.DataGridView2.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView2.GridColor = System.Drawing.Color.White
        Me.DataGridView2.Location = New System.Drawing.Point(101, 5)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView2.RowHeadersVisible = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.Size = New System.Drawing.Size(395, 503)
        Me.DataGridView2.TabIndex = 91
        Me.DataGridView2.Visible = False
        '
        'DataGridView1
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.White
        Me.DataGridView1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView1.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridView1.ColumnHeadersHeight = 32
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView1.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.DataGridView1.GridColor = System.Drawing.Color.White
        Me.DataGridView1.Location = New System.Drawing.Point(7, 4)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView1.RowHeadersVisible = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.DataGridView1.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView1.Size = New System.Drawing.Size(919, 210)
        Me.DataGridView1.TabIndex = 50
        '
        'PanelParty
        '
        Me.PanelParty.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelParty.Controls.Add(Me.Panel5)
        Me.PanelParty.Controls.Add(Me.Panel4)
        Me.PanelParty.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelParty.Location = New System.Drawing.Point(0, 0)
        Me.PanelParty.Name = "PanelParty"
        Me.PanelParty.Size = New System.Drawing.Size(975, 89)
        Me.PanelParty.TabIndex = 81
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel5.Controls.Add(Me.dtpkInwardtime)
        Me.Panel5.Controls.Add(Me.Label21)
        Me.Panel5.Controls.Add(Me.dtpkInwardDate)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.dtpkBillDate)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.txtBillNo)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel5.Location = New System.Drawing.Point(484, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(491, 89)
        Me.Panel5.TabIndex = 83
        '
        'dtpkInwardtime
        '
        Me.dtpkInwardtime.CustomFormat = "HH:mm"
        Me.dtpkInwardtime.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkInwardtime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkInwardtime.Location = New System.Drawing.Point(364, 47)
        Me.dtpkInwardtime.Name = "dtpkInwardtime"
        Me.dtpkInwardtime.Size = New System.Drawing.Size(101, 25)
        Me.dtpkInwardtime.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(244, 45)
        Me.Label21.Margin = New System.Windows.Forms.Padding(0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(117, 25)
        Me.Label21.TabIndex = 91
        Me.Label21.Text = "Time"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkInwardDate
        '
        Me.dtpkInwardDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpkInwardDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkInwardDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkInwardDate.Location = New System.Drawing.Point(364, 12)
        Me.dtpkInwardDate.Name = "dtpkInwardDate"
        Me.dtpkInwardDate.Size = New System.Drawing.Size(101, 25)
        Me.dtpkInwardDate.TabIndex = 4
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Location = New System.Drawing.Point(244, 10)
        Me.Label20.Margin = New System.Windows.Forms.Padding(0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(117, 25)
        Me.Label20.TabIndex = 89
        Me.Label20.Text = "Preparation date"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkBillDate
        '
        Me.dtpkBillDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpkBillDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkBillDate.Location = New System.Drawing.Point(138, 47)
        Me.dtpkBillDate.Name = "dtpkBillDate"
        Me.dtpkBillDate.Size = New System.Drawing.Size(101, 25)
        Me.dtpkBillDate.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label19.Location = New System.Drawing.Point(18, 45)
        Me.Label19.Margin = New System.Windows.Forms.Padding(0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 25)
        Me.Label19.TabIndex = 87
        Me.Label19.Text = "Bill Date"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBillNo
        '
        Me.txtBillNo.BackColor = System.Drawing.Color.White
        Me.txtBillNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBillNo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBillNo.Location = New System.Drawing.Point(138, 11)
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.Size = New System.Drawing.Size(101, 25)
        Me.txtBillNo.TabIndex = 2
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Location = New System.Drawing.Point(18, 11)
        Me.Label18.Margin = New System.Windows.Forms.Padding(0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(89, 25)
        Me.Label18.TabIndex = 86
        Me.Label18.Text = "Bill No."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel4.Controls.Add(Me.lblPartyID)
        Me.Panel4.Controls.Add(Me.lblAdd)
        Me.Panel4.Controls.Add(Me.txtPartyName)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(426, 89)
        Me.Panel4.TabIndex = 82
        '
        'lblPartyID
        '
        Me.lblPartyID.BackColor = System.Drawing.Color.Transparent
        Me.lblPartyID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPartyID.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPartyID.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPartyID.Location = New System.Drawing.Point(122, 49)
        Me.lblPartyID.Margin = New System.Windows.Forms.Padding(0)
        Me.lblPartyID.Name = "lblPartyID"
        Me.lblPartyID.Size = New System.Drawing.Size(89, 25)
        Me.lblPartyID.TabIndex = 84
        Me.lblPartyID.Text = "Name"
        Me.lblPartyID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdd
        '
        Me.lblAdd.BackColor = System.Drawing.Color.Transparent
        Me.lblAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblAdd.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAdd.Location = New System.Drawing.Point(18, 39)
        Me.lblAdd.Margin = New System.Windows.Forms.Padding(0)
        Me.lblAdd.Name = "lblAdd"
        Me.lblAdd.Size = New System.Drawing.Size(390, 38)
        Me.lblAdd.TabIndex = 80
        Me.lblAdd.Text = "Name"
        Me.lblAdd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPartyName
        '
        Me.txtPartyName.BackColor = System.Drawing.Color.White
        Me.txtPartyName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtPartyName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPartyName.Location = New System.Drawing.Point(113, 11)
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.Size = New System.Drawing.Size(253, 25)
        Me.txtPartyName.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label17.Location = New System.Drawing.Point(18, 11)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 25)
        Me.Label17.TabIndex = 79
        Me.Label17.Text = "Name"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelAddToGrid
        '
        Me.PanelAddToGrid.BackColor = System.Drawing.Color.White
        Me.PanelAddToGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAddToGrid.Controls.Add(Me.txtRate)
        Me.PanelAddToGrid.Controls.Add(Me.Label22)
        Me.PanelAddToGrid.Controls.Add(Me.dtpkExpiry)
        Me.PanelAddToGrid.Controls.Add(Me.Label11)
        Me.PanelAddToGrid.Controls.Add(Me.txtBatchNo)
        Me.PanelAddToGrid.Controls.Add(Me.Label10)
        Me.PanelAddToGrid.Controls.Add(Me.txtMRP)
        Me.PanelAddToGrid.Controls.Add(Me.Label1)
        Me.PanelAddToGrid.Controls.Add(Me.cmdAdd)
        Me.PanelAddToGrid.Controls.Add(Me.txtNet)
        Me.PanelAddToGrid.Controls.Add(Me.Label16)
        Me.PanelAddToGrid.Controls.Add(Me.Label15)
        Me.PanelAddToGrid.Controls.Add(Me.cmbGst)
        Me.PanelAddToGrid.Controls.Add(Me.txtDiscAmt)
        Me.PanelAddToGrid.Controls.Add(Me.Label13)
        Me.PanelAddToGrid.Controls.Add(Me.txtDiscPer)
        Me.PanelAddToGrid.Controls.Add(Me.Label14)
        Me.PanelAddToGrid.Controls.Add(Me.txtAmt)
        Me.PanelAddToGrid.Controls.Add(Me.Label12)
        Me.PanelAddToGrid.Controls.Add(Me.txtQty)
        Me.PanelAddToGrid.Controls.Add(Me.Label4)
        Me.PanelAddToGrid.Controls.Add(Me.txtName)
        Me.PanelAddToGrid.Controls.Add(Me.Label2)
        Me.PanelAddToGrid.Location = New System.Drawing.Point(3, 95)
        Me.PanelAddToGrid.Name = "PanelAddToGrid"
        Me.PanelAddToGrid.Size = New System.Drawing.Size(955, 72)
        Me.PanelAddToGrid.TabIndex = 80
        '
        'txtRate
        '
        Me.txtRate.BackColor = System.Drawing.Color.White
        Me.txtRate.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRate.Location = New System.Drawing.Point(246, 36)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(58, 25)
        Me.txtRate.TabIndex = 7
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(243, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(62, 25)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "Rate"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkExpiry
        '
        Me.dtpkExpiry.CustomFormat = "MM/yyyy"
        Me.dtpkExpiry.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkExpiry.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkExpiry.Location = New System.Drawing.Point(366, 36)
        Me.dtpkExpiry.Name = "dtpkExpiry"
        Me.dtpkExpiry.Size = New System.Drawing.Size(87, 25)
        Me.dtpkExpiry.TabIndex = 8
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(368, 5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 25)
        Me.Label11.TabIndex = 96
        Me.Label11.Text = "Expiry"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBatchNo
        '
        Me.txtBatchNo.BackColor = System.Drawing.Color.White
        Me.txtBatchNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtBatchNo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBatchNo.Location = New System.Drawing.Point(306, 36)
        Me.txtBatchNo.Name = "txtBatchNo"
        Me.txtBatchNo.Size = New System.Drawing.Size(58, 25)
        Me.txtBatchNo.TabIndex = 7
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(303, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 25)
        Me.Label10.TabIndex = 94
        Me.Label10.Text = "Batch"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMRP
        '
        Me.txtMRP.BackColor = System.Drawing.Color.White
        Me.txtMRP.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtMRP.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMRP.Location = New System.Drawing.Point(181, 36)
        Me.txtMRP.Name = "txtMRP"
        Me.txtMRP.Size = New System.Drawing.Size(59, 25)
        Me.txtMRP.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(180, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 25)
        Me.Label1.TabIndex = 92
        Me.Label1.Text = "MRP"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.Color.White
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAdd.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.Color.White
        Me.cmdAdd.Image = CType(resources.GetObject("cmdAdd.Image"), System.Drawing.Image)
        Me.cmdAdd.Location = New System.Drawing.Point(897, 34)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(41, 26)
        Me.cmdAdd.TabIndex = 15
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'txtNet
        '
        Me.txtNet.BackColor = System.Drawing.Color.White
        Me.txtNet.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtNet.Enabled = False
        Me.txtNet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNet.Location = New System.Drawing.Point(807, 36)
        Me.txtNet.Name = "txtNet"
        Me.txtNet.Size = New System.Drawing.Size(84, 25)
        Me.txtNet.TabIndex = 14
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Location = New System.Drawing.Point(804, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(87, 25)
        Me.Label16.TabIndex = 89
        Me.Label16.Text = "Net Amt"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(722, 5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(87, 25)
        Me.Label15.TabIndex = 87
        Me.Label15.Text = "GST"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbGst
        '
        Me.cmbGst.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGst.FormattingEnabled = True
        Me.cmbGst.Location = New System.Drawing.Point(720, 36)
        Me.cmbGst.Name = "cmbGst"
        Me.cmbGst.Size = New System.Drawing.Size(84, 25)
        Me.cmbGst.TabIndex = 13
        '
        'txtDiscAmt
        '
        Me.txtDiscAmt.BackColor = System.Drawing.Color.White
        Me.txtDiscAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDiscAmt.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscAmt.Location = New System.Drawing.Point(660, 36)
        Me.txtDiscAmt.Name = "txtDiscAmt"
        Me.txtDiscAmt.Size = New System.Drawing.Size(58, 25)
        Me.txtDiscAmt.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label13.Location = New System.Drawing.Point(657, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 25)
        Me.Label13.TabIndex = 84
        Me.Label13.Text = "Disc. Amt"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDiscPer
        '
        Me.txtDiscPer.BackColor = System.Drawing.Color.White
        Me.txtDiscPer.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtDiscPer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscPer.Location = New System.Drawing.Point(600, 36)
        Me.txtDiscPer.Name = "txtDiscPer"
        Me.txtDiscPer.Size = New System.Drawing.Size(58, 25)
        Me.txtDiscPer.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label14.Location = New System.Drawing.Point(597, 5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 25)
        Me.Label14.TabIndex = 82
        Me.Label14.Text = "Disc %"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAmt
        '
        Me.txtAmt.BackColor = System.Drawing.Color.White
        Me.txtAmt.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtAmt.Enabled = False
        Me.txtAmt.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmt.Location = New System.Drawing.Point(515, 36)
        Me.txtAmt.Name = "txtAmt"
        Me.txtAmt.Size = New System.Drawing.Size(84, 25)
        Me.txtAmt.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(512, 5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(87, 25)
        Me.Label12.TabIndex = 80
        Me.Label12.Text = "Amount"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtQty
        '
        Me.txtQty.BackColor = System.Drawing.Color.White
        Me.txtQty.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtQty.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtQty.Location = New System.Drawing.Point(455, 36)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(58, 25)
        Me.txtQty.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(452, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 25)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Quantity"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.White
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(6, 36)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(171, 25)
        Me.txtName.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(3, 4)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 25)
        Me.Label2.TabIndex = 74
        Me.Label2.Text = "Item Name"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.DarkGoldenrod
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(1151, 2)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(40, 40)
        Me.btnClose.TabIndex = 129
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'frmMRN
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1203, 549)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.PanelRight)
        Me.Controls.Add(Me.PanelBottom)
        Me.Controls.Add(Me.lblHdr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmMRN"
        Me.Text = "Material Receipt Note"
        Me.Panel1.ResumeLayout(False)
        Me.PanelRight.ResumeLayout(False)
        Me.PanelBottom.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.PanelTotal.ResumeLayout(False)
        Me.pnlKOT.ResumeLayout(False)
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelParty.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.PanelAddToGrid.ResumeLayout(False)
        Me.PanelAddToGrid.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblNet As System.Windows.Forms.Label
    Friend WithEvents lblRndoff As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PanelRight As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblSGST As System.Windows.Forms.Label
    Friend WithEvents lblGST As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblBasic As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblDiscount As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSubTotal As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents PanelBottom As System.Windows.Forms.Panel
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents PanelTotal As System.Windows.Forms.Panel
    Friend WithEvents lblTotalQty As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmt As System.Windows.Forms.Label
    Friend WithEvents pnlKOT As System.Windows.Forms.Panel
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents PanelParty As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents dtpkInwardtime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents dtpkInwardDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents dtpkBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBillNo As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblAdd As System.Windows.Forms.Label
    Friend WithEvents txtPartyName As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PanelAddToGrid As System.Windows.Forms.Panel
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents cmdAdd As System.Windows.Forms.Button
    Friend WithEvents txtNet As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbGst As System.Windows.Forms.ComboBox
    Friend WithEvents txtDiscAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDiscPer As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblPartyID As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtBatchNo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMRP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpkExpiry As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
