' Stand-in for the e-way bill portal (TblApiConfig rows Ewaybill, Ewaycancel, IRNEway, IRNEwayCancel, UpEwaybill point at
' http://localhost:1133/portal/ewaybill/<action>): generate, cancel, generate from an IRN, cancel of that, and the part-B
' (vehicle) update. Sign-in is plain: the Gstin, Username and Password headers must be given, the GSTIN well formed.
' The e-way bill number is 12 digits of the SHA-256 of the document (GSTIN + type + number + date, or the IRN); it is
' valid to the end of the day after one day per 200 km (or part) of the distance. A part-B (vehicle) update leaves that
' validity as issued (kept here by e-way bill number; those issued with an IRN by the e-invoice stand-in are in its Irns).
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.Json.Nodes
Imports System.Text.RegularExpressions

Partial Class Portal
    ' The e-way bills this host issued: number -> valid upto.
    Private Shared ReadOnly EwbValidUpto As New Concurrent.ConcurrentDictionary(Of String, String)

    Shared Function Ewaybill(request As HttpListenerRequest, body As String) As String
        Dim action = request.Url.Segments.Last().Trim("/"c).ToLowerInvariant()
        Dim irn = action.StartsWith("irn")
        Dim gstin = If(request.Headers("Gstin"), "")
        If gstin = "" OrElse If(request.Headers("Username"), "") = "" OrElse If(request.Headers("Password"), "") = "" Then Return Failed(irn, action, "Invalid login: Gstin, Username and Password are required")
        If Not Regex.IsMatch(gstin, "^[0-9]{2}[A-Z0-9]{10}[0-9A-Z]Z[0-9A-Z]$") Then Return Failed(irn, action, "Invalid GSTIN " & gstin)
        Dim req As JsonNode
        Try
            req = JsonNode.Parse(body, New JsonNodeOptions With {.PropertyNameCaseInsensitive = True})
        Catch ex As Exception
            Return Failed(irn, action, "Invalid JSON")
        End Try
        Dim text = Function(name As String) If(req(name) Is Nothing, "", req(name).ToString().Trim())
        Dim now = DateTime.Now
        Select Case action
            Case "generate", "irn"
                Dim key As String, distance As Double
                If irn Then
                    If text("Irn").Length <> 64 Then Return Failed(irn, action, "Invalid IRN")
                    key = text("Irn")
                    distance = Val(text("Distance"))
                Else
                    If text("fromGstin") <> gstin Then Return Failed(irn, action, "fromGstin " & text("fromGstin") & " does not match the logged in GSTIN")
                    If text("docNo") = "" Then Return Failed(irn, action, "Document number is required")
                    Dim docDate As Date
                    If Not Date.TryParseExact(text("docDate"), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, docDate) OrElse docDate > now Then Return Failed(irn, action, "Invalid document date " & text("docDate"))
                    If Val(text("totInvValue")) <= 0 Then Return Failed(irn, action, "Total invoice value must be more than 0")
                    If req("itemList") Is Nothing OrElse req("itemList").AsArray().Count = 0 Then Return Failed(irn, action, "Item list is required")
                    key = gstin & text("docType") & text("docNo") & text("docDate")
                    distance = Val(text("transDistance"))
                End If
                If distance < 1 OrElse distance > 4000 Then Return Failed(irn, action, "Distance must be between 1 and 4000 km")
                Dim hash = SHA256.HashData(Encoding.UTF8.GetBytes(key))
                Dim number = (BitConverter.ToUInt64(hash, 0) Mod 900000000000UL + 100000000000UL).ToString()
                Dim validUpto = now.Date.AddDays(Math.Ceiling(distance / 200) + 1).AddSeconds(-1)
                EwbValidUpto(number) = Stamp(validUpto)
                If irn Then Return New JsonObject From {{"status_cd", "1"}, {"response_data", New JsonObject From {
                    {"EwbNo", number}, {"EwbDt", Stamp(now)}, {"EwbValidTill", Stamp(validUpto)}}}}.ToJsonString()
                Return New JsonObject From {{"status", "1"}, {"data", New JsonObject From {
                    {"ewayBillNo", number}, {"ewayBillDate", Stamp(now)}, {"validUpto", Stamp(validUpto)}, {"alert", ""}}}}.ToJsonString()
            Case "cancel", "irncancel"
                If Not Regex.IsMatch(text("ewbNo"), "^[0-9]{12}$") Then Return Failed(irn, action, "Invalid e-way bill number " & text("ewbNo"))
                If Not {"1", "2", "3", "4"}.Contains(text("cancelRsnCode")) Then Return Failed(irn, action, "Invalid cancel reason code")
                Return New JsonObject From {{If(irn, "status_cd", "status"), "1"}, {If(irn, "response_data", "data"), New JsonObject From {
                    {"ewayBillNo", text("ewbNo")}, {"cancelDate", Stamp(now)}}}}.ToJsonString()
            Case "vehicle"
                If Not Regex.IsMatch(text("EwbNo"), "^[0-9]{12}$") Then Return Failed(irn, action, "Invalid e-way bill number " & text("EwbNo"))
                Dim issued As String = Nothing
                If Not EwbValidUpto.TryGetValue(text("EwbNo"), issued) Then issued = Irns.Values.Where(Function(a) a("EwbNo")?.ToString() = text("EwbNo")).Select(Function(a) a("EwbValidTill").ToString()).FirstOrDefault()
                If issued Is Nothing Then Return Failed(irn, action, "No e-way bill " & text("EwbNo") & " was issued")
                If Not {"1", "2", "3", "4"}.Contains(text("reasonCode")) Then Return Failed(irn, action, "Invalid reason code")
                If text("fromplace") = "" OrElse Val(text("fromState")) = 0 Then Return Failed(irn, action, "From place and state are required")
                If text("vehicleNo") <> "" AndAlso Not Regex.IsMatch(text("vehicleNo"), "^[A-Z]{2}[0-9]{1,2}[A-Z]{0,3}[0-9]{4}$") Then Return Failed(irn, action, "Invalid vehicle number " & text("vehicleNo"))
                If text("vehicleNo") = "" AndAlso text("TransDocNo") = "" Then Return Failed(irn, action, "Vehicle number or transport document number is required")
                Return New JsonObject From {{"status", "1"}, {"data", New JsonObject From {
                    {"vehUpdDate", Stamp(now)}, {"validUpto", issued}}}}.ToJsonString()
        End Select
        Return Failed(irn, action, "No such action " & action)
    End Function

    ' A refusal as each caller reads it: IRN calls status_cd / Error, the others status / error (the vehicle update: Error).
    Private Shared Function Failed(irn As Boolean, action As String, message As String) As String
        Return New JsonObject From {{If(irn, "status_cd", "status"), "0"}, {If(irn OrElse action = "vehicle", "Error", "error"), message}}.ToJsonString()
    End Function

    Private Shared Function Stamp(d As DateTime) As String
        Return d.ToString("yyyy-MM-dd HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
