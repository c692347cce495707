' Declares a Windows Forms window for an IPD lab report and the state it keeps between method
' calls. The state covers running quantity, amount, discount and GST totals, patient, doctor,
' panel, insurance and department details, invoice and payment identifiers, and MySQL data-access
' objects. The constructor builds the controls, and Dispose releases the component container
' before the base form.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmIPDLabReport
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' The component container is disposed only when disposing is True, so a
            ' finalizer-driven call leaves managed objects alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers attach to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents txtPaid As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtDiscount and txtServiceTotal are declared as Labels, so they show text but cannot be
    ''' edited.
    ''' </summary>
    Friend WithEvents txtDiscount As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtServiceTotal As System.Windows.Forms.Label
    Friend WithEvents lblHdr As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents pnlBtmBtn As System.Windows.Forms.Panel
    Friend WithEvents lblNetAmt As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Running totals start at zero.
    ''' </summary>
    Dim lListQtyTotal As Integer = 0
    Dim lListAmtTotal As Double = 0
    Dim lTotalQtyRate, lDiscTotal, lSubTotal, lTotalGSTAmt As Double
    Dim lRndOff As Double
    ''' <summary>
    ''' With no As clause, this field is typed Object.
    ''' </summary>
    Dim lTotalNetAmount
    Dim ltmpButtonWidth, lNextPostion As Long
    Dim lRowCntr As Long = 0
    ''' <summary>
    ''' Public fields like Id, Mode, lInvoiceID and lPatientID can be read or set from outside the
    ''' form.
    ''' </summary>
    Public Id As Long
    Public Mode As Short
    Dim lKotNo As Long
    Dim lSrNo As Integer = 1
    ''' <summary>
    ''' These constants are fixed zero-based column positions from 0 to 9, so code that uses them
    ''' must match that column order.
    ''' </summary>
    Const Col_srno = 0
    Const Col_GroupName = 1
    Const Col_HeadName = 2
    Const Col_HeadUnit = 3
    Const Col_HeadActValues = 4
    Const Col_HeadNormalLB = 5
    Const Col_HeadID = 6
    Const Col_HeadNormalUB = 7
    Const Col_UnitID = 8
    Const Col_HeadNormalText = 9
    Dim lAmt, lDiscAmt, lBasicAmt, lNetAmt As Double
    Dim i As Integer
    Dim lKOTDtTime As Date
    Dim lKOTTime As String
    Public lInvoiceID As Long
    Dim lInvTime As String
    Dim lInvoiceNo As Long
    ''' <summary>
    ''' One connection, adapter and command are kept as fields and shared by the class's methods.
    ''' </summary>
    Dim sqlcon As MySqlConnection
    Dim adp As MySqlDataAdapter
    Dim cmd As MySqlCommand
    Dim lGSTAmt, lGSTPer As Double
    Dim lSGSTPER, LSGSTAMT As Double
    Dim lCgstPer, lCgstAmt As Double
    Dim lProductStr As String
    Dim lItemRate As Double
    Dim lOrigionalItemName As String
    Dim lPaymentNo As Long
    Public lLABOPDID As Long
    Dim lLABOPDNO As Long
    Dim lLABOPDSRNO As String
    Dim OPDTag As String
    Dim lPatientName, lGName As String
    Dim lDrId As Long
    Dim ldrName As String
    Dim lPanelID As Long
    Dim lPanelName As String
    Dim lInsuranceID As Long
    Dim lInsuranceName As String
    Dim lOpdtypeId As Long
    Dim lOPtype, lPatientAddress As String
    Dim lPatientAgeYrs, lPatientAgeMnth, lPatientAgeDays As Long
    Dim lDeptId As Long
    Dim lDeptName As String
    Dim lServiceId As Long
    Dim lPackageId As Long
    Public lPatientID As Long
    Public lPaymentID As Long
    Public lRegId As Long
    Public lSex As String

    ''' <summary>
    ''' InitializeComponent must run first so that the controls exist before any other code uses
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
