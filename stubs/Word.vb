' Stand-in for Word as CreateObject("Word.Application") reaches it (there is no COM here; Mono's
' CreateObject makes the class with this ProgId): the documents it is told to open are shown with
' xdg-open once Visible is set, where there is one; without it they are only kept.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word
    <ProgId("Word.Application")>
    Public Class Application
        Public ReadOnly Property Documents As New Documents()
        Private _visible As Boolean
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then
                    For Each f In Documents.Files
                        Try
                            Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo("xdg-open", """" & f & """") With {.UseShellExecute = False})
                        Catch ex As ComponentModel.Win32Exception
                            ' No desktop opener on this machine.
                        End Try
                    Next
                End If
            End Set
        End Property
        ' The documents are already in front when shown; nothing else to bring forward.
        Public Sub AppActivate(Title As Object)
        End Sub
    End Class

    Public Class Documents
        Friend ReadOnly Files As New List(Of String)
        Public Function Open(FileName As String) As String
            If Not File.Exists(FileName) Then Throw New FileNotFoundException("Word cannot find the file.", FileName)
            Files.Add(FileName)
            Return FileName
        End Function
    End Class
End Namespace
