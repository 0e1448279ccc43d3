' Stand-in for the GST export API that the GSTR export screens reach through the client's Host setting
' (http://localhost:1133/portal/GstExport): GET .../GstExport/<Method>/<part>/<part>... runs db/procs/<Method>.sql with
' the path parts after the method as @Arg1, @Arg2 ... (bound) and {@Arg1} ... (a T-SQL condition the client sends,
' spliced through the shim), and answers its rows as JSON: one result set as an array of rows, more as
' {"result1": [...], "result2": [...], ...}.
Imports System.Data
Imports System.Net
Imports System.Text.Json

Partial Class Portal
    Shared Function GstExport(request As HttpListenerRequest, body As String) As String
        Dim parts = request.Url.AbsolutePath.Split("/"c).Skip(3).Select(Function(p) Uri.UnescapeDataString(p)).ToList()
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For i = 1 To parts.Count - 1
            values("Arg" & i) = parts(i)
        Next
        Dim tables = Db.Run(Db.SqlFile("procs", parts(0), "The GST export API has no method {0}."), values, False)
        Dim rows = Function(t As DataTable) t.Rows.Cast(Of DataRow).Select(Function(r) t.Columns.Cast(Of DataColumn).ToDictionary(Function(c) c.ColumnName, Function(c) If(r.IsNull(c), Nothing, r(c)))).ToList()
        If tables.Count = 1 Then Return JsonSerializer.Serialize(rows(tables(0)))
        Return JsonSerializer.Serialize(Enumerable.Range(0, tables.Count).ToDictionary(Function(i) "result" & (i + 1), Function(i) rows(tables(i))))
    End Function
End Class
