<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OPDPatientConsultation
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.PnlSaveButton = New System.Windows.Forms.Panel()
        Me.cmdRevisit = New System.Windows.Forms.Button()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.cmdConsultationDone = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.tabGenral = New System.Windows.Forms.TabPage()
        Me.lblPatientGeneralDt = New System.Windows.Forms.Label()
        Me.tabEMR = New System.Windows.Forms.TabPage()
        Me.grdRegVisit = New System.Windows.Forms.DataGridView()
        Me.tabDiagnosis = New System.Windows.Forms.TabPage()
        Me.grdServices = New System.Windows.Forms.DataGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.tabPrescription = New System.Windows.Forms.TabPage()
        Me.grdPrescription = New System.Windows.Forms.DataGridView()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.cmdPrescription = New System.Windows.Forms.Button()
        Me.tabNotes = New System.Windows.Forms.TabPage()
        Me.grdDrNotes = New System.Windows.Forms.DataGridView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lblPat = New System.Windows.Forms.Label()
        Me.PnlSaveButton.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabGenral.SuspendLayout()
        Me.tabEMR.SuspendLayout()
        CType(Me.grdRegVisit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabDiagnosis.SuspendLayout()
        CType(Me.grdServices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.tabPrescription.SuspendLayout()
        CType(Me.grdPrescription, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.tabNotes.SuspendLayout()
        CType(Me.grdDrNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lblHdr.ForeColor = System.Drawing.Color.White
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(1083, 55)
        Me.lblHdr.TabIndex = 63
        Me.lblHdr.Text = "Patient Consultation -OPD"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PnlSaveButton
        '
        Me.PnlSaveButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.PnlSaveButton.Controls.Add(Me.cmdRevisit)
        Me.PnlSaveButton.Controls.Add(Me.lblCount)
        Me.PnlSaveButton.Controls.Add(Me.cmdConsultationDone)
        Me.PnlSaveButton.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlSaveButton.Location = New System.Drawing.Point(0, 481)
        Me.PnlSaveButton.Name = "PnlSaveButton"
        Me.PnlSaveButton.Size = New System.Drawing.Size(1083, 39)
        Me.PnlSaveButton.TabIndex = 65
        '
        'cmdRevisit
        '
        Me.cmdRevisit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdRevisit.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdRevisit.ForeColor = System.Drawing.Color.White
        Me.cmdRevisit.Location = New System.Drawing.Point(208, 4)
        Me.cmdRevisit.Name = "cmdRevisit"
        Me.cmdRevisit.Size = New System.Drawing.Size(148, 31)
        Me.cmdRevisit.TabIndex = 55
        Me.cmdRevisit.Text = "Close"
        Me.cmdRevisit.UseVisualStyleBackColor = True
        '
        'lblCount
        '
        Me.lblCount.BackColor = System.Drawing.Color.Transparent
        Me.lblCount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblCount.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblCount.ForeColor = System.Drawing.Color.White
        Me.lblCount.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCount.Location = New System.Drawing.Point(442, 7)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblCount.Size = New System.Drawing.Size(283, 25)
        Me.lblCount.TabIndex = 54
        Me.lblCount.Text = "Total Count"
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdConsultationDone
        '
        Me.cmdConsultationDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdConsultationDone.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdConsultationDone.ForeColor = System.Drawing.Color.White
        Me.cmdConsultationDone.Location = New System.Drawing.Point(13, 4)
        Me.cmdConsultationDone.Name = "cmdConsultationDone"
        Me.cmdConsultationDone.Size = New System.Drawing.Size(148, 31)
        Me.cmdConsultationDone.TabIndex = 53
        Me.cmdConsultationDone.Text = "Consultation Done"
        Me.cmdConsultationDone.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.Panel1.Controls.Add(Me.lblPat)
        Me.Panel1.Controls.Add(Me.cmdShow)
        Me.Panel1.Location = New System.Drawing.Point(12, 67)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(986, 54)
        Me.Panel1.TabIndex = 66
        '
        'cmdShow
        '
        Me.cmdShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdShow.Font = New System.Drawing.Font("Segoe UI Semibold", 11.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.ForeColor = System.Drawing.Color.White
        Me.cmdShow.Location = New System.Drawing.Point(707, 11)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(145, 31)
        Me.cmdShow.TabIndex = 3
        Me.cmdShow.Text = "Refresh Queue"
        Me.cmdShow.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabGenral)
        Me.TabControl1.Controls.Add(Me.tabEMR)
        Me.TabControl1.Controls.Add(Me.tabDiagnosis)
        Me.TabControl1.Controls.Add(Me.tabPrescription)
        Me.TabControl1.Controls.Add(Me.tabNotes)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(68, 30)
        Me.TabControl1.Location = New System.Drawing.Point(13, 127)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(971, 348)
        Me.TabControl1.TabIndex = 67
        '
        'tabGenral
        '
        Me.tabGenral.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabGenral.Controls.Add(Me.lblPatientGeneralDt)
        Me.tabGenral.ForeColor = System.Drawing.Color.Green
        Me.tabGenral.Location = New System.Drawing.Point(4, 34)
        Me.tabGenral.Name = "tabGenral"
        Me.tabGenral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGenral.Size = New System.Drawing.Size(963, 310)
        Me.tabGenral.TabIndex = 0
        Me.tabGenral.Text = "General Detail"
        '
        'lblPatientGeneralDt
        '
        Me.lblPatientGeneralDt.BackColor = System.Drawing.Color.Transparent
        Me.lblPatientGeneralDt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPatientGeneralDt.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblPatientGeneralDt.ForeColor = System.Drawing.Color.Green
        Me.lblPatientGeneralDt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPatientGeneralDt.Location = New System.Drawing.Point(10, 16)
        Me.lblPatientGeneralDt.Name = "lblPatientGeneralDt"
        Me.lblPatientGeneralDt.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.lblPatientGeneralDt.Size = New System.Drawing.Size(947, 291)
        Me.lblPatientGeneralDt.TabIndex = 55
        Me.lblPatientGeneralDt.Text = "Total Count"
        '
        'tabEMR
        '
        Me.tabEMR.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabEMR.Controls.Add(Me.grdRegVisit)
        Me.tabEMR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tabEMR.Location = New System.Drawing.Point(4, 34)
        Me.tabEMR.Name = "tabEMR"
        Me.tabEMR.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEMR.Size = New System.Drawing.Size(963, 310)
        Me.tabEMR.TabIndex = 1
        Me.tabEMR.Text = "History"
        '
        'grdRegVisit
        '
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        Me.grdRegVisit.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdRegVisit.BackgroundColor = System.Drawing.Color.White
        Me.grdRegVisit.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdRegVisit.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdRegVisit.ColumnHeadersHeight = 32
        Me.grdRegVisit.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdRegVisit.GridColor = System.Drawing.Color.White
        Me.grdRegVisit.Location = New System.Drawing.Point(13, 16)
        Me.grdRegVisit.Name = "grdRegVisit"
        Me.grdRegVisit.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdRegVisit.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.grdRegVisit.Size = New System.Drawing.Size(933, 253)
        Me.grdRegVisit.TabIndex = 68
        '
        'tabDiagnosis
        '
        Me.tabDiagnosis.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabDiagnosis.Controls.Add(Me.grdServices)
        Me.tabDiagnosis.Controls.Add(Me.Panel2)
        Me.tabDiagnosis.Location = New System.Drawing.Point(4, 34)
        Me.tabDiagnosis.Name = "tabDiagnosis"
        Me.tabDiagnosis.Size = New System.Drawing.Size(963, 310)
        Me.tabDiagnosis.TabIndex = 2
        Me.tabDiagnosis.Text = "Diagnosis"
        '
        'grdServices
        '
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Silver
        Me.grdServices.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.grdServices.BackgroundColor = System.Drawing.Color.White
        Me.grdServices.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdServices.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdServices.ColumnHeadersHeight = 32
        Me.grdServices.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdServices.GridColor = System.Drawing.Color.White
        Me.grdServices.Location = New System.Drawing.Point(13, 6)
        Me.grdServices.Name = "grdServices"
        Me.grdServices.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdServices.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdServices.Size = New System.Drawing.Size(933, 253)
        Me.grdServices.TabIndex = 69
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 271)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(963, 39)
        Me.Panel2.TabIndex = 68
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
        'tabPrescription
        '
        Me.tabPrescription.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabPrescription.Controls.Add(Me.grdPrescription)
        Me.tabPrescription.Controls.Add(Me.Panel4)
        Me.tabPrescription.Location = New System.Drawing.Point(4, 34)
        Me.tabPrescription.Name = "tabPrescription"
        Me.tabPrescription.Size = New System.Drawing.Size(963, 310)
        Me.tabPrescription.TabIndex = 3
        Me.tabPrescription.Text = "Prescription"
        '
        'grdPrescription
        '
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Silver
        Me.grdPrescription.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdPrescription.BackgroundColor = System.Drawing.Color.White
        Me.grdPrescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdPrescription.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdPrescription.ColumnHeadersHeight = 32
        Me.grdPrescription.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPrescription.GridColor = System.Drawing.Color.White
        Me.grdPrescription.Location = New System.Drawing.Point(13, 3)
        Me.grdPrescription.Name = "grdPrescription"
        Me.grdPrescription.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdPrescription.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.grdPrescription.Size = New System.Drawing.Size(933, 253)
        Me.grdPrescription.TabIndex = 71
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel4.Controls.Add(Me.cmdPrescription)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 271)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(963, 39)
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
        'tabNotes
        '
        Me.tabNotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tabNotes.Controls.Add(Me.grdDrNotes)
        Me.tabNotes.Controls.Add(Me.Panel3)
        Me.tabNotes.Location = New System.Drawing.Point(4, 34)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(963, 310)
        Me.tabNotes.TabIndex = 4
        Me.tabNotes.Text = "OPD Notes"
        '
        'grdDrNotes
        '
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Silver
        Me.grdDrNotes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdDrNotes.BackgroundColor = System.Drawing.Color.White
        Me.grdDrNotes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdDrNotes.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.grdDrNotes.ColumnHeadersHeight = 32
        Me.grdDrNotes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdDrNotes.GridColor = System.Drawing.Color.White
        Me.grdDrNotes.Location = New System.Drawing.Point(13, 12)
        Me.grdDrNotes.Name = "grdDrNotes"
        Me.grdDrNotes.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.grdDrNotes.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdDrNotes.Size = New System.Drawing.Size(933, 253)
        Me.grdDrNotes.TabIndex = 67
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 271)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(963, 39)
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
        'lblPat
        '
        Me.lblPat.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblPat.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPat.ForeColor = System.Drawing.Color.White
        Me.lblPat.Location = New System.Drawing.Point(0, 0)
        Me.lblPat.Name = "lblPat"
        Me.lblPat.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.lblPat.Size = New System.Drawing.Size(159, 54)
        Me.lblPat.TabIndex = 4
        Me.lblPat.Text = "Label1"
        '
        'OPDPatientConsultation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1083, 520)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PnlSaveButton)
        Me.Controls.Add(Me.lblHdr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "OPDPatientConsultation"
        Me.Text = "OPDPatientConsultation"
        Me.PnlSaveButton.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabGenral.ResumeLayout(False)
        Me.tabEMR.ResumeLayout(False)
        CType(Me.grdRegVisit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabDiagnosis.ResumeLayout(False)
        CType(Me.grdServices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.tabPrescription.ResumeLayout(False)
        CType(Me.grdPrescription, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.tabNotes.ResumeLayout(False)
        CType(Me.grdDrNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents PnlSaveButton As System.Windows.Forms.Panel
    Friend WithEvents cmdRevisit As System.Windows.Forms.Button
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents cmdConsultationDone As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabGenral As System.Windows.Forms.TabPage
    Friend WithEvents tabEMR As System.Windows.Forms.TabPage
    Friend WithEvents tabDiagnosis As System.Windows.Forms.TabPage
    Friend WithEvents tabPrescription As System.Windows.Forms.TabPage
    Friend WithEvents tabNotes As System.Windows.Forms.TabPage
    Friend WithEvents lblPatientGeneralDt As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents grdDrNotes As System.Windows.Forms.DataGridView
    Friend WithEvents grdRegVisit As System.Windows.Forms.DataGridView
    Friend WithEvents grdServices As System.Windows.Forms.DataGridView
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents grdPrescription As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents cmdPrescription As System.Windows.Forms.Button
    Friend WithEvents lblPat As System.Windows.Forms.Label
End Class
