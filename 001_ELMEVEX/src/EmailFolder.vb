' Holds two private application-relative folder paths, each ending in a slash.
Namespace ELMEVEX
Public Class EmailFolder
    Private ServerTransientStorage As String = "~/TransientStorage/"
    Private Server_AnexureFilesUpload As String = "~/FileUpload/Files/"
End Class
End Namespace
