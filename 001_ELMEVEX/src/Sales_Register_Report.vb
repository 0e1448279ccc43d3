Namespace ELMEVEX
Partial Class Sales_Register_Report
End Class
End Namespace
