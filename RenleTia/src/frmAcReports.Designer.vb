<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAcReports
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
        Me.OptReport = New System.Windows.Forms.RadioButton()
        Me.OptDayBook = New System.Windows.Forms.RadioButton()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdclose = New System.Windows.Forms.Button()
        Me.OPTFD = New System.Windows.Forms.RadioButton()
        Me.optBank = New System.Windows.Forms.RadioButton()
        Me.optJV = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dtpkTo = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dtpkFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbBank = New System.Windows.Forms.ComboBox()
        Me.chk2Page = New System.Windows.Forms.CheckBox()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptReport
        '
        Me.OptReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptReport.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptReport.Location = New System.Drawing.Point(22, 119)
        Me.OptReport.Name = "OptReport"
        Me.OptReport.Size = New System.Drawing.Size(141, 31)
        Me.OptReport.TabIndex = 1
        Me.OptReport.TabStop = True
        Me.OptReport.Text = "Saving A/c"
        Me.OptReport.UseVisualStyleBackColor = True
        '
        'OptDayBook
        '
        Me.OptDayBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OptDayBook.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OptDayBook.Location = New System.Drawing.Point(22, 162)
        Me.OptDayBook.Name = "OptDayBook"
        Me.OptDayBook.Size = New System.Drawing.Size(103, 23)
        Me.OptDayBook.TabIndex = 2
        Me.OptDayBook.TabStop = True
        Me.OptDayBook.Text = "Cash Book"
        Me.OptDayBook.UseVisualStyleBackColor = True
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(592, 48)
        Me.lblHdr.TabIndex = 83
        Me.lblHdr.Text = "Account Reports"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label3.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label3.Location = New System.Drawing.Point(0, 278)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(592, 48)
        Me.Label3.TabIndex = 91
        Me.Label3.Text = " "
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label2.Location = New System.Drawing.Point(0, 326)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(592, 10)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = " "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.White
        Me.cmdOK.Location = New System.Drawing.Point(359, 291)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(112, 32)
        Me.cmdOK.TabIndex = 99
        Me.cmdOK.Text = "Preview"
        Me.cmdOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdclose
        '
        Me.cmdclose.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(141, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.cmdclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdclose.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdclose.ForeColor = System.Drawing.Color.White
        Me.cmdclose.Location = New System.Drawing.Point(225, 291)
        Me.cmdclose.Name = "cmdclose"
        Me.cmdclose.Size = New System.Drawing.Size(112, 32)
        Me.cmdclose.TabIndex = 100
        Me.cmdclose.Text = "Close"
        Me.cmdclose.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.cmdclose.UseVisualStyleBackColor = False
        '
        'OPTFD
        '
        Me.OPTFD.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OPTFD.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPTFD.Location = New System.Drawing.Point(319, 101)
        Me.OPTFD.Name = "OPTFD"
        Me.OPTFD.Size = New System.Drawing.Size(103, 23)
        Me.OPTFD.TabIndex = 101
        Me.OPTFD.TabStop = True
        Me.OPTFD.Text = "Print FD"
        Me.OPTFD.UseVisualStyleBackColor = True
        Me.OPTFD.Visible = False
        '
        'optBank
        '
        Me.optBank.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optBank.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBank.Location = New System.Drawing.Point(22, 197)
        Me.optBank.Name = "optBank"
        Me.optBank.Size = New System.Drawing.Size(103, 23)
        Me.optBank.TabIndex = 102
        Me.optBank.TabStop = True
        Me.optBank.Text = "Bank Book"
        Me.optBank.UseVisualStyleBackColor = True
        '
        'optJV
        '
        Me.optJV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.optJV.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optJV.Location = New System.Drawing.Point(22, 232)
        Me.optJV.Name = "optJV"
        Me.optJV.Size = New System.Drawing.Size(141, 23)
        Me.optJV.TabIndex = 103
        Me.optJV.TabStop = True
        Me.optJV.Text = "Journal Day Book"
        Me.optJV.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RadioButton2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(477, 101)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(103, 23)
        Me.RadioButton2.TabIndex = 104
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Print RD"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkSeaGreen
        Me.Panel1.Controls.Add(Me.dtpkTo)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dtpkFrom)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(592, 47)
        Me.Panel1.TabIndex = 119
        '
        'dtpkTo
        '
        Me.dtpkTo.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkTo.CustomFormat = "dd/MM/yyyy"
        Me.dtpkTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkTo.Location = New System.Drawing.Point(326, 13)
        Me.dtpkTo.Name = "dtpkTo"
        Me.dtpkTo.Size = New System.Drawing.Size(96, 26)
        Me.dtpkTo.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(239, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 20)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "To Date"
        '
        'dtpkFrom
        '
        Me.dtpkFrom.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpkFrom.CustomFormat = "dd/MM/yyyy"
        Me.dtpkFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpkFrom.Location = New System.Drawing.Point(127, 13)
        Me.dtpkFrom.Name = "dtpkFrom"
        Me.dtpkFrom.Size = New System.Drawing.Size(96, 26)
        Me.dtpkFrom.TabIndex = 12
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(18, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(84, 20)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "From Date"
        '
        'cmbBank
        '
        Me.cmbBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBank.FormattingEnabled = True
        Me.cmbBank.Items.AddRange(New Object() {"D", "C"})
        Me.cmbBank.Location = New System.Drawing.Point(270, 195)
        Me.cmbBank.Name = "cmbBank"
        Me.cmbBank.Size = New System.Drawing.Size(234, 24)
        Me.cmbBank.TabIndex = 123
        Me.cmbBank.Visible = False
        '
        'chk2Page
        '
        Me.chk2Page.Font = New System.Drawing.Font("Century Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk2Page.ForeColor = System.Drawing.Color.Crimson
        Me.chk2Page.Location = New System.Drawing.Point(393, 233)
        Me.chk2Page.Name = "chk2Page"
        Me.chk2Page.Size = New System.Drawing.Size(178, 33)
        Me.chk2Page.TabIndex = 124
        Me.chk2Page.Text = "2 Page Day Book"
        Me.chk2Page.UseVisualStyleBackColor = True
        '
        'frmAcReports
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(592, 336)
        Me.Controls.Add(Me.chk2Page)
        Me.Controls.Add(Me.cmbBank)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.optJV)
        Me.Controls.Add(Me.optBank)
        Me.Controls.Add(Me.OPTFD)
        Me.Controls.Add(Me.cmdclose)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblHdr)
        Me.Controls.Add(Me.OptDayBook)
        Me.Controls.Add(Me.OptReport)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmAcReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmAcReports"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OptReport As System.Windows.Forms.RadioButton
    Friend WithEvents OptDayBook As System.Windows.Forms.RadioButton
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdclose As System.Windows.Forms.Button
    Friend WithEvents OPTFD As System.Windows.Forms.RadioButton
    Friend WithEvents optBank As System.Windows.Forms.RadioButton
    Friend WithEvents optJV As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtpkTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpkFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbBank As System.Windows.Forms.ComboBox
    Friend WithEvents chk2Page As System.Windows.Forms.CheckBox
End Class
