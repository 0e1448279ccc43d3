Namespace ELMEVEX
Partial Class MaterialDetailDS
End Class
End Namespace
