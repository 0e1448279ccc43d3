Option Strict Off
Imports System.Data.SqlClient
Imports BL
Imports DL
Imports System.Drawing.Printing

Namespace ELMEVEX
Partial Public Class SalesEwayGenerateReport
    Public DbParameter As SqlParameter
    Dim StrCond As String
    Dim companyAddress As String
    Dim TAX1, TAX2 As Decimal
    Dim DCType As String
    Dim WithODC As String
    Public ordercode As String
    Dim Salesbillidnew As Long
    Public BillNotag As Integer = 0
    ''' <summary>
    ''' Invoice listing column indices, numbered 1 to 18 with no gaps; inserting a column means
    ''' renumbering every later constant.
    ''' </summary>
    Private Const COLSONO As Integer = 1
    Private Const COLSODATE As Integer = 2
    Private Const COLCustomer As Integer = 3
    Private Const COLCustomerPORef As Integer = 4
    Private Const COLCustomerPODate As Integer = 5
    Private Const COLTotalAmt As Integer = 6
    Private Const COLDisc As Integer = 7
    Private Const COLCGST As Integer = 8
    Private Const COLSGST As Integer = 9
    Private Const COLIGST As Integer = 10
    Private Const COLCESS As Integer = 11
    Private Const COLNET As Integer = 12
    Private Const COLSEL As Integer = 13
    Private Const ColEinv As Integer = 14
    Private Const ColEwayNo As Integer = 15
    Private Const ColCancelledDate As Integer = 16
    Private Const ColCancelledTime As Integer = 17
    Private Const ColCancelledBy As Integer = 18

    ''' <summary>
    ''' This set restarts at 1, so COLDCNO equals COLSONO; using a constant from the wrong set
    ''' addresses an unrelated column.
    ''' </summary>
    Private Const COLDCNO As Integer = 1
    Private Const COLDCDATE As Integer = 2
    Private Const COLDCCUSTOMER As Integer = 3
    Private Const COLDCVALUE As Integer = 4
    Dim Etype As String

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
End Namespace
