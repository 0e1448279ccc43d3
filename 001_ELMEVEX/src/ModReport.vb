' Holds report state: a name, a C:\ starting folder and an image-carrying structure.
Namespace ELMEVEX
Module ModReport
    Private RptName As String
    Public Structure digit
        Public column As Integer
        Public ak As Integer
        Public TempImg As Image
    End Structure
    Private InitialDir As String = "C:\"
    Private TempImg As Image
End Module
End Namespace
