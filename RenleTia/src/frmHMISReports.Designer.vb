<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHMISReports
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optOPD = New System.Windows.Forms.RadioButton()
        Me.optAll = New System.Windows.Forms.RadioButton()
        Me.OPDIPD = New System.Windows.Forms.RadioButton()
        Me.PicFilter = New System.Windows.Forms.PictureBox()
        Me.PicPrint = New System.Windows.Forms.PictureBox()
        Me.PicClose = New System.Windows.Forms.PictureBox()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.dtpkTo = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpkFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.optPanelWiseRegdtl = New System.Windows.Forms.RadioButton()
        Me.optPanelWiseRegSumm = New System.Windows.Forms.RadioButton()
        Me.optAgeWiseReg = New System.Windows.Forms.RadioButton()
        Me.optDrWiseRegdtl = New System.Windows.Forms.RadioButton()
        Me.optDrWiseRegSumm = New System.Windows.Forms.RadioButton()
        Me.OptDailyCollection = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.optServiceSum = New System.Windows.Forms.RadioButton()
        Me.OptDrServicesDetails = New System.Windows.Forms.RadioButton()
        Me.OptDrServicesSummary = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.optIPDBal = New System.Windows.Forms.RadioButton()
        Me.optAdmittedIPDs = New System.Windows.Forms.RadioButton()
        Me.optDischargedPatient = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PicFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicClose, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.lblHdr)
        Me.Panel1.Controls.Add(Me.dtpkTo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dtpkFrom)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(955, 155)
        Me.Panel1.TabIndex = 71
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(2, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(113, Byte), Integer))
        Me.Panel3.Controls.Add(Me.optOPD)
        Me.Panel3.Controls.Add(Me.optAll)
        Me.Panel3.Controls.Add(Me.OPDIPD)
        Me.Panel3.Controls.Add(Me.PicFilter)
        Me.Panel3.Controls.Add(Me.PicPrint)
        Me.Panel3.Controls.Add(Me.PicClose)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 104)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(955, 51)
        Me.Panel3.TabIndex = 74
        '
        'optOPD
        '
        Me.optOPD.AutoSize = True
        Me.optOPD.Checked = True
        Me.optOPD.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOPD.ForeColor = System.Drawing.Color.White
        Me.optOPD.Location = New System.Drawing.Point(28, 13)
        Me.optOPD.Name = "optOPD"
        Me.optOPD.Size = New System.Drawing.Size(60, 23)
        Me.optOPD.TabIndex = 83
        Me.optOPD.TabStop = True
        Me.optOPD.Text = "OPD"
        Me.optOPD.UseVisualStyleBackColor = True
        '
        'optAll
        '
        Me.optAll.AutoSize = True
        Me.optAll.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAll.ForeColor = System.Drawing.Color.White
        Me.optAll.Location = New System.Drawing.Point(235, 13)
        Me.optAll.Name = "optAll"
        Me.optAll.Size = New System.Drawing.Size(60, 23)
        Me.optAll.TabIndex = 82
        Me.optAll.TabStop = True
        Me.optAll.Text = "Both"
        Me.optAll.UseVisualStyleBackColor = True
        '
        'OPDIPD
        '
        Me.OPDIPD.AutoSize = True
        Me.OPDIPD.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPDIPD.ForeColor = System.Drawing.Color.White
        Me.OPDIPD.Location = New System.Drawing.Point(136, 13)
        Me.OPDIPD.Name = "OPDIPD"
        Me.OPDIPD.Size = New System.Drawing.Size(51, 23)
        Me.OPDIPD.TabIndex = 81
        Me.OPDIPD.TabStop = True
        Me.OPDIPD.Text = "IPD"
        Me.OPDIPD.UseVisualStyleBackColor = True
        '
        'PicFilter
        '
        Me.PicFilter.BackgroundImage = Global.RenleTia.My.Resources.Resources.filter
        Me.PicFilter.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicFilter.Dock = System.Windows.Forms.DockStyle.Right
        Me.PicFilter.Location = New System.Drawing.Point(790, 0)
        Me.PicFilter.Name = "PicFilter"
        Me.PicFilter.Size = New System.Drawing.Size(55, 51)
        Me.PicFilter.TabIndex = 80
        Me.PicFilter.TabStop = False
        '
        'PicPrint
        '
        Me.PicPrint.BackgroundImage = Global.RenleTia.My.Resources.Resources.printer
        Me.PicPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicPrint.Dock = System.Windows.Forms.DockStyle.Right
        Me.PicPrint.Location = New System.Drawing.Point(845, 0)
        Me.PicPrint.Name = "PicPrint"
        Me.PicPrint.Size = New System.Drawing.Size(55, 51)
        Me.PicPrint.TabIndex = 79
        Me.PicPrint.TabStop = False
        '
        'PicClose
        '
        Me.PicClose.BackgroundImage = Global.RenleTia.My.Resources.Resources.CANCLE
        Me.PicClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PicClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.PicClose.Location = New System.Drawing.Point(900, 0)
        Me.PicClose.Name = "PicClose"
        Me.PicClose.Size = New System.Drawing.Size(55, 51)
        Me.PicClose.TabIndex = 78
        Me.PicClose.TabStop = False
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Segoe UI Semibold", 24.0!, System.Drawing.FontStyle.Bold)
        Me.lblHdr.ForeColor = System.Drawing.Color.White
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(955, 48)
        Me.lblHdr.TabIndex = 73
        Me.lblHdr.Text = "Reports"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dtpkTo
        '
        Me.dtpkTo.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpkTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkTo.Location = New System.Drawing.Point(316, 64)
        Me.dtpkTo.Name = "dtpkTo"
        Me.dtpkTo.Size = New System.Drawing.Size(96, 27)
        Me.dtpkTo.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(226, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 21)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "To Date"
        '
        'dtpkFrom
        '
        Me.dtpkFrom.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpkFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkFrom.Location = New System.Drawing.Point(124, 64)
        Me.dtpkFrom.Name = "dtpkFrom"
        Me.dtpkFrom.Size = New System.Drawing.Size(96, 27)
        Me.dtpkFrom.TabIndex = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(17, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 21)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "From Date"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblFilter)
        Me.Panel2.Controls.Add(Me.TabControl1)
        Me.Panel2.Location = New System.Drawing.Point(8, 161)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(937, 373)
        Me.Panel2.TabIndex = 72
        '
        'lblFilter
        '
        Me.lblFilter.BackColor = System.Drawing.Color.DarkOrange
        Me.lblFilter.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblFilter.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilter.ForeColor = System.Drawing.Color.White
        Me.lblFilter.Location = New System.Drawing.Point(0, 344)
        Me.lblFilter.Margin = New System.Windows.Forms.Padding(3, 0, 6, 6)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Padding = New System.Windows.Forms.Padding(0, 0, 5, 5)
        Me.lblFilter.Size = New System.Drawing.Size(937, 29)
        Me.lblFilter.TabIndex = 14
        Me.lblFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Font = New System.Drawing.Font("Century Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(16, 14)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(10, 6)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(866, 325)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.optPanelWiseRegdtl)
        Me.TabPage1.Controls.Add(Me.optPanelWiseRegSumm)
        Me.TabPage1.Controls.Add(Me.optAgeWiseReg)
        Me.TabPage1.Controls.Add(Me.optDrWiseRegdtl)
        Me.TabPage1.Controls.Add(Me.optDrWiseRegSumm)
        Me.TabPage1.Controls.Add(Me.OptDailyCollection)
        Me.TabPage1.Location = New System.Drawing.Point(4, 36)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(858, 285)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "        Registration            "
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'optPanelWiseRegdtl
        '
        Me.optPanelWiseRegdtl.AutoSize = True
        Me.optPanelWiseRegdtl.Location = New System.Drawing.Point(20, 222)
        Me.optPanelWiseRegdtl.Name = "optPanelWiseRegdtl"
        Me.optPanelWiseRegdtl.Padding = New System.Windows.Forms.Padding(5)
        Me.optPanelWiseRegdtl.Size = New System.Drawing.Size(139, 35)
        Me.optPanelWiseRegdtl.TabIndex = 6
        Me.optPanelWiseRegdtl.TabStop = True
        Me.optPanelWiseRegdtl.Text = "OPD Register"
        Me.optPanelWiseRegdtl.UseVisualStyleBackColor = True
        '
        'optPanelWiseRegSumm
        '
        Me.optPanelWiseRegSumm.AutoSize = True
        Me.optPanelWiseRegSumm.Location = New System.Drawing.Point(17, 181)
        Me.optPanelWiseRegSumm.Name = "optPanelWiseRegSumm"
        Me.optPanelWiseRegSumm.Padding = New System.Windows.Forms.Padding(5)
        Me.optPanelWiseRegSumm.Size = New System.Drawing.Size(292, 35)
        Me.optPanelWiseRegSumm.TabIndex = 5
        Me.optPanelWiseRegSumm.TabStop = True
        Me.optPanelWiseRegSumm.Text = "Panel Wise Registration Summary"
        Me.optPanelWiseRegSumm.UseVisualStyleBackColor = True
        '
        'optAgeWiseReg
        '
        Me.optAgeWiseReg.AutoSize = True
        Me.optAgeWiseReg.Location = New System.Drawing.Point(17, 140)
        Me.optAgeWiseReg.Name = "optAgeWiseReg"
        Me.optAgeWiseReg.Padding = New System.Windows.Forms.Padding(5)
        Me.optAgeWiseReg.Size = New System.Drawing.Size(207, 35)
        Me.optAgeWiseReg.TabIndex = 4
        Me.optAgeWiseReg.TabStop = True
        Me.optAgeWiseReg.Text = "Age Wise Registration"
        Me.optAgeWiseReg.UseVisualStyleBackColor = True
        '
        'optDrWiseRegdtl
        '
        Me.optDrWiseRegdtl.AutoSize = True
        Me.optDrWiseRegdtl.Location = New System.Drawing.Point(17, 99)
        Me.optDrWiseRegdtl.Name = "optDrWiseRegdtl"
        Me.optDrWiseRegdtl.Padding = New System.Windows.Forms.Padding(5)
        Me.optDrWiseRegdtl.Size = New System.Drawing.Size(247, 35)
        Me.optDrWiseRegdtl.TabIndex = 3
        Me.optDrWiseRegdtl.TabStop = True
        Me.optDrWiseRegdtl.Text = "Consultant Wise Visit Detail"
        Me.optDrWiseRegdtl.UseVisualStyleBackColor = True
        '
        'optDrWiseRegSumm
        '
        Me.optDrWiseRegSumm.AutoSize = True
        Me.optDrWiseRegSumm.Location = New System.Drawing.Point(20, 58)
        Me.optDrWiseRegSumm.Name = "optDrWiseRegSumm"
        Me.optDrWiseRegSumm.Padding = New System.Windows.Forms.Padding(5)
        Me.optDrWiseRegSumm.Size = New System.Drawing.Size(273, 35)
        Me.optDrWiseRegSumm.TabIndex = 2
        Me.optDrWiseRegSumm.TabStop = True
        Me.optDrWiseRegSumm.Text = "Consultant Wise Visit Summary"
        Me.optDrWiseRegSumm.UseVisualStyleBackColor = True
        '
        'OptDailyCollection
        '
        Me.OptDailyCollection.AutoSize = True
        Me.OptDailyCollection.Location = New System.Drawing.Point(20, 17)
        Me.OptDailyCollection.Name = "OptDailyCollection"
        Me.OptDailyCollection.Padding = New System.Windows.Forms.Padding(5)
        Me.OptDailyCollection.Size = New System.Drawing.Size(158, 35)
        Me.OptDailyCollection.TabIndex = 1
        Me.OptDailyCollection.TabStop = True
        Me.OptDailyCollection.Text = "Daily Collection"
        Me.OptDailyCollection.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.optServiceSum)
        Me.TabPage2.Controls.Add(Me.OptDrServicesDetails)
        Me.TabPage2.Controls.Add(Me.OptDrServicesSummary)
        Me.TabPage2.Location = New System.Drawing.Point(4, 36)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(858, 285)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "       OPD Billing           "
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'optServiceSum
        '
        Me.optServiceSum.AutoSize = True
        Me.optServiceSum.Location = New System.Drawing.Point(17, 23)
        Me.optServiceSum.Name = "optServiceSum"
        Me.optServiceSum.Padding = New System.Windows.Forms.Padding(5)
        Me.optServiceSum.Size = New System.Drawing.Size(213, 35)
        Me.optServiceSum.TabIndex = 2
        Me.optServiceSum.TabStop = True
        Me.optServiceSum.Text = "Service Billed Summary"
        Me.optServiceSum.UseVisualStyleBackColor = True
        '
        'OptDrServicesDetails
        '
        Me.OptDrServicesDetails.AutoSize = True
        Me.OptDrServicesDetails.Location = New System.Drawing.Point(17, 105)
        Me.OptDrServicesDetails.Name = "OptDrServicesDetails"
        Me.OptDrServicesDetails.Padding = New System.Windows.Forms.Padding(5)
        Me.OptDrServicesDetails.Size = New System.Drawing.Size(353, 35)
        Me.OptDrServicesDetails.TabIndex = 1
        Me.OptDrServicesDetails.TabStop = True
        Me.OptDrServicesDetails.Text = "Consultant Wise Procedure Done  Details"
        Me.OptDrServicesDetails.UseVisualStyleBackColor = True
        '
        'OptDrServicesSummary
        '
        Me.OptDrServicesSummary.AutoSize = True
        Me.OptDrServicesSummary.Location = New System.Drawing.Point(17, 64)
        Me.OptDrServicesSummary.Name = "OptDrServicesSummary"
        Me.OptDrServicesSummary.Padding = New System.Windows.Forms.Padding(5)
        Me.OptDrServicesSummary.Size = New System.Drawing.Size(373, 35)
        Me.OptDrServicesSummary.TabIndex = 0
        Me.OptDrServicesSummary.TabStop = True
        Me.OptDrServicesSummary.Text = "Consultant Wise Procedure Done  Summary"
        Me.OptDrServicesSummary.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.optDischargedPatient)
        Me.TabPage3.Controls.Add(Me.optAdmittedIPDs)
        Me.TabPage3.Controls.Add(Me.RadioButton1)
        Me.TabPage3.Controls.Add(Me.optIPDBal)
        Me.TabPage3.Font = New System.Drawing.Font("Century Gothic", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage3.Location = New System.Drawing.Point(4, 36)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(858, 285)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "  IPD Reports                "
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(17, 103)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Padding = New System.Windows.Forms.Padding(5)
        Me.RadioButton1.Size = New System.Drawing.Size(145, 36)
        Me.RadioButton1.TabIndex = 2
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "IPD Register"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'optIPDBal
        '
        Me.optIPDBal.AutoSize = True
        Me.optIPDBal.Location = New System.Drawing.Point(17, 145)
        Me.optIPDBal.Name = "optIPDBal"
        Me.optIPDBal.Padding = New System.Windows.Forms.Padding(5)
        Me.optIPDBal.Size = New System.Drawing.Size(216, 36)
        Me.optIPDBal.TabIndex = 1
        Me.optIPDBal.TabStop = True
        Me.optIPDBal.Text = "IPD Balance Report"
        Me.optIPDBal.UseVisualStyleBackColor = True
        '
        'optAdmittedIPDs
        '
        Me.optAdmittedIPDs.AutoSize = True
        Me.optAdmittedIPDs.Location = New System.Drawing.Point(17, 19)
        Me.optAdmittedIPDs.Name = "optAdmittedIPDs"
        Me.optAdmittedIPDs.Padding = New System.Windows.Forms.Padding(5)
        Me.optAdmittedIPDs.Size = New System.Drawing.Size(202, 36)
        Me.optAdmittedIPDs.TabIndex = 3
        Me.optAdmittedIPDs.TabStop = True
        Me.optAdmittedIPDs.Text = "Admitted Patients"
        Me.optAdmittedIPDs.UseVisualStyleBackColor = True
        '
        'optDischargedPatient
        '
        Me.optDischargedPatient.AutoSize = True
        Me.optDischargedPatient.Location = New System.Drawing.Point(17, 61)
        Me.optDischargedPatient.Name = "optDischargedPatient"
        Me.optDischargedPatient.Padding = New System.Windows.Forms.Padding(5)
        Me.optDischargedPatient.Size = New System.Drawing.Size(220, 36)
        Me.optDischargedPatient.TabIndex = 4
        Me.optDischargedPatient.TabStop = True
        Me.optDischargedPatient.Text = "Discharged Patients"
        Me.optDischargedPatient.UseVisualStyleBackColor = True
        '
        'frmHMISReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(955, 546)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmHMISReports"
        Me.Text = "frmHMISReports"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PicFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicClose, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtpkTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpkFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents OptDrServicesDetails As System.Windows.Forms.RadioButton
    Friend WithEvents OptDrServicesSummary As System.Windows.Forms.RadioButton
    Friend WithEvents optIPDBal As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents OptDailyCollection As System.Windows.Forms.RadioButton
    Friend WithEvents optDrWiseRegSumm As System.Windows.Forms.RadioButton
    Friend WithEvents optDrWiseRegdtl As System.Windows.Forms.RadioButton
    Friend WithEvents optAgeWiseReg As System.Windows.Forms.RadioButton
    Friend WithEvents optPanelWiseRegdtl As System.Windows.Forms.RadioButton
    Friend WithEvents optPanelWiseRegSumm As System.Windows.Forms.RadioButton
    Friend WithEvents PicFilter As System.Windows.Forms.PictureBox
    Friend WithEvents PicPrint As System.Windows.Forms.PictureBox
    Friend WithEvents PicClose As System.Windows.Forms.PictureBox
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents optOPD As System.Windows.Forms.RadioButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents OPDIPD As System.Windows.Forms.RadioButton
    Friend WithEvents optServiceSum As System.Windows.Forms.RadioButton
    Friend WithEvents optDischargedPatient As System.Windows.Forms.RadioButton
    Friend WithEvents optAdmittedIPDs As System.Windows.Forms.RadioButton
End Class
