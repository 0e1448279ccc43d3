' Generates e-way bills for the rows ticked in the AxfpSpread4 grid, sending one JSON POST per row
' to a URL read from TblApiConfig. The CheckIrn box picks one of two flows. The IRN flow sends a
' small body built from Usp_Sales_Eway_Irn and records the result with
' USP_GENERATE_EWAY_STATUS_IRN. The direct flow builds a header-plus-itemList body from
' SALES_EWAY_BILL_WITH_DC_API and saves the result through SalesEwaysavve. Each row runs inside
' its own Try, so an exception that reaches the row's Catch is logged and shown, and the loop
' moves on to the next row.
Imports System.IO
Imports System.IO.Stream
Imports System.Web
Imports System.Web.HttpContext
Imports System.Xml.XPath

Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System
Imports System.Net
Imports System.Security
Imports System.Text
Imports System.Web.Services
Imports System.Web.UI.Page
Imports Newtonsoft.Json.JsonConvert
Imports System.Xml
Imports System.Net.Mime.MediaTypeNames
Imports System.Web.UI


Namespace ELMEVEX
Partial Public Class SalesEwayGenerateoldReport
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs when Button5 is clicked. A row is processed only when its COLSEL cell text is exactly
    ''' "1"; rows with any other text are skipped silently. The bill id sent to the database comes
    ''' from the CellTag of the COLSONO cell, not its visible text, and the bill type comes from the
    ''' ColType cell.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The checkbox is read once, so ticking or clearing it while the loop runs does not switch
        ' flows.
        Dim CheckIrnTicked As Boolean = CheckIrn.Checked
        If CheckIrnTicked Then
            ' Cancel leaves without touching any row. OK processes every ticked row with no
            ' further prompt.
            If MsgBox("Do You Want to Generate E-Way Bill Generate ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            ' Inside With AxfpSpread4, .Text and .CellTag read the cell chosen by the most recent
            ' Row and Col assignment, so every read below depends on the assignments just before
            ' it.
            With AxfpSpread4
                Dim ActCol As Long = .ActiveCol
                Dim ActRow As Long = .ActiveRow

                Dim i As Integer
                Dim EwaybilltotalRows As Integer
                Dim json As String
                Dim PostJson As String
                Dim UrlNew As String
                Dim Gstin As String
                Dim GstinNo As String
                Dim UserName As String
                Dim Password As String
                Dim txttransactionid As String

                ' MaxRows is read once before the loop, so rows added during the run are not
                ' visited. With zero rows the loop body never runs.
                EwaybilltotalRows = AxfpSpread4.MaxRows
                For i = 1 To EwaybilltotalRows
                    Try
                        ' SystemDefault lets the operating system choose the TLS version for the
                        ' HttpWebRequest made later in this iteration. It is set again just before
                        ' the request.
                        Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault
                        AxfpSpread4.Row = i
                        AxfpSpread4.Col = COLSEL
                        If AxfpSpread4.Text = "1" Then
                            Dim billno As Integer
                            Dim billid As Integer
                            AxfpSpread4.Row = i
                            AxfpSpread4.Col = COLSONO
                            billid = Val(.Text)
                            ' billno, taken from CellTag through Val, is the key passed to the
                            ' procedure, the logs and the status update. A blank or non-numeric
                            ' tag gives 0.
                            billno = Val(.CellTag)
                            AxfpSpread4.Row = i
                            AxfpSpread4.Col = ColType
                            Dim type As String = Trim(.Text)
                            ' When EwaybillDetails returns False the whole handler exits, so later
                            ' ticked rows are not processed in this click.
                            If Not EwaybillDetails(billno) Then
                                Exit Sub
                            End If
                            Dim xmlInvDoc As New Xml.XmlDocument
                            Dim objWb As New WovenServ.WovenService
                            Dim strHdr As String
                            Dim storeproc As String
                            ' A one-element array holding only @SalesBillId; the procedure is
                            ' called with this array alone.
                            Dim AtrReseriveParaInv(0) As WovenServ.SqlParameter
                            Dim AtrparLInv As New WovenServ.SqlParameter
                            ' DoEvents lets the form repaint and handle input between the slow
                            ' service calls of a long batch.
                            System.Windows.Forms.Application.DoEvents()

                            AtrparLInv.ParameterName = "@SalesBillId"
                            AtrparLInv.DbType = WovenServ.DbType.String
                            AtrparLInv.Value = Val(billno)
                            AtrReseriveParaInv(0) = AtrparLInv
                            System.Windows.Forms.Application.DoEvents()
                            storeproc = "Usp_Sales_Eway_Irn"
                            ' i took the query in sp once i got the values i need to Genrate the Jsone responce
                            strHdr = objWb.FillDatasetFromProcedure(storeproc, AtrReseriveParaInv).OuterXml
                            ' Table 0 of the returned set holds the rows used to build the request
                            ' body.
                            DS = GetDataSet(strHdr, "")
                            Dim EwbLst As New List(Of EwbBillIrn)()
                            json = Nothing

                            ' Each row becomes an EwbBillIrn, but json is overwritten on every
                            ' pass, so only the last row's object is posted. With no rows json
                            ' stays Nothing.
                            For J As Integer = 0 To DS.Tables(0).Rows.Count - 1
                                Dim row As DataRow = DS.Tables(0).Rows(J)
                                Dim itm As New EwbBillIrn()
                                itm.Irn = Trim(DS.Tables(0).Rows(J).Item("Irn").ToString())
                                ' TransMode decides which fields are filled. "0" sets TransId and
                                ' Distance and leaves TransMode unset. "1" adds vehicle number,
                                ' vehicle type and document date. "2" adds transport document
                                ' number and date. Any other value leaves only Irn set. For
                                ' example, a row with TransMode "2" and Distance "120" yields Irn,
                                ' Distance "120", TransMode "2", TransDocNo and TransDocDt.
                                If Trim(DS.Tables(0).Rows(J).Item("TransMode").ToString()) = "0" Then
                                    itm.TransId = Trim(DS.Tables(0).Rows(J).Item("TransId").ToString())
                                    itm.Distance = Trim(DS.Tables(0).Rows(J).Item("Distance").ToString())
                                ElseIf Trim(DS.Tables(0).Rows(J).Item("TransMode").ToString()) = "1" Then
                                    itm.Distance = Trim(DS.Tables(0).Rows(J).Item("Distance").ToString())
                                    itm.TransMode = Trim(DS.Tables(0).Rows(J).Item("TransMode").ToString())
                                    itm.TransDocDt = Trim(DS.Tables(0).Rows(J).Item("TransDocDt").ToString())
                                    itm.VehNo = Trim(DS.Tables(0).Rows(J).Item("VehNo").ToString())
                                    itm.VehType = Trim(DS.Tables(0).Rows(J).Item("VehType").ToString())
                                ElseIf Trim(DS.Tables(0).Rows(J).Item("TransMode").ToString()) = "2" Then
                                    itm.Distance = Trim(DS.Tables(0).Rows(J).Item("Distance").ToString())
                                    itm.TransMode = Trim(DS.Tables(0).Rows(J).Item("TransMode").ToString())
                                    itm.TransDocNo = Trim(DS.Tables(0).Rows(J).Item("TransDocNo").ToString())
                                    itm.TransDocDt = Trim(DS.Tables(0).Rows(J).Item("TransDocDt").ToString())
                                End If
                                EwbLst.Add(itm)
                                json = JsonConvert.SerializeObject(itm)
                                row = Nothing
                            Next
                            Dim Json1 As String = json

                            Dim Jsonstring As String = JsonConvert.SerializeObject(Json1)
                            Dim File As String
                            File = My.Computer.FileSystem.SpecialDirectories.Desktop
                            ' passing string value of jsone responce
                            PostJson = Json1
                            Gstin = GstinNo

                            ' Get DB Params for GST API

                            Dim Objinttak As New WovenServ.WovenService

                            Dim StrSql As String
                            ' Loads the credentials and endpoint for bill type IRNEway for the
                            ' current company, branch and Etype. Single quotes in Etype are
                            ' doubled so the value stays inside its SQL literal.
                            StrSql = " Select distinct TNGST,c.Company_Id,Company_Name,Branch_Name,E_invoice_username,E_invoice_password,Productiontype,BillType,URL,CustomerCode,APIId,APISecret,CompanyID,BranchID from TblApiConfig as A left outer join elmevex_company_mst as c on c.Company_Id=A.CompanyID left outer join elmevex_company_branch as tc on c.Company_Id=C.Company_Id and  A.BranchID=tc.Branch_Id where 1=1 and BillType='IRNEway'  and c.Company_Id = " & gblCompId & " And branch_id = " & gblBranchId & " and A.Productiontype='" & Replace(Etype, "'", "''") & "'"
                            Dim getval As String = Objinttak.ExecuteQuery(StrSql).OuterXml
                            Dim Oledbds As DataSet = GetDataSet(getval, "")
                            ' Only the first returned row is used. If the query returns no row,
                            ' Rows(0) throws and the row's Catch logs the failure and moves on.
                            Gstin = Trim(Oledbds.Tables(0).Rows(0).Item("TNGST"))
                            Dim Company_Name = Trim(Oledbds.Tables(0).Rows(0).Item("Company_Name"))
                            Dim Branch_Name = Trim(Oledbds.Tables(0).Rows(0).Item("Branch_Name"))
                            UserName = Trim(Oledbds.Tables(0).Rows(0).Item("E_invoice_username"))
                            Password = Trim(Oledbds.Tables(0).Rows(0).Item("E_invoice_password"))
                            Dim CustomerId = Trim(Oledbds.Tables(0).Rows(0).Item("CustomerCode"))
                            Dim APIId = Trim(Oledbds.Tables(0).Rows(0).Item("APIId"))
                            Dim APISecret = Trim(Oledbds.Tables(0).Rows(0).Item("APISecret"))
                            UrlNew = Trim(Oledbds.Tables(0).Rows(0).Item("URL"))

                            ' A logging failure is swallowed here so it cannot stop the request.
                            ' The first Log_Save argument is 0 with mode New before the call, and
                            ' 1 with mode Edit once a reply has been parsed.
                            Try
                                Log_Save(0, UrlNew, Json1, "", "IRNEway", "", "", "", "New", type, billno)
                            Catch ex As Exception

                            End Try
                            txttransactionid = "API"

                            Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault

                            Dim obj1 As Object
                            obj1 = Json1
                            ' The credentials travel as custom headers and the bill JSON as the
                            ' body, with Encryption set to False.
                            Dim objResp As [Object] = DirectCast(WebRequest.Create(UrlNew), HttpWebRequest)
                            objResp.Headers.Add("Source", "API")
                            objResp.Headers.Add("Gstin", Gstin)
                            objResp.Headers.Add("Username", UserName)
                            objResp.Headers.Add("Password", Password)
                            objResp.Headers.Add("CustomerId", CustomerId)
                            objResp.Headers.Add("APIId", APIId)
                            objResp.Headers.Add("APISecret", APISecret)
                            objResp.Headers.Add("Encryption", "False")
                            objResp.ContentType = "application/json;charset=utf-8"
                            objResp.Method = "POST"
                            ' ContentLength comes from the UTF-8 byte count, not the string
                            ' length, because a non-ASCII character takes two or more bytes; a
                            ' single é, for instance, adds 2. The bytes written below must match
                            ' this count exactly.
                            Dim byteArr() As Byte = System.Text.Encoding.UTF8.GetBytes(PostJson)
                            objResp.ContentLength = byteArr.Length
                            Using dataStreamReq As Stream = objResp.GetRequestStream()
                                ' data is passed here through write funvtion
                                dataStreamReq.Write(byteArr, 0, byteArr.Length)
                            End Using
                            ' GetResponse throws a WebException for an HTTP error status. That
                            ' exception lands in the row's Catch, where the response body is read
                            ' and shown.
                            Using Resp As WebResponse = objResp.GetResponse
                                Using sr As New StreamReader(Resp.GetResponseStream())
                                    Dim results = sr.ReadToEnd()
                                    'got the responce
                                    Dim ResponseJson As String = results
                                    Dim stg As JObject
                                    Dim Status As String
                                    Dim ewayBillNo As Long
                                    Dim ewayBillDT As String
                                    Dim ewayBillval As String
                                    Dim StrQuery As String

                                    stg = JObject.Parse(results)
                                    Dim Objjsonconv As New WovenServ.WovenService
                                    ' If the reply has no status_cd token, SelectToken returns
                                    ' Nothing and ToString throws into the row's Catch.
                                    Status = stg.SelectToken("status_cd").ToString()

                                    ' The text is compared with the number 1, so VB converts it to
                                    ' a number. "1" takes the success branch, "0" takes the error
                                    ' branch, and non-numeric text throws into the row's Catch.
                                    If stg.SelectToken("status_cd").ToString() = 1 Then
                                        ' EwbNo is converted to Long. EwbDt and EwbValidTill are
                                        ' read as text, and any quote characters are stripped
                                        ' before they reach DtToYMD.
                                        ewayBillNo = stg.SelectToken("response_data.EwbNo")
                                        ewayBillDT = stg.SelectToken("response_data.EwbDt")
                                        ' A missing EwbDt gives Nothing, and in VB an empty string
                                        ' also equals Nothing, so both cases are stored as an
                                        ' empty date string.
                                        If ewayBillDT = Nothing Then
                                            ewayBillDT = ""
                                        Else
                                            ewayBillDT = ewayBillDT.Replace(ControlChars.Quote, "").Trim
                                        End If
                                        ewayBillval = stg.SelectToken("response_data.EwbValidTill")
                                        ' A missing or empty validity falls back to "1990-01-01",
                                        ' which is then passed through DtToYMD like a real value.
                                        If ewayBillval = Nothing Then
                                            ewayBillval = "1990-01-01"
                                        Else
                                            ewayBillval = ewayBillval.Replace(ControlChars.Quote, "").Trim
                                        End If
                                        ' The bill number, the e-way bill number and both
                                        ' converted dates are written as quoted literals in a
                                        ' single EXEC statement.
                                        StrQuery = " EXEC USP_GENERATE_EWAY_STATUS_IRN  '" & Val(billno) & "' ,'" & ewayBillNo & "','" & DtToYMD(ewayBillDT) & "' ,'" & DtToYMD(ewayBillval) & "'"
                                        Objjsonconv.ExecuteQuery(StrQuery)
                                        ' This message appears once for each row that succeeds.
                                        MsgBox("EwayBillNo Generated Successfully ", MsgBoxStyle.OkOnly)
                                        Try
                                            Log_Save(1, UrlNew, Json1, ResponseJson, "IRNEway", Status, "", "EwayBillNo Generated Successfully", "Edit", type, billno)
                                        Catch ex As Exception

                                        End Try
                                        ' Here Init runs after each success, inside the loop; the
                                        ' direct flow calls it once after the loop instead.
                                        Init()
                                    Else
                                        Dim Err As Object
                                        ' The failure text comes from the Error token. If the
                                        ' reply has none, Err is Nothing and Err.ToString throws
                                        ' into the row's Catch, which logs that exception instead.
                                        Err = stg.SelectToken("Error")

                                        Dim ErrorMessage = Err.ToString()
                                        MsgBox(Err.ToString())
                                        Try
                                            Log_Save(1, UrlNew, Json1, ResponseJson, "IRNEway", Status, ErrorMessage, "", "Edit", type, billno)
                                        Catch ex As Exception

                                        End Try
                                    End If
                                End Using
                            End Using

                        End If
                    Catch ex As Exception
                        ' ExError starts as the full exception text for the log. It is replaced by
                        ' the HTTP response body when one exists.
                        Dim ExError As String = ex.ToString
                        ' Row and Col are set again because the failure may have happened while
                        ' the grid pointed at another cell. The log receives this row's type and
                        ' its raw CellTag.
                        AxfpSpread4.Row = i
                        AxfpSpread4.Col = ColType
                        Dim Btype As String = Trim(.Text)
                        AxfpSpread4.Col = COLSONO
                        Try
                            ' This entry is logged with first argument 0 and status "0", empty URL
                            ' and body fields, and the exception text as the error.
                            Log_Save(0, "", "", "", "IRNEway", "0", ExError, "", "Edit", Btype, .CellTag)
                            ' For any exception that is not a WebException, or one without a
                            ' response, the exception message is shown instead.
                            Dim resp As WebResponse = Nothing
                            If TypeOf ex Is WebException Then resp = DirectCast(ex, WebException).Response
                            If resp Is Nothing Then
                                MsgBox(ex.Message)
                            Else
                                ' The body of a failed HTTP reply is read and shown in place of
                                ' the generic exception message.
                                Using stream_1 As Stream = resp.GetResponseStream()
                                    Using sr As New StreamReader(stream_1)
                                        ExError = sr.ReadToEnd()
                                        MsgBox(ExError.ToString)
                                        sr.Dispose()
                                        sr.Close()
                                    End Using
                                End Using
                            End If
                        Catch ex1 As Exception
                        End Try
                    End Try
                Next


            End With
        Else
            ' Direct flow. It selects rows the same way but builds the full e-way bill document
            ' itself, header plus item lines, instead of sending an IRN reference.
            If MsgBox("Do You Want to Generate E-Way Bill Generate ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
                Exit Sub
            End If
            With AxfpSpread4
                Dim ActCol As Long = .ActiveCol
                Dim ActRow As Long = .ActiveRow
                Dim i As Integer
                Dim EwaybilltotalRows As Integer
                Dim json As String
                Dim JsonString As String
                Dim PostJson As String
                Dim UrlNew As String
                Dim Gstin As String
                Dim GstinNo As String
                Dim UserName As String
                Dim Password As String
                Dim txttransactionid As String

                EwaybilltotalRows = AxfpSpread4.MaxRows
                For i = 1 To EwaybilltotalRows
                    Try
                        Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault
                        AxfpSpread4.Row = i
                        AxfpSpread4.Col = COLSEL
                        If AxfpSpread4.Text = "1" Then
                            Dim billno As Integer
                            Dim billid As Integer
                            AxfpSpread4.Row = i
                            AxfpSpread4.Col = COLSONO
                            billid = Val(.Text)
                            billno = Val(.CellTag)
                            AxfpSpread4.Row = i
                            AxfpSpread4.Col = ColType
                            Dim type As String = Trim(.Text)

                            Dim strHdr As String
                            Dim storeproc As String

                            Dim xmlInvDoc As New Xml.XmlDocument

                            'Inv/DC Hdr
                            Dim objInv As New WovenServ.WovenService
                            ' Two parameters: @Sales_Bill_Id from the CellTag and @Type from the
                            ' ColType text, so the procedure receives the grid row's bill type,
                            ' such as DC.
                            Dim AtrReseriveParaInv(1) As WovenServ.SqlParameter
                            Dim AtrparLInv = New WovenServ.SqlParameter
                            Dim AtrOpParaInv = New WovenServ.SqlParameter


                            System.Windows.Forms.Application.DoEvents()
                            AtrparLInv.ParameterName = "@Sales_Bill_Id"
                            AtrparLInv.DbType = WovenServ.DbType.String
                            AtrparLInv.Value = Val(billno)
                            AtrOpParaInv.ParameterName = "@Type"
                            AtrOpParaInv.DbType = WovenServ.DbType.String
                            AtrOpParaInv.Value = Trim(type)


                            AtrReseriveParaInv(0) = AtrparLInv
                            AtrReseriveParaInv(1) = AtrOpParaInv
                            System.Windows.Forms.Application.DoEvents()
                            ' For the store procedure for creating the Json File
                            storeproc = "SALES_EWAY_BILL_WITH_DC_API"

                            ' The returned set must hold two tables: table 0 with the header
                            ' fields and table 1 with the item lines. A missing table 1 throws
                            ' into the row's Catch.
                            strHdr = objInv.FillDatasetFromProcedure(storeproc, AtrReseriveParaInv).OuterXml
                            'getting the value
                            DS = GetDataSet(strHdr, "")
                            Dim EwbLst As New List(Of EwayBillhdr)()
                            JsonString = Nothing

                            ' As in the IRN flow, each header row overwrites JsonString, so only
                            ' the last header row is posted.
                            For J1 As Integer = 0 To DS.Tables(0).Rows.Count - 1
                                Dim row As DataRow = DS.Tables(0).Rows(J1)
                                Dim itm As New EwayBillhdr()
                                ' SupplyType is always "O". Every other header field is copied
                                ' from the procedure's columns: text is trimmed, while pincodes,
                                ' state codes and cess values go through Val, so a blank or
                                ' non-numeric cell becomes 0.
                                itm.SupplyType = "O"
                                itm.SubSupplyType = Trim(DS.Tables(0).Rows(J1).Item("subSupplyType").ToString())
                                itm.SubSupplyDesc = Trim(DS.Tables(0).Rows(J1).Item("subSupplyDesc").ToString())
                                itm.DocType = Trim(DS.Tables(0).Rows(J1).Item("docType").ToString())
                                itm.docNo = Trim(DS.Tables(0).Rows(J1).Item("docNo").ToString())
                                itm.DocDate = Trim(DS.Tables(0).Rows(J1).Item("docDate").ToString())
                                itm.FromGstin = Trim(DS.Tables(0).Rows(J1).Item("fromGstin").ToString())
                                itm.FromTrdName = Trim(DS.Tables(0).Rows(J1).Item("fromTrdName").ToString())
                                itm.FromAddr1 = Trim(DS.Tables(0).Rows(J1).Item("fromAddr1").ToString())
                                itm.FromAddr2 = Trim(DS.Tables(0).Rows(J1).Item("fromAddr2").ToString())
                                itm.FromPlace = Trim(DS.Tables(0).Rows(J1).Item("fromPlace").ToString())
                                itm.FromPincode = Val(DS.Tables(0).Rows(J1).Item("fromPincode"))
                                itm.ActFromStateCode = Val(DS.Tables(0).Rows(J1).Item("actFromStateCode"))
                                itm.FromStateCode = Val(DS.Tables(0).Rows(J1).Item("fromStateCode"))
                                itm.ToGstin = Trim(DS.Tables(0).Rows(J1).Item("toGstin").ToString())
                                itm.ToTrdName = Trim(DS.Tables(0).Rows(J1).Item("toTrdName").ToString())
                                itm.ToAddr1 = Trim(DS.Tables(0).Rows(J1).Item("toAddr1").ToString())
                                itm.ToAddr2 = Trim(DS.Tables(0).Rows(J1).Item("toAddr2").ToString())
                                itm.ToPlace = Trim(DS.Tables(0).Rows(J1).Item("toPlace").ToString())
                                itm.ToPincode = Val(DS.Tables(0).Rows(J1).Item("toPincode"))
                                itm.ActToStateCode = Val(DS.Tables(0).Rows(J1).Item("actToStateCode"))
                                itm.ToStateCode = Val(DS.Tables(0).Rows(J1).Item("toStateCode"))
                                itm.TransactionType = Trim(DS.Tables(0).Rows(J1).Item("transactionType").ToString())
                                itm.OtherValue = Trim(DS.Tables(0).Rows(J1).Item("otherValue").ToString())
                                itm.TotalValue = Trim(DS.Tables(0).Rows(J1).Item("totalValue").ToString())
                                itm.CgstValue = Trim(DS.Tables(0).Rows(J1).Item("cgstValue").ToString())
                                itm.SgstValue = Trim(DS.Tables(0).Rows(J1).Item("sgstValue").ToString())
                                itm.IgstValue = Trim(DS.Tables(0).Rows(J1).Item("igstValue").ToString())
                                itm.CessValue = Val(DS.Tables(0).Rows(J1).Item("cessValue"))
                                itm.CessNonAdvolValue = Val(DS.Tables(0).Rows(J1).Item("cessNonAdvolValue"))
                                itm.TotInvValue = Trim(DS.Tables(0).Rows(J1).Item("totInvValue").ToString())

                                ' The TransMode choice mirrors the IRN flow. "0" sends transporter
                                ' id and distance. "1" adds document date and vehicle number, with
                                ' VehicleType fixed to "R". "2" adds transport document number and
                                ' date. The column is tested as "TransMode" and copied as
                                ' "transMode"; DataRow lookups by name ignore case, so both reach
                                ' the same column.
                                If Trim(DS.Tables(0).Rows(J1).Item("TransMode").ToString()) = "0" Then
                                    itm.TransporterId = Trim(DS.Tables(0).Rows(J1).Item("transporterId").ToString())
                                    itm.TransDistance = Val(DS.Tables(0).Rows(J1).Item("transDistance"))
                                ElseIf Trim(DS.Tables(0).Rows(J1).Item("TransMode").ToString()) = "1" Then
                                    itm.TransDistance = Val(DS.Tables(0).Rows(J1).Item("transDistance"))
                                    itm.TransDocDate = Trim(DS.Tables(0).Rows(J1).Item("transDocDate").ToString())
                                    itm.TransMode = Trim(DS.Tables(0).Rows(J1).Item("transMode").ToString())
                                    itm.VehicleNo = Trim(DS.Tables(0).Rows(J1).Item("vehicleNo").ToString())
                                    itm.VehicleType = "R"
                                ElseIf Trim(DS.Tables(0).Rows(J1).Item("TransMode").ToString()) = "2" Then
                                    itm.TransDistance = Val(DS.Tables(0).Rows(J1).Item("transDistance"))
                                    itm.TransMode = Trim(DS.Tables(0).Rows(J1).Item("transMode").ToString())
                                    itm.TransDocNo = Trim(DS.Tables(0).Rows(J1).Item("transDocNo").ToString())
                                    itm.TransDocDate = Trim(DS.Tables(0).Rows(J1).Item("transDocDate").ToString())
                                End If
                                EwbLst.Add(itm)
                                JsonString = JsonConvert.SerializeObject(itm)
                                row = Nothing


                            Next
                            ' If table 0 is empty, JsonString is still Nothing and this Trim
                            ' throws into the row's Catch.
                            If JsonString.Trim(" ").Length > 0 Then

                                ' Drops the final character, the closing brace, so the item array
                                ' can be appended. A header serialized as {"k":"v"} becomes
                                ' {"k":"v", and later grows into {"k":"v","itemList":[...]}.
                                JsonString = JsonString.Substring(0, JsonString.Length - 1)
                            End If

                            Dim EwbDtl As New List(Of EwayBillDtl)()
                            Dim itemList As String = ""
                            ' Each row of table 1 becomes one EwayBillDtl, serialized and followed
                            ' by a comma, so two items give {…},{…}, before the trailing comma is
                            ' cut.
                            For j1 As Integer = 0 To DS.Tables(1).Rows.Count - 1
                                Dim row As DataRow = DS.Tables(1).Rows(j1)
                                Dim pitm As New EwayBillDtl()
                                pitm.ProductName = Trim(DS.Tables(1).Rows(j1).Item("productName").ToString())
                                pitm.ProductDesc = Trim(DS.Tables(1).Rows(j1).Item("productDesc").ToString())
                                ' HsnCode and Quantity go through Val, so a blank cell becomes 0.
                                ' The rates, cess and taxable amount stay as trimmed text, and the
                                ' unit comes from UOM_Description.
                                pitm.HsnCode = Val(DS.Tables(1).Rows(j1).Item("HsnCode"))
                                pitm.Quantity = Val(DS.Tables(1).Rows(j1).Item("Quantity"))
                                pitm.QtyUnit = Trim(DS.Tables(1).Rows(j1).Item("UOM_Description").ToString())
                                pitm.CgstRate = Trim(DS.Tables(1).Rows(j1).Item("cgstRate").ToString())
                                pitm.SgstRate = Trim(DS.Tables(1).Rows(j1).Item("sgstRate").ToString())
                                pitm.IgstRate = Trim(DS.Tables(1).Rows(j1).Item("igstRate").ToString())
                                pitm.CessRate = Trim(DS.Tables(1).Rows(j1).Item("CessRate").ToString())
                                pitm.CessNonAdvol = Trim(DS.Tables(1).Rows(j1).Item("cessNonAdvol").ToString())
                                pitm.TaxableAmount = Trim(DS.Tables(1).Rows(j1).Item("taxableAmount").ToString())
                                EwbDtl.Add(pitm)
                                itemList = itemList + JsonConvert.SerializeObject(pitm) & ","
                                row = Nothing

                            Next
                            ' Only a non-empty list loses its last comma. With no item rows
                            ' itemList stays empty and the body ends in "itemList":[]}.
                            If itemList.Trim(" ").Length > 0 Then

                                itemList = itemList.Substring(0, itemList.Length - 1)
                            End If
                            ' Json2 is the complete request body. It is built by joining strings
                            ' rather than by serializing one object, so it is valid JSON only
                            ' because the header text lost its closing brace above.
                            Dim Json2 = JsonString + ",""itemList"":[" + itemList + "]}"
                            Dim JsonSS As String = JsonConvert.SerializeObject(Json2)

                            Dim File As String
                            File = My.Computer.FileSystem.SpecialDirectories.Desktop
                            'This the complete Json value really i pass this file as a responce
                            Dim jsonfile As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(File & "\jsobData.json", True)
                            jsonfile.WriteLine(Json2)
                            jsonfile.Close()
                            PostJson = Json2
                            Gstin = GstinNo



                            ' Get DB Params for GST API

                            Dim Objinttak As New WovenServ.WovenService

                            Dim StrSql As String
                            ' The same configuration lookup as the IRN flow, but for bill type
                            ' Ewaybill. Again only the first row is used, and an empty result
                            ' throws into the row's Catch.
                            StrSql = " Select distinct TNGST,c.Company_Id,Company_Name,Branch_Name,E_invoice_username,E_invoice_password,Productiontype,BillType,URL,CustomerCode,APIId,APISecret,CompanyID,BranchID from TblApiConfig as A left outer join elmevex_company_mst as c on c.Company_Id=A.CompanyID left outer join elmevex_company_branch as tc on c.Company_Id=C.Company_Id and  A.BranchID=tc.Branch_Id where 1=1 and BillType='Ewaybill'  and c.Company_Id = " & gblCompId & " And branch_id = " & gblBranchId & " and A.Productiontype='" & Replace(Etype, "'", "''") & "'"

                            Dim getval As String = Objinttak.ExecuteQuery(StrSql).OuterXml
                            Dim Oledbds As DataSet = GetDataSet(getval, "")
                            Gstin = Trim(Oledbds.Tables(0).Rows(0).Item("TNGST"))
                            Dim Company_Name = Trim(Oledbds.Tables(0).Rows(0).Item("Company_Name"))
                            Dim Branch_Name = Trim(Oledbds.Tables(0).Rows(0).Item("Branch_Name"))
                            UserName = Trim(Oledbds.Tables(0).Rows(0).Item("E_invoice_username"))
                            Password = Trim(Oledbds.Tables(0).Rows(0).Item("E_invoice_password"))
                            Dim CustomerId = Trim(Oledbds.Tables(0).Rows(0).Item("CustomerCode"))
                            Dim APIId = Trim(Oledbds.Tables(0).Rows(0).Item("APIId"))
                            Dim APISecret = Trim(Oledbds.Tables(0).Rows(0).Item("APISecret"))
                            UrlNew = Trim(Oledbds.Tables(0).Rows(0).Item("URL"))

                            Try
                                ' DC rows are logged under DCEwaybill; every other type is logged
                                ' under Ewaybill.
                                If (type = "DC") Then
                                    Log_Save(0, UrlNew, Json2, "", "DCEwaybill", "", "", "", "New", type, billno)
                                Else
                                    Log_Save(0, UrlNew, Json2, "", "Ewaybill", "", "", "", "New", type, billno)
                                End If
                            Catch ex As Exception

                            End Try
                            txttransactionid = "Not Mandatory"

                            Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault

                            Dim obj As HttpWebRequest
                            Dim obj1 As Object
                            obj1 = Json2
                            obj = WebRequest.Create((UrlNew))
                            ' Besides the headers the IRN flow sends, this request adds
                            ' TransactionId and Environment-type. Environment-type carries the
                            ' same Etype that selected the configuration row.
                            Dim objResp As [Object] = DirectCast(WebRequest.Create(UrlNew), HttpWebRequest)
                            objResp.Headers.Add("TransactionId", txttransactionid)
                            objResp.Headers.Add("Gstin", Gstin)
                            objResp.Headers.Add("APIId", APIId)
                            objResp.Headers.Add("APISecret", APISecret)
                            objResp.Headers.Add("CustomerId", CustomerId)
                            objResp.Headers.Add("Username", UserName)
                            objResp.Headers.Add("Password", Password)
                            objResp.Headers.Add("Environment-type", Etype)
                            objResp.Headers.Add("Source", "API")
                            objResp.Headers.Add("Encryption", "False")
                            objResp.ContentType = "application/json;charset=utf-8"
                            objResp.Method = "POST"
                            Dim byteArr() As Byte = System.Text.Encoding.UTF8.GetBytes(PostJson)
                            objResp.ContentLength = byteArr.Length
                            Using dataStreamReq As Stream = objResp.GetRequestStream()
                                ' data is passed here through write funvtion
                                dataStreamReq.Write(byteArr, 0, byteArr.Length)
                            End Using
                            ' An HTTP error status raises a WebException here, which the row's
                            ' Catch below handles.
                            Using Resp As WebResponse = objResp.GetResponse
                                Using sr As New StreamReader(Resp.GetResponseStream())
                                    Dim results = sr.ReadToEnd()
                                    'got the responce
                                    json = results
                                    Dim stg As JObject
                                    Dim Status As String
                                    Dim ewayBillNo As String
                                    Dim ewayBillDT As String
                                    Dim ewayBillval As String
                                    Dim alert As String
                                    Dim alertattribute As String

                                    stg = JObject.Parse(results)
                                    Dim Objjsonconv As New WovenServ.WovenService
                                    ' This reply is read through a "status" token and a "data"
                                    ' object, unlike status_cd and response_data in the IRN flow.
                                    ' The comparison with 1 behaves the same way: non-numeric text
                                    ' throws.
                                    Status = stg.SelectToken("status").ToString()

                                    If stg.SelectToken("status").ToString() = 1 Then
                                        ' ewayBillNo and ewayBillDT are required. If either token
                                        ' is missing, the Replace call throws and the row ends in
                                        ' its Catch without anything being saved.
                                        ewayBillNo = stg.SelectToken("data.ewayBillNo")

                                        ewayBillNo = ewayBillNo.Replace(ControlChars.Quote, "").Trim
                                        ewayBillDT = stg.SelectToken("data.ewayBillDate")

                                        ewayBillDT = ewayBillDT.Replace(ControlChars.Quote, "").Trim

                                        ' A missing validUpto token makes ToString throw, and the
                                        ' Catch stores "01/01/1900". A present value has its
                                        ' quotes stripped.
                                        Try
                                            If stg.SelectToken("data.validUpto").ToString() Is Nothing Then
                                                ewayBillval = "01/01/1900"
                                            Else
                                                ewayBillval = stg.SelectToken("data.validUpto")

                                                ewayBillval = ewayBillval.Replace(ControlChars.Quote, "").Trim
                                            End If
                                        Catch ex As Exception
                                            ewayBillval = "01/01/1900"
                                        End Try

                                        ' A missing data.alert is stored as an empty remark.
                                        alert = stg.SelectToken("data.alert")
                                        ' When the alert token is present, its quote characters
                                        ' are stripped and it is trimmed before being stored as
                                        ' Remarks.
                                        alert = If(alert Is Nothing, "", alert.Replace(ControlChars.Quote, "").Trim)
                                        alertattribute = "Y"
                                        Dim objDs As New DataSet
                                        Dim Objxml As New XmlDocument
                                        Dim objOrderServ As New WovenServ.WovenService
                                        Dim strRes As String
                                        Dim Optype As String
                                        ' This one-row table, wrapped in objDs and passed through
                                        ' GetXMLDoc, is the only input to SalesEwaysavve, so its
                                        ' column names and types are what that call is given.
                                        Dim dt As New DataTable("TBL_SALES_E_Invoice_E_WAY")
                                        With dt
                                            .Columns.Add("SalesBillId", System.Type.GetType("System.Int32"))
                                            .Columns.Add("EwbNo", System.Type.GetType("System.String"))
                                            .Columns.Add("EwbDt", System.Type.GetType("System.String"))
                                            .Columns.Add("EwbValidTill", System.Type.GetType("System.String"))
                                            .Columns.Add("Company_Id", System.Type.GetType("System.Int32"))
                                            .Columns.Add("Remarks", System.Type.GetType("System.String"))
                                            .Columns.Add("InvType", System.Type.GetType("System.String"))
                                            .Columns.Add("EwbCreatedBy", System.Type.GetType("System.Int32"))
                                            .Columns.Add("EwayCreateDate", System.Type.GetType("System.String"))
                                            .Columns.Add("Ewaybilltype", System.Type.GetType("System.String"))
                                            .Columns.Add("Optype", System.Type.GetType("System.String"))
                                        End With


                                        ' Optype is set to "Success" in either branch, so every
                                        ' saved row carries that value.
                                        If stg.SelectToken("status").ToString() = 1 Then


                                            Optype = "Success"
                                        Else

                                            Optype = "Success"

                                        End If

                                        Dim dtrow = dt.NewRow
                                        dtrow("SalesBillId") = Val(billno)
                                        dtrow("EwbNo") = Trim(ewayBillNo.ToString)
                                        ' Both dates pass through DtToYMD before saving, including
                                        ' the "01/01/1900" fallback. EwayCreateDate is local
                                        ' machine time formatted as yyyy-MM-dd HH:mm:ss, and
                                        ' Ewaybilltype is fixed to "Direct".
                                        dtrow("EwbDt") = DtToYMD(ewayBillDT.ToString)
                                        dtrow("EwbValidTill") = DtToYMD(ewayBillval.ToString)
                                        ' Company_Id and EwbCreatedBy come from the globals
                                        ' gblCompId and gblUserId, converted with Val.
                                        dtrow("Company_Id") = Val(gblCompId)
                                        dtrow("Remarks") = Trim(alert.ToString)
                                        dtrow("InvType") = Trim(type)
                                        dtrow("EwbCreatedBy") = Val(gblUserId)
                                        dtrow("EwayCreateDate") = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
                                        dtrow("Ewaybilltype") = "Direct"
                                        dtrow("Optype") = Trim(Optype)

                                        dt.Rows.Add(dtrow)
                                        objDs.Tables.Add(dt)


                                        objOrderServ = New WovenServ.WovenService

                                        Try
                                            ' strRes goes through CBool. "True" or a non-zero
                                            ' number shows the success message, "False" or 0 shows
                                            ' nothing, and any other text throws into the Catch
                                            ' below.
                                            strRes = objOrderServ.SalesEwaysavve(GetXMLDoc(objDs))
                                            If CBool(strRes) Then
                                                MsgBox("E-Way Bill Generated Successfully", MsgBoxStyle.OkOnly)

                                            End If
                                        Catch ExpObjOrderServ As Exception
                                            ' A failure while saving ends the whole handler. The
                                            ' remaining ticked rows are skipped, Init is not
                                            ' called and the success log below is not written.
                                            MsgBox(ExpObjOrderServ.Message, MsgBoxStyle.Critical, Text)
                                            Exit Sub
                                        End Try


                                        Try
                                            ' Success is logged under DCEwaybill for DC rows and
                                            ' Ewaybill for the rest, with the raw reply in json
                                            ' alongside the request body.
                                            If (type = "DC") Then
                                                Log_Save(1, UrlNew, Json2, json, "DCEwaybill", Status, "", "E-Way Bill Generated Successfully", "Edit", type, billno)
                                            Else

                                                Log_Save(1, UrlNew, Json2, json, "Ewaybill", Status, "", "E-Way Bill Generated Successfully", "Edit", type, billno)
                                            End If
                                        Catch ex As Exception

                                        End Try


                                    Else
                                        Dim Err As Object
                                        ' The error is read from a lowercase "error" token; a
                                        ' missing token throws on ToString into the row's Catch.
                                        ' This failure log uses the Ewaybill category for every
                                        ' type, DC included.
                                        Err = stg.SelectToken("error")

                                        Dim ErrorMessage = Err.ToString()
                                        MsgBox(Err.ToString())
                                        Try
                                            Log_Save(1, UrlNew, Json2, json, "Ewaybill", Status, ErrorMessage, "", "Edit", type, billno)
                                        Catch ex As Exception

                                        End Try

                                    End If
                                End Using

                            End Using

                        End If


                    Catch ex As Exception
                        ' The same recovery as the IRN flow: log under Ewaybill with status "0",
                        ' then show the HTTP response body if the exception carries one, or else
                        ' its message.
                        Dim ExError As String = ex.ToString
                        AxfpSpread4.Row = i
                        AxfpSpread4.Col = ColType
                        Dim Btype As String = Trim(.Text)
                        AxfpSpread4.Col = COLSONO
                        Try
                            Log_Save(0, "", "", "", "Ewaybill", "0", ExError, "", "Edit", Btype, .CellTag)
                            ' As in the IRN flow, an exception without a response body shows its
                            ' message.
                            Dim resp As WebResponse = Nothing
                            If TypeOf ex Is WebException Then resp = DirectCast(ex, WebException).Response
                            If resp Is Nothing Then
                                MsgBox(ex.Message)
                            Else
                                Using stream_1 As Stream = resp.GetResponseStream()
                                    Using sr As New StreamReader(stream_1)
                                        ExError = sr.ReadToEnd()
                                        MsgBox(ExError.ToString)
                                        sr.Dispose()
                                        sr.Close()
                                    End Using
                                End Using
                            End If
                        Catch ex1 As Exception
                        End Try
                    End Try
                Next

                ' Init runs once after all rows, unless the handler left early through one of its
                ' Exit Sub paths.
                Init()

            End With
        End If

    End Sub

End Class
End Namespace
