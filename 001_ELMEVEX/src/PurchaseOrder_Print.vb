Namespace ELMEVEX
Partial Class PurchaseOrder_Print
End Class
End Namespace
