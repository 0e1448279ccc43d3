' Stand-in for the HSN service that the client's settings hsnurl1 and hsnurl2 point at
' (http://localhost:1133/portal/Hsn/getHSNVAL?FromDate= and .../GetHSNdata?FromDate=): it answers from its own HSN list,
' the table HSN_Service_List. FromDate is a day as yyyymmdd (anything else, such as the '' the client sends when it has
' imported nothing, means from the start); the rows newer than it are those created on a later day.
' getHSNVAL answers {"StatusCode":200,...} when there are such rows, else 204; GetHSNdata answers the same StatusCode
' and the rows, oldest first, as "Data": [{"HSNCode", "Description", "createdDate"}].
Imports System.Data
Imports System.Net
Imports System.Text.Json
Imports System.Text.RegularExpressions

Partial Class Portal
    Shared Function Hsn(request As HttpListenerRequest, body As String) As String
        Dim fromDate = If(request.QueryString("FromDate"), "").Trim()
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {{"FromDate", If(Regex.IsMatch(fromDate, "^\d{8}$"), fromDate, Nothing)}}
        Dim rows = Db.Run("select HSNCode, Description, createdDate from HSN_Service_List" &
                          " where createdDate >= coalesce(to_date(@FromDate, 'YYYYMMDD') + 1, '-infinity') order by createdDate, HSNCode", values, False)(0)
        Dim status = If(rows.Rows.Count > 0, 200, 204)
        Select Case request.Url.Segments.Last().Trim("/"c).ToLowerInvariant()
            Case "gethsnval"
                Return JsonSerializer.Serialize(New Dictionary(Of String, Object) From {
                    {"StatusCode", status}, {"Message", If(status = 200, rows.Rows.Count & " HSN codes", "No HSN update") & " after " & fromDate}})
            Case "gethsndata"
                Return JsonSerializer.Serialize(New Dictionary(Of String, Object) From {{"StatusCode", status},
                    {"Data", rows.Rows.Cast(Of DataRow).Select(Function(r) New Dictionary(Of String, Object) From {
                        {"HSNCode", r("HSNCode")}, {"Description", r("Description")}, {"createdDate", r("createdDate")}}).ToList()}})
            Case Else
                Throw New InvalidOperationException("The HSN service has no method " & request.Url.Segments.Last())
        End Select
    End Function
End Class
