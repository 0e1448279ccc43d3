Namespace ELMEVEX
Partial Class CustomerAccountsDS

End Class
End Namespace
