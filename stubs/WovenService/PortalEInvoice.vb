' Stand-in for the e-invoice portal (http://localhost:1133/portal/einvoice/generate and .../cancel, the URLs of the
' TblApiConfig rows Einvoice and ECancel): a plain sign-in (the Username and Password headers must be given), an IRN
' generated from the request (SHA-256 hex of seller GSTIN, document type, number and fiscal year), its acknowledgement,
' signed invoice and signed QR text, an e-way bill when the request carries its details, and the IRN's cancellation.
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.Json.Nodes

Partial Class Portal
    ' The IRNs this host gave (IRN -> its answer) and those it cancelled.
    Private Shared ReadOnly Irns As New Concurrent.ConcurrentDictionary(Of String, JsonObject)
    Private Shared ReadOnly CancelledIrns As New Concurrent.ConcurrentDictionary(Of String, Boolean)

    Shared Function EInvoice(request As HttpListenerRequest, body As String) As String
        If request.Headers("Username") = "" OrElse request.Headers("Password") = "" Then Return Failed("1005: Invalid Token (user name or password missing)")
        Dim json As JsonObject
        Try
            json = JsonNode.Parse(body).AsObject()
        Catch ex As Exception
            Return Failed("2000: The request is not valid JSON")
        End Try
        Dim now = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        If request.Url.Segments.Last().TrimEnd("/"c).Equals("cancel", StringComparison.OrdinalIgnoreCase) Then
            Dim irn = Str(json, "Irn")
            If irn.Length <> 64 Then Return Failed("2143: IRN is not valid")
            ' Any 64-character IRN is accepted for cancellation, even one this host never issued,
            ' and there is no time limit. The e-invoice portal cancels only an IRN it generated
            ' itself, and only within 24 hours of generating it.
            If Not CancelledIrns.TryAdd(irn, True) Then Return Failed("9999: Invoice is cancelled already")
            Return Answered(New JsonObject From {{"Irn", irn}, {"CancelDate", now}})
        End If

        Dim doc = json("DocDtls"), seller = json("SellerDtls"), buyer = json("BuyerDtls"), items = TryCast(json("ItemList"), JsonArray)
        If doc Is Nothing OrElse Str(doc, "No") = "" OrElse Str(doc, "Typ") = "" OrElse Str(doc, "Dt") = "" Then Return Failed("2150: Document details (type, number, date) are missing")
        If seller Is Nothing OrElse Str(seller, "Gstin").Length <> 15 Then Return Failed("2163: Seller GSTIN is not valid")
        If buyer Is Nothing OrElse Str(buyer, "Gstin").Length <> 15 Then Return Failed("2172: Buyer GSTIN is not valid")
        If items Is Nothing OrElse items.Count = 0 Then Return Failed("2189: The item list is empty")
        Dim docDate As Date
        If Not Date.TryParseExact(Str(doc, "Dt"), "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, docDate) Then Return Failed("2176: Document date is not dd/mm/yyyy")
        Dim fy = If(docDate.Month >= 4, docDate.Year, docDate.Year - 1)
        Dim irnHash = SHA256.HashData(Encoding.UTF8.GetBytes(Str(seller, "Gstin") & Str(doc, "Typ") & Str(doc, "No") & fy & "-" & ((fy + 1) Mod 100).ToString("00")))
        Dim irnText = Convert.ToHexString(irnHash).ToLowerInvariant()
        Dim given As JsonObject = Nothing
        If Irns.TryGetValue(irnText, given) AndAlso Not CancelledIrns.ContainsKey(irnText) Then
            Return New JsonObject From {{"status_cd", "0"}, {"Error", "2150: Duplicate IRN"},
                {"infodtls", New JsonArray(New JsonObject From {{"InfCd", "DUPIRN"}, {"Desc", New JsonObject From {{"AckNo", given("AckNo").GetValue(Of String)()}, {"AckDt", given("AckDt").GetValue(Of String)()}, {"Irn", irnText}}}})}}.ToJsonString()
        End If
        Dim ackNo = (BitConverter.ToUInt64(irnHash, 0) Mod 1000000000000000UL).ToString("000000000000000")
        Dim val = json("ValDtls")
        Dim qr As New JsonObject From {{"SellerGstin", Str(seller, "Gstin")}, {"BuyerGstin", Str(buyer, "Gstin")}, {"DocNo", Str(doc, "No")},
            {"DocTyp", Str(doc, "Typ")}, {"DocDt", Str(doc, "Dt")}, {"TotInvVal", If(val Is Nothing, "0", Str(val, "TotInvVal"))},
            {"ItemCnt", items.Count}, {"MainHsnCode", Str(items(0), "HsnCd")}, {"Irn", irnText}, {"IrnDt", now}}
        Dim invoice = CType(json.DeepClone(), JsonObject)
        invoice("AckNo") = ackNo : invoice("AckDt") = now : invoice("Irn") = irnText
        Dim answer As New JsonObject From {{"AckNo", ackNo}, {"AckDt", now}, {"Irn", irnText}, {"SignedInvoice", Signed(invoice)},
            {"SignedQrCode", Signed(qr)}, {"Status", "ACT"}, {"JwtIssuer", "Portal stand-in"}}
        ' An e-way bill goes with the IRN when the request gives its transport details (a distance).
        Dim ewb = json("EwbDtls")
        Dim distance As Integer
        If ewb IsNot Nothing AndAlso Integer.TryParse(Str(ewb, "Distance"), distance) AndAlso distance > 0 Then
            answer("EwbNo") = (BitConverter.ToUInt64(irnHash, 8) Mod 1000000000000UL).ToString("000000000000")
            answer("EwbDt") = now
            answer("EwbValidTill") = DateTime.Today.AddDays(Math.Ceiling(distance / 200.0)).ToString("yyyy-MM-dd") & " 23:59:00"
        End If
        Irns(irnText) = answer
        CancelledIrns.TryRemove(irnText, False)
        Return Answered(answer)
    End Function

    Private Shared Function Str(node As JsonNode, name As String) As String
        Dim v = If(node Is Nothing, Nothing, node(name))
        Return If(v Is Nothing, "", v.ToString().Trim())
    End Function

    Private Shared Function Answered(data As JsonObject) As String
        Return New JsonObject From {{"status_cd", "1"}, {"status_desc", "Success"}, {"response_data", data}}.ToJsonString()
    End Function

    Private Shared Function Failed(message As String) As String
        Return New JsonObject From {{"status_cd", "0"}, {"Error", message}, {"infodtls", New JsonArray()}}.ToJsonString()
    End Function

    ' A signed token of the data: header.payload.signature, base64url, HMAC-SHA256 with this host's key.
    Private Shared Function Signed(data As JsonObject) As String
        Dim b64 = Function(b As Byte()) Convert.ToBase64String(b).TrimEnd("="c).Replace("+"c, "-"c).Replace("/"c, "_"c)
        Dim head = b64(Encoding.UTF8.GetBytes("{""alg"":""HS256"",""typ"":""JWT""}"))
        Dim load = b64(Encoding.UTF8.GetBytes(New JsonObject From {{"data", data.ToJsonString()}, {"iss", "Portal stand-in"}}.ToJsonString()))
        Return head & "." & load & "." & b64(HMACSHA256.HashData(Encoding.UTF8.GetBytes("portal-stand-in"), Encoding.UTF8.GetBytes(head & "." & load)))
    End Function
End Class
