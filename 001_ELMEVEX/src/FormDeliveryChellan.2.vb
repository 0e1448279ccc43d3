' Keeps the delivery challan form's per-instance state in fields, and builds and tears down the
' form: the constructor creates the designer controls, and Dispose releases the designer component
' container before the base form cleans up.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports BarcodeLib.Barcode



Namespace ELMEVEX
Partial Public Class FormDeliveryChellan
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim BoolCaption As Boolean = False
    ''' <summary>
    ''' Each of these three tables starts empty, with no columns or rows.
    ''' </summary>
    Private serialdt As New DataTable
    Private serialdeletedt As New DataTable
    Private StockDt As New DataTable
    Dim ExpiryDate As String = ""
    Dim AvailLimit As Double = 0
    Dim CreditLimit As Double = 0
    Dim SplUser As String = "N"
    Dim BAdd1 As String = ""
    Dim BAdd2 As String = ""
    Dim BCity As String = ""
    Private month As Integer = 0
    Dim DateCal As String = ""
    Private GetFromQuatation As String = ""
    Private AddressReq As String = "N"
    Private Voc_Id As Int64 = 0
    Dim BillNo As Integer = 0
    Public BillNotag As Integer = 0
    Dim Dc_Row_Rest As Integer = 0
    Private RepeatProduct As Boolean = False
    Private getId As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are only released on an explicit Dispose call, and only when the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
