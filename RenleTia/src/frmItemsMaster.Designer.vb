<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemsMaster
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
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.pnlBtmBtn = New System.Windows.Forms.Panel()
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbGroup = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbCat = New System.Windows.Forms.ComboBox()
        Me.txtRate = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbUnit = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbGST = New System.Windows.Forms.ComboBox()
        Me.lblItemid = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkBillOnMrp = New System.Windows.Forms.CheckBox()
        Me.chkGstInclusive = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbInUnit = New System.Windows.Forms.ComboBox()
        Me.pnlBtmBtn.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Lucida Sans Typewriter", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(393, 48)
        Me.lblHdr.TabIndex = 27
        Me.lblHdr.Text = "Items Master"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBtmBtn
        '
        Me.pnlBtmBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.pnlBtmBtn.Controls.Add(Me.cmdSave)
        Me.pnlBtmBtn.Controls.Add(Me.cmdClose)
        Me.pnlBtmBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBtmBtn.Location = New System.Drawing.Point(0, 482)
        Me.pnlBtmBtn.Name = "pnlBtmBtn"
        Me.pnlBtmBtn.Size = New System.Drawing.Size(393, 44)
        Me.pnlBtmBtn.TabIndex = 49
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.Color.LavenderBlush
        Me.cmdSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSave.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.cmdSave.Location = New System.Drawing.Point(25, 7)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 32)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.White
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Segoe UI Semibold", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.cmdClose.Location = New System.Drawing.Point(140, 7)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(96, 32)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'txtItemName
        '
        Me.txtItemName.BackColor = System.Drawing.Color.PeachPuff
        Me.txtItemName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtItemName.Location = New System.Drawing.Point(161, 82)
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.Size = New System.Drawing.Size(213, 25)
        Me.txtItemName.TabIndex = 0
        Me.txtItemName.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label1.Location = New System.Drawing.Point(21, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 25)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Item Name"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(21, 131)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 25)
        Me.Label2.TabIndex = 53
        Me.Label2.Text = "Item Group"
        '
        'cmbGroup
        '
        Me.cmbGroup.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbGroup.FormattingEnabled = True
        Me.cmbGroup.Location = New System.Drawing.Point(161, 126)
        Me.cmbGroup.Name = "cmbGroup"
        Me.cmbGroup.Size = New System.Drawing.Size(213, 25)
        Me.cmbGroup.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label3.Location = New System.Drawing.Point(21, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(113, 25)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Category"
        '
        'cmbCat
        '
        Me.cmbCat.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbCat.FormattingEnabled = True
        Me.cmbCat.Location = New System.Drawing.Point(161, 173)
        Me.cmbCat.Name = "cmbCat"
        Me.cmbCat.Size = New System.Drawing.Size(213, 25)
        Me.cmbCat.TabIndex = 2
        '
        'txtRate
        '
        Me.txtRate.BackColor = System.Drawing.Color.PeachPuff
        Me.txtRate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtRate.Location = New System.Drawing.Point(161, 219)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(213, 25)
        Me.txtRate.TabIndex = 3
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label4.Location = New System.Drawing.Point(21, 220)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 25)
        Me.Label4.TabIndex = 56
        Me.Label4.Text = "Item Rate"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label5.Location = New System.Drawing.Point(21, 265)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 25)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Sale Unit"
        '
        'cmbUnit
        '
        Me.cmbUnit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbUnit.FormattingEnabled = True
        Me.cmbUnit.Location = New System.Drawing.Point(161, 265)
        Me.cmbUnit.Name = "cmbUnit"
        Me.cmbUnit.Size = New System.Drawing.Size(213, 25)
        Me.cmbUnit.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label6.Location = New System.Drawing.Point(21, 360)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 25)
        Me.Label6.TabIndex = 61
        Me.Label6.Text = "GST"
        '
        'cmbGST
        '
        Me.cmbGST.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbGST.FormattingEnabled = True
        Me.cmbGST.Location = New System.Drawing.Point(161, 356)
        Me.cmbGST.Name = "cmbGST"
        Me.cmbGST.Size = New System.Drawing.Size(213, 25)
        Me.cmbGST.TabIndex = 6
        '
        'lblItemid
        '
        Me.lblItemid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemid.Location = New System.Drawing.Point(21, 417)
        Me.lblItemid.Name = "lblItemid"
        Me.lblItemid.Size = New System.Drawing.Size(113, 25)
        Me.lblItemid.TabIndex = 62
        Me.lblItemid.Text = "GST"
        Me.lblItemid.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkBillOnMrp)
        Me.GroupBox1.Controls.Add(Me.chkGstInclusive)
        Me.GroupBox1.Location = New System.Drawing.Point(24, 408)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(350, 57)
        Me.GroupBox1.TabIndex = 64
        Me.GroupBox1.TabStop = False
        '
        'chkBillOnMrp
        '
        Me.chkBillOnMrp.AutoSize = True
        Me.chkBillOnMrp.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBillOnMrp.Location = New System.Drawing.Point(227, 19)
        Me.chkBillOnMrp.Name = "chkBillOnMrp"
        Me.chkBillOnMrp.Size = New System.Drawing.Size(98, 23)
        Me.chkBillOnMrp.TabIndex = 8
        Me.chkBillOnMrp.Text = "Bill on MRP"
        Me.chkBillOnMrp.UseVisualStyleBackColor = True
        '
        'chkGstInclusive
        '
        Me.chkGstInclusive.AutoSize = True
        Me.chkGstInclusive.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGstInclusive.Location = New System.Drawing.Point(29, 19)
        Me.chkGstInclusive.Name = "chkGstInclusive"
        Me.chkGstInclusive.Size = New System.Drawing.Size(183, 23)
        Me.chkGstInclusive.TabIndex = 7
        Me.chkGstInclusive.Text = "Rates are inclusive of GST"
        Me.chkGstInclusive.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(21, 310)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 25)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Purchase Unit"
        '
        'cmbInUnit
        '
        Me.cmbInUnit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.cmbInUnit.FormattingEnabled = True
        Me.cmbInUnit.Location = New System.Drawing.Point(161, 310)
        Me.cmbInUnit.Name = "cmbInUnit"
        Me.cmbInUnit.Size = New System.Drawing.Size(213, 25)
        Me.cmbInUnit.TabIndex = 5
        '
        'frmItemsMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(393, 526)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbInUnit)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblItemid)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbGST)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbUnit)
        Me.Controls.Add(Me.txtRate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbCat)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbGroup)
        Me.Controls.Add(Me.txtItemName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pnlBtmBtn)
        Me.Controls.Add(Me.lblHdr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.Name = "frmItemsMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmItemsMaster"
        Me.pnlBtmBtn.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents pnlBtmBtn As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents txtItemName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbCat As System.Windows.Forms.ComboBox
    Friend WithEvents txtRate As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbUnit As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbGST As System.Windows.Forms.ComboBox
    Friend WithEvents lblItemid As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkBillOnMrp As System.Windows.Forms.CheckBox
    Friend WithEvents chkGstInclusive As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbInUnit As System.Windows.Forms.ComboBox
End Class
