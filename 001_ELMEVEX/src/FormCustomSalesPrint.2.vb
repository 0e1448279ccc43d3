' Declares five auto-implemented public string properties on this partial form class; each holds
' Nothing until some code assigns it.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Namespace ELMEVEX
Partial Public Class FormCustomSalesPrint
    Inherits System.Windows.Forms.Form

    Public Property Tomail As String
    Public Property Subjectmail As String
    Public Property Ccmail As String
    Public Property BranchName As String
    Public Property MailSubject As String

End Class
End Namespace
