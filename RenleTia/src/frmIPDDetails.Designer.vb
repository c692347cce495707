<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIPDDetails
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmIPDDetails))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.grdServices = New System.Windows.Forms.DataGridView()
        Me.grdRegVisit = New System.Windows.Forms.DataGridView()
        Me.tabDiagnosis = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblServiceNet = New System.Windows.Forms.Label()
        Me.lblServiceDisc = New System.Windows.Forms.Label()
        Me.lblServiceTotal = New System.Windows.Forms.Label()
        Me.tabPrescription = New System.Windows.Forms.TabPage()
        Me.grdPrescription = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdPrescription = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.tabEMR = New System.Windows.Forms.TabPage()
        Me.grdDrNotes = New System.Windows.Forms.DataGridView()
        Me.tabNotes = New System.Windows.Forms.TabPage()
        Me.lblPatientGeneralDt = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtIPDNO = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.cmdNewVisit = New System.Windows.Forms.Button()
        Me.PnlSaveButton = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdPrint = New System.Windows.Forms.Button()
        Me.tabGenral = New System.Windows.Forms.TabPage()
        Me.tcDr = New System.Windows.Forms.ComboBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tcDept = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.dtpkAdmissionDate = New System.Windows.Forms.DateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.dtpkIPDDate = New System.Windows.Forms.DateTimePicker()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tcInsurance = New System.Windows.Forms.ComboBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tgWard = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.grdPayments = New System.Windows.Forms.DataGridView()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.lblPytTotal = New System.Windows.Forms.Label()
        Me.cmdPrintReceipt = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.tgLab = New System.Windows.Forms.TabPage()
        Me.tgLabPayments = New System.Windows.Forms.DataGridView()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.cmdLabOrder = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.cmdRefund = New System.Windows.Forms.Button()
        Me.cmdBalPyt = New System.Windows.Forms.Button()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.dtpkDischargeTime = New System.Windows.Forms.DateTimePicker()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.dtpkBillTime = New System.Windows.Forms.DateTimePicker()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.dtpkDischargeDate = New System.Windows.Forms.DateTimePicker()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpkBillDate = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBillNo = New System.Windows.Forms.TextBox()
        Me.ChkDischarge = New System.Windows.Forms.CheckBox()
        Me.txtDischargeNote = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBalance = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtDiscount = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTotalPaid = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTotalDue = New System.Windows.Forms.TextBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        CType(Me.grdServices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdRegVisit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDiagnosis.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tabPrescription.SuspendLayout()
        CType(Me.grdPrescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.tabEMR.SuspendLayout()
        CType(Me.grdDrNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNotes.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.PnlSaveButton.SuspendLayout()
        Me.tabGenral.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.tgWard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.grdPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.tgLab.SuspendLayout()
        CType(Me.tgLabPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel10.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.White
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblHdr.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lblHdr.ForeColor = System.Drawing.Color.White
        Me.lblHdr.Image = CType(resources.GetObject("lblHdr.Image"), System.Drawing.Image)
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(1190, 55)
        Me.lblHdr.TabIndex = 68
        Me.lblHdr.Text = "Indoor Patient Details"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(13, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(148, 31)
        Me.Button1.TabIndex = 53
        Me.Button1.Text = "Add Diagnosis"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'grdServices
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.grdServices.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdServices.BackgroundColor = System.Drawing.Color.White
        Me.grdServices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdServices.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdServices.ColumnHeadersHeight = 45
        Me.grdServices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdServices.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdServices.EnableHeadersVisualStyles = False
        Me.grdServices.GridColor = System.Drawing.Color.White
        Me.grdServices.Location = New System.Drawing.Point(13, 6)
        Me.grdServices.Name = "grdServices"
        Me.grdServices.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.grdServices.RowHeadersVisible = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdServices.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdServices.Size = New System.Drawing.Size(933, 253)
        Me.grdServices.TabIndex = 69
        '
        'grdRegVisit
        '
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Silver
        Me.grdRegVisit.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdRegVisit.BackgroundColor = System.Drawing.Color.White
        Me.grdRegVisit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdRegVisit.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdRegVisit.ColumnHeadersHeight = 45
        Me.grdRegVisit.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdRegVisit.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdRegVisit.EnableHeadersVisualStyles = False
        Me.grdRegVisit.GridColor = System.Drawing.Color.White
        Me.grdRegVisit.Location = New System.Drawing.Point(13, 16)
        Me.grdRegVisit.Name = "grdRegVisit"
        Me.grdRegVisit.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdRegVisit.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdRegVisit.Size = New System.Drawing.Size(933, 253)
        Me.grdRegVisit.TabIndex = 68
        '
        'tabDiagnosis
        '
        Me.tabDiagnosis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabDiagnosis.Controls.Add(Me.grdServices)
        Me.tabDiagnosis.Controls.Add(Me.Panel2)
        Me.tabDiagnosis.Location = New System.Drawing.Point(4, 38)
        Me.tabDiagnosis.Name = "tabDiagnosis"
        Me.tabDiagnosis.Size = New System.Drawing.Size(1055, 306)
        Me.tabDiagnosis.TabIndex = 2
        Me.tabDiagnosis.Text = "         Diagnosis        "
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel2.Controls.Add(Me.lblServiceNet)
        Me.Panel2.Controls.Add(Me.lblServiceDisc)
        Me.Panel2.Controls.Add(Me.lblServiceTotal)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 267)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1055, 39)
        Me.Panel2.TabIndex = 68
        '
        'lblServiceNet
        '
        Me.lblServiceNet.AutoSize = True
        Me.lblServiceNet.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceNet.ForeColor = System.Drawing.Color.White
        Me.lblServiceNet.Location = New System.Drawing.Point(826, 9)
        Me.lblServiceNet.Name = "lblServiceNet"
        Me.lblServiceNet.Size = New System.Drawing.Size(80, 21)
        Me.lblServiceNet.TabIndex = 79
        Me.lblServiceNet.Text = "IPD Date"
        '
        'lblServiceDisc
        '
        Me.lblServiceDisc.AutoSize = True
        Me.lblServiceDisc.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceDisc.ForeColor = System.Drawing.Color.White
        Me.lblServiceDisc.Location = New System.Drawing.Point(650, 9)
        Me.lblServiceDisc.Name = "lblServiceDisc"
        Me.lblServiceDisc.Size = New System.Drawing.Size(80, 21)
        Me.lblServiceDisc.TabIndex = 78
        Me.lblServiceDisc.Text = "IPD Date"
        '
        'lblServiceTotal
        '
        Me.lblServiceTotal.AutoSize = True
        Me.lblServiceTotal.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblServiceTotal.ForeColor = System.Drawing.Color.White
        Me.lblServiceTotal.Location = New System.Drawing.Point(487, 9)
        Me.lblServiceTotal.Name = "lblServiceTotal"
        Me.lblServiceTotal.Size = New System.Drawing.Size(80, 21)
        Me.lblServiceTotal.TabIndex = 77
        Me.lblServiceTotal.Text = "IPD Date"
        '
        'tabPrescription
        '
        Me.tabPrescription.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabPrescription.Controls.Add(Me.grdPrescription)
        Me.tabPrescription.Controls.Add(Me.Panel4)
        Me.tabPrescription.Location = New System.Drawing.Point(4, 38)
        Me.tabPrescription.Name = "tabPrescription"
        Me.tabPrescription.Size = New System.Drawing.Size(1055, 306)
        Me.tabPrescription.TabIndex = 3
        Me.tabPrescription.Text = "         Prescription        "
        '
        'grdPrescription
        '
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.Silver
        Me.grdPrescription.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdPrescription.BackgroundColor = System.Drawing.Color.White
        Me.grdPrescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPrescription.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdPrescription.ColumnHeadersHeight = 32
        Me.grdPrescription.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPrescription.GridColor = System.Drawing.Color.White
        Me.grdPrescription.Location = New System.Drawing.Point(13, 3)
        Me.grdPrescription.Name = "grdPrescription"
        Me.grdPrescription.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdPrescription.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdPrescription.Size = New System.Drawing.Size(933, 253)
        Me.grdPrescription.TabIndex = 71
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel4.Controls.Add(Me.cmdPrescription)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 267)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1055, 39)
        Me.Panel4.TabIndex = 70
        '
        'cmdPrescription
        '
        Me.cmdPrescription.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrescription.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdPrescription.ForeColor = System.Drawing.Color.White
        Me.cmdPrescription.Location = New System.Drawing.Point(13, 4)
        Me.cmdPrescription.Name = "cmdPrescription"
        Me.cmdPrescription.Size = New System.Drawing.Size(148, 31)
        Me.cmdPrescription.TabIndex = 53
        Me.cmdPrescription.Text = "Add Prescription"
        Me.cmdPrescription.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 267)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1055, 39)
        Me.Panel3.TabIndex = 66
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(13, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(148, 31)
        Me.Button2.TabIndex = 53
        Me.Button2.Text = "Add Notes"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'tabEMR
        '
        Me.tabEMR.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabEMR.Controls.Add(Me.grdRegVisit)
        Me.tabEMR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tabEMR.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabEMR.Location = New System.Drawing.Point(4, 38)
        Me.tabEMR.Name = "tabEMR"
        Me.tabEMR.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEMR.Size = New System.Drawing.Size(1055, 306)
        Me.tabEMR.TabIndex = 1
        Me.tabEMR.Text = "  History   "
        '
        'grdDrNotes
        '
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.Silver
        Me.grdDrNotes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdDrNotes.BackgroundColor = System.Drawing.Color.White
        Me.grdDrNotes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdDrNotes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdDrNotes.ColumnHeadersHeight = 32
        Me.grdDrNotes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdDrNotes.GridColor = System.Drawing.Color.White
        Me.grdDrNotes.Location = New System.Drawing.Point(13, 12)
        Me.grdDrNotes.Name = "grdDrNotes"
        Me.grdDrNotes.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdDrNotes.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdDrNotes.Size = New System.Drawing.Size(933, 253)
        Me.grdDrNotes.TabIndex = 67
        '
        'tabNotes
        '
        Me.tabNotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabNotes.Controls.Add(Me.grdDrNotes)
        Me.tabNotes.Controls.Add(Me.Panel3)
        Me.tabNotes.Location = New System.Drawing.Point(4, 38)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(1055, 306)
        Me.tabNotes.TabIndex = 4
        Me.tabNotes.Text = "     IPD Notes    "
        '
        'lblPatientGeneralDt
        '
        Me.lblPatientGeneralDt.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientGeneralDt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPatientGeneralDt.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPatientGeneralDt.ForeColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.lblPatientGeneralDt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPatientGeneralDt.Location = New System.Drawing.Point(10, 6)
        Me.lblPatientGeneralDt.Name = "lblPatientGeneralDt"
        Me.lblPatientGeneralDt.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblPatientGeneralDt.Size = New System.Drawing.Size(691, 225)
        Me.lblPatientGeneralDt.TabIndex = 55
        Me.lblPatientGeneralDt.Text = "Total Count"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.Panel1.Controls.Add(Me.txtIPDNO)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.cmdShow)
        Me.Panel1.Location = New System.Drawing.Point(0, 58)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(986, 54)
        Me.Panel1.TabIndex = 70
        '
        'txtIPDNO
        '
        Me.txtIPDNO.BackColor = System.Drawing.Color.White
        Me.txtIPDNO.Font = New System.Drawing.Font("Lucida Sans Typewriter", 14.0!, System.Drawing.FontStyle.Bold)
        Me.txtIPDNO.Location = New System.Drawing.Point(132, 12)
        Me.txtIPDNO.MaxLength = 10
        Me.txtIPDNO.Name = "txtIPDNO"
        Me.txtIPDNO.Size = New System.Drawing.Size(132, 29)
        Me.txtIPDNO.TabIndex = 0
        Me.txtIPDNO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(15, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label3.Size = New System.Drawing.Size(127, 25)
        Me.Label3.TabIndex = 51
        Me.Label3.Text = "IPD Number"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdShow
        '
        Me.cmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShow.Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.ForeColor = System.Drawing.Color.White
        Me.cmdShow.Location = New System.Drawing.Point(707, 11)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(145, 31)
        Me.cmdShow.TabIndex = 1
        Me.cmdShow.Text = "Refresh "
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'cmdNewVisit
        '
        Me.cmdNewVisit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdNewVisit.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdNewVisit.ForeColor = System.Drawing.Color.White
        Me.cmdNewVisit.Location = New System.Drawing.Point(13, 4)
        Me.cmdNewVisit.Name = "cmdNewVisit"
        Me.cmdNewVisit.Size = New System.Drawing.Size(148, 31)
        Me.cmdNewVisit.TabIndex = 53
        Me.cmdNewVisit.Text = "Save IPD Data"
        Me.cmdNewVisit.UseVisualStyleBackColor = True
        '
        'PnlSaveButton
        '
        Me.PnlSaveButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.PnlSaveButton.Controls.Add(Me.cmdClose)
        Me.PnlSaveButton.Controls.Add(Me.cmdPrint)
        Me.PnlSaveButton.Controls.Add(Me.cmdNewVisit)
        Me.PnlSaveButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlSaveButton.Location = New System.Drawing.Point(0, 548)
        Me.PnlSaveButton.Name = "PnlSaveButton"
        Me.PnlSaveButton.Size = New System.Drawing.Size(1190, 39)
        Me.PnlSaveButton.TabIndex = 69
        '
        'cmdClose
        '
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdClose.ForeColor = System.Drawing.Color.White
        Me.cmdClose.Location = New System.Drawing.Point(764, 4)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(148, 31)
        Me.cmdClose.TabIndex = 55
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdPrint
        '
        Me.cmdPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrint.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.cmdPrint.ForeColor = System.Drawing.Color.White
        Me.cmdPrint.Location = New System.Drawing.Point(324, 3)
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(148, 31)
        Me.cmdPrint.TabIndex = 54
        Me.cmdPrint.Text = "Print Bill"
        Me.cmdPrint.UseVisualStyleBackColor = True
        '
        'tabGenral
        '
        Me.tabGenral.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabGenral.Controls.Add(Me.ComboBox2)
        Me.tabGenral.Controls.Add(Me.Label16)
        Me.tabGenral.Controls.Add(Me.ComboBox1)
        Me.tabGenral.Controls.Add(Me.Label15)
        Me.tabGenral.Controls.Add(Me.tcDr)
        Me.tabGenral.Controls.Add(Me.Label21)
        Me.tabGenral.Controls.Add(Me.tcDept)
        Me.tabGenral.Controls.Add(Me.Label20)
        Me.tabGenral.Controls.Add(Me.dtpkAdmissionDate)
        Me.tabGenral.Controls.Add(Me.Label14)
        Me.tabGenral.Controls.Add(Me.dtpkIPDDate)
        Me.tabGenral.Controls.Add(Me.Label13)
        Me.tabGenral.Controls.Add(Me.Label12)
        Me.tabGenral.Controls.Add(Me.tcInsurance)
        Me.tabGenral.Controls.Add(Me.lblPatientGeneralDt)
        Me.tabGenral.ForeColor = System.Drawing.Color.Green
        Me.tabGenral.Location = New System.Drawing.Point(4, 38)
        Me.tabGenral.Name = "tabGenral"
        Me.tabGenral.Padding = New System.Windows.Forms.Padding(10, 6, 10, 6)
        Me.tabGenral.Size = New System.Drawing.Size(1055, 306)
        Me.tabGenral.TabIndex = 0
        Me.tabGenral.Text = " General "
        '
        'tcDr
        '
        Me.tcDr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcDr.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcDr.FormattingEnabled = True
        Me.tcDr.Location = New System.Drawing.Point(849, 151)
        Me.tcDr.Name = "tcDr"
        Me.tcDr.Size = New System.Drawing.Size(175, 26)
        Me.tcDr.TabIndex = 81
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label21.Font = New System.Drawing.Font("Century Gothic", 12.0!)
        Me.Label21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label21.Location = New System.Drawing.Point(719, 151)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(113, 25)
        Me.Label21.TabIndex = 83
        Me.Label21.Text = "Consultant"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcDept
        '
        Me.tcDept.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcDept.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcDept.FormattingEnabled = True
        Me.tcDept.Location = New System.Drawing.Point(849, 112)
        Me.tcDept.Name = "tcDept"
        Me.tcDept.Size = New System.Drawing.Size(175, 26)
        Me.tcDept.TabIndex = 80
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label20.Font = New System.Drawing.Font("Century Gothic", 12.0!)
        Me.Label20.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label20.Location = New System.Drawing.Point(719, 110)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(101, 25)
        Me.Label20.TabIndex = 82
        Me.Label20.Text = "Deptt."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkAdmissionDate
        '
        Me.dtpkAdmissionDate.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkAdmissionDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpkAdmissionDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkAdmissionDate.Location = New System.Drawing.Point(903, 67)
        Me.dtpkAdmissionDate.Name = "dtpkAdmissionDate"
        Me.dtpkAdmissionDate.Size = New System.Drawing.Size(121, 27)
        Me.dtpkAdmissionDate.TabIndex = 79
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(719, 72)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(131, 21)
        Me.Label14.TabIndex = 78
        Me.Label14.Text = "Admission Date"
        '
        'dtpkIPDDate
        '
        Me.dtpkIPDDate.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkIPDDate.CustomFormat = "dd/MM/yyyy"
        Me.dtpkIPDDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkIPDDate.Location = New System.Drawing.Point(903, 24)
        Me.dtpkIPDDate.Name = "dtpkIPDDate"
        Me.dtpkIPDDate.Size = New System.Drawing.Size(121, 27)
        Me.dtpkIPDDate.TabIndex = 77
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(719, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 21)
        Me.Label13.TabIndex = 76
        Me.Label13.Text = "IPD Date"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label12.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Green
        Me.Label12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Location = New System.Drawing.Point(40, 263)
        Me.Label12.Name = "Label12"
        Me.Label12.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label12.Size = New System.Drawing.Size(141, 25)
        Me.Label12.TabIndex = 58
        Me.Label12.Text = "Insurance Company"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tcInsurance
        '
        Me.tcInsurance.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcInsurance.Font = New System.Drawing.Font("Century Gothic", 11.25!)
        Me.tcInsurance.FormattingEnabled = True
        Me.tcInsurance.Location = New System.Drawing.Point(226, 260)
        Me.tcInsurance.Name = "tcInsurance"
        Me.tcInsurance.Size = New System.Drawing.Size(173, 28)
        Me.tcInsurance.TabIndex = 56
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabGenral)
        Me.TabControl1.Controls.Add(Me.tabEMR)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.tabDiagnosis)
        Me.TabControl1.Controls.Add(Me.tabPrescription)
        Me.TabControl1.Controls.Add(Me.tabNotes)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.tgLab)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(68, 34)
        Me.TabControl1.Location = New System.Drawing.Point(13, 127)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1063, 348)
        Me.TabControl1.TabIndex = 71
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.tgWard)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(1055, 306)
        Me.TabPage1.TabIndex = 5
        Me.TabPage1.Text = "  Ward "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'tgWard
        '
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.Silver
        Me.tgWard.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.tgWard.BackgroundColor = System.Drawing.Color.White
        Me.tgWard.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tgWard.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.tgWard.ColumnHeadersHeight = 45
        Me.tgWard.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.tgWard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tgWard.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.tgWard.EnableHeadersVisualStyles = False
        Me.tgWard.GridColor = System.Drawing.Color.White
        Me.tgWard.Location = New System.Drawing.Point(0, 0)
        Me.tgWard.Name = "tgWard"
        Me.tgWard.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.tgWard.RowHeadersVisible = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.tgWard.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.tgWard.Size = New System.Drawing.Size(1055, 306)
        Me.tgWard.TabIndex = 70
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.grdPayments)
        Me.TabPage2.Controls.Add(Me.Panel5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(1055, 306)
        Me.TabPage2.TabIndex = 6
        Me.TabPage2.Text = "    Payments     "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'grdPayments
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        Me.grdPayments.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdPayments.BackgroundColor = System.Drawing.Color.White
        Me.grdPayments.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPayments.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdPayments.ColumnHeadersHeight = 45
        Me.grdPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPayments.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPayments.EnableHeadersVisualStyles = False
        Me.grdPayments.GridColor = System.Drawing.Color.White
        Me.grdPayments.Location = New System.Drawing.Point(13, 3)
        Me.grdPayments.Name = "grdPayments"
        Me.grdPayments.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.grdPayments.RowHeadersVisible = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdPayments.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdPayments.Size = New System.Drawing.Size(933, 253)
        Me.grdPayments.TabIndex = 71
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel5.Controls.Add(Me.lblPytTotal)
        Me.Panel5.Controls.Add(Me.cmdPrintReceipt)
        Me.Panel5.Controls.Add(Me.Button3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 267)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1055, 39)
        Me.Panel5.TabIndex = 70
        '
        'lblPytTotal
        '
        Me.lblPytTotal.AutoSize = True
        Me.lblPytTotal.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPytTotal.ForeColor = System.Drawing.Color.White
        Me.lblPytTotal.Location = New System.Drawing.Point(717, 8)
        Me.lblPytTotal.Name = "lblPytTotal"
        Me.lblPytTotal.Size = New System.Drawing.Size(80, 21)
        Me.lblPytTotal.TabIndex = 80
        Me.lblPytTotal.Text = "IPD Date"
        '
        'cmdPrintReceipt
        '
        Me.cmdPrintReceipt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdPrintReceipt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdPrintReceipt.ForeColor = System.Drawing.Color.White
        Me.cmdPrintReceipt.Location = New System.Drawing.Point(407, 4)
        Me.cmdPrintReceipt.Name = "cmdPrintReceipt"
        Me.cmdPrintReceipt.Size = New System.Drawing.Size(148, 31)
        Me.cmdPrintReceipt.TabIndex = 54
        Me.cmdPrintReceipt.Text = "Print Receipt"
        Me.cmdPrintReceipt.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(13, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(148, 31)
        Me.Button3.TabIndex = 53
        Me.Button3.Text = "Add Payments"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'tgLab
        '
        Me.tgLab.Controls.Add(Me.tgLabPayments)
        Me.tgLab.Controls.Add(Me.Panel10)
        Me.tgLab.Location = New System.Drawing.Point(4, 38)
        Me.tgLab.Name = "tgLab"
        Me.tgLab.Size = New System.Drawing.Size(1055, 306)
        Me.tgLab.TabIndex = 8
        Me.tgLab.Text = "  LAB "
        Me.tgLab.UseVisualStyleBackColor = True
        '
        'tgLabPayments
        '
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Silver
        Me.tgLabPayments.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.tgLabPayments.BackgroundColor = System.Drawing.Color.White
        Me.tgLabPayments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tgLabPayments.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.tgLabPayments.ColumnHeadersHeight = 45
        Me.tgLabPayments.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.tgLabPayments.Dock = System.Windows.Forms.DockStyle.Top
        Me.tgLabPayments.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.tgLabPayments.EnableHeadersVisualStyles = False
        Me.tgLabPayments.GridColor = System.Drawing.Color.White
        Me.tgLabPayments.Location = New System.Drawing.Point(0, 0)
        Me.tgLabPayments.Name = "tgLabPayments"
        Me.tgLabPayments.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.tgLabPayments.RowHeadersVisible = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.tgLabPayments.RowsDefaultCellStyle = DataGridViewCellStyle12
        Me.tgLabPayments.Size = New System.Drawing.Size(1055, 253)
        Me.tgLabPayments.TabIndex = 71
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel10.Controls.Add(Me.cmdLabOrder)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel10.Location = New System.Drawing.Point(0, 267)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(1055, 39)
        Me.Panel10.TabIndex = 70
        '
        'cmdLabOrder
        '
        Me.cmdLabOrder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdLabOrder.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdLabOrder.ForeColor = System.Drawing.Color.White
        Me.cmdLabOrder.Location = New System.Drawing.Point(13, 4)
        Me.cmdLabOrder.Name = "cmdLabOrder"
        Me.cmdLabOrder.Size = New System.Drawing.Size(148, 31)
        Me.cmdLabOrder.TabIndex = 53
        Me.cmdLabOrder.Text = " Order Lab Test"
        Me.cmdLabOrder.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Panel7)
        Me.TabPage3.Controls.Add(Me.Panel6)
        Me.TabPage3.Location = New System.Drawing.Point(4, 38)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1055, 306)
        Me.TabPage3.TabIndex = 7
        Me.TabPage3.Text = "   Summary   "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel7.Controls.Add(Me.Panel9)
        Me.Panel7.Controls.Add(Me.Panel8)
        Me.Panel7.Controls.Add(Me.txtDischargeNote)
        Me.Panel7.Controls.Add(Me.Label6)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(713, 306)
        Me.Panel7.TabIndex = 57
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.cmdRefund)
        Me.Panel9.Controls.Add(Me.cmdBalPyt)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(713, 41)
        Me.Panel9.TabIndex = 73
        '
        'cmdRefund
        '
        Me.cmdRefund.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.cmdRefund.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRefund.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdRefund.ForeColor = System.Drawing.Color.Transparent
        Me.cmdRefund.Location = New System.Drawing.Point(193, 5)
        Me.cmdRefund.Name = "cmdRefund"
        Me.cmdRefund.Size = New System.Drawing.Size(148, 31)
        Me.cmdRefund.TabIndex = 74
        Me.cmdRefund.Text = "Refund"
        Me.cmdRefund.UseVisualStyleBackColor = False
        '
        'cmdBalPyt
        '
        Me.cmdBalPyt.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.cmdBalPyt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBalPyt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdBalPyt.ForeColor = System.Drawing.Color.Transparent
        Me.cmdBalPyt.Location = New System.Drawing.Point(16, 5)
        Me.cmdBalPyt.Name = "cmdBalPyt"
        Me.cmdBalPyt.Size = New System.Drawing.Size(148, 31)
        Me.cmdBalPyt.TabIndex = 73
        Me.cmdBalPyt.Text = "Balance Payment"
        Me.cmdBalPyt.UseVisualStyleBackColor = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.dtpkDischargeTime)
        Me.Panel8.Controls.Add(Me.Label11)
        Me.Panel8.Controls.Add(Me.dtpkBillTime)
        Me.Panel8.Controls.Add(Me.Label10)
        Me.Panel8.Controls.Add(Me.dtpkDischargeDate)
        Me.Panel8.Controls.Add(Me.Label9)
        Me.Panel8.Controls.Add(Me.dtpkBillDate)
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Controls.Add(Me.Label7)
        Me.Panel8.Controls.Add(Me.txtBillNo)
        Me.Panel8.Controls.Add(Me.ChkDischarge)
        Me.Panel8.Location = New System.Drawing.Point(14, 73)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(699, 144)
        Me.Panel8.TabIndex = 70
        '
        'dtpkDischargeTime
        '
        Me.dtpkDischargeTime.CustomFormat = ""
        Me.dtpkDischargeTime.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.dtpkDischargeTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpkDischargeTime.Location = New System.Drawing.Point(402, 100)
        Me.dtpkDischargeTime.Name = "dtpkDischargeTime"
        Me.dtpkDischargeTime.Size = New System.Drawing.Size(50, 25)
        Me.dtpkDischargeTime.TabIndex = 80
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label11.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.Green
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label11.Location = New System.Drawing.Point(331, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label11.Size = New System.Drawing.Size(81, 25)
        Me.Label11.TabIndex = 79
        Me.Label11.Text = "Time"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkBillTime
        '
        Me.dtpkBillTime.CustomFormat = ""
        Me.dtpkBillTime.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.dtpkBillTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.dtpkBillTime.Location = New System.Drawing.Point(402, 59)
        Me.dtpkBillTime.Name = "dtpkBillTime"
        Me.dtpkBillTime.Size = New System.Drawing.Size(50, 25)
        Me.dtpkBillTime.TabIndex = 78
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.Color.Green
        Me.Label10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Location = New System.Drawing.Point(331, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label10.Size = New System.Drawing.Size(81, 25)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "Time"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkDischargeDate
        '
        Me.dtpkDischargeDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpkDischargeDate.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkDischargeDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkDischargeDate.Location = New System.Drawing.Point(155, 100)
        Me.dtpkDischargeDate.Name = "dtpkDischargeDate"
        Me.dtpkDischargeDate.Size = New System.Drawing.Size(141, 26)
        Me.dtpkDischargeDate.TabIndex = 76
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.Green
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(25, 100)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(118, 25)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Discharge Date"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dtpkBillDate
        '
        Me.dtpkBillDate.CustomFormat = "dd-MMM-yyyy"
        Me.dtpkBillDate.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkBillDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkBillDate.Location = New System.Drawing.Point(155, 59)
        Me.dtpkBillDate.Name = "dtpkBillDate"
        Me.dtpkBillDate.Size = New System.Drawing.Size(141, 26)
        Me.dtpkBillDate.TabIndex = 74
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.Green
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(25, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(81, 25)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "Bill Date"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.Green
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.Location = New System.Drawing.Point(230, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label7.Size = New System.Drawing.Size(81, 25)
        Me.Label7.TabIndex = 72
        Me.Label7.Text = "Bill No."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBillNo
        '
        Me.txtBillNo.BackColor = System.Drawing.Color.White
        Me.txtBillNo.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtBillNo.Location = New System.Drawing.Point(364, 22)
        Me.txtBillNo.MaxLength = 10
        Me.txtBillNo.Name = "txtBillNo"
        Me.txtBillNo.Size = New System.Drawing.Size(88, 25)
        Me.txtBillNo.TabIndex = 71
        Me.txtBillNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ChkDischarge
        '
        Me.ChkDischarge.AutoSize = True
        Me.ChkDischarge.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChkDischarge.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ChkDischarge.Location = New System.Drawing.Point(21, 22)
        Me.ChkDischarge.Name = "ChkDischarge"
        Me.ChkDischarge.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.ChkDischarge.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ChkDischarge.Size = New System.Drawing.Size(164, 23)
        Me.ChkDischarge.TabIndex = 70
        Me.ChkDischarge.Text = "Discharge Patient    "
        Me.ChkDischarge.UseVisualStyleBackColor = True
        '
        'txtDischargeNote
        '
        Me.txtDischargeNote.BackColor = System.Drawing.Color.White
        Me.txtDischargeNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDischargeNote.Location = New System.Drawing.Point(14, 223)
        Me.txtDischargeNote.MaxLength = 2000
        Me.txtDischargeNote.Multiline = True
        Me.txtDischargeNote.Name = "txtDischargeNote"
        Me.txtDischargeNote.Size = New System.Drawing.Size(452, 71)
        Me.txtDischargeNote.TabIndex = 27
        Me.txtDischargeNote.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Segoe UI Semibold", 10.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.Green
        Me.Label6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Location = New System.Drawing.Point(12, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label6.Size = New System.Drawing.Size(293, 25)
        Me.Label6.TabIndex = 62
        Me.Label6.Text = "Discharge Summary/Notes"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel6.Controls.Add(Me.Label5)
        Me.Panel6.Controls.Add(Me.txtBalance)
        Me.Panel6.Controls.Add(Me.Label4)
        Me.Panel6.Controls.Add(Me.txtDiscount)
        Me.Panel6.Controls.Add(Me.Label2)
        Me.Panel6.Controls.Add(Me.txtTotalPaid)
        Me.Panel6.Controls.Add(Me.Label1)
        Me.Panel6.Controls.Add(Me.txtTotalDue)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel6.Location = New System.Drawing.Point(719, 0)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(336, 306)
        Me.Panel6.TabIndex = 56
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Green
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Location = New System.Drawing.Point(25, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label5.Size = New System.Drawing.Size(141, 25)
        Me.Label5.TabIndex = 63
        Me.Label5.Text = "Balance"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBalance
        '
        Me.txtBalance.BackColor = System.Drawing.Color.White
        Me.txtBalance.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBalance.Location = New System.Drawing.Point(187, 132)
        Me.txtBalance.MaxLength = 10
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Size = New System.Drawing.Size(132, 27)
        Me.txtBalance.TabIndex = 62
        Me.txtBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Location = New System.Drawing.Point(25, 92)
        Me.Label4.Name = "Label4"
        Me.Label4.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label4.Size = New System.Drawing.Size(141, 25)
        Me.Label4.TabIndex = 61
        Me.Label4.Text = "Discount"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDiscount
        '
        Me.txtDiscount.BackColor = System.Drawing.Color.White
        Me.txtDiscount.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDiscount.Location = New System.Drawing.Point(187, 92)
        Me.txtDiscount.MaxLength = 10
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(132, 27)
        Me.txtDiscount.TabIndex = 60
        Me.txtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Green
        Me.Label2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Location = New System.Drawing.Point(25, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label2.Size = New System.Drawing.Size(141, 25)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Paid Amount"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalPaid
        '
        Me.txtTotalPaid.BackColor = System.Drawing.Color.White
        Me.txtTotalPaid.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalPaid.Location = New System.Drawing.Point(187, 52)
        Me.txtTotalPaid.MaxLength = 10
        Me.txtTotalPaid.Name = "txtTotalPaid"
        Me.txtTotalPaid.Size = New System.Drawing.Size(132, 27)
        Me.txtTotalPaid.TabIndex = 58
        Me.txtTotalPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(25, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label1.Size = New System.Drawing.Size(141, 25)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Total Dues"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTotalDue
        '
        Me.txtTotalDue.BackColor = System.Drawing.Color.White
        Me.txtTotalDue.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTotalDue.Location = New System.Drawing.Point(187, 13)
        Me.txtTotalDue.MaxLength = 10
        Me.txtTotalDue.Name = "txtTotalDue"
        Me.txtTotalDue.Size = New System.Drawing.Size(132, 27)
        Me.txtTotalDue.TabIndex = 56
        Me.txtTotalDue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(849, 190)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(175, 26)
        Me.ComboBox1.TabIndex = 84
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label15.Font = New System.Drawing.Font("Century Gothic", 12.0!)
        Me.Label15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label15.Location = New System.Drawing.Point(719, 184)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(101, 25)
        Me.Label15.TabIndex = 85
        Me.Label15.Text = "Ref. By"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label16.Font = New System.Drawing.Font("Century Gothic", 12.0!)
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label16.Location = New System.Drawing.Point(719, 228)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(101, 25)
        Me.Label16.TabIndex = 85
        Me.Label16.Text = "Surgion"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(849, 229)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(175, 26)
        Me.ComboBox2.TabIndex = 84
        '
        'frmIPDDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1190, 587)
        Me.Controls.Add(Me.lblHdr)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PnlSaveButton)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmIPDDetails"
        Me.Text = "IPD Details"
        CType(Me.grdServices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdRegVisit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDiagnosis.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tabPrescription.ResumeLayout(False)
        CType(Me.grdPrescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.tabEMR.ResumeLayout(False)
        CType(Me.grdDrNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNotes.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.PnlSaveButton.ResumeLayout(False)
        Me.tabGenral.ResumeLayout(False)
        Me.tabGenral.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.tgWard, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.grdPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.tgLab.ResumeLayout(False)
        CType(Me.tgLabPayments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel10.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents grdServices As System.Windows.Forms.DataGridView
    Friend WithEvents grdRegVisit As System.Windows.Forms.DataGridView
    Friend WithEvents tabDiagnosis As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents tabPrescription As System.Windows.Forms.TabPage
    Friend WithEvents grdPrescription As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdPrescription As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents tabEMR As System.Windows.Forms.TabPage
    Friend WithEvents grdDrNotes As System.Windows.Forms.DataGridView
    Friend WithEvents tabNotes As System.Windows.Forms.TabPage
    Friend WithEvents lblPatientGeneralDt As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cmdNewVisit As System.Windows.Forms.Button
    Friend WithEvents PnlSaveButton As System.Windows.Forms.Panel
    Friend WithEvents tabGenral As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents txtIPDNO As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents grdPayments As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents cmdPrintReceipt As System.Windows.Forms.Button
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTotalPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTotalDue As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBalance As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.TextBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents txtDischargeNote As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents dtpkDischargeDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpkBillDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBillNo As System.Windows.Forms.TextBox
    Friend WithEvents ChkDischarge As System.Windows.Forms.CheckBox
    Friend WithEvents dtpkBillTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtpkDischargeTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdPrint As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents tcInsurance As System.Windows.Forms.ComboBox
    Friend WithEvents dtpkAdmissionDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents dtpkIPDDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblServiceNet As System.Windows.Forms.Label
    Friend WithEvents lblServiceDisc As System.Windows.Forms.Label
    Friend WithEvents lblServiceTotal As System.Windows.Forms.Label
    Friend WithEvents lblPytTotal As System.Windows.Forms.Label
    Friend WithEvents tcDr As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents tcDept As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents cmdRefund As System.Windows.Forms.Button
    Friend WithEvents cmdBalPyt As System.Windows.Forms.Button
    Friend WithEvents tgWard As System.Windows.Forms.DataGridView
    Friend WithEvents tgLab As System.Windows.Forms.TabPage
    Friend WithEvents tgLabPayments As System.Windows.Forms.DataGridView
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents cmdLabOrder As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
