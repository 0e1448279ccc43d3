Imports System.Drawing.Printing

Namespace ELMEVEX
Partial Public Class FormContra
#Region "Variable Declarations "
    Dim Optype As String
    ''' <summary>
    ''' These three flags start as empty strings, not Nothing.
    ''' </summary>
    Dim WithDcRate As String = ""      'WHETHER DC RATE ENABLE OR NOT
    Dim DirectPrint As String = ""
    Dim Signature As String = ""
    Dim ReceiptType As String
    Dim Talt As Integer
    Dim Voc_Id As Long = 0


    ''' <summary>
    ''' Column positions run from 1 to 5 in the order declared, so adding or reordering a column
    ''' means renumbering every constant after it.
    ''' </summary>
    Const COLSel = 1
    Const COLLedger = 2
    Const COLCurrentBal = 3
    Const COLParticular = 4
    Const COLAmount = 5

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

End Class

End Namespace
