<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmItemGroupAdd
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
        Me.pnlBtmBtn = New System.Windows.Forms.Panel()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdSaveKOT = New System.Windows.Forms.Button()
        Me.txtDisporder = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbCat = New System.Windows.Forms.ComboBox()
        Me.txtItemGroup = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblHdr = New System.Windows.Forms.Label()
        Me.txtRate = New System.Windows.Forms.TextBox()
        Me.pnlBtmBtn.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBtmBtn
        '
        Me.pnlBtmBtn.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.pnlBtmBtn.Controls.Add(Me.cmdClose)
        Me.pnlBtmBtn.Controls.Add(Me.cmdSaveKOT)
        Me.pnlBtmBtn.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBtmBtn.Location = New System.Drawing.Point(0, 364)
        Me.pnlBtmBtn.Name = "pnlBtmBtn"
        Me.pnlBtmBtn.Size = New System.Drawing.Size(315, 49)
        Me.pnlBtmBtn.TabIndex = 61
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.Color.LavenderBlush
        Me.cmdClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdClose.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.cmdClose.Location = New System.Drawing.Point(120, 5)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(96, 32)
        Me.cmdClose.TabIndex = 47
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdSaveKOT
        '
        Me.cmdSaveKOT.BackColor = System.Drawing.Color.White
        Me.cmdSaveKOT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSaveKOT.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveKOT.ForeColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.cmdSaveKOT.Location = New System.Drawing.Point(16, 5)
        Me.cmdSaveKOT.Name = "cmdSaveKOT"
        Me.cmdSaveKOT.Size = New System.Drawing.Size(96, 32)
        Me.cmdSaveKOT.TabIndex = 4
        Me.cmdSaveKOT.Text = "Save"
        Me.cmdSaveKOT.UseVisualStyleBackColor = False
        '
        'txtDisporder
        '
        Me.txtDisporder.BackColor = System.Drawing.Color.PeachPuff
        Me.txtDisporder.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDisporder.Location = New System.Drawing.Point(132, 186)
        Me.txtDisporder.Name = "txtDisporder"
        Me.txtDisporder.Size = New System.Drawing.Size(166, 26)
        Me.txtDisporder.TabIndex = 2
        Me.txtDisporder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(13, 192)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 25)
        Me.Label4.TabIndex = 67
        Me.Label4.Text = "Order"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 25)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Category"
        '
        'cmbCat
        '
        Me.cmbCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbCat.FormattingEnabled = True
        Me.cmbCat.Location = New System.Drawing.Point(132, 140)
        Me.cmbCat.Name = "cmbCat"
        Me.cmbCat.Size = New System.Drawing.Size(166, 26)
        Me.cmbCat.TabIndex = 1
        '
        'txtItemGroup
        '
        Me.txtItemGroup.BackColor = System.Drawing.Color.PeachPuff
        Me.txtItemGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemGroup.Location = New System.Drawing.Point(132, 88)
        Me.txtItemGroup.Name = "txtItemGroup"
        Me.txtItemGroup.Size = New System.Drawing.Size(166, 26)
        Me.txtItemGroup.TabIndex = 0
        Me.txtItemGroup.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 89)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 25)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "Group Name"
        '
        'lblHdr
        '
        Me.lblHdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(31, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.lblHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHdr.Font = New System.Drawing.Font("Bookman Old Style", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHdr.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.lblHdr.Location = New System.Drawing.Point(0, 0)
        Me.lblHdr.Name = "lblHdr"
        Me.lblHdr.Size = New System.Drawing.Size(315, 48)
        Me.lblHdr.TabIndex = 62
        Me.lblHdr.Text = "Items Group"
        Me.lblHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRate
        '
        Me.txtRate.BackColor = System.Drawing.Color.PeachPuff
        Me.txtRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRate.Location = New System.Drawing.Point(117, 186)
        Me.txtRate.Name = "txtRate"
        Me.txtRate.Size = New System.Drawing.Size(217, 26)
        Me.txtRate.TabIndex = 2
        Me.txtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmItemGroupAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(315, 413)
        Me.Controls.Add(Me.txtDisporder)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cmbCat)
        Me.Controls.Add(Me.txtItemGroup)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblHdr)
        Me.Controls.Add(Me.pnlBtmBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmItemGroupAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmItemGroupAdd"
        Me.pnlBtmBtn.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlBtmBtn As System.Windows.Forms.Panel
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdSaveKOT As System.Windows.Forms.Button
    Friend WithEvents txtDisporder As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbCat As System.Windows.Forms.ComboBox
    Friend WithEvents txtItemGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents txtRate As System.Windows.Forms.TextBox

End Class
