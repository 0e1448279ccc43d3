Namespace ELMEVEX
Partial Class PurchaseRegisterPrint
    Partial Class USP_Purchase_Register_RdlcReportDataTable

    End Class

End Class
End Namespace
