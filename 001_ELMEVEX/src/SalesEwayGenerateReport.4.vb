' Generates e-invoices for every ticked row of the AxfpSpread4 grid. For each ticked row it reads
' the bill id from a cell tag, runs a stored procedure chosen by the form's Tag through
' WovenServ.WovenService, and turns tables 0 to 8 of the result into JSON sections that are joined
' into one payload. The payload is appended to a desktop file, logged, and posted to the URL held
' in TblApiConfig for the current company, branch and Etype, with that row's settings as headers.
' On a success status the acknowledgement, IRN, signed data and any e-way bill fields are saved
' back through SalesEinvoicesave. Failures in one row are caught and logged so the loop moves on,
' except a failed save, which ends the handler.
#Region "Imports"
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
#End Region

Namespace ELMEVEX
Partial Public Class SalesEwayGenerateReport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Visits rows 1 to MaxRows and handles each row whose selection column holds "1". ModMain.DS
    ''' and spd are not reset between rows, so their values carry over from one iteration to the
    ''' next.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Cancel exits before any grid row is read or any request is sent.
        If MsgBox("Do You Want to Generate E-Invoice ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        Dim vColm As Long
        Dim vRowm As Long
        With AxfpSpread4
            vColm = .ActiveCol
            vRowm = .ActiveRow
            Dim pRowCnt As Integer
            Dim spd As Integer
            Dim spdrows As Integer
            ' MaxRows is read once and the For bound is fixed at that value, so rows added while
            ' DoEvents runs inside the loop are not visited.
            spdrows = AxfpSpread4.MaxRows
            For pRowCnt = 1 To spdrows
                ' Each row gets its own Try. A failure such as a missing config row, a non-numeric
                ' field or an HTTP error is logged by the Catch at the end, and the loop continues
                ' with the next row.
                Try
                    ' SystemDefault lets the operating system choose the TLS version for the
                    ' outgoing HTTPS call. It is set again just before the request is created.
                    ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault
                    AxfpSpread4.Row = pRowCnt
                    ' The selection column COLSEL holds "1" for ticked rows. Any other text skips
                    ' the row without a log entry.
                    AxfpSpread4.Col = COLSEL
                    If AxfpSpread4.Text = "1" Then
                        AxfpSpread4.Row = pRowCnt
                        AxfpSpread4.Col = 1
                        Dim vRowm3 As Integer
                        vRowm3 = Val(.Text)
                        ' The bill id is kept in the CellTag of column 1, not in its text. Val
                        ' turns it into a number, and a blank tag gives 0. This value feeds the
                        ' procedure parameter, both Log_Save calls and the SalesBillId column.
                        spd = Val(.CellTag)

                        Dim x As New WovenServ.WovenService
                        Dim p As New XmlDocument
                        Dim pa As New WovenServ.SqlParameter


                        ' DoEvents lets the form repaint and handle input between rows during a
                        ' run that can block for a long time.
                        Application.DoEvents()
                        pa.ParameterName = "@Sales_Bill_Id"
                        pa.DbType = WovenServ.DbType.String
                        ' The parameter is typed as a string but is given the numeric id, so a tag
                        ' of "1052" is passed as 1052.
                        pa.Value = Val(spd)
                        Dim pas() = {pa}
                        Application.DoEvents()
                        Dim result As String
                        ' The form's Tag picks the procedure: "EInvoiceBill" for sales invoices,
                        ' "ECreditNote" for credit notes, "EDebitNote" for debit notes. All must return the same
                        ' table layout, because the code below reads tables 0 to 8 by position.
                        If Me.Tag = "EInvoiceBill" Then
                            result = x.FillDatasetFromProcedure("SALES_E_INVOICE_DETAILS", pas).OuterXml
                            ModMain.DS = GetDataSet(result, "")
                        ElseIf Me.Tag = "ECreditNote" Then
                            result = x.FillDatasetFromProcedure("CN_SALES_E_INVOICE_DETAILS", pas).OuterXml
                            ModMain.DS = GetDataSet(result, "")
                        ElseIf Me.Tag = "EDebitNote" Then
                            ' If the Tag matches none of the three values, ModMain.DS is not
                            ' reassigned, and the tables read below are whatever an earlier row or
                            ' another caller left there.
                            ModMain.DS = GetDataSet(x.FillDatasetFromProcedure("DN_SALES_E_INVOICE_DETAILS", pas).OuterXml, "")
                        End If
                        ' Typ comes from the first document row and is passed with every Log_Save
                        ' call for this bill. An empty table 1 throws here, and the row is logged
                        ' as failed.
                        Dim Typ = Trim(ModMain.DS.Tables(1).Rows(0)("Typ"))

                        Dim strTranDtls As String
                        Dim strDocDtls As String
                        Dim strSellerDtls As String
                        Dim strBuyerDtls As String
                        Dim strDispDtls As String
                        Dim strEwbDtls As String
                        Dim strItemList As String
                        Dim strValDtls As String

                        'TransDtls
                        Dim tDtl As New List(Of TranDtls)()
                        ' Each section loop builds a list but also overwrites its JSON string on
                        ' every pass. As a result, strTranDtls holds only the object built from
                        ' the last row of table 0, and the same holds for the document, seller,
                        ' buyer, dispatch, shipping, e-way and value sections. If a table has no
                        ' rows, its string stays Nothing and that section concatenates as empty
                        ' text.
                        For _i = 0 To ModMain.DS.Tables(0).Rows.Count - 1
                            Dim dtm = DS.Tables(0).Rows(_i)
                            Dim _Details = New TranDtls
                            _Details.TaxSch = Trim(DS.Tables(0).Rows(_i).Item("TaxSch").ToString())
                            _Details.SupTyp = Trim(DS.Tables(0).Rows(_i).Item("SupTyp").ToString())
                            ' RegRev is always sent as "N", whatever table 0 contains.
                            _Details.RegRev = "N"
                            tDtl.Add(_Details)
                            strTranDtls = JsonConvert.SerializeObject(_Details)
                            dtm = Nothing
                        Next
                        'DocDtls
                        Dim dDtl As New List(Of DocDtls)()
                        For _i = 0 To ModMain.DS.Tables(1).Rows.Count - 1
                            Dim dtm = DS.Tables(1).Rows(_i)
                            Dim doc = New DocDtls
                            doc.Typ = Trim(DS.Tables(1).Rows(_i).Item("Typ").ToString())
                            doc.No = Trim(DS.Tables(1).Rows(_i).Item("No").ToString())
                            doc.Dt = Trim(DS.Tables(1).Rows(_i).Item("Dt").ToString())
                            dDtl.Add(doc)
                            strDocDtls = JsonConvert.SerializeObject(doc)
                            dtm = Nothing
                        Next
                        'SellerDtls
                        Dim sDtl As New List(Of SellerDtls)()
                        ' Seller and buyer rows are read by the same column names. Tables 2 and 3
                        ' must therefore both expose Gstin, LglNm, TrdNm, Pos, Addr1, Addr2, Loc,
                        ' Pin, Ph, StCd and Em, or the lookup throws and the row fails.
                        For _i = 0 To ModMain.DS.Tables(2).Rows.Count - 1
                            Dim dtm = DS.Tables(2).Rows(_i)
                            Dim Seller = New SellerDtls
                            Seller.Gstin = Trim(DS.Tables(2).Rows(_i).Item("Gstin").ToString())
                            Seller.LglNm = Trim(DS.Tables(2).Rows(_i).Item("LglNm").ToString())
                            Seller.TrdNm = Trim(DS.Tables(2).Rows(_i).Item("TrdNm").ToString())
                            Seller.Pos = Trim(DS.Tables(2).Rows(_i).Item("Pos").ToString())
                            Seller.Addr1 = Trim(DS.Tables(2).Rows(_i).Item("Addr1").ToString())
                            Seller.Addr2 = Trim(DS.Tables(2).Rows(_i).Item("Addr2").ToString())
                            Seller.Loc = Trim(DS.Tables(2).Rows(_i).Item("Loc").ToString())
                            Seller.Pin = Trim(DS.Tables(2).Rows(_i).Item("Pin").ToString())
                            Seller.Ph = Trim(DS.Tables(2).Rows(_i).Item("Ph").ToString())
                            Seller.StCd = Trim(DS.Tables(2).Rows(_i).Item("StCd").ToString())
                            Seller.Em = Trim(DS.Tables(2).Rows(_i).Item("Em").ToString())
                            sDtl.Add(Seller)
                            strSellerDtls = JsonConvert.SerializeObject(Seller)
                            dtm = Nothing
                        Next
                        'BuyerDtls
                        Dim bDtl As New List(Of BuyerDtls)()
                        For _i = 0 To ModMain.DS.Tables(3).Rows.Count - 1
                            Dim dtm = DS.Tables(3).Rows(_i)
                            Dim Buyer = New BuyerDtls
                            Buyer.Gstin = Trim(DS.Tables(3).Rows(_i).Item("Gstin").ToString())
                            Buyer.LglNm = Trim(DS.Tables(3).Rows(_i).Item("LglNm").ToString())
                            Buyer.TrdNm = Trim(DS.Tables(3).Rows(_i).Item("TrdNm").ToString())
                            Buyer.Pos = Trim(DS.Tables(3).Rows(_i).Item("Pos").ToString())
                            Buyer.Addr1 = Trim(DS.Tables(3).Rows(_i).Item("Addr1").ToString())
                            Buyer.Addr2 = Trim(DS.Tables(3).Rows(_i).Item("Addr2").ToString())
                            Buyer.Loc = Trim(DS.Tables(3).Rows(_i).Item("Loc").ToString())
                            Buyer.Pin = Trim(DS.Tables(3).Rows(_i).Item("Pin").ToString())
                            Buyer.Ph = Trim(DS.Tables(3).Rows(_i).Item("Ph").ToString())
                            Buyer.StCd = Trim(DS.Tables(3).Rows(_i).Item("StCd").ToString())
                            Buyer.Em = Trim(DS.Tables(3).Rows(_i).Item("Em").ToString())
                            bDtl.Add(Buyer)
                            strBuyerDtls = JsonConvert.SerializeObject(Buyer)
                            dtm = Nothing
                        Next
                        'DispDtls
                        Dim diDtl As New List(Of DispDtls)()
                        ' The dispatch section is placed in every one of the four payload layouts
                        ' below, unlike shipping and e-way details.
                        For _i = 0 To ModMain.DS.Tables(4).Rows.Count - 1
                            Dim dtm = DS.Tables(4).Rows(_i)
                            Dim disp = New DispDtls
                            disp.Nm = Trim(DS.Tables(4).Rows(_i).Item("Nm").ToString())
                            disp.Addr1 = Trim(DS.Tables(4).Rows(_i).Item("Addr1").ToString())
                            disp.Addr2 = Trim(DS.Tables(4).Rows(_i).Item("Addr2").ToString())
                            disp.Loc = Trim(DS.Tables(4).Rows(_i).Item("Loc").ToString())
                            disp.Pin = Trim(DS.Tables(4).Rows(_i).Item("Pin").ToString())
                            disp.StCd = Trim(DS.Tables(4).Rows(_i).Item("StCd").ToString())
                            diDtl.Add(disp)
                            strDispDtls = JsonConvert.SerializeObject(disp)
                            dtm = Nothing
                        Next
                        'ShipDtls
                        Dim shDtls As String = ""
                        ' The shipping section is built only when the first row of table 5 has a
                        ' non-empty TrdNm. Otherwise shDtls stays "" and ShipDtls is left out of
                        ' the payload entirely.
                        If Trim(ModMain.DS.Tables(5).Rows(0)("TrdNm") <> "") Then
                            Dim shi As New List(Of ShipDtls)()
                            For _i = 0 To ModMain.DS.Tables(5).Rows.Count - 1
                                Dim dtm = DS.Tables(5).Rows(_i)
                                Dim Ship = New ShipDtls
                                Ship.Gstin = Trim(DS.Tables(5).Rows(_i).Item("Gstin").ToString())
                                Ship.LglNm = Trim(DS.Tables(5).Rows(_i).Item("LglNm").ToString())
                                Ship.TrdNm = Trim(DS.Tables(5).Rows(_i).Item("TrdNm").ToString())
                                Ship.Addr1 = Trim(DS.Tables(5).Rows(_i).Item("Addr1").ToString())
                                Ship.Addr2 = Trim(DS.Tables(5).Rows(_i).Item("Addr2").ToString())
                                Ship.Loc = Trim(DS.Tables(5).Rows(_i).Item("Loc").ToString())
                                Ship.Pin = Trim(DS.Tables(5).Rows(_i).Item("Pin").ToString())
                                Ship.StCd = Trim(DS.Tables(5).Rows(_i).Item("StCd").ToString())
                                shi.Add(Ship)
                                ' shDtls also serves as the switch for the layout choice below,
                                ' because it is non-empty only after a ship row has been
                                ' serialized.
                                shDtls = JsonConvert.SerializeObject(Ship)
                                dtm = Nothing
                            Next
                        End If
                        'EwbDtls
                        Dim eBdtls = New List(Of EwbDtls)()
                        ' Ewbdoc decides whether EwbDtls goes into the payload: "DOC01" means
                        ' leave it out, and "" means include it. It starts as "DOC01", so an empty
                        ' table 6 also leaves the section out.
                        Dim Ewbdoc As String = "DOC01"
                        For _i = 0 To ModMain.DS.Tables(6).Rows.Count - 1
                            Dim dtm = DS.Tables(6).Rows(_i)
                            ' An Amount of "N" marks a row with no e-way data and forces Ewbdoc
                            ' back to "DOC01". Each row sets Ewbdoc afresh, so the last row of
                            ' table 6 decides.
                            If Not (Trim(DS.Tables(6).Rows(_i).Item("Amount").ToString())) = "N" Then
                                Dim ewb = New EwbDtls
                                ' TransMode picks which fields are filled. "0" sets only TransId
                                ' and Distance and leaves TransMode itself unset. "1" adds the
                                ' mode, document date, vehicle number and vehicle type. "2" adds
                                ' the mode, document number and document date. Any other mode
                                ' still adds an EwbDtls object with none of these fields set.
                                If Trim(DS.Tables(6).Rows(_i).Item("TransMode").ToString()) = "0" Then
                                    'TransId
                                    ewb.TransId = Trim(DS.Tables(6).Rows(_i).Item("TransId").ToString())
                                    'Distence
                                    ewb.Distance = Trim(DS.Tables(6).Rows(_i).Item("Distance").ToString())
                                ElseIf Trim(DS.Tables(6).Rows(_i).Item("TransMode").ToString()) = "1" Then
                                    ewb.Distance = Trim(DS.Tables(6).Rows(_i).Item("Distance").ToString())
                                    'TransMode
                                    ewb.TransMode = Trim(DS.Tables(6).Rows(_i).Item("TransMode").ToString())
                                    'TransDocDt
                                    ewb.TransDocDt = Trim(DS.Tables(6).Rows(_i).Item("TransDocDt").ToString())
                                    'VehNo
                                    ewb.VehNo = Trim(DS.Tables(6).Rows(_i).Item("VehNo").ToString())
                                    'VehType
                                    ewb.VehType = Trim(DS.Tables(6).Rows(_i).Item("VehType").ToString())
                                ElseIf Trim(DS.Tables(6).Rows(_i).Item("TransMode").ToString()) = "2" Then
                                    ewb.Distance = Trim(DS.Tables(6).Rows(_i).Item("Distance").ToString())
                                    'TransMode
                                    ewb.TransMode = Trim(DS.Tables(6).Rows(_i).Item("TransMode").ToString())
                                    'TransDocNo
                                    ewb.TransDocNo = Trim(DS.Tables(6).Rows(_i).Item("TransDocNo").ToString())
                                    'TransDocDt
                                    ewb.TransDocDt = Trim(DS.Tables(6).Rows(_i).Item("TransDocDt").ToString())
                                End If
                                ' The Distance text is compared with 0 numerically through late
                                ' binding. "120" gives "", so EwbDtls is sent; "0" gives "DOC01",
                                ' so it is left out. A blank or non-numeric value throws and fails
                                ' the whole row.
                                If Trim(DS.Tables(6).Rows(_i).Item("Distance").ToString()) > 0 Then
                                    Ewbdoc = ""
                                Else
                                    Ewbdoc = "DOC01"
                                End If
                                eBdtls.Add(ewb)
                                strEwbDtls = JsonConvert.SerializeObject(ewb)
                            Else
                                Ewbdoc = "DOC01"
                            End If
                            dtm = Nothing
                        Next
                        'ItemList
                        Dim itm As New List(Of item)()
                        ' Item fields are read by column name from table 7. A column missing from
                        ' the procedure's result throws and sends the row to the outer Catch.
                        For _i = 0 To ModMain.DS.Tables(7).Rows.Count - 1
                            Dim dtm = DS.Tables(7).Rows(_i)
                            Dim ln = New item
                            'PrdSlNo
                            ln.PrdSlNo = Trim(DS.Tables(7).Rows(_i).Item("PrdSlNo").ToString())
                            'TotItemVal
                            ln.TotItemVal = Trim(DS.Tables(7).Rows(_i).Item("TotItemVal").ToString())
                            'OthChrg
                            ln.OthChrg = Trim(DS.Tables(7).Rows(_i).Item("OthChrg").ToString())
                            'StateCesNonAdvlAmt
                            ln.StateCesNonAdvlAmt = Trim(DS.Tables(7).Rows(_i).Item("StateCesNonAdvlAmt").ToString())
                            'StateCesAmt
                            ln.StateCesAmt = Trim(DS.Tables(7).Rows(_i).Item("StateCesAmt").ToString())
                            'StateCesRt
                            ln.StateCesRt = Trim(DS.Tables(7).Rows(_i).Item("StateCesRt").ToString())
                            'CesNonAdvlAmt
                            ln.CesNonAdvlAmt = Trim(DS.Tables(7).Rows(_i).Item("CesNonAdvlAmt").ToString())
                            'CesAmt
                            ln.CesAmt = Trim(DS.Tables(7).Rows(_i).Item("CesAmt").ToString())
                            'CesRt
                            ln.CesRt = Trim(DS.Tables(7).Rows(_i).Item("CesRt").ToString())
                            'SgstAmt
                            ln.SgstAmt = Trim(DS.Tables(7).Rows(_i).Item("SgstAmt").ToString())
                            'CgstAmt
                            ln.CgstAmt = Trim(DS.Tables(7).Rows(_i).Item("CgstAmt").ToString())
                            'IgstAmt
                            ln.IgstAmt = Trim(DS.Tables(7).Rows(_i).Item("IgstAmt").ToString())
                            'Qty
                            ln.Qty = Trim(DS.Tables(7).Rows(_i).Item("Qty").ToString())
                            'AssAmt
                            ln.AssAmt = Trim(DS.Tables(7).Rows(_i).Item("AssAmt").ToString())
                            'PreTaxVal
                            ln.PreTaxVal = Trim(DS.Tables(7).Rows(_i).Item("PreTaxVal").ToString())
                            'Discount
                            ln.Discount = Trim(DS.Tables(7).Rows(_i).Item("Discount").ToString())
                            'TotAmt
                            ln.TotAmt = Trim(DS.Tables(7).Rows(_i).Item("TotAmt").ToString())
                            'GstRt
                            ln.GstRt = Trim(DS.Tables(7).Rows(_i).Item("GstRt").ToString())
                            'UnitPrice
                            ln.UnitPrice = Trim(DS.Tables(7).Rows(_i).Item("UnitPrice").ToString())
                            'Unit
                            ln.Unit = Trim(DS.Tables(7).Rows(_i).Item("Unit").ToString())
                            'FreeQty
                            ln.FreeQty = Trim(DS.Tables(7).Rows(_i).Item("FreeQty").ToString())
                            'HsnCd
                            ln.HsnCd = Trim(DS.Tables(7).Rows(_i).Item("HsnCd").ToString())
                            'IsServc
                            ln.IsServc = Trim(DS.Tables(7).Rows(_i).Item("IsServc").ToString())
                            'PrdDesc
                            ln.PrdDesc = Trim(DS.Tables(7).Rows(_i).Item("PrdDesc").ToString())
                            'SlNo
                            ln.SlNo = Trim(DS.Tables(7).Rows(_i).Item("SlNo").ToString())
                            itm.Add(ln)
                            ' Unlike the other sections, the whole list is serialized on each
                            ' pass. strItemList therefore ends as a JSON array holding every row
                            ' of table 7; for example, three item rows give [{...},{...},{...}].
                            strItemList = JsonConvert.SerializeObject(itm)
                            dtm = Nothing
                        Next
                        'ValDtls
                        Dim vDtl As New List(Of ValDtls)()
                        ' Invoice totals come from table 8. Only the last row's object reaches the
                        ' payload.
                        For _i = 0 To ModMain.DS.Tables(8).Rows.Count - 1
                            Dim dtm = DS.Tables(8).Rows(_i)
                            Dim valItem = New ValDtls
                            'AssVal
                            valItem.AssVal = Trim(DS.Tables(8).Rows(_i).Item("AssVal").ToString())
                            'CgstVal
                            valItem.CgstVal = Trim(DS.Tables(8).Rows(_i).Item("CgstVal").ToString())
                            'SgstVal
                            valItem.SgstVal = Trim(DS.Tables(8).Rows(_i).Item("SgstVal").ToString())
                            'IgstVal
                            valItem.IgstVal = Trim(DS.Tables(8).Rows(_i).Item("IgstVal").ToString())
                            'CesVal
                            valItem.CesVal = Trim(DS.Tables(8).Rows(_i).Item("CesVal").ToString())
                            'StCesVal
                            valItem.StCesVal = Trim(DS.Tables(8).Rows(_i).Item("StCesVal").ToString())
                            'RndOffAmt
                            valItem.RndOffAmt = Trim(DS.Tables(8).Rows(_i).Item("RndOffAmt").ToString())
                            'TotInvVal
                            valItem.TotInvVal = Trim(DS.Tables(8).Rows(_i).Item("TotInvVal").ToString())
                            'TotInvValFc
                            valItem.TotInvValFc = Trim(DS.Tables(8).Rows(_i).Item("TotInvValFc").ToString())
                            'Discount
                            valItem.Discount = Trim(DS.Tables(8).Rows(_i).Item("Discount").ToString())
                            'OthChrg
                            valItem.OthChrg = Trim(DS.Tables(8).Rows(_i).Item("OthChrg").ToString())
                            vDtl.Add(valItem)
                            strValDtls = JsonConvert.SerializeObject(valItem)
                            dtm = Nothing
                        Next
                        Dim data As String
                        ' Four payload layouts come from two switches: ShipDtls is present when
                        ' shDtls is non-empty, and EwbDtls is present when Ewbdoc is "". For
                        ' example, a bill with a ship-to TrdNm and a Distance of "120" uses the
                        ' second layout, which includes both sections. The order of sections is
                        ' the same in all four.
                        If Not (shDtls = "") Then
                            If Ewbdoc = "DOC01" Then
                                ' The JSON is joined as plain text, so each inserted string must
                                ' already be valid JSON. Version is fixed at "1.1".
                                data = "{""Version"":""1.1"",""TranDtls"":" + strTranDtls + "," + """DocDtls"":" + strDocDtls + "," + """SellerDtls"":" + strSellerDtls + "," + """BuyerDtls"":" + strBuyerDtls + "," + """DispDtls"":" + strDispDtls + "," + """ShipDtls"":" + shDtls + "," + """ItemList"":" + strItemList + "," + """ValDtls"":" + strValDtls + "}"
                            Else
                                data = "{""Version"":""1.1"",""TranDtls"":" + strTranDtls + "," + """DocDtls"":" + strDocDtls + "," + """SellerDtls"":" + strSellerDtls + "," + """BuyerDtls"":" + strBuyerDtls + "," + """DispDtls"":" + strDispDtls + "," + """ShipDtls"":" + shDtls + "," + """EwbDtls"":" + strEwbDtls + "," + """ItemList"":" + strItemList + "," + """ValDtls"":" + strValDtls + "}"
                            End If
                        Else
                            If Ewbdoc = "DOC01" Then
                                data = "{""Version"":""1.1"",""TranDtls"":" + strTranDtls + "," + """DocDtls"":" + strDocDtls + "," + """SellerDtls"":" + strSellerDtls + "," + """BuyerDtls"":" + strBuyerDtls + "," + """DispDtls"":" + strDispDtls + "," + """ItemList"":" + strItemList + "," + """ValDtls"":" + strValDtls + "}"
                            Else
                                data = "{""Version"":""1.1"",""TranDtls"":" + strTranDtls + "," + """DocDtls"":" + strDocDtls + "," + """SellerDtls"":" + strSellerDtls + "," + """BuyerDtls"":" + strBuyerDtls + "," + """DispDtls"":" + strDispDtls + "," + """EwbDtls"":" + strEwbDtls + "," + """ItemList"":" + strItemList + "," + """ValDtls"":" + strValDtls + "}"
                            End If
                        End If
                        Dim jsonstring = JsonConvert.SerializeObject(data)
                        Dim path As String = My.Computer.FileSystem.SpecialDirectories.Desktop
                        ' The True argument opens the file for appending, so jsobData1.json on the
                        ' desktop gains one line per processed bill across runs. The writer is
                        ' closed before the request, so the line is written even if sending fails.
                        Dim tw As IO.TextWriter = My.Computer.FileSystem.OpenTextFileWriter(path + "\jsobData1.json", True)
                        tw.WriteLine(data)
                        tw.Close()
                        Dim webApiRequest As String = data
                        Dim Gstin1 As String = jsonstring

                        Dim x1 As New WovenServ.WovenService()
                        Dim x2 As New WovenServ.WovenService()
                        Dim apicallsts As String

                        Dim gstin As String
                        Dim UserName As String
                        Dim Company_Name As String
                        Dim Branch_Name As String
                        Dim password As String
                        Dim CustomerCode As String
                        Dim AP As String
                        Dim sec As String
                        Dim url As String
                        ' Reads the e-invoice API settings for the session's company and branch
                        ' (gblCompId, gblBranchId) and for the production type in Etype, with
                        ' single quotes in Etype doubled for the SQL literal. Only the first
                        ' returned row is used. If no row comes back, Rows(0) throws and the bill
                        ' is logged as failed.
                        Dim sql As String = " Select distinct TNGST,c.Company_Id,Company_Name,Branch_Name,E_invoice_username,E_invoice_password,Productiontype,BillType,URL,CustomerCode,APIId,APISecret,CompanyID,BranchID from TblApiConfig as A left outer join elmevex_company_mst as c on c.Company_Id=A.CompanyID left outer join elmevex_company_branch as tc on c.Company_Id=C.Company_Id and " & _
                         " A.BranchID=tc.Branch_Id where 1=1 and BillType='Einvoice' " & _
                         " and c.Company_Id = " & gblCompId & " And branch_id = " & gblBranchId & " and A.Productiontype='" & Replace(Etype, "'", "''") & "'"
                        ' The query goes through ExecuteQuery, and its XML is turned back into a
                        ' dataset by GetDataSet, the same path used for the procedure result.
                        Dim XmlResult10 As String = x2.ExecuteQuery(sql).OuterXml
                        Dim DsApi As DataSet
                        DsApi = GetDataSet(XmlResult10, "")
                        ' These values become the target URL and the request headers below. Trim
                        ' strips surrounding spaces before they are used.
                        gstin = Trim(DsApi.Tables(0).Rows(0)("TNGST"))
                        Company_Name = Trim(DsApi.Tables(0).Rows(0)("Company_Name"))
                        Branch_Name = Trim(DsApi.Tables(0).Rows(0)("Branch_Name"))
                        UserName = Trim(DsApi.Tables(0).Rows(0)("E_invoice_username"))
                        password = Trim(DsApi.Tables(0).Rows(0)("E_invoice_password"))
                        CustomerCode = Trim(DsApi.Tables(0).Rows(0)("CustomerCode"))
                        AP = Trim(DsApi.Tables(0).Rows(0)("APIId"))
                        sec = Trim(DsApi.Tables(0).Rows(0)("APISecret"))
                        url = Trim(DsApi.Tables(0).Rows(0)("URL"))
                        apicallsts = "API"
                        Try
                            ' The first log entry, marked "New" with code 0, records the payload
                            ' before sending. Any exception from Log_Save is ignored, so a logging
                            ' failure does not stop the request.
                            Log_Save(0, url, data, "", "Einvoice", "", "", "", "New", Typ, spd)
                        Catch ex As Exception

                        End Try
                        ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault
                        Dim req = TryCast(data, String)
                        ' The request sends the configuration values as custom headers and the
                        ' payload as a UTF-8 JSON body. Encryption is sent as the literal header
                        ' value "False".
                        Dim request = DirectCast(WebRequest.Create(url), HttpWebRequest)
                        request.Headers.Add("Source", "API")
                        request.Headers.Add("Gstin", gstin)
                        request.Headers.Add("Username", UserName)
                        request.Headers.Add("Password", password)
                        request.Headers.Add("CustomerId", CustomerCode)
                        request.Headers.Add("APIId", AP)
                        request.Headers.Add("APISecret", sec)
                        request.Headers.Add("Encryption", "False")
                        request.ContentType = "application/json;charset=utf-8"
                        request.Method = "POST"
                        Dim byteArray = Encoding.UTF8.GetBytes(webApiRequest)
                        ' ContentLength must be the byte count, not the character count. For
                        ' example, a payload with one "é" among 99 ASCII characters is 101 bytes.
                        request.ContentLength = byteArray.Length
                        ' The Using block closes the request stream, which has to happen before
                        ' GetResponse is called.
                        Using dataStream__1 = request.GetRequestStream()
                            dataStream__1.Write(byteArray, 0, byteArray.Length)
                        End Using

                        ' For an HTTP error status, GetResponse throws a WebException instead of
                        ' returning. Control then jumps to the outer Catch, which reads and shows
                        ' the error body.
                        Dim response As WebResponse = request.GetResponse()
                        Try
                            Using reader = New StreamReader(response.GetResponseStream())
                                ' The body is read once. It is kept in Token for the second log
                                ' entry and parsed into obj for the field lookups.
                                Dim strResponse As Object = reader.ReadToEnd()
                                Dim Token As String = strResponse
                                Dim obj As JObject = JObject.Parse(strResponse)
                                Dim Irn As String
                                Dim svr = New Example()
                                Dim res1 As New ResponseData()
                                Dim x3 As New WovenServ.WovenService()
                                Dim st As String
                                st = (obj.SelectToken("status_cd").ToString())
                                Dim status As String
                                Dim status1 As String
                                ' status_cd is compared with 1 numerically, so a value of "1"
                                ' counts as success and anything else takes the error branch. A
                                ' missing status_cd has already thrown at the ToString call above.
                                If ((obj.SelectToken("status_cd").ToString()) = 1) Then 'Success
                                    Dim resdata As Object = obj.SelectToken("response_data")
                                    Dim _AckNo1 As Object = obj.SelectToken("response_data.AckNo")
                                    ' CStr turns each response token into plain text. Replace and
                                    ' Trim then strip quote characters and spaces before the value
                                    ' is stored.
                                    Dim AckNo As String = CStr(obj.SelectToken("response_data.AckNo"))
                                    AckNo = AckNo.Replace("""", "").Trim()
                                    Dim AckDt As String = CStr(obj.SelectToken("response_data.AckDt"))
                                    AckDt = AckDt.Replace("""", "").Trim()
                                    Irn = CStr(obj.SelectToken("response_data.Irn"))
                                    Irn = Irn.Replace("""", "").Trim()
                                    Dim SignedInvoice As String = CStr(obj.SelectToken("response_data.SignedInvoice"))
                                    SignedInvoice = SignedInvoice.Replace("""", "").Trim()
                                    Dim SignedQrCode As String = CStr(obj.SelectToken("response_data.SignedQrCode"))
                                    SignedQrCode = SignedQrCode.Replace("""", "").Trim()
                                    status = CStr(obj.SelectToken("response_data.Status"))
                                    status = status.Replace("""", "").Trim()
                                    Dim JwtIssuer As String = CStr(obj.SelectToken("response_data.JwtIssuer"))
                                    JwtIssuer = JwtIssuer.Replace("""", "").Trim()
                                    Dim EwbNo As String
                                    EwbNo = CStr(obj.SelectToken("response_data.EwbNo"))
                                    Dim infodtls = obj.SelectToken("infodtls[0]")
                                    ' The first error message under infodtls is captured here. It
                                    ' is used only when no e-way bill number came back.
                                    Dim _errMsg As Object = obj.SelectToken("infodtls[0].Desc[0].ErrorMessage")
                                    ' In VB, comparing a String with Nothing is true for both
                                    ' Nothing and "". An absent or empty EwbNo is therefore
                                    ' normalised to "", and EwbDt and EwbValidTill below are
                                    ' handled the same way.
                                    If EwbNo = Nothing Then
                                        EwbNo = ""
                                    Else
                                        EwbNo = EwbNo.Replace("""", "").Trim()
                                    End If
                                    Dim EwbDt As String
                                    EwbDt = CStr(obj.SelectToken("response_data.EwbDt"))
                                    Dim ewaybilltype As String
                                    ' Ewaybilltype becomes "IRN" only when the response carries an
                                    ' EwbDt. Otherwise both it and EwbDt are stored as empty
                                    ' strings.
                                    If EwbDt = Nothing Then
                                        EwbDt = ""
                                        ewaybilltype = ""
                                    Else
                                        EwbDt = EwbDt.Replace("""", "").Trim()
                                        ewaybilltype = "IRN"
                                    End If

                                    Dim EwbValidTill As String = CStr(obj.SelectToken("response_data.EwbValidTill"))
                                    If EwbValidTill = Nothing Then
                                        EwbValidTill = ""
                                    Else
                                        EwbValidTill = EwbValidTill.Replace("""", "").Trim()
                                    End If
                                    Dim _res1 As Object = obj.SelectToken("response_data.EwbDt")

                                    Dim dsEinv = New DataSet()
                                    Dim xml = New XmlDocument()
                                    Dim x4 As New WovenServ.WovenService()
                                    Dim dt As DataTable
                                    ' Builds a one-row table named TBL_SALES_E_Invoice_E_WAY. Its
                                    ' name, column names and types are exactly what GetXMLDoc
                                    ' receives for SalesEinvoicesave.
                                    dt = New DataTable("TBL_SALES_E_Invoice_E_WAY")
                                    With dt
                                        .Columns.Add("SalesBillId", Type.GetType("System.Int32"))

                                        .Columns.Add("AckNo", Type.GetType("System.String"))


                                        .Columns.Add("AckDt", Type.GetType("System.String"))


                                        .Columns.Add("Irn", Type.GetType("System.String"))


                                        .Columns.Add("Qrcode", Type.GetType("System.String"))


                                        .Columns.Add("Status", Type.GetType("System.String"))

                                        .Columns.Add("SignedInv", Type.GetType("System.String"))

                                        .Columns.Add("JwtIssuer", Type.GetType("System.String"))


                                        .Columns.Add("EwbNo", Type.GetType("System.String"))

                                        .Columns.Add("EwbDt", Type.GetType("System.String"))


                                        .Columns.Add("EwbValidTill", Type.GetType("System.String"))
                                        .Columns.Add("InvType", Type.GetType("System.String"))
                                        .Columns.Add("Company_Id", Type.GetType("System.Int32"))
                                        .Columns.Add("CreatedBy", Type.GetType("System.Int32"))
                                        .Columns.Add("Ewaybilltype", Type.GetType("System.String"))
                                        .Columns.Add("Optype", Type.GetType("System.String"))
                                    End With
                                    Dim sts As String
                                    ' Optype records "Fail" when AckNo is empty and "Success"
                                    ' otherwise, even though this branch is reached only when
                                    ' status_cd is 1.
                                    If AckNo.ToString() = "" Then
                                        sts = "Fail"
                                    Else
                                        sts = "Success"
                                    End If
                                    Dim dr = dt.NewRow
                                    ' Val(spd) stores the same numeric bill id that was sent as
                                    ' @Sales_Bill_Id.
                                    dr("SalesBillId") = Val(spd)
                                    dr("AckNo") = Trim(AckNo.ToString())
                                    dr("AckDt") = DtToYMD(AckDt.ToString())
                                    dr("Irn") = Trim(Irn.ToString())
                                    ' Company and user come from gblCompId and gblUserId, the same
                                    ' session values that selected the API settings above.
                                    dr("Company_Id") = Val(gblCompId)
                                    dr("Qrcode") = Trim(SignedQrCode.ToString())
                                    dr("Status") = Trim(status.ToString())
                                    dr("SignedInv") = Trim(SignedInvoice.ToString())
                                    dr("JwtIssuer") = Trim(JwtIssuer.ToString())
                                    dr("EwbNo") = Trim(EwbNo.ToString())
                                    dr("EwbDt") = Trim(EwbDt.ToString())
                                    dr("EwbValidTill") = Trim(EwbValidTill.ToString())
                                    ' InvType follows the same Tag as the procedure choice. It is
                                    ' "CRN" for "ECreditNote", "DBN" for "EDebitNote" and "INV" otherwise.
                                    If Me.Tag = "ECreditNote" Then
                                        dr("InvType") = "CRN"
                                    ElseIf Me.Tag = "EDebitNote" Then
                                        dr("InvType") = "DBN"
                                    Else
                                        dr("InvType") = "INV"
                                    End If
                                    dr("CreatedBy") = Val(gblUserId)
                                    dr("Ewaybilltype") = Trim(ewaybilltype.ToString())
                                    dr("Optype") = Trim(sts)
                                    dt.Rows.Add(dr)
                                    ' The table is put into a fresh dataset because GetXMLDoc is
                                    ' given a whole dataset rather than a table.
                                    dsEinv.Tables.Add(dt)
                                    x4 = New WovenServ.WovenService()
                                    Try
                                        ' If the save throws, the error is shown and Exit Sub ends
                                        ' the whole handler. Later ticked rows are then not
                                        ' processed, Init is not called, and the second log entry
                                        ' for this bill is not written.
                                        Result = x4.SalesEinvoicesave(GetXMLDoc(dsEinv))
                                    Catch ex As Exception
                                        MsgBox(ex.Message, MsgBoxStyle.Critical, MyBase.Text)
                                        Exit Sub
                                    End Try
                                    Dim msg As String
                                    Try
                                        ' The error text is taken only when no e-way bill number
                                        ' came back. If the infodtls path is absent, ToString on
                                        ' Nothing throws and the empty Catch swallows it. msg then
                                        ' stays Nothing, which concatenates as "".
                                        If EwbNo = Nothing Then
                                            Dim ErrText As Object = _errMsg.ToString()
                                            msg = ErrText.Replace("""", "").Trim()
                                        Else
                                            msg = ""
                                        End If
                                    Catch ex As Exception

                                    End Try
                                    Dim msgg As String
                                    ' A non-empty EwbNo shows the combined message. Otherwise the
                                    ' infodtls text, if any, is appended to "E-Invoice Generated
                                    ' Successfully. " in the message box and in msgg.
                                    If EwbNo <> "" Then
                                        msgg = "E-Invoice/EWay bill Generated Successfully "
                                        MsgBox("E-Invoice/EWay bill Generated Successfully ", MsgBoxStyle.OkOnly)
                                    Else
                                        msgg = "E-Invoice Generated Successfully " + msg
                                        MsgBox("E-Invoice Generated Successfully. " + msg, MsgBoxStyle.OkOnly)
                                    End If
                                    Try
                                        ' The second log entry, marked "Edit" with code 1, stores
                                        ' the raw response, the status code and both messages for
                                        ' the same bill and Typ. A logging failure is ignored.
                                        Log_Save(1, url, data, Token, "Einvoice", st, msg, msgg, "Edit", Typ, spd)
                                    Catch ex As Exception

                                    End Try

                                Else
                                    ' On a non-success status, the Error token and the whole
                                    ' infodtls token are shown together and logged. If Error is
                                    ' absent, ToString throws and the row goes to the outer Catch.
                                    Dim msg As Object = obj.SelectToken("Error")
                                    Dim infodtls = obj.SelectToken("infodtls")
                                    Dim msgg As String = msg.ToString()
                                    MsgBox(msg.ToString() + infodtls.ToString(), MsgBoxStyle.OkOnly)
                                    Try
                                        Log_Save(1, url, data, Token, "Einvoice", st, msgg, "", "Edit", Typ, spd)
                                    Catch ex As Exception

                                    End Try
                                End If
                            End Using
                        Finally
                            ' The Finally disposes the response whether parsing succeeds or
                            ' throws.
                            If response IsNot Nothing Then
                                response.Dispose()
                            End If
                        End Try
                    End If
                Catch ex As Exception
                    ' The full exception text, including the stack trace, is logged for this bill
                    ' with code 0.
                    Dim msg As String = ex.ToString
                    ' Typ is recomputed with guards because the failure may occur before DS was
                    ' filled for this row. If DS still holds an earlier row's data, that row's Typ
                    ' is logged.
                    Dim Typ = If(ModMain.DS IsNot Nothing AndAlso ModMain.DS.Tables.Count > 1 AndAlso ModMain.DS.Tables(1).Rows.Count > 0, Trim(ModMain.DS.Tables(1).Rows(0)("Typ")), "")
                    Try
                        Log_Save(0, "", "", "", "Einvoice", "0", msg, "", "Edit", Typ, spd)

                        ' The cast expects a WebException. For any other exception, or a
                        ' WebException with no Response, this throws and the empty inner Catch
                        ' ends handling after the log entry. Otherwise the server's error body is
                        ' read and shown to the user.
                        Dim response As WebResponse = DirectCast(ex, WebException).Response
                        Dim Result = ""
                        Using dataStream__2 = response.GetResponseStream()
                            Using reader = New StreamReader(dataStream__2)
                                Result = reader.ReadToEnd()
                                MsgBox(Result.ToString())
                                reader.Dispose()
                                reader.Close()
                            End Using
                        End Using
                    Catch ex1 As Exception

                    End Try
                End Try

            Next
            ' Init runs once after the loop finishes. It is skipped when the Exit Sub above ends
            ' the handler early.
            Init()
        End With
    End Sub
End Class
End Namespace
