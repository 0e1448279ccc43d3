Namespace ELMEVEX
''' <summary>
''' Account Book: the cash or bank book of a ledger of the cash and bank groups, its postings between two dates with
''' the opening and running balance — the Ledger Report screen with the ledger help kept to those groups.
''' </summary>
Public Class AccountsBookReport
    Inherits LedgerReport

    Public Sub New()
        MyBase.New()
        LedgerCond = " and (G.GroupName like '%Cash%' or G.GroupName like '%Bank%')"
        Name = "AccountsBookReport"
        Text = "Account Book"
        LabelCaption.Text = "Account Book (Cash / Bank)"
    End Sub
End Class
End Namespace
