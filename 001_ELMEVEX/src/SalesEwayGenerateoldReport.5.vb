' Cancels e-way bills for the rows ticked in the AxfpSpread4 grid, one row at a time, from the
' ButtonInvoiceCancel click handler. For each ticked row the code reads the bill id from the grid
' and runs uSP_sALES_eWAY_CANCEL to get the e-way bill number. It then looks up the API URL and
' credentials in TblApiConfig and posts a hand-built JSON cancel request. The ColType cell tag
' picks one of two request shapes: "IRN" rows use the 'IRNEwayCancel' configuration and read
' status_cd and response_data, while other rows use 'Ewaycancel' and read status and data. On
' success the cancel date and status are written to TBL_SALES_E_Invoice_E_WAY and to the sales
' bill or delivery challan header, with results and exceptions passed to Log_Save; Etype and the
' global company, branch and user ids steer the lookups and updates.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports System.Web.Mail
Imports System.Windows.Forms
Imports Excel = Microsoft.Office.Interop.Excel
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Imports System.Web
Imports System

Imports System.Text
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions
Imports CrystalDecisions.Windows.Forms
Imports ELMEVEX.WovenServ

Namespace ELMEVEX
Partial Public Class SalesEwayGenerateoldReport
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each grid row is handled inside its own Try, so a failure on one ticked row shows a message
    ''' and is logged, then the loop goes on to the next row; Init runs once more after the last
    ''' row.
    ''' </summary>
    Private Sub ButtonInvoiceCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonInvoiceCancel.Click

        Dim onErrorActiveCol As Long
        Dim onErrorActiveRow As Long
        Dim col, row As Integer
        Dim Response As MsgBoxResult
        ' With OkCancel, only Cancel leaves before any work is done; OK enters the loop over every
        ' grid row.
        Response = MsgBox("Do You Want to Cancel EwayBill  ?", MsgBoxStyle.OkCancel)
        If Response = MsgBoxResult.Cancel Then
            Exit Sub
        Else
            ' Inside the With block, .Text and .CellTag read AxfpSpread4 at whatever Row and Col
            ' were last set, which is why every read below sets both first.
            With AxfpSpread4
                onErrorActiveCol = .ActiveCol
                onErrorActiveRow = .ActiveRow

                ' Rows run from 1 to MaxRows inclusive; when MaxRows is 0 the loop body never runs
                ' and only the final Init call takes effect.
                For row = 1 To AxfpSpread4.MaxRows
                    AxfpSpread4.Row = row
                    AxfpSpread4.Col = ColType
                    ' The trimmed tag on the ColType cell picks the service. Exactly "IRN" goes
                    ' through this branch, and any other tag, including an empty one, takes the
                    ' Else branch further down, which uses a different configuration row, header
                    ' set and response shape.
                    If Trim(AxfpSpread4.CellTag) = "IRN" Then


                        Try

                            Dim msgindex As Integer
                            Dim strRes As String = ""
                            ' This protocol setting applies to the whole application and is
                            ' assigned before WebRequest.Create, so the connection opened later in
                            ' this row uses it. It is assigned again just before the request is
                            ' built.
                            ServicePointManager.SecurityProtocol = DirectCast(3072, SecurityProtocolType)


                            AxfpSpread4.Row = row
                            AxfpSpread4.Col = COLSEL


                            ' Only rows whose COLSEL cell text is exactly "1" are cancelled; other
                            ' rows pass through the Try with no message and no log entry.
                            If AxfpSpread4.Text = "1" Then
                                AxfpSpread4.Row = row
                                AxfpSpread4.Col = COLSONO
                                ' Val reads the leading number of the tag, so a blank or
                                ' non-numeric tag gives 0, and the stored procedure is then called
                                ' with 0.
                                Dim _SalesBillId As Integer = Val(AxfpSpread4.CellTag)


                                AxfpSpread4.Row = row
                                AxfpSpread4.Col = ColType
                                ' The Text of the ColType cell, not its tag, is kept as
                                ' r_branchname and is only passed on to Log_Save.
                                Dim r_branchname As String = Trim(.Text)


                                Dim Ewbno As String = ""

                                Dim dblamt As Double
                                Dim dblsrcv As Double
                                Dim total, SRound As Double
                                Dim xmldoc As New XmlDocument
                                Dim objwf As New WovenService
                                Dim param() As SqlParameter
                                Dim objsp As New SqlParameter
                                Dim STRXML As String
                                Dim ctotalvalue As String
                                ' DoEvents lets the form repaint and handle queued input between
                                ' the database and network calls of a loop that can run over many
                                ' rows.
                                Application.DoEvents()

                                objsp.ParameterName = "@SalesBillId"
                                objsp.DbType = WovenServ.DbType.String
                                objsp.Value = Val(_SalesBillId)

                                param = New SqlParameter() {objsp}

                                Application.DoEvents()
                                ' The procedure result comes back as an XmlDocument, and
                                ' GetDataSet turns its OuterXml into DS. Only table 0, row 0 is
                                ' read, so an empty result makes Rows(0) throw and the row ends in
                                ' the Catch.
                                STRXML = objwf.FillDatasetFromProcedure("uSP_sALES_eWAY_CANCEL", param).OuterXml

                                DS = GetDataSet(STRXML, "")

                                ' Val makes the number a Double before it is stored as a string,
                                ' so leading zeros are dropped ("00123" becomes "123"). Blank or
                                ' non-numeric text leaves Ewbno empty: no request body is built
                                ' below, and the row ends in the Catch.
                                If IsNumeric(DS.Tables(0).Rows(0).Item("EwbNo")) Then Ewbno = Val(DS.Tables(0).Rows(0).Item("EwbNo"))
                                Dim jsonstr As String
                                Dim Jobj As Object
                                Dim Serialize As String
                                ' The body is built by concatenation, with the fixed reason code
                                ' "2" and the same remark for every row. Ewbno is numeric text
                                ' from Val, so it needs no JSON escaping. For 123456789012 the
                                ' body is
                                ' {"ewbNo":"123456789012","cancelRsnCode":"2","cancelRmrk":"Cancelled
                                ' the order"}.
                                If Ewbno <> "" Then
                                    jsonstr = "{""ewbNo"":""" & Ewbno & """,""cancelRsnCode"":""2"",""cancelRmrk"":""Cancelled the order""}"
                                End If

                                Dim jsongeneratestring As String = JsonConvert.SerializeObject(jsonstr)

                                ' Serialize is the text that is encoded and sent, while Jobj, and
                                ' Params below, hold the same string and are what Log_Save
                                ' receives as the request.
                                Serialize = jsonstr
                                Jobj = jsonstr

                                Dim urlpath As String
                                Dim gstno As String
                                Dim cname, bname As String
                                Dim IrnUsername As String
                                Dim IrnPassword As String
                                Dim Customercode As String
                                Dim APIID As String
                                Dim APISecret As String


                                Dim objwd As New WovenService
                                Dim grstr As String
                                ' The configuration row is chosen by BillType 'IRNEwayCancel', the
                                ' global company and branch ids, and the production type in Etype.
                                ' Single quotes in Etype are doubled before it is placed inside
                                ' the SQL literal.
                                grstr = " Select distinct TNGST,c.Company_Id,Company_Name,Branch_Name,E_invoice_username,E_invoice_password,Productiontype,BillType,URL,CustomerCode,APIId,APISecret,CompanyID,BranchID from TblApiConfig as A left outer join " _
                                & "elmevex_company_mst as c on c.Company_Id=A.CompanyID left outer join " _
                                & "elmevex_company_branch as tc on c.Company_Id=C.Company_Id and  A.BranchID=tc.Branch_Id where 1=1 and BillType='IRNEwayCancel'  and c.Company_Id = " & gblCompId & " And branch_id = " & gblBranchId _
                                & " and A.Productiontype='" & Replace(Etype, "'", "''") & "'"

                                Dim DS3 As DataSet
                                Dim strXML3 As String = objwd.ExecuteQuery(grstr).OuterXml
                                DS3 = GetDataSet(strXML3, "")


                                ' Only the first row of the configuration result is used. With no
                                ' matching row, Rows(0) throws and the cancel goes to the Catch
                                ' before any request is sent.
                                gstno = Trim(DS3.Tables(0).Rows(0)("TNGST"))
                                cname = Trim(DS3.Tables(0).Rows(0)("Company_Name"))
                                bname = Trim(DS3.Tables(0).Rows(0)("Branch_Name"))
                                IrnUsername = Trim(DS3.Tables(0).Rows(0)("E_invoice_username"))
                                IrnPassword = Trim(DS3.Tables(0).Rows(0)("E_invoice_password"))
                                Customercode = Trim(DS3.Tables(0).Rows(0)("CustomerCode"))
                                APIID = Trim(DS3.Tables(0).Rows(0)("APIId"))
                                APISecret = Trim(DS3.Tables(0).Rows(0)("APISecret"))
                                urlpath = Trim(DS3.Tables(0).Rows(0)("URL"))


                                ServicePointManager.SecurityProtocol = DirectCast(3072, SecurityProtocolType)

                                Dim Params As Object = Jobj

                                ' These headers carry the GSTIN and the account credentials from
                                ' the configuration row. This IRN request sends no environment or
                                ' encryption header, unlike the Else branch.
                                Dim request As HttpWebRequest = DirectCast(WebRequest.Create(urlpath), HttpWebRequest)
                                request.Headers.Add("Source", "API")
                                request.Headers.Add("Gstin", gstno)

                                request.Headers.Add("Username", IrnUsername)
                                request.Headers.Add("Password", IrnPassword)
                                request.Headers.Add("CustomerId", Customercode)
                                request.Headers.Add("APIId", APIID)
                                request.Headers.Add("APISecret", APISecret)


                                request.ContentType = "application/json;charset=utf-8"
                                request.Method = "POST"

                                ' ContentLength is the UTF-8 byte count and must be set before
                                ' GetRequestStream opens the stream. When Serialize is Nothing,
                                ' GetBytes throws at this point and nothing is sent.
                                Dim requestBytes As Byte() = Encoding.UTF8.GetBytes(Serialize)
                                request.ContentLength = requestBytes.Length

                                Using requestStream As Stream = request.GetRequestStream()
                                    requestStream.Write(requestBytes, 0, requestBytes.Length)
                                End Using

                                ' GetResponse throws a WebException when the service answers with
                                ' an HTTP error status; that exception lands in the Catch, where
                                ' the error body is read and shown.
                                Using response__1 As WebResponse = request.GetResponse()
                                    Using sr_schedulefile As New StreamReader(response__1.GetResponseStream())


                                        ' The raw response text is kept in strRes for Log_Save
                                        ' before parsing. A body that is not a JSON object makes
                                        ' JObject.Parse throw into the Catch.
                                        Dim result As Object = sr_schedulefile.ReadToEnd()

                                        strRes = Convert.ToString(result)

                                        Dim O As JObject = JObject.Parse(CStr(result))


                                        Dim objinc As New Example
                                        Dim objRespdata As New ResponseData
                                        Dim objwf1 As New WovenService
                                        ' Success means status_cd equals 1 after CDbl, so "1" and
                                        ' "1.0" both count. When status_cd is absent, SelectToken
                                        ' returns Nothing and .ToString throws, which goes to the
                                        ' Catch.
                                        If CDbl((DirectCast(O, JToken)).SelectToken("status_cd").ToString) = 1 Then

                                            ' Both values come from response_data. The
                                            ' JToken-to-String conversion drops the quotes of a
                                            ' string token, and the Replace below strips any that
                                            ' remain before CDate parses the date with the current
                                            ' culture. A missing cancelDate leaves cncled Nothing,
                                            ' so Replace throws into the Catch.
                                            Dim Ewb As String = DirectCast(O, JToken).SelectToken("response_data.ewayBillNo")
                                            Dim cncled As String = DirectCast(O, JToken).SelectToken("response_data.cancelDate")
                                            cncled = cncled.Replace("""", "").Trim()


                                            Dim objwf11 As New WovenService
                                            Dim McancelStatus As String = "Y"
                                            Dim query1 As String

                                            ' The e-way record is matched on the bill number
                                            ' returned by the service, with quotes doubled, rather
                                            ' than on the number that was sent. This IRN path does
                                            ' not filter on InvType, unlike the Else branch.
                                            query1 = "Update TBL_SALES_E_Invoice_E_WAY  Set EwayCancelDate='" & DtToYMD(CDate(cncled)) & "',EwayCancelStatus='" & McancelStatus & "',EwbCancelBy='" & Val(gblUserId) & "' Where EwbNo ='" & Replace(Ewb, "'", "''") & "'"
                                            objwf11.ExecuteQuery(query1)

                                            ' The sales bill header gets the service's cancel date
                                            ' in E_WaybillDate and status 'N', and the bill id is
                                            ' compared as a quoted string.
                                            query1 = "Update ELMEVEX_Sales_Bill_Header  Set E_WaybillDate='" & DtToYMD(CDate(cncled)) & "',E_WaybillStatus='N'  Where Sales_Bill_id ='" & _SalesBillId & "'"
                                            objwf11.ExecuteQuery(query1)
                                            MsgBox("Ewaybill Cancelled Successfully")

                                            ' Log_Save receives 1, the URL, the request, the raw
                                            ' response and the success text in its eighth
                                            ' argument. The failure call below puts the error text
                                            ' in the seventh argument instead.
                                            Call Log_Save(1, urlpath, Params, strRes, "IRNEwayCancel", "", "", "Ewaybill Cancelled Successfully", "Edit", r_branchname, _SalesBillId)


                                        Else

                                            Dim result1 As Object

                                            ' Errors are read from the "Error" key with a capital
                                            ' E here, while the Else branch reads "error". When
                                            ' the key is missing, result1 is Nothing and ToString
                                            ' throws into the Catch.
                                            result1 = DirectCast(O, JToken).SelectToken("Error")
                                            Dim ErrText = result1.ToString
                                            MsgBox(result1.ToString)


                                            Call Log_Save(1, urlpath, Params, strRes, "IRNEwayCancel", "", ErrText, "", "Edit", r_branchname, _SalesBillId)
                                        End If
                                    End Using
                                End Using

                            End If

                        Catch ex As Exception
                            ' The exception is logged first. Reading a response body only works
                            ' for a WebException; for any other exception, DirectCast throws and
                            ' the inner Catch shows the exception message.
                            Dim sts As String = ex.ToString

                            ' The grid cursor is moved back to this row, because the Try may have
                            ' thrown after any Row or Col assignment.
                            .Row = row
                            .Col = ColType
                            Dim r_branchname2 As String = Trim(AxfpSpread4.Text)
                            .Col = COLSONO
                            Dim r_billid2 As Integer = Val(.CellTag)

                            Try
                                ' The per-row _SalesBillId is out of scope inside Catch, so the
                                ' bill id is read again from column 2's CellTag.
                                Call Log_Save(0, "", "", "", "IRNEwayCancel", "", sts, "", "Edit", r_branchname2, r_billid2)

                                ' A WebException without a response, such as a timeout or a name
                                ' lookup failure, has Response set to Nothing. GetResponseStream
                                ' then throws, and the inner Catch shows ex.Message.
                                Dim response1 As WebResponse = DirectCast(ex, WebException).Response
                                Dim reader As Object = ""
                                Using dataStream As Stream = response1.GetResponseStream()
                                    Using sr As New StreamReader(dataStream)
                                        reader = sr.ReadToEnd()
                                        MsgBox(reader.ToString)
                                        sr.Dispose()
                                        sr.Close()
                                    End Using
                                End Using
                            Catch
                                MsgBox(ex.Message)
                            End Try


                        End Try

                    Else

                        ' Rows whose ColType tag is not "IRN" follow the same steps up to the
                        ' configuration lookup, which here selects BillType 'Ewaycancel'. The
                        ' request headers, response keys and table updates differ below.
                        Try

                            Dim msgindex As Integer
                            Dim strRes As String = ""
                            ServicePointManager.SecurityProtocol = DirectCast(3072, SecurityProtocolType)


                            AxfpSpread4.Row = row
                            AxfpSpread4.Col = COLSEL


                            If AxfpSpread4.Text = "1" Then
                                AxfpSpread4.Row = row
                                AxfpSpread4.Col = COLSONO
                                Dim _SalesBillId As Integer = Val(AxfpSpread4.CellTag)


                                AxfpSpread4.Row = row
                                AxfpSpread4.Col = ColType
                                Dim r_branchname As String = Trim(.Text)


                                Dim Ewbno As String = ""

                                Dim dblamt As Double
                                Dim dblsrcv As Double
                                Dim total, SRound As Double
                                Dim xmldoc As New XmlDocument
                                Dim objwf As New WovenService
                                Dim param() As SqlParameter
                                Dim objsp As New SqlParameter
                                Dim STRXML As String
                                Dim ctotalvalue As String
                                Application.DoEvents()

                                objsp.ParameterName = "@SalesBillId"
                                objsp.DbType = WovenServ.DbType.String
                                objsp.Value = Val(_SalesBillId)

                                param = New SqlParameter() {objsp}

                                Application.DoEvents()
                                STRXML = objwf.FillDatasetFromProcedure("uSP_sALES_eWAY_CANCEL", param).OuterXml

                                DS = GetDataSet(STRXML, "")

                                If IsNumeric(DS.Tables(0).Rows(0).Item("EwbNo")) Then Ewbno = Val(DS.Tables(0).Rows(0).Item("EwbNo"))
                                Dim jsonstr As String
                                Dim Jobj As Object
                                Dim Serialize As String
                                If Ewbno <> "" Then
                                    jsonstr = "{""ewbNo"":""" & Ewbno & """,""cancelRsnCode"":""2"",""cancelRmrk"":""Cancelled the order""}"
                                End If

                                Dim jsongeneratestring As String = JsonConvert.SerializeObject(jsonstr)

                                Serialize = jsonstr
                                Jobj = jsonstr

                                Dim urlpath As String
                                Dim gstno As String
                                Dim cname, bname As String
                                Dim IrnUsername As String
                                Dim IrnPassword As String
                                Dim Customercode As String
                                Dim APIID As String
                                Dim APISecret As String

                                Dim objwd As New WovenService
                                Dim grstr As String
                                grstr = " Select distinct TNGST,c.Company_Id,Company_Name,Branch_Name,E_invoice_username,E_invoice_password,Productiontype,BillType,URL,CustomerCode,APIId,APISecret,CompanyID,BranchID from TblApiConfig as A left outer join " _
                                & "elmevex_company_mst as c on c.Company_Id=A.CompanyID left outer join " _
                                & "elmevex_company_branch as tc on c.Company_Id=C.Company_Id and  A.BranchID=tc.Branch_Id where 1=1 and BillType='Ewaycancel'  and c.Company_Id = " & gblCompId & " And branch_id = " & gblBranchId _
                                & " and A.Productiontype='" & Replace(Etype, "'", "''") & "'"

                                Dim DS3 As DataSet
                                Dim strXML3 As String = objwd.ExecuteQuery(grstr).OuterXml
                                DS3 = GetDataSet(strXML3, "")


                                gstno = Trim(DS3.Tables(0).Rows(0)("TNGST"))
                                cname = Trim(DS3.Tables(0).Rows(0)("Company_Name"))
                                bname = Trim(DS3.Tables(0).Rows(0)("Branch_Name"))
                                IrnUsername = Trim(DS3.Tables(0).Rows(0)("E_invoice_username"))
                                IrnPassword = Trim(DS3.Tables(0).Rows(0)("E_invoice_password"))
                                Customercode = Trim(DS3.Tables(0).Rows(0)("CustomerCode"))
                                APIID = Trim(DS3.Tables(0).Rows(0)("APIId"))
                                APISecret = Trim(DS3.Tables(0).Rows(0)("APISecret"))
                                urlpath = Trim(DS3.Tables(0).Rows(0)("URL"))


                                ' A first log entry, with 0 and the state "New", is written before
                                ' sending. Its Catch is empty, so a logging failure never stops
                                ' the cancel request.
                                Try

                                    ' The expression parses as (Me.Tag = "SalesGenerateDCTag") =
                                    ' True, so only that exact tag marks the form as handling
                                    ' delivery challans. Any other Tag, including Nothing, is
                                    ' treated as invoices.
                                    If Me.Tag = "SalesGenerateDCTag" = True Then
                                        Call Log_Save(0, urlpath, Jobj, "", "DCEwaycancel", "", "", "", "New", r_branchname, _SalesBillId)
                                    Else
                                        Call Log_Save(0, urlpath, Jobj, "", "Ewaycancel", "", "", "", "New", r_branchname, _SalesBillId)

                                    End If

                                Catch ex As Exception

                                End Try

                                ServicePointManager.SecurityProtocol = DirectCast(3072, SecurityProtocolType)

                                Dim Params As Object = Jobj

                                Dim request As HttpWebRequest = DirectCast(WebRequest.Create(urlpath), HttpWebRequest)
                                ' requestdc is the request that is actually sent. Besides the
                                ' credentials used by the IRN branch, its headers add
                                ' TransactionId, the Etype value as Environment-type, and
                                ' Encryption "False".
                                Dim requestdc As HttpWebRequest = DirectCast(WebRequest.Create(urlpath), HttpWebRequest)
                                requestdc.Headers.Add("TransactionId", "Not Mandatory")
                                requestdc.Headers.Add("Gstin", gstno)

                                requestdc.Headers.Add("APIId", APIID)
                                requestdc.Headers.Add("APISecret", APISecret)
                                requestdc.Headers.Add("CustomerId", Customercode)
                                requestdc.Headers.Add("Username", IrnUsername)
                                requestdc.Headers.Add("Password", IrnPassword)
                                requestdc.Headers.Add("Environment-type", Etype)
                                requestdc.Headers.Add("Source", "API")
                                requestdc.Headers.Add("Encryption", "False")

                                requestdc.ContentType = "application/json;charset=utf-8"
                                requestdc.Method = "POST"


                                ' The same byte-count rule as the IRN branch applies:
                                ' ContentLength is set before the request stream is opened.
                                Dim requestBytes As Byte() = Encoding.UTF8.GetBytes(Serialize)
                                requestdc.ContentLength = requestBytes.Length

                                Using requestStream As Stream = requestdc.GetRequestStream()
                                    requestStream.Write(requestBytes, 0, requestBytes.Length)
                                End Using

                                Using response1 As WebResponse = requestdc.GetResponse()
                                    Using sr_schedulefile As New StreamReader(response1.GetResponseStream())
                                        Dim result As Object = sr_schedulefile.ReadToEnd()
                                        strRes = Convert.ToString(result)
                                        Dim O As JObject = JObject.Parse(CStr(result))


                                        Dim objinc As New Example
                                        Dim objRespdata As New ResponseData
                                        Dim objwf1 As New WovenService
                                        ' status is kept as text for the log, but the test below
                                        ' converts it with CDbl, so a non-numeric status throws
                                        ' into the Catch.
                                        Dim status As String = DirectCast(O, JToken).SelectToken("status").ToString
                                        If CDbl((DirectCast(O, JToken).SelectToken("status").ToString)) = 1 Then

                                            ' This service nests the result under "data" rather
                                            ' than "response_data".
                                            Dim Ewb As String = DirectCast(O, JToken).SelectToken("data.ewayBillNo")
                                            Dim cncled As String = DirectCast(O, JToken).SelectToken("data.cancelDate")
                                            cncled = cncled.Replace("""", "").Trim()


                                            Dim objwf11 As New WovenService
                                            Dim McancelStatus As String = "Y"
                                            Dim query1 As String
                                            ' Delivery challan cancels match only InvType 'DC'
                                            ' rows and update ELMEVEX_Delivery_Chellan_Header,
                                            ' which also stores the cancel status. Invoice cancels
                                            ' match InvType 'INV' and update the sales bill header
                                            ' as in the IRN branch.
                                            If Me.Tag = "SalesGenerateDCTag" = True Then
                                                query1 = "Update TBL_SALES_E_Invoice_E_WAY  Set EwayCancelDate='" & DtToYMD(CDate(cncled)) & "',EwayCancelStatus='" & McancelStatus & "',EwbCancelBy='" & Val(gblUserId) & "'  Where InvType='DC' AND EwbNo ='" & Replace(Ewb, "'", "''") & "'"
                                                objwf11.ExecuteQuery(query1)
                                                query1 = "Update ELMEVEX_Delivery_Chellan_Header  Set  EwayBillDate='" & DtToYMD(CDate(cncled)) & "',E_WaybillStatus='N',EwayCancelStatus='" & McancelStatus & "' Where Delivery_Chellan_Id ='" & _SalesBillId & "'"
                                                objwf11.ExecuteQuery(query1)
                                            Else
                                                query1 = "Update TBL_SALES_E_Invoice_E_WAY  Set EwayCancelDate='" & DtToYMD(CDate(cncled)) & "',EwayCancelStatus='" & McancelStatus & "',EwbCancelBy='" & Val(gblUserId) & "'  Where InvType='INV' AND EwbNo ='" & Replace(Ewb, "'", "''") & "'"
                                                objwf11.ExecuteQuery(query1)
                                                query1 = "Update ELMEVEX_Sales_Bill_Header  Set  E_WaybillDate='" & DtToYMD(CDate(cncled)) & "',E_WaybillStatus='N'  Where Sales_Bill_id ='" & _SalesBillId & "'"
                                                objwf11.ExecuteQuery(query1)
                                            End If

                                            MsgBox("Ewaybill  Cancelled Successfully")
                                            ' Init runs after each successful cancel, before the
                                            ' log call, and the loop then continues reading the
                                            ' grid at the next row index.
                                            Init()
                                            Dim status1 As String = DirectCast(O, JToken).SelectToken("status").ToString
                                            Try
                                                If Me.Tag = "SalesGenerateDCTag" = True Then
                                                    Call Log_Save(1, urlpath, Jobj, strRes, "DCEwaycancel", status1, "", "Ewaybill  Cancelled Successfully", "Edit", r_branchname, _SalesBillId)
                                                Else
                                                    Call Log_Save(1, urlpath, Jobj, strRes, "Ewaycancel", status1, "", "Ewaybill  Cancelled Successfully", "Edit", r_branchname, _SalesBillId)
                                                End If


                                            Catch ex As Exception

                                            End Try
                                        Else

                                            ' A failure reply is read from the lowercase "error"
                                            ' key, and the status text read earlier is logged with
                                            ' it.
                                            Dim ErrToken = (DirectCast(O, JToken).SelectToken("error"))
                                            Dim ErrText As String = ErrToken.ToString
                                            MsgBox(ErrToken.ToString)
                                            Try
                                                If Me.Tag = "SalesGenerateDCTag" = True Then
                                                    Call Log_Save(1, urlpath, Jobj, strRes, "DCEwaycancel", status, ErrText, "", "Edit", r_branchname, _SalesBillId)
                                                Else
                                                    Call Log_Save(1, urlpath, Jobj, strRes, "Ewaycancel", status, ErrText, "", "Edit", r_branchname, _SalesBillId)
                                                End If

                                            Catch ex As Exception

                                            End Try

                                        End If
                                    End Using
                                End Using

                            End If

                        Catch ex As Exception
                            ' Unlike the IRN branch, the full exception text is shown first. The
                            ' logs are then written and, for a WebException that has a response,
                            ' the service's error body is shown too.
                            MsgBox(ex.ToString)

                            Dim sts As String = ex.ToString

                            .Row = row
                            .Col = ColType
                            Dim r_branchname2 As String = Trim(AxfpSpread4.Text)

                            .Col = COLSONO
                            Dim r_billid2 As Integer = Val(.CellTag)

                            Try

                                ' The same Tag test as before the request selects 'DCEwaycancel'.
                                If Me.Tag = "SalesGenerateDCTag" = True Then
                                    Call Log_Save(0, "", "", "", "DCEwaycancel", " 0", sts, "", "Edit", r_branchname2, r_billid2)
                                Else
                                    Call Log_Save(0, "", "", "", "Ewaycancel", " 0", sts, "", "Edit", r_branchname2, r_billid2)
                                End If
                                ' The inner Catch is empty, so any exception that is not a
                                ' WebException with a response stops here silently, after the
                                ' message shown above.
                                Dim response1 As WebResponse = DirectCast(ex, WebException).Response
                                Dim reader As Object = ""
                                Using dataStream As Stream = response1.GetResponseStream()
                                    Using sr As New StreamReader(dataStream)
                                        reader = sr.ReadToEnd()
                                        MsgBox(reader.ToString)
                                        sr.Dispose()
                                        sr.Close()
                                    End Using
                                End Using
                            Catch
                            End Try


                        End Try
                    End If


                Next row

                ' Init runs once after every row has been visited, whether or not any row was
                ' ticked or cancelled.
                Call Init()

            End With
        End If

    End Sub
End Class
End Namespace
