' Defines the Windows Forms class, a partial class marked as designer-generated, that holds its
' child controls and the numeric, text and database-object fields the form's logic works with. The
' WithEvents control fields start as Nothing and are filled in when the constructor calls
' InitializeComponent. Dispose releases the components container before handing off to the base
' Form. The remaining fields form shared per-instance state: running totals, identifiers, patient
' details, and a fixed set of column-index constants.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOPDLabReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for non-control components; it stays Nothing unless something creates it, which is
    ''' why Dispose checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base Form still disposes its controls and window handle
        ' even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so other managed objects
            ' are left alone; AndAlso skips the Nothing check in that case.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs on both the True and False paths, so the Form's own cleanup happens exactly
            ' once per Dispose call.
            MyBase.Dispose(disposing)
        End Try
    End Sub
    ''' <summary>
    ''' Because these are WithEvents fields, assigning a new control to one automatically moves any
    ''' Handles-clause handlers from the old object to the new one.
    ''' </summary>
    Friend WithEvents cmdAddtoGrid As System.Windows.Forms.Button
    Friend WithEvents pnlBtmBtn As System.Windows.Forms.Panel
    Friend WithEvents lblReturn As System.Windows.Forms.Label
    Friend WithEvents lblBillBalance As System.Windows.Forms.Label
    Friend WithEvents txtPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDiscount As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtServiceTotal As System.Windows.Forms.Label
    Friend WithEvents lblNetAmt As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents txtPytPaidAmt As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents dtpkOPTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtGrdPytTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents dtpkOPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMobile As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPatientID As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtOcuupation As System.Windows.Forms.TextBox
    Friend WithEvents txtGName As System.Windows.Forms.TextBox
    Friend WithEvents cmbGradian As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents dtpkDob As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtAgeD As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAgeM As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbSex As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents tcPreFix As System.Windows.Forms.ComboBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtAgeY As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtAdd As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDept As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents PicAddInterpretation As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtInterpret As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tgInterpretations As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtPrecautions As System.Windows.Forms.TextBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents tgPrecautions As System.Windows.Forms.DataGridView
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents txtRemarks As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label

#Region "Variables"
    ''' <summary>
    ''' Class-level Dim fields are Private; numeric ones start at zero, Strings and object
    ''' references at Nothing, so a String field is not an empty string until something sets it.
    ''' </summary>
    Dim lListQtyTotal As Integer = 0
    Dim lListAmtTotal As Double = 0
    Dim lTotalQtyRate As Double
    Dim lDiscTotal As Double
    Dim lSubTotal As Double
    Dim lTotalGSTAmt As Double
    Dim lRndOff As Double
    ''' <summary>
    ''' Declared with no As clause, so it is typed Object; arithmetic or comparisons on it are
    ''' resolved at run time instead of compile time.
    ''' </summary>
    Dim lTotalNetAmount
    Dim ltmpButtonWidth As Long
    Dim lNextPostion As Long
    Dim lRowCntr As Long = 0
    ''' <summary>
    ''' Id, Mode and the other Public fields below can be read and set on a form instance from other
    ''' classes, unlike the Private Dim fields around them.
    ''' </summary>
    Public Id As Long
    Public Mode As Short
    Dim lKotNo As Long
    Dim lSrNo As Integer = 1
    ''' <summary>
    ''' Column positions run from 0 to 9; code that indexes grid cells with these only works if the
    ''' grid's columns are in this exact order.
    ''' </summary>
    Const Col_srno As Integer = 0
    Const Col_GroupName As Integer = 1
    Const Col_HeadName As Integer = 2
    Const Col_HeadUnit As Integer = 3
    Const Col_HeadActValues As Integer = 4
    Const Col_HeadNormalLB As Integer = 5
    Const Col_HeadID As Integer = 6
    ''' <summary>
    ''' The numbering does not follow meaning: Col_HeadID (6) sits between the lower bound (5) and
    ''' this upper bound (7), and the normal-range text is last at 9.
    ''' </summary>
    Const Col_HeadNormalUB As Integer = 7
    Const Col_UnitID As Integer = 8
    Const Col_HeadNormalText As Integer = 9
    Dim lAmt As Double
    Dim lDiscAmt As Double
    Dim lBasicAmt As Double
    Dim lNetAmt As Double
    ''' <summary>
    ''' A loop counter stored at class level, so its value is shared by every method of the instance
    ''' rather than being local to one.
    ''' </summary>
    Dim i As Integer
    Dim lKOTDtTime As Date
    Dim lKOTTime As String
    Public lInvoiceID As Long
    Dim lInvTime As String
    Dim lInvoiceNo As Long
    ''' <summary>
    ''' Connection, adapter and command start as Nothing; each must be created before it can be
    ''' used.
    ''' </summary>
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter
    Dim cmd As MySqlCommand
    Dim lGSTAmt As Double
    Dim lGSTPer As Double
    Dim lSGSTPER As Double
    Dim LSGSTAMT As Double
    Dim lCgstPer As Double
    Dim lCgstAmt As Double
    Dim lProductStr As String
    Dim lItemRate As Double
    Dim lOrigionalItemName As String

    Dim lPaymentID As Long
    Dim lPaymentNo As Long
    Public lPatientID As Long
    Public lRegId As Long
    Public lSex As String

    Public lLABOPDID As Long
    Dim lLABOPDNO As Long
    Dim lLABOPDSRNO As String
    Dim OPDTag As String

    Dim lPatientName As String
    Dim lGName As String
    Dim lDrId As Long
    Dim ldrName As String
    Dim lPanelID As Long
    Dim lPanelName As String
    Dim lInsuranceID As Long
    Dim lInsuranceName As String
    Dim lOpdtypeId As Long
    Dim lOPtype As String
    Dim lPatientAddress As String
    Dim lPatientAgeYrs As Long
    Dim lPatientAgeMnth As Long
    Dim lPatientAgeDays As Long
    Dim lDeptId As Long
    Dim lDeptName As String
    Dim lServiceId As Long
    Dim lPackageId As Long
#End Region

    ''' <summary>
    ''' InitializeComponent must run first because the WithEvents control fields are Nothing until
    ''' it assigns them; any setup added here belongs after that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
