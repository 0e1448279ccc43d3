Namespace ELMEVEX
Partial Class Sales_OutstandingReceipts_Report

    Partial Public Class USP_Sales_Outstanding_Receipt_ReportRow

    End Class

End Class
End Namespace
