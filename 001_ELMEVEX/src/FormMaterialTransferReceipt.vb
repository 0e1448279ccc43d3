' Partial Windows Forms class holding a form's setup: the constructor builds controls through
' InitializeComponent, Dispose releases the component container, and fields keep option strings,
' counters, two data tables and fixed grid column positions for stock, transfer, receive and
' serial data.
Namespace ELMEVEX
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FormMaterialTransferReceipt
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button

    Dim Optype As String
    Dim BoolCaption As Boolean = False
    Dim WithDcRate As String
    Dim DirectPrint As String
    Dim Signature As String
    Dim DCType As String
    Dim ExceedDays As Int32
    Dim WithInv As String
    Dim Talt As Int32
    Dim grdAlt As Int32
    Dim NoOfCopys As Int32
    Dim SalesBillRateDetails As String
    Dim WithODC As String
    Dim PastDate As String
    Dim DCNoManual As String
    Dim Cus_Sales_Req As String
    Dim DCAddRows As String
    Dim LastDcno As Int32
    Dim DCNewFormat_Required As String
    Dim DCNo As Integer = 0
    Dim CenterHeader As String
    ''' <summary>
    ''' Both tables exist from construction, so later code can add rows or columns without a null
    ''' check.
    ''' </summary>
    Dim serialdeletedt As New DataTable
    Dim serialdt As New DataTable
    ''' <summary>
    ''' Column positions run from 1 to 19 with no gaps; any grid code indexing by these must change
    ''' with them.
    ''' </summary>
    Private Const COLSel As Integer = 1
    Private Const COLCategory As Integer = 2
    Private Const COLItemCode As Integer = 3
    Private Const COLProduct As Integer = 4
    Private Const COLAct_Unit As Integer = 5
    Private Const COLUnit As Integer = 6
    Private Const COLSecUnit As Integer = 7
    Private Const COLActStockQty As Integer = 8
    Private Const COLPriStockQty As Integer = 9
    Private Const COLStockQty As Integer = 10
    Private Const COLActTransQty As Integer = 11
    Private Const COLPriTransQty As Integer = 12
    Private Const COLTransQty As Integer = 13
    Private Const COLActReceiveQty As Integer = 14
    Private Const COLPriReceiveQty As Integer = 15
    Private Const COLReceiveQty As Integer = 16
    Private Const COLQtyMismatch As Integer = 17
    Private Const COLRemarks As Integer = 18
    Private Const COLSerial As Integer = 19

    ''' <summary>
    ''' This second set restarts at 1 and overlaps the first, so it describes a separate grid.
    ''' </summary>
    Private Const COLSel_serial As Integer = 1
    Private Const COLSerial_issuetodep As Integer = 2
    Private Const COLSerial_Date As Integer = 3
    Private Const COLExpiry_Date As Integer = 4

    ''' <summary>
    ''' InitializeComponent has to run before any control on the form is touched.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally guarantees the base Dispose runs even if releasing the components throws.
        Try
            ' Components are only released on explicit disposal, and components is checked because
            ' it may never have been assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
