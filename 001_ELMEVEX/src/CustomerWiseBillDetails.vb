Namespace ELMEVEX
Partial Class CustomerWiseBillDetails
    Partial Public Class USP_BillWise_ItemDetailsDataTable

    End Class
End Class
End Namespace
