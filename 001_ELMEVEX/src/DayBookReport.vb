Namespace ELMEVEX
''' <summary>
''' Day Book: every posting of every ledger between two dates (USP_DayBook_Report) — the Ledger Report screen
''' without the ledger pick.
''' </summary>
Public Class DayBookReport
    Inherits LedgerReport

    Public Sub New()
        MyBase.New()
        ProcName = "USP_DayBook_Report"
        Name = "DayBookReport"
        Text = "Day Book"
        LabelCaption.Text = "Day Book"
        LabelLedger.Visible = False
        TextBoxLedger.Visible = False
    End Sub
End Class
End Namespace
