' Sends the ticked sales bills in a grid to two outside web services, one that issues e-invoices
' and one that issues e-way bills, and stores what each service sends back. For each ticked row
' the handler takes the bill id from the row's cell tag and calls a stored procedure through the
' WovenServ service to get the bill as a DataSet of several tables. It turns those tables into
' JSON with Newtonsoft.Json, appends a copy to a file on the desktop and posts it over HTTPS. An
' e-invoice reply is saved through SalesEinvoicesave, and an e-way bill reply is written back to
' the bill header with an UPDATE. The form-level DS carries each bill's data from the procedure
' call to the JSON build, and a static flag stops a second click from starting while the first is
' still looping.
Imports System
Imports Microsoft
Imports System.Data
Imports System.Data.SqlClient
Imports ELMEVEX.modCommon
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports System.Text
Imports System.Net
Imports System.Web
Imports System.Windows.forms
Imports ELMEVEX.ModMain
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Namespace ELMEVEX
Partial Public Class SalesEwayGenerateoldReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles button clicks in the bills grid. A click in the ColEinv column makes an
    ''' e-invoice for every ticked row. A click in the ColEwayNo column makes an e-way bill for
    ''' every ticked row. Each row runs inside its own Try, so a failed row shows a message and the
    ''' loop goes on to the next row.
    ''' </summary>
    Private Sub AxfpSpread4_ButtonClicked(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ButtonClickedEvent)
        ' ActiveCol is read once into Col before any loop runs, because the loops keep setting the
        ' grid's Row and Col properties to read cells, and the branch must come from the clicked
        ' column.
        Dim Col As Long
        Dim Row As Long
        Dim I As Integer
        ' Static keeps the value between calls. Application.DoEvents inside the loops lets other
        ' events run, including another ButtonClicked, so a nested click finds the flag set and
        ' returns at once.
        Static buttonBusy As Boolean

        If buttonBusy Then Exit Sub
        buttonBusy = True
        ' The Finally at the end clears buttonBusy on every way out: a normal finish, the Exit Sub
        ' taken when the e-invoice save fails, and any exception raised outside the per-row Try
        ' blocks.
        Try
        ' Inside this With, bare .Text and .CellTag read the cell selected by the last Row and Col
        ' assignments on AxfpSpread4.
        With AxfpSpread4
            Col = .ActiveCol
            Row = .ActiveRow
            ' Only the column is tested, never the row. A button anywhere in ColEinv or ColEwayNo
            ' runs the batch over every ticked row of the grid, not only the row that was clicked.
            Select Case Col
                Case ColEinv
                    ' Grid rows are numbered from 1 to MaxRows. Every row is visited, but only the
                    ' rows whose COLSEL cell holds "1" are sent.
                    For I = 1 To AxfpSpread4.MaxRows
                        ' Each row has its own Try, so a failed request or a bad reply for one
                        ' bill shows a message and the loop moves on to the next row.
                        Try
                            ' The process-wide security protocol is set again for every row before
                            ' any HTTPS call is made. Changing it affects every later request in
                            ' the process.
                            ServicePointManager.SecurityProtocol = CType(3072, SecurityProtocolType)
                            AxfpSpread4.Row = I
                            AxfpSpread4.Col = COLSEL
                            ' "1" in the COLSEL cell means ticked. Any other text, blank included,
                            ' skips the row.
                            If AxfpSpread4.Text = "1" Then
                                AxfpSpread4.Row = I
                                AxfpSpread4.Col = COLSONO
                                Dim FSno As Integer
                                FSno = Val(.Text)
                                ' The bill id comes from the cell's tag, not its visible text. Val
                                ' turns a blank or non-numeric tag into 0, which then goes to the
                                ' procedure as the bill id.
                                Dim SlsBillId As Integer = Val(.CellTag)
                                Dim doc As New Xml.XmlDocument
                                Dim json As String
                                Dim c_svc As New WovenServ.WovenService
                                Dim PS(0) As WovenServ.SqlParameter
                                Dim p0 As New WovenServ.SqlParameter
                                ' DoEvents keeps the form painting during a long batch. It is also
                                ' the reason the buttonBusy guard above is needed.
                                System.Windows.Forms.Application.DoEvents()
                                p0.ParameterName = "@Sales_Bill_Id"
                                p0.DbType = WovenServ.DbType.String
                                p0.Value = Val(SlsBillId)
                                PS(0) = p0
                                System.Windows.Forms.Application.DoEvents()
                                ' FillDatasetFromProcedure returns XML, and GetDataSet rebuilds DS
                                ' from its OuterXml. The blocks below rely on the result sets
                                ' arriving in a fixed order: 0 TranDtls, 1 DocDtls, 2 seller, 3
                                ' buyer, 4 dispatch, 5 ship, 6 EwbDtls, 7 items, 8 ValDtls. Adding
                                ' or reordering a result set in the procedure would shift every
                                ' index.
                                json = c_svc.FillDatasetFromProcedure("SALES_E_INVOICE_DETAILS", PS).OuterXml
                                DS = GetDataSet(json, "")

                                ' Each of these holds one serialized section. They are joined into
                                ' J1 by plain string concatenation, not by serializing one outer
                                ' object.
                                Dim json1, json2, json3, json4, json5, json6, json7, json8, json10, json11 As String
                                ' A local declared in this loop keeps the last bill's value, so the two
                                ' sections that J1 leaves out when empty are cleared for each bill.
                                json7 = ""
                                json8 = ""

                                'eInvoice_New
                                Dim TranDtls As List(Of TranDtls) = New List(Of TranDtls)()
                                ' Each pass overwrites json1. When the table has several rows,
                                ' only the last row's object reaches the payload; the same holds
                                ' for every single-object section below.
                                For Data As Integer = 0 To DS.Tables(0).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(0).Rows(Data)
                                    Dim newTranDtls As TranDtls = New TranDtls
                                    newTranDtls.TaxSch = Trim(DS.Tables(0).Rows(Data)("TaxSch").ToString())
                                    newTranDtls.SupTyp = Trim(DS.Tables(0).Rows(Data)("SupTyp").ToString())
                                    newTranDtls.RegRev = Trim(DS.Tables(0).Rows(Data)("RegRev").ToString())
                                    TranDtls.Add(newTranDtls)
                                    json1 = JsonConvert.SerializeObject(newTranDtls)

                                    Row_Master = Nothing
                                Next

                                Dim DocDtls As List(Of DocDtls) = New List(Of DocDtls)()
                                ' Document type, number and date come from table 1, last row only.
                                ' Dt is passed on as the trimmed text the procedure returns, with
                                ' no reformatting here.
                                For Data As Integer = 0 To DS.Tables(1).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(1).Rows(Data)
                                    Dim newDocDtls As DocDtls = New DocDtls
                                    newDocDtls.Typ = Trim(DS.Tables(1).Rows(Data)("Typ").ToString())
                                    newDocDtls.No = Trim(DS.Tables(1).Rows(Data)("No").ToString())
                                    newDocDtls.Dt = Trim(DS.Tables(1).Rows(Data)("Dt").ToString())
                                    DocDtls.Add(newDocDtls)
                                    json3 = JsonConvert.SerializeObject(newDocDtls)
                                    Row_Master = Nothing
                                Next

                                Dim SellerDtls As List(Of SellerDtls) = New List(Of SellerDtls)()
                                ' Only the names, address lines, location, phone and email come
                                ' from table 2. The seller GSTIN, place of supply, pincode and
                                ' state code are fixed values set in code for every bill.
                                For Data As Integer = 0 To DS.Tables(2).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(2).Rows(Data)
                                    Dim newSellerDtls As SellerDtls = New SellerDtls
                                    newSellerDtls.Gstin = "27ABCDE1234F1Z5"
                                    newSellerDtls.LglNm = Trim(DS.Tables(2).Rows(Data)("LglNm").ToString())
                                    newSellerDtls.TrdNm = Trim(DS.Tables(2).Rows(Data)("TrdNm").ToString())
                                    newSellerDtls.Pos = "27"
                                    newSellerDtls.Addr1 = Trim(DS.Tables(2).Rows(Data)("Addr1").ToString())
                                    newSellerDtls.Addr2 = Trim(DS.Tables(2).Rows(Data)("Addr2").ToString())
                                    newSellerDtls.Loc = Trim(DS.Tables(2).Rows(Data)("Loc").ToString())
                                    newSellerDtls.Pin = "400001"
                                    newSellerDtls.Ph = Trim(DS.Tables(2).Rows(Data)("Ph").ToString())
                                    newSellerDtls.StCd = "27"
                                    newSellerDtls.Em = Trim(DS.Tables(2).Rows(Data)("Em").ToString())
                                    SellerDtls.Add(newSellerDtls)
                                    json4 = JsonConvert.SerializeObject(newSellerDtls)
                                    Row_Master = Nothing
                                Next

                                Dim BuyerDtls As List(Of BuyerDtls) = New List(Of BuyerDtls)()
                                ' Every buyer field is copied from table 3 as trimmed text,
                                ' numbers included. Whatever format the procedure returns is what
                                ' the service receives.
                                For Data As Integer = 0 To DS.Tables(3).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(3).Rows(Data)
                                    Dim newBuyerDtls As BuyerDtls = New BuyerDtls
                                    newBuyerDtls.Gstin = Trim(DS.Tables(3).Rows(Data)("Gstin").ToString())
                                    newBuyerDtls.LglNm = Trim(DS.Tables(3).Rows(Data)("LglNm").ToString())
                                    newBuyerDtls.TrdNm = Trim(DS.Tables(3).Rows(Data)("TrdNm").ToString())
                                    newBuyerDtls.Pos = Trim(DS.Tables(3).Rows(Data)("Pos").ToString())
                                    newBuyerDtls.Addr1 = Trim(DS.Tables(3).Rows(Data)("Addr1").ToString())
                                    newBuyerDtls.Addr2 = Trim(DS.Tables(3).Rows(Data)("Addr2").ToString())
                                    newBuyerDtls.Loc = Trim(DS.Tables(3).Rows(Data)("Loc").ToString())
                                    newBuyerDtls.Pin = Trim(DS.Tables(3).Rows(Data)("Pin").ToString())
                                    newBuyerDtls.Ph = Trim(DS.Tables(3).Rows(Data)("Ph").ToString())
                                    newBuyerDtls.StCd = Trim(DS.Tables(3).Rows(Data)("StCd").ToString())
                                    newBuyerDtls.Em = Trim(DS.Tables(3).Rows(Data)("Em").ToString())
                                    BuyerDtls.Add(newBuyerDtls)
                                    json5 = JsonConvert.SerializeObject(newBuyerDtls)

                                    Row_Master = Nothing
                                Next

                                Dim DispDtls As List(Of DispDtls) = New List(Of DispDtls)()
                                ' Dispatch details come from table 4, last row only, with the same
                                ' trimmed-text copying as the other sections.
                                For Data As Integer = 0 To DS.Tables(4).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(4).Rows(Data)
                                    Dim newDispDtls As DispDtls = New DispDtls
                                    newDispDtls.Nm = Trim(DS.Tables(4).Rows(Data)("Nm").ToString())
                                    newDispDtls.Addr1 = Trim(DS.Tables(4).Rows(Data)("Addr1").ToString())
                                    newDispDtls.Addr2 = Trim(DS.Tables(4).Rows(Data)("Addr2").ToString())
                                    newDispDtls.Loc = Trim(DS.Tables(4).Rows(Data)("Loc").ToString())
                                    newDispDtls.Pin = Trim(DS.Tables(4).Rows(Data)("Pin").ToString())
                                    newDispDtls.StCd = Trim(DS.Tables(4).Rows(Data)("StCd").ToString())
                                    DispDtls.Add(newDispDtls)
                                    json6 = JsonConvert.SerializeObject(newDispDtls)
                                    Row_Master = Nothing
                                Next

                                ' Ship details are added only when table 5 has a row and its first
                                ' row's TrdNm is not blank after trimming. For example, one row
                                ' with a blank TrdNm leaves json7 as "", and J1 is then built
                                ' without a ShipDtls key.
                                If DS.Tables(5).Rows.Count > 0 AndAlso Trim(DS.Tables(5).Rows(0)("TrdNm").ToString()) <> "" Then
                                    Dim ShipDtls As List(Of ShipDtls) = New List(Of ShipDtls)()
                                    For Data As Integer = 0 To DS.Tables(5).Rows.Count - 1
                                        Dim Row_Master As DataRow = DS.Tables(5).Rows(Data)
                                        Dim newShipDtls As ShipDtls = New ShipDtls
                                        newShipDtls.Gstin = Trim(DS.Tables(5).Rows(Data)("Gstin").ToString())
                                        newShipDtls.LglNm = Trim(DS.Tables(5).Rows(Data)("LglNm").ToString())
                                        newShipDtls.TrdNm = Trim(DS.Tables(5).Rows(Data)("TrdNm").ToString())
                                        newShipDtls.Addr1 = Trim(DS.Tables(5).Rows(Data)("Addr1").ToString())
                                        newShipDtls.Addr2 = Trim(DS.Tables(5).Rows(Data)("Addr2").ToString())
                                        newShipDtls.Loc = Trim(DS.Tables(5).Rows(Data)("Loc").ToString())
                                        newShipDtls.Pin = Trim(DS.Tables(5).Rows(Data)("Pin").ToString())
                                        newShipDtls.StCd = Trim(DS.Tables(5).Rows(Data)("StCd").ToString())
                                        ShipDtls.Add(newShipDtls)
                                        json7 = JsonConvert.SerializeObject(newShipDtls)
                                        Row_Master = Nothing
                                    Next
                                End If

                                Dim EwbDtls As List(Of EwbDtls) = New List(Of EwbDtls)()
                                ' When table 6 has no rows, json8 stays "" and the EwbDtls key is
                                ' left out of J1.
                                For Data As Integer = 0 To DS.Tables(6).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(6).Rows(Data)
                                    Dim newEwbDtls As EwbDtls = New EwbDtls
                                    newEwbDtls.TransId = Trim(DS.Tables(6).Rows(Data)("TransId").ToString())
                                    newEwbDtls.TransName = Trim(DS.Tables(6).Rows(Data)("TransName").ToString())
                                    newEwbDtls.TransMode = Trim(DS.Tables(6).Rows(Data)("TransMode").ToString())
                                    newEwbDtls.Distance = Trim(DS.Tables(6).Rows(Data)("Distance").ToString())
                                    newEwbDtls.TransDocNo = Trim(DS.Tables(6).Rows(Data)("TransDocNo").ToString())
                                    newEwbDtls.TransDocDt = Trim(DS.Tables(6).Rows(Data)("TransDocDt").ToString())
                                    newEwbDtls.VehNo = Trim(DS.Tables(6).Rows(Data)("VehNo").ToString())
                                    newEwbDtls.VehType = Trim(DS.Tables(6).Rows(Data)("VehType").ToString())
                                    EwbDtls.Add(newEwbDtls)
                                    json8 = JsonConvert.SerializeObject(newEwbDtls)

                                    Row_Master = Nothing
                                Next

                                Dim item As List(Of item) = New List(Of item)()
                                ' Unlike the other sections, json10 serializes the whole list, and
                                ' it is redone on each pass. After the last row it is a JSON array
                                ' of every item: three rows give "[{...},{...},{...}]" under
                                ' ItemList.
                                For Data As Integer = 0 To DS.Tables(7).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(7).Rows(Data)
                                    Dim newitem As item = New item
                                    newitem.PrdSlNo = Trim(DS.Tables(7).Rows(Data)("PrdSlNo").ToString())
                                    newitem.TotItemVal = Trim(DS.Tables(7).Rows(Data)("TotItemVal").ToString())
                                    newitem.OthChrg = Trim(DS.Tables(7).Rows(Data)("OthChrg").ToString())
                                    newitem.StateCesNonAdvlAmt = Trim(DS.Tables(7).Rows(Data)("StateCesNonAdvlAmt").ToString())
                                    newitem.StateCesAmt = Trim(DS.Tables(7).Rows(Data)("StateCesAmt").ToString())
                                    newitem.StateCesRt = Trim(DS.Tables(7).Rows(Data)("StateCesRt").ToString())
                                    newitem.CesNonAdvlAmt = Trim(DS.Tables(7).Rows(Data)("CesNonAdvlAmt").ToString())
                                    newitem.CesAmt = Trim(DS.Tables(7).Rows(Data)("CesAmt").ToString())
                                    newitem.SgstAmt = Trim(DS.Tables(7).Rows(Data)("SgstAmt").ToString())
                                    newitem.CgstAmt = Trim(DS.Tables(7).Rows(Data)("CgstAmt").ToString())
                                    newitem.IgstAmt = Trim(DS.Tables(7).Rows(Data)("IgstAmt").ToString())
                                    newitem.Qty = Trim(DS.Tables(7).Rows(Data)("Qty").ToString())
                                    newitem.AssAmt = Trim(DS.Tables(7).Rows(Data)("AssAmt").ToString())
                                    newitem.PreTaxVal = Trim(DS.Tables(7).Rows(Data)("PreTaxVal").ToString())
                                    newitem.Discount = Trim(DS.Tables(7).Rows(Data)("Discount").ToString())
                                    newitem.TotAmt = Trim(DS.Tables(7).Rows(Data)("TotAmt").ToString())
                                    newitem.GstRt = Trim(DS.Tables(7).Rows(Data)("GstRt").ToString())
                                    newitem.UnitPrice = Trim(DS.Tables(7).Rows(Data)("UnitPrice").ToString())
                                    newitem.Unit = Trim(DS.Tables(7).Rows(Data)("Unit").ToString())
                                    newitem.FreeQty = Trim(DS.Tables(7).Rows(Data)("FreeQty").ToString())
                                    newitem.Barcde = Trim(DS.Tables(7).Rows(Data)("Barcde").ToString())
                                    newitem.HsnCd = Trim(DS.Tables(7).Rows(Data)("HsnCd").ToString())
                                    newitem.IsServc = Trim(DS.Tables(7).Rows(Data)("IsServc").ToString())
                                    newitem.PrdDesc = Trim(DS.Tables(7).Rows(Data)("PrdDesc").ToString())
                                    newitem.SlNo = Trim(DS.Tables(7).Rows(Data)("SlNo").ToString())
                                    item.Add(newitem)
                                    json10 = JsonConvert.SerializeObject(item)


                                    Row_Master = Nothing
                                Next


                                ' Value totals come from table 8 as one object (last row), placed
                                ' under ValDtls at the end of J1.
                                Dim ValDtls As List(Of ValDtls) = New List(Of ValDtls)()
                                For Data As Integer = 0 To DS.Tables(8).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(8).Rows(Data)
                                    Dim newValDtls As ValDtls = New ValDtls
                                    newValDtls.AssVal = Trim(DS.Tables(8).Rows(Data)("AssVal").ToString())
                                    newValDtls.CgstVal = Trim(DS.Tables(8).Rows(Data)("CgstVal").ToString())
                                    newValDtls.SgstVal = Trim(DS.Tables(8).Rows(Data)("SgstVal").ToString())
                                    newValDtls.IgstVal = Trim(DS.Tables(8).Rows(Data)("IgstVal").ToString())
                                    newValDtls.StCesVal = Trim(DS.Tables(8).Rows(Data)("StCesVal").ToString())
                                    newValDtls.RndOffAmt = Trim(DS.Tables(8).Rows(Data)("RndOffAmt").ToString())
                                    newValDtls.TotInvVal = Trim(DS.Tables(8).Rows(Data)("TotInvVal").ToString())
                                    newValDtls.TotInvValFc = Trim(DS.Tables(8).Rows(Data)("TotInvValFc").ToString())
                                    newValDtls.Discount = Trim(DS.Tables(8).Rows(Data)("Discount").ToString())
                                    newValDtls.OthChrg = Trim(DS.Tables(8).Rows(Data)("OthChrg").ToString())
                                    ValDtls.Add(newValDtls)
                                    json11 = JsonConvert.SerializeObject(newValDtls)

                                    Row_Master = Nothing
                                Next
                                ' J1 lists the keys in a fixed order: Version "1.1", TranDtls,
                                ' DocDtls, SellerDtls, BuyerDtls, DispDtls, then ShipDtls and
                                ' EwbDtls when present, then ItemList and ValDtls.
                                Dim J1 As String

                                ' The two templates differ only in the ShipDtls part. EwbDtls
                                ' brings its own leading comma inside the If, so the commas stay
                                ' balanced whichever optional keys are present.
                                If json7 <> "" Then
                                    J1 = "{""Version"":""1.1"",""TranDtls"":" & json1 & ",""DocDtls"":" & json3 & ",""SellerDtls"":" & json4 & ",""BuyerDtls"":" & json5 & ",""DispDtls"":" & json6 & ",""ShipDtls"":" & json7 & If(json8 <> "", ",""EwbDtls"":" & json8, "") & ",""ItemList"":" & json10 & ",""ValDtls"":" & json11 & "}"
                                Else
                                    J1 = "{""Version"":""1.1"",""TranDtls"":" & json1 & ",""DocDtls"":" & json3 & ",""SellerDtls"":" & json4 & ",""BuyerDtls"":" & json5 & ",""DispDtls"":" & json6 & If(json8 <> "", ",""EwbDtls"":" & json8, "") & ",""ItemList"":" & json10 & ",""ValDtls"":" & json11 & "}"
                                End If

                                Dim JsonString As String = JsonConvert.SerializeObject(J1)


                                ' The payload is appended as one line to a file on the current
                                ' user's desktop. The append flag is True, so the file keeps every
                                ' e-invoice payload across bills and runs. It is written before
                                ' the post, so a payload is kept even when the request fails.
                                Dim JSONWrite = My.Computer.FileSystem.SpecialDirectories.Desktop() + "\jsobData1.json"
                                Dim sw1 As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(JSONWrite, True)
                                sw1.WriteLine(J1)
                                sw1.Close()


                                'Eway1

                                Dim jsonInvoice As String = J1
                                Dim sendAuth As String = json2

                                'Start
                                Dim p_Gstin As String = "27ABCDE1234F1Z5"
                                Dim p_LoginId As String = "demo_user"
                                Dim p_State As String = "Maharashtra"
                                Dim p_UserId As String = "demo_user"
                                Dim p_Password As String = "<PASSWORD>"
                                Dim p_CustomerId As String = "<CUSTOMER_ID>"
                                Dim p_Apiid As String = "<API_ID>"
                                Dim p_ApiSecret As String = "<API_SECRET>"
                                Dim p_Sorce As String = "API"

                                System.Net.ServicePointManager.SecurityProtocol = CType(3072, SecurityProtocolType)

                                Dim p_payload As Object

                                p_payload = J1
                                Dim url As String = "https://testapi.mygstcafe.com/eicore/v1.03/Invoice"
                                Dim Response As Object
                                ' The service expects the login identity in custom headers and the
                                ' invoice JSON as the raw body.
                                Dim request As HttpWebRequest = WebRequest.Create(url)
                                request.Headers.Add("Source", "API")
                                request.Headers.Add("Gstin", p_Gstin)
                                request.Headers.Add("Username", p_UserId)
                                request.Headers.Add("Password", p_Password)
                                request.Headers.Add("CustomerId", p_CustomerId)
                                request.Headers.Add("APIId", p_Apiid)
                                request.Headers.Add("APISecret", p_ApiSecret)
                                ' The body is sent as plain UTF-8 JSON, and the Encryption header
                                ' is set to "False" to match.
                                request.Headers.Add("Encryption", "False")
                                request.ContentType = "application/json;charset=utf-8"
                                request.Method = "POST"
                                ' ContentLength must be the UTF-8 byte count, not the character
                                ' count. A name with "é" takes two bytes for that one character.
                                Dim byteArray As Byte() = Encoding.UTF8.GetBytes(jsonInvoice)
                                request.ContentLength = byteArray.Length
                                ' The body has to be written and its stream closed before
                                ' GetResponse is called. The Using block closes it.
                                Using dataStream As Stream = request.GetRequestStream()
                                    dataStream.Write(byteArray, 0, byteArray.Length)

                                End Using
                                ' GetResponse throws a WebException when the service answers with
                                ' an HTTP error status. The Catch below reads and shows the body
                                ' of that error reply.
                                Using Response1 As WebResponse = request.GetResponse()
                                    Using sr As StreamReader = New StreamReader(Response1.GetResponseStream())
                                        Response = sr.ReadToEnd()
                                        Dim jsonResponse As JObject = JObject.Parse(Response)
                                        Dim rootObject As Example = New Example()
                                        Dim responseData As ResponseData = New ResponseData()
                                        Dim c_svc1 As New WovenServ.WovenService
                                        Dim response_data As Object = jsonResponse.SelectToken("response_data")

                                        Dim AckNo As Object = jsonResponse.SelectToken("response_data.AckNo")
                                        ' Each field is read by path under response_data,
                                        ' converted from a JToken to String, stripped of double
                                        ' quotes and trimmed. A missing path makes SelectToken
                                        ' return Nothing, so the next .Replace throws, the Catch
                                        ' runs and nothing is saved for that bill.
                                        Dim AckNo1 As String = jsonResponse.SelectToken("response_data.AckNo")
                                        AckNo1 = AckNo1.Replace("""", "").Trim()
                                        Dim AckDt As String = jsonResponse.SelectToken("response_data.AckDt")
                                        AckDt = AckDt.Replace("""", "").Trim()
                                        Dim Irn As String = jsonResponse.SelectToken("response_data.Irn")
                                        Irn = Irn.Replace("""", "").Trim()
                                        Dim SignedInvoice As String = jsonResponse.SelectToken("response_data.SignedInvoice")
                                        SignedInvoice = SignedInvoice.Replace("""", "").Trim()
                                        Dim SignedQrCode As String = jsonResponse.SelectToken("response_data.SignedQrCode")
                                        SignedQrCode = SignedQrCode.Replace("""", "").Trim()
                                        Dim Status As String = jsonResponse.SelectToken("response_data.Status")
                                        Status = Status.Replace("""", "").Trim()
                                        Dim JwtIssuer As String = jsonResponse.SelectToken("response_data.JwtIssuer")
                                        JwtIssuer = JwtIssuer.Replace("""", "").Trim()

                                        'EinvoiceSave
                                        Dim DsEinvSave As New DataSet
                                        ' DsEinvSave carries a single table named
                                        ' TBL_SALES_E_Invoice_E_WAY with one row. Its table and
                                        ' column names shape what GetXMLDoc produces for
                                        ' SalesEinvoicesave.
                                        Dim GenXML As New Xml.XmlDocument
                                        Dim SEsvr As New WovenServ.WovenService
                                        Dim DtEinvSav As New DataTable("TBL_SALES_E_Invoice_E_WAY")
                                        With DtEinvSav
                                            .Columns.Add("SalesBillId", System.Type.GetType("System.Int32"))
                                            .Columns.Add("AckNo", System.Type.GetType("System.String"))
                                            .Columns.Add("AckDt", System.Type.GetType("System.String"))
                                            .Columns.Add("Irn", System.Type.GetType("System.String"))
                                            .Columns.Add("Qrcode", System.Type.GetType("System.String"))
                                            .Columns.Add("Status", System.Type.GetType("System.String"))
                                            .Columns.Add("SignedInv", System.Type.GetType("System.String"))
                                            .Columns.Add("JwtIssuer", System.Type.GetType("System.String"))
                                            .Columns.Add("Company_Id", System.Type.GetType("System.Int32"))
                                            .Columns.Add("Optype", System.Type.GetType("System.String"))
                                        End With

                                        Dim Optype As String

                                        ' A reply whose AckNo is present but blank, or holds only
                                        ' quotes, is recorded with Optype "Fail". The row is still
                                        ' written, so failed attempts are stored too.
                                        If AckNo1.ToString() = "" Then
                                            Optype = "Fail"
                                        Else
                                            Optype = "Success"
                                        End If

                                        Dim drEinvEway As DataRow
                                        drEinvEway = DtEinvSav.NewRow()
                                        ' The row links the reply to the bill through SalesBillId
                                        ' and to the company through the global gblCompID.
                                        drEinvEway("SalesBillId") = Val(SlsBillId)

                                        drEinvEway("AckNo") = Trim(AckNo1.ToString())
                                        drEinvEway("AckDt") = Trim(AckDt.ToString())
                                        drEinvEway("Irn") = Trim(Irn.ToString())
                                        drEinvEway("Company_Id") = Val(gblCompID)

                                        drEinvEway("Qrcode") = Trim(SignedQrCode.ToString())
                                        drEinvEway("Status") = Trim(Status.ToString())
                                        drEinvEway("SignedInv") = Trim(SignedInvoice.ToString())
                                        drEinvEway("JwtIssuer") = Trim(JwtIssuer.ToString())
                                        drEinvEway("Optype") = Trim(Optype)
                                        'Optype
                                        DtEinvSav.Rows.Add(drEinvEway)
                                        ' The row is added to the table before the table is added
                                        ' to the DataSet, so the XML built from DsEinvSave holds
                                        ' exactly one record.
                                        DsEinvSave.Tables.Add(DtEinvSav)

                                        SEsvr = New WovenServ.WovenService
                                        Dim EinvoiceRowNo As String
                                        ' When the save call throws, its message is shown and Exit
                                        ' Sub leaves the whole handler. Ticked rows after this one
                                        ' are not sent on this click, and the outer Finally still
                                        ' clears buttonBusy.
                                        Try
                                            EinvoiceRowNo = SEsvr.SalesEinvoicesave(GetXMLDoc(DsEinvSave))

                                        Catch ex As Exception
                                            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                                            Exit Sub
                                        End Try

                                        ' This message appears after every saved reply, including
                                        ' those recorded with Optype "Fail".
                                        MsgBox("E - Invoice  Suceessfully Generated")
                                        ' Init runs after each saved bill, inside the row loop, so
                                        ' the next reads of COLSEL see the grid as Init leaves it.
                                        Init()

                                    End Using
                                End Using

                            End If
                        Catch ex As Exception
                            ' A WebException that carries a response means the service answered
                            ' with an error status. Its body holds the service's own error text,
                            ' so that text is shown instead of the generic exception message. In
                            ' both cases the loop goes on to the next row.
                            Dim Status As String
                            Dim webEx As WebException = TryCast(ex, WebException)
                            If webEx Is Nothing OrElse webEx.Response Is Nothing Then
                                MsgBox(ex.Message)
                            Else
                                Dim responseFromServer As WebResponse = webEx.Response
                                Status = ""
                                Using stream As Stream = responseFromServer.GetResponseStream()
                                    Using reader As New StreamReader(stream)

                                        Status = reader.ReadToEnd

                                        MsgBox(Status.ToString())
                                        reader.Dispose()
                                        reader.Close()


                                    End Using
                                End Using
                            End If
                        End Try
                    Next
                ' The e-way branch uses a second stored procedure with two result sets: 0 is the
                ' bill header and 1 its item lines.
                Case ColEwayNo
                    For I = 1 To AxfpSpread4.MaxRows
                        ' As in the e-invoice branch, each row's failure is caught and shown here,
                        ' and the loop carries on with the next row.
                        Try
                            ServicePointManager.SecurityProtocol = CType(3072, SecurityProtocolType)
                            Dim username As String = "<ASP_ID>"
                            Dim pass As String = "<ASP_PASSWORD>"
                            Dim Parameter = "ACCESSTOKEN"
                            Dim reqid As String = "34AACCC1596Q002"
                            Dim username1 As String = "TaxProEnvPON"
                            Dim Password1 As String = "<EWB_PASSWORD>"

                            Dim txt1 As String
                            Dim txt4 As String
                            Dim httpReq As HttpWebRequest
                            Dim strData As String
                            Dim ewbJObj As Newtonsoft.Json.Linq.JObject

                            'Web Address of eWay.gov.in
                            httpReq = WebRequest.Create("https://gstsandbox.charteredinfo.com/ewaybillapi/dec/v1.03/auth?action=ACCESSTOKEN&aspid=<ASP_ID>&password=<ASP_PASSWORD>&gstin=34AACCC1596Q002&username=TaxProEnvPON&ewbpwd=<EWB_PASSWORD>")
                            Dim encoding As New System.Text.UTF8Encoding
                            httpReq.Method = "GET"

                            Dim status1 As String
                            Dim ewbstatus As String
                            Dim SATOKEN As String
                            ' A failed token request throws here and skips the row through the
                            ' Catch before any bill data is read.
                            Using HttpResp As WebResponse = httpReq.GetResponse()
                                Using SR As StreamReader = New System.IO.StreamReader(HttpResp.GetResponseStream())
                                    'Read the Data
                                    Dim Result = SR.ReadToEnd()
                                    ewbJObj = Newtonsoft.Json.Linq.JObject.Parse(Result)
                                    ' status1 and SATOKEN are set only when the reply has a status
                                    ' key; otherwise they keep their default Nothing.
                                    If Not ewbJObj.SelectToken("status") Is Nothing Then
                                        status1 = ewbJObj.SelectToken("status")
                                        SATOKEN = ewbJObj.SelectToken("authtoken")


                                    End If
                                End Using
                            End Using

                            'Eway
                            Dim FSno As Integer
                            AxfpSpread4.Row = I
                            AxfpSpread4.Col = COLSEL
                            ' Same tick test as the e-invoice branch: only "1" in COLSEL builds
                            ' and posts a bill.
                            If AxfpSpread4.Text = "1" Then

                                AxfpSpread4.Row = I
                                AxfpSpread4.Col = COLSONO

                                FSno = Val(.Text)
                                ' The bill id is again taken from the tag of the COLSONO cell,
                                ' with Val turning a blank tag into 0.
                                Dim SlsBillId As Integer = Val(.CellTag)

                                Dim doc As New Xml.XmlDocument
                                Dim json As String
                                Dim c_svc As New WovenServ.WovenService
                                Dim PS(0) As WovenServ.SqlParameter
                                Dim p0 As New WovenServ.SqlParameter
                                System.Windows.Forms.Application.DoEvents()
                                p0.ParameterName = "@Sales_Bill_Id"
                                p0.DbType = WovenServ.DbType.String
                                p0.Value = Val(SlsBillId)
                                PS(0) = p0
                                System.Windows.Forms.Application.DoEvents()
                                json = c_svc.FillDatasetFromProcedure("SALES_EWAY_BILL_WITH_AUTH_API", PS).OuterXml

                                ' DS is overwritten with this bill's e-way tables and shares the
                                ' same field as the e-invoice branch.
                                DS = GetDataSet(json, "")

                                Dim EwayBillhdr1 As List(Of EwayBillhdr) = New List(Of EwayBillhdr)()
                                ' txt1 is overwritten on each pass, so only the last header row is
                                ' used.
                                For Data As Integer = 0 To DS.Tables(0).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(0).Rows(Data)
                                    Dim newEwayBill As EwayBillhdr = New EwayBillhdr
                                    ' SupplyType "O" and SubSupplyType "1" are fixed in code for
                                    ' every bill. Pincodes, state codes and amounts go through Val
                                    ' so they serialize as numbers; the other fields go as trimmed
                                    ' text.
                                    newEwayBill.SupplyType = "O"
                                    newEwayBill.SubSupplyType = "1"
                                    newEwayBill.SubSupplyDesc = Trim(DS.Tables(0).Rows(Data)("subSupplyDesc").ToString())
                                    newEwayBill.DocType = Trim(DS.Tables(0).Rows(Data)("docType").ToString())
                                    newEwayBill.docNo = Trim(DS.Tables(0).Rows(Data)("docNo").ToString())
                                    newEwayBill.DocDate = Trim(DS.Tables(0).Rows(Data)("docDate").ToString())
                                    newEwayBill.FromGstin = Trim(DS.Tables(0).Rows(Data)("fromGstin").ToString())
                                    newEwayBill.FromTrdName = Trim(DS.Tables(0).Rows(Data)("fromTrdName").ToString())
                                    newEwayBill.FromAddr1 = Trim(DS.Tables(0).Rows(Data)("fromAddr1").ToString())
                                    newEwayBill.FromAddr2 = Trim(DS.Tables(0).Rows(Data)("fromAddr2").ToString())
                                    newEwayBill.FromPlace = Trim(DS.Tables(0).Rows(Data)("fromPlace").ToString())
                                    newEwayBill.FromPincode = Val(DS.Tables(0).Rows(Data)("fromPincode"))
                                    newEwayBill.ActFromStateCode = Val(DS.Tables(0).Rows(Data)("actFromStateCode"))
                                    newEwayBill.FromStateCode = Val(DS.Tables(0).Rows(Data)("fromStateCode"))
                                    newEwayBill.ToGstin = Trim(DS.Tables(0).Rows(Data)("toGstin").ToString())
                                    newEwayBill.ToTrdName = Trim(DS.Tables(0).Rows(Data)("toTrdName").ToString())
                                    newEwayBill.ToAddr1 = Trim(DS.Tables(0).Rows(Data)("toAddr1").ToString())
                                    newEwayBill.ToAddr2 = Trim(DS.Tables(0).Rows(Data)("toAddr2").ToString())
                                    newEwayBill.ToPlace = Trim(DS.Tables(0).Rows(Data)("toPlace").ToString())
                                    newEwayBill.ToPincode = Val(DS.Tables(0).Rows(Data)("toPincode"))
                                    newEwayBill.ActToStateCode = Val(DS.Tables(0).Rows(Data)("actToStateCode"))
                                    newEwayBill.ToStateCode = Val(DS.Tables(0).Rows(Data)("toStateCode"))
                                    newEwayBill.TransactionType = Trim(DS.Tables(0).Rows(Data)("transactionType").ToString())
                                    newEwayBill.OtherValue = Trim(DS.Tables(0).Rows(Data)("otherValue").ToString())
                                    newEwayBill.TotalValue = Val(DS.Tables(0).Rows(Data)("totalValue"))
                                    newEwayBill.CgstValue = Val(DS.Tables(0).Rows(Data)("cgstValue"))
                                    newEwayBill.SgstValue = Val(DS.Tables(0).Rows(Data)("sgstValue"))
                                    newEwayBill.IgstValue = Val(DS.Tables(0).Rows(Data)("igstValue"))
                                    newEwayBill.CessValue = Val(DS.Tables(0).Rows(Data)("cessValue"))
                                    newEwayBill.CessNonAdvolValue = Val(DS.Tables(0).Rows(Data)("cessNonAdvolValue"))
                                    newEwayBill.TotInvValue = Val(DS.Tables(0).Rows(Data)("totInvValue"))
                                    newEwayBill.TransporterId = Trim(DS.Tables(0).Rows(Data)("transporterId").ToString())
                                    newEwayBill.TransporterName = Trim(DS.Tables(0).Rows(Data)("transporterName").ToString())
                                    newEwayBill.TransDocNo = Trim(DS.Tables(0).Rows(Data)("transDocNo").ToString())
                                    newEwayBill.TransMode = Trim(DS.Tables(0).Rows(Data)("transMode").ToString())
                                    newEwayBill.TransDistance = Trim(DS.Tables(0).Rows(Data)("transDistance").ToString())
                                    newEwayBill.TransDocDate = Trim(DS.Tables(0).Rows(Data)("transDocDate").ToString())
                                    newEwayBill.VehicleNo = Trim(DS.Tables(0).Rows(Data)("vehicleNo").ToString())
                                    newEwayBill.VehicleType = Trim(DS.Tables(0).Rows(Data)("vehicleType").ToString())
                                    EwayBillhdr1.Add(newEwayBill)
                                    Dim json2 As String = JsonConvert.SerializeObject(newEwayBill)

                                    Row_Master = Nothing

                                    txt1 = json2

                                Next

                                ' This removes the last character of the serialized header, its
                                ' closing brace, so the item list can be appended as one more
                                ' property. Trim(Chr(32)) only strips spaces for the length test
                                ' and does not change txt1.
                                If txt1.Trim(Chr(32)).Length > 0 Then
                                    txt1 = txt1.Substring(0, txt1.Length - 1)
                                End If


                                Dim EwayBillDtl1 As List(Of EwayBillDtl) = New List(Of EwayBillDtl)()
                                ' Each item is serialized on its own and followed by a comma. Two
                                ' lines give txt4 = "{...},{...}," before the trailing comma is
                                ' removed below.
                                For Data As Integer = 0 To DS.Tables(1).Rows.Count - 1
                                    Dim Row_Master As DataRow = DS.Tables(1).Rows(Data)
                                    Dim newEwayDetl As EwayBillDtl = New EwayBillDtl
                                    newEwayDetl.ProductName = Trim(DS.Tables(1).Rows(Data)("productName").ToString())
                                    newEwayDetl.ProductDesc = Trim(DS.Tables(1).Rows(Data)("productDesc").ToString())
                                    newEwayDetl.HsnCode = Val(DS.Tables(1).Rows(Data)("HsnCode"))
                                    newEwayDetl.Quantity = Val(DS.Tables(1).Rows(Data)("Quantity"))
                                    newEwayDetl.QtyUnit = Trim(DS.Tables(1).Rows(Data)("UOM_Description").ToString())
                                    newEwayDetl.CgstRate = Val(DS.Tables(1).Rows(Data)("cgstRate"))
                                    newEwayDetl.SgstRate = Val(DS.Tables(1).Rows(Data)("sgstRate"))
                                    newEwayDetl.IgstRate = Val(DS.Tables(1).Rows(Data)("igstRate"))
                                    newEwayDetl.CessRate = Val(DS.Tables(1).Rows(Data)("CessRate"))
                                    newEwayDetl.CessNonAdvol = Val(DS.Tables(1).Rows(Data)("cessNonAdvol"))
                                    newEwayDetl.TaxableAmount = Val(DS.Tables(1).Rows(Data)("taxableAmount"))
                                    EwayBillDtl1.Add(newEwayDetl)
                                    Dim json9 As String = JsonConvert.SerializeObject(newEwayDetl)
                                    ' txt4 starts as Nothing, and VB's & operator treats Nothing
                                    ' as an empty string, so the first item needs no special case.
                                    txt4 = txt4 & json9 & ","

                                    Row_Master = Nothing
                                Next

                                ' This drops the single trailing comma left by the loop above.
                                If txt4.Trim(Chr(32)).Length > 0 Then
                                    txt4 = txt4.Substring(0, txt4.Length - 1)
                                End If

                                ' Worked example: txt1 = {"A":1 and txt4 = {"B":2},{"B":3} give
                                ' {"A":1,"itemList":[{"B":2},{"B":3}]}.
                                Dim ewayJson As String = txt1 & "," & Chr(34) & "itemList" & Chr(34) & ":[" & txt4 & "]}"

                                Dim jsonData As String = JsonConvert.SerializeObject(ewayJson)

                                ' The e-way payload is appended to its own desktop file, separate
                                ' from the e-invoice file, one line per bill.
                                Dim JSONWrite = My.Computer.FileSystem.SpecialDirectories.Desktop() + "\jsobData.json"
                                Dim sw As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(JSONWrite, True)
                                sw.WriteLine(ewayJson)
                                sw.Close()

                                Dim txt As String = ewayJson
                                Dim token As String = SATOKEN

                                Dim Response As Object
                                Dim strUrl As String

                                strUrl = ""

                                Dim fr As HttpWebRequest

                                fr = CType(WebRequest.Create(strUrl), HttpWebRequest)
                                fr.Method = "POST"
                                fr.ContentType = "application/json"
                                ' As in the e-invoice post, ContentLength is the UTF-8 byte count
                                ' of the body.
                                Dim byteArray As Byte() = Encoding.UTF8.GetBytes(txt)
                                fr.ContentLength = byteArray.Length

                                ' The body stream is written and closed by the Using block before
                                ' the response is requested.
                                Using dataStream As Stream = fr.GetRequestStream()
                                    dataStream.Write(byteArray, 0, byteArray.Length)

                                End Using

                                Using Response1 As WebResponse = fr.GetResponse()
                                    Using sr As StreamReader = New StreamReader(Response1.GetResponseStream())

                                        Response = sr.ReadToEnd()


                                        Dim jsonResponse As JObject = JObject.Parse(Response)
                                        Dim client As New WovenServ.WovenService

                                        ' Unlike the e-invoice reply, these keys are read at the
                                        ' top level of the JSON, not under response_data.
                                        Dim ewayBillNo As Long = jsonResponse.SelectToken("ewayBillNo")
                                        Dim ewayBillDate As String = jsonResponse.SelectToken("ewayBillDate")
                                        Dim ewayBillStatus As String = "Y"
                                        ' The SQL is built as text. The date passes through
                                        ' DtToYMD and has any single quote doubled so it stays
                                        ' inside its literal. The bill number and bill id go in as
                                        ' numbers, and the status is always "Y".
                                        Dim qry As String = "Update ELMEVEX_Sales_Bill_Header Set eWAYBILLnO=" & ewayBillNo & ",eWAYBILLdATE='" & Replace(CStr(DtToYMD(ewayBillDate)), "'", "''") & "',eWAYsTATUS='" & Replace(ewayBillStatus, "'", "''") & "'  Where Sales_Bill_Id = " & Val(SlsBillId)
                                        client.ExecuteQuery(qry)
                                        ' The message appears only after ExecuteQuery returns
                                        ' without throwing. A failed update goes to the Catch
                                        ' below instead.
                                        MsgBox("EwayBillNo Suceessfully Generated")

                                        ' Init runs inside the loop after each updated bill, as in
                                        ' the e-invoice branch.
                                        Init()
                                    End Using
                                End Using


                            End If
                        Catch ex As Exception
                            ' The error handling matches the e-invoice branch: the body of an HTTP
                            ' error reply is shown when there is one, otherwise the exception
                            ' message.
                            Dim Status As String
                            Dim webEx As WebException = TryCast(ex, WebException)
                            If webEx Is Nothing OrElse webEx.Response Is Nothing Then
                                MsgBox(ex.Message)
                            Else
                                Dim responseFromServer As WebResponse = webEx.Response
                                Status = ""
                                Using stream As Stream = responseFromServer.GetResponseStream()
                                    Using reader As New StreamReader(stream)

                                        Status = reader.ReadToEnd

                                        MsgBox(Status.ToString())
                                        reader.Dispose()
                                        reader.Close()


                                    End Using
                                End Using
                            End If
                        End Try

                    Next
            End Select
        End With
        Finally
            ' Clearing the flag here lets the next click run. Without the Finally, an Exit Sub or
            ' an exception would leave every later click ignored.
            buttonBusy = False
        End Try
    End Sub

End Class
End Namespace
