' Stand-in for the outside GST services the client calls over HTTP (the e-invoice and e-way bill portal, GSTIN and
' HSN checks, the GST export API): their URLs (settings, TblApiConfig rows) point at this host as
' http://localhost:1133/portal/<service>/..., and each service is a Shared function of this class named <service>,
' written in a piece of its own, that answers from the request it gets.
Imports System.IO
Imports System.Net
Imports System.Reflection

Partial Class Portal
    Shared Function Serves(request As HttpListenerRequest) As Boolean
        Return request.Url.Segments.Length > 2 AndAlso request.Url.Segments(1).Equals("portal/", StringComparison.OrdinalIgnoreCase)
    End Function

    ' The service's function gets the request and its body text, and gives the answer's text.
    Shared Function Answer(request As HttpListenerRequest) As String
        Dim body = New StreamReader(request.InputStream, request.ContentEncoding).ReadToEnd()
        Dim service = request.Url.Segments(2).TrimEnd("/"c)
        Dim f = GetType(Portal).GetMethod(service, BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.IgnoreCase)
        If f Is Nothing Then Throw New InvalidOperationException("No service " & service)
        Console.Error.WriteLine("portal " & request.HttpMethod & " " & request.Url.PathAndQuery)
        Return CStr(f.Invoke(Nothing, {request, body}))
    End Function
End Class
