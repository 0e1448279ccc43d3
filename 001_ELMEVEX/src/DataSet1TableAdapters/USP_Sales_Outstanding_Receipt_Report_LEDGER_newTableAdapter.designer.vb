Namespace ELMEVEX.DataSet1TableAdapters

    Public Class USP_Sales_Outstanding_Receipt_Report_LEDGER_newTableAdapter

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New
        End Sub
    End Class

End Namespace
