' Stand-in for the web service WovenService and its database server: the SOAP 1.1 host (HttpListener) that answers the client's operations from PostgreSQL.
Imports System.Data
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml

Module Host
    ' One line per operation the client calls: its name, what it runs, what it answers. Unknown names get a SOAP fault.
    '   run     sql:P  = the client's T-SQL sent in parameter P (through the shim), with the Parameters array bound if sent
    '           proc:P = the file db/procs/<value of P>.sql, with the Parameters array bound
    '           op     = the file db/ops/<Operation>.sql, with the operation's parameters bound by name
    '           save:P = the DataSet XML in parameter P stored into the tables of its element names, by OpType (Db.Save);
    '                    db/ops/<Operation>.sql, if there, runs first for each row and any text it gives is the answer;
    '                    db/ops/<Operation>.after.sql, if there, runs last with the other parameters (pictures) bound
    '   answer  xml    = XmlNode in the layout cnvtToDs reads (Table, Table1 ...); a failure is a SOAP fault
    '           xmlerr = the same, but a failure answers the table Error(Message) that its callers test
    '           ds     = DataSet (inline schema and diffgram), str = text of the first cell (a save: the id, "" or the failure),
    '           obj    = the first cell with its xsi:type
    ' Every answer echoes the request's Parameters array (it is ByRef in the proxy).
    Private ReadOnly Operations As String() = {
        "ExecuteQuery              sql:StrQry          xml",
        "FillDatasetFromQuery      sql:Query           xmlerr",
        "FillDatasetFromProcedure  proc:ProcedureName  xmlerr",
        "ReturnDatasetFromQuery    sql:StrQry          ds",
        "LoginRet                  op                  xml",
        "sGetUserRights            op                  xml",
        "sGetUserShortcuts         op                  xml",
        "GET_DecimalParameters     op                  obj",
        "LoginHistory              save:xmlDoc         str",
        "CompanyLogsave            save:xmlDoc         str",
        "BranchLogsave             save:xmlDoc         str",
        "BranchLogDelete           save:xmlDoc         str",
        "CustomerLogsave           save:xmlDoc         str",
        "DB_BackUp                 op                  str",
        "sSaveUserShortcuts        save:xmlDOC         str",
        "ReportSchedularSave       save:xmlDoc         str",
        "Import_Customer_From_Access save:Ds           str",
        "Import_Category_From_Access save:Ds           str",
        "ImportHSNDetails          save:xmlDoc         str",
        "UOMSave                   save:xmlDoc         str",
        "DepartmentSave            save:xmlDoc         str",
        "DesignationSave           save:xmlDoc         str",
        "CurrencySave              save:xmlDoc         str",
        "CityMasterSave            save:xmlDoc         str",
        "BankSave                  save:xmlDoc         str",
        "TemplateSave              save:xmlDoc         str",
        "DriverSave                save:xmlDoc         str",
        "SupplierSave              save:xmlDoc         str",
        "BrandSave                 save:xmlDoc         str",
        "ProductCategorySave       save:xmlDoc         str",
        "WarehouseSave             save:xmlDoc         str",
        "TaxSave                   save:xmlDoc         str",
        "TransporterSave           save:xmlDoc         str",
        "AccGroupSave              save:xmlDoc         str",
        "CompanySave               save:xmlDoc         str",
        "CompanyBranchSave         save:xmlDoc         str",
        "ProductDetailsSave        save:xmlDoc         str",
        "ProductDetailsUpdate      save:xmlDoc         str",
        "CustomerSave              save:xmlDoc         str",
        "CustomerDetailsUpdate     save:xmlDoc         str",
        "SalesManSaveCom           save:xmlDoc         str",
        "DealerSaveCom             save:xmlDoc         str",
        "AgingSlabSave             save:xmlDoc         str",
        "AgeingSlabDelete          op                  str",
        "MOQSave                   save:xmlDoc         str",
        "BundleMstSave             save:xmlDoc         str",
        "BundleMstDelete           op                  str",
        "BranchSave                save:xmlDoc         str",
        "EventSave                 save:xmlDoc         str",
        "QuotationSave             save:xmlDoc         str",
        "QuotationDelete           op                  str",
        "ExecuteQuery_DS           sql:StrQry          ds",
        "Get_Con_Uname_Pwd         op                  str",
        "CompanyLogoRetrieve       op                  ds",
        "BannerLogoRetrieve        op                  ds",
        "BankImgRetrieve           op                  ds",
        "ProformaInvoiceSave       save:xmlDoc         str",
        "ProformaDelete            op                  str",
        "POSave                    save:xmlDoc         str",
        "PODelete                  op                  str",
        "SalesFollowUpSave         save:xmlDoc         str",
        "ColdCallSave              save:xmlDoc         str",
        "EnquirySave               save:xmlDoc         str",
        "EnqQuotationSave          save:xmlDoc         str",
        "QutotationFollowUpSave    save:xmlDoc         str",
        "QUOTATIONFollowUpDelete   op                  str",
        "SalesBillCancellation     op                  str",
        "SalesUpdateInPortal       save:xmlDoc         str",
        "POReceiptSave              save:xmlDoc         str",
        "POReceiptDelete            op                  str",
        "BranchTransferSave         save:xmlDoc         str",
        "MaterialTransferReceiptSave save:xmlDoc         str",
        "USP_MaterialTransRec_Delete op                  str",
        "DeliveryChellanSave        save:xmlDoc         str",
        "DeliveryChellanDelete      op                  str",
        "DeliveryChellanCancellation op                  str",
        "DCReturnSave               save:xmlDoc         str",
        "DCReturnDelete             op                  str",
        "DispatchSave               save:xmlDoc         str",
        "Delivary_Notify_Save       save:xmlDoc         str",
        "PurchaseBillSave           save:xmlDoc         str",
        "PurchaseBillDelete         op                  str",
        "SalesOrderSave             save:xmlDoc         str",
        "SalesOrderDelete           op                  str",
        "SalesOrderCancellation     op                  str",
        "BranchWiswOpeningBalanceSave save:xmlDoc         str",
        "OpeningSlNoSAVE            save:xmlDoc         str",
        "OpeningSlNoDELETE          save:xmlDoc         str",
        "PaymentReqSave             save:xmlDoc         str",
        "PaymentReceiptSave         save:xmlDoc         str",
        "PaymentReceiptDelete       op                  str",
        "BillPaymentSave            save:xmlDoc         str",
        "BillPaymentDelete          op                  str",
        "ItemReturnFromCust         save:xmlDoc         str",
        "SuppilerReturnSave         save:xmlDoc         str",
        "SuppilerReturnDelete       op                  str",
        "CreditNoteSave             save:xmlDoc         str",
        "CreditNoteDelete           op                  str",
        "DebitNoteSave              save:xmlDoc         str",
        "DebitNoteDelete            op                  str",
        "BankReconcliationUpdate    save:xmlDoc         str",
        "PDCUpdate                  save:xmlDoc         str",
        "PaymentCollectionSave      save:xmlDoc         str",
        "JournalSave                save:xmlDoc         str",
        "ContraSave                 save:xmlDoc         str",
        "SalesBillSave              save:xmlDoc         str",
        "SalesBillDelete            op                  str",
        "EInvoiceLogSave            save:xmlDoc         str",
        "SalesEinvoicesave          save:xmlDoc         str",
        "UpdateEInvoiceResponse     save:xmlDoc         str",
        "SalesEwaysavve             save:xmlDoc         str",
        "UserSave                   save:xmlDoc         str",
        "sSaveUserRights            save:xmlDOC         obj",
        "TermsandConditionSave      save:xmlDoc         str",
        "TermsAndConditionDelete    op                  str",
        "UserPasswordUpdate         op                  str",
        "RetParameters              op                  xml",
        "ParameterSave              save:xmlDoc         str",
        "CustomerUserSave           save:xmlDoc         str",
        "UpdateEwayBillResponse     save:xmlDoc         str",
        "UserDeviceIdUpdate         op                  str",
        "ExecuteNonQuery            op                  str",
        "SaveDeleteHistory          op                  str",
        "customerContractdetailsave save:xmlDoc         str",
        "ApiConfig_Save             save:xmlDoc         str",
        "UserPARAMETERSSave         save:xmlDoc         str",
        "RetUserParameters          op                  xml"}

    Private Const SoapNs = "http://schemas.xmlsoap.org/soap/envelope/", Tns = "http://tempuri.org/"
    Private Const XsiNs = "http://www.w3.org/2001/XMLSchema-instance", XsdNs = "http://www.w3.org/2001/XMLSchema"

    Sub Main(args As String())
        Dim cfg As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"prefix", "http://localhost:1133/"}, {"db", ""},
            {"connection", "Host=127.0.0.1;Port=5432;Database=elmevex;Username=postgres;Password=postgres"}}
        Dim file = Path.Combine(AppContext.BaseDirectory, "WovenService.config")
        For Each line In If(IO.File.Exists(file), IO.File.ReadAllLines(file), {}).Concat(args)
            Dim i = line.IndexOf("="c)
            If i > 0 AndAlso Not line.TrimStart().StartsWith("#") Then cfg(line.Substring(0, i).Trim()) = line.Substring(i + 1).Trim()
        Next
        Db.Folder = If(cfg("db") <> "", Path.GetFullPath(cfg("db")), FindDb())
        Db.ConnectionString = cfg("connection")
        Dim listener As New HttpListener()
        listener.Prefixes.Add(cfg("prefix"))
        listener.Start()
        Console.WriteLine("WovenService stand-in listening on " & cfg("prefix") & "WovenService.asmx, db folder " & Db.Folder)
        Do
            Dim ctx = listener.GetContext()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Answer(ctx))
        Loop
    End Sub

    ' 001_ELMEVEX/db above the current folder or above the program.
    Private Function FindDb() As String
        For Each start In {Directory.GetCurrentDirectory(), AppContext.BaseDirectory}
            Dim d = New DirectoryInfo(start)
            While d IsNot Nothing
                If Directory.Exists(Path.Combine(d.FullName, "001_ELMEVEX", "db")) Then Return Path.Combine(d.FullName, "001_ELMEVEX", "db")
                d = d.Parent
            End While
        Next
        Return Path.GetFullPath(Path.Combine("001_ELMEVEX", "db"))
    End Function

    Private Sub Answer(ctx As HttpListenerContext)
        Dim status = 200, type = "text/xml; charset=utf-8", body As Byte()
        Try
            If Portal.Serves(ctx.Request) Then
                type = "application/json"
                body = Encoding.UTF8.GetBytes(Portal.Answer(ctx.Request))
            ElseIf ctx.Request.HttpMethod = "POST" Then
                Dim req As New XmlDocument()
                req.Load(ctx.Request.InputStream)
                body = Soap(req, status)
            Else
                type = "text/plain"
                body = Encoding.UTF8.GetBytes("WovenService stand-in")
            End If
        Catch ex As Exception
            status = 500 : type = "text/plain" : body = Encoding.UTF8.GetBytes(ex.Message)
        End Try
        Try
            ctx.Response.StatusCode = status
            ctx.Response.ContentType = type
            ctx.Response.ContentLength64 = body.Length
            ctx.Response.OutputStream.Write(body, 0, body.Length)
            ctx.Response.Close()
        Catch ex As Exception
            Console.Error.WriteLine("answer not sent: " & ex.Message)
        End Try
    End Sub

    Private Function Soap(req As XmlDocument, ByRef status As Integer) As Byte()
        Dim soapBody = Elements(req.DocumentElement).First(Function(e) e.LocalName = "Body")
        Dim callEl = Elements(soapBody).First()
        Dim op = callEl.LocalName
        ' The operation is chosen only by the local name of the first element inside the SOAP
        ' body, and the SOAPAction header is never read; an ASMX service routes a request by that
        ' header by default, so a request whose header and body element disagree is handled here
        ' by the body element.
        Dim words = Operations.Select(Function(l) l.Split(" "c, StringSplitOptions.RemoveEmptyEntries)).FirstOrDefault(Function(w) w(0) = op)
        Dim args = Elements(callEl).ToList()
        Dim arg = Function(n As String) args.FirstOrDefault(Function(e) String.Equals(e.LocalName, n, StringComparison.OrdinalIgnoreCase))
        Dim paramsEl = arg("Parameters")
        ' Values bound as @Name: the operation's own parameters and the Parameters array (ParameterName, Value).
        Dim values As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each a In args.Where(Function(e) Not Elements(e).Any())
            values(a.LocalName) = Text(a)
        Next
        If paramsEl IsNot Nothing Then
            For Each p In Elements(paramsEl)
                Dim pn = Elements(p).FirstOrDefault(Function(e) e.LocalName = "ParameterName")
                If pn IsNot Nothing Then values(pn.InnerText.TrimStart("@"c)) = Text(Elements(p).FirstOrDefault(Function(e) e.LocalName = "Value"))
            Next
        End If
        Dim result As Object = Nothing, fault As String = Nothing
        Try
            If words Is Nothing Then Throw New InvalidOperationException("Server did not recognize the operation " & op & ".")
            Dim run = words(1).Split(":"c), given = If(run.Length > 1, arg(run(1)), Nothing)
            Select Case run(0)
                Case "sql"
                    ' "Exec <procedure> a, b" (or "USP_<name> a, b"): the file db/procs/<procedure>.sql, its @names given the values in the order they first appear.
                    Dim exec = RegularExpressions.Regex.Match(given.InnerText, "^\s*(?:exec(?:ute)?\s+(?=\w)|(?=usp_))(\w+)\s*(.*?)[\s;]*$", RegularExpressions.RegexOptions.IgnoreCase Or RegularExpressions.RegexOptions.Singleline)
                    If exec.Success Then
                        Dim sql = Db.SqlFile("procs", exec.Groups(1).Value, "Could not find stored procedure '{0}'.")
                        Dim names = RegularExpressions.Regex.Matches(sql, "(?<![@\w])@(\w+)").Cast(Of RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value).Distinct(StringComparer.OrdinalIgnoreCase).ToList()
                        ' Arguments are matched to the procedure file's @names in the order those
                        ' names first appear in the file, and any surplus argument is dropped
                        ' without error. T-SQL's EXEC instead matches positional arguments to the
                        ' procedure's declared parameters in declaration order, and SQL Server
                        ' rejects a call that has too many arguments.
                        Dim passed = RegularExpressions.Regex.Matches(exec.Groups(2).Value, "'(?:[^']|'')*'|[^,]+").Cast(Of RegularExpressions.Match)().Select(Function(m) m.Value).Where(Function(v) v.Trim() <> "").ToArray()
                        For i = 0 To Math.Min(names.Count, passed.Length) - 1
                            values(names(i)) = passed(i).Trim().Trim("'"c)
                        Next
                        result = Db.Run(sql, values, False)
                    Else
                        result = Db.Run(given.InnerText, values, True)
                    End If
                Case "proc" : result = Db.Run(Db.SqlFile("procs", given.InnerText.Trim(), "Could not find stored procedure '{0}'."), values, False)
                Case "op" : result = Db.Run(Db.SqlFile("ops", op, "Operation {0} has no db/ops file."), values, False)
                Case "save"
                    ' A DataSet parameter comes as its inline schema and diffgram: its rows are under the diffgram's data element.
                    Dim root = Elements(given).FirstOrDefault(Function(e) e.LocalName <> "schema")
                    If root IsNot Nothing AndAlso root.LocalName = "diffgram" Then root = Elements(root).FirstOrDefault()
                    result = Db.Save(op, root, values)
            End Select
        Catch ex As Exception
            Console.Error.WriteLine(op & ": " & Db.Message(ex))
            If words IsNot Nothing AndAlso words(2) = "xmlerr" Then
                Dim t As New DataTable("Error")
                t.Columns.Add("Message")
                t.Rows.Add(Db.Message(ex))
                result = New List(Of DataTable) From {t}
            Else
                fault = Db.Message(ex)
            End If
        End Try

        Dim ms As New MemoryStream()
        Using w = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
            w.WriteStartElement("soap", "Envelope", SoapNs)
            w.WriteAttributeString("xmlns", "xsi", Nothing, XsiNs)
            w.WriteAttributeString("xmlns", "xsd", Nothing, XsdNs)
            w.WriteStartElement("soap", "Body", SoapNs)
            If fault IsNot Nothing Then
                status = 500
                w.WriteStartElement("soap", "Fault", SoapNs)
                w.WriteElementString("faultcode", "", If(words Is Nothing, "soap:Client", "soap:Server"))
                w.WriteElementString("faultstring", "", fault)
                w.WriteElementString("detail", "", "")
                w.WriteEndElement()
            Else
                w.WriteStartElement(op & "Response", Tns)
                WriteResult(w, op & "Result", words(2), result)
                If paramsEl IsNot Nothing Then
                    ' Echo the array as sent, with the prefixes its xsi:type values use.
                    Dim echo = CType(paramsEl.CloneNode(True), XmlElement)
                    For Each a In paramsEl.SelectNodes("ancestor::*/namespace::*").Cast(Of XmlNode)()
                        If a.LocalName <> "xmlns" AndAlso a.LocalName <> "xml" AndAlso Not echo.HasAttribute("xmlns:" & a.LocalName) Then echo.SetAttribute("xmlns:" & a.LocalName, a.Value)
                    Next
                    echo.WriteTo(w)
                End If
                w.WriteEndElement()
            End If
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Return ms.ToArray()
    End Function

    Private Sub WriteResult(w As XmlWriter, name As String, answer As String, result As Object)
        If answer = "str" OrElse answer = "obj" Then
            Dim v = If(TypeOf result Is List(Of DataTable), Db.FirstCell(CType(result, List(Of DataTable))), result)
            If answer = "obj" AndAlso (v Is Nothing OrElse v Is DBNull.Value) Then Return ' no element: the proxy gives Nothing
            w.WriteStartElement(name, Tns)
            If answer = "obj" Then w.WriteAttributeString("type", XsiNs, "xsd:" & XsdType(v))
            w.WriteString(Db.Format(v))
            w.WriteEndElement()
            Return
        End If
        w.WriteStartElement(name, Tns)
        Dim tables = CType(result, List(Of DataTable))
        If answer = "ds" Then
            Dim ds As New DataSet("NewDataSet")
            tables.ForEach(Sub(t) ds.Tables.Add(t))
            CType(ds, Serialization.IXmlSerializable).WriteXml(w)
            w.WriteEndElement()
            Return
        End If
        ' cnvtToDs layout: one element per row named after its table, every column in select order, NULL as an empty element.
        w.WriteStartElement("NewDataSet", "")
        For Each t In tables
            For Each r As DataRow In t.Rows
                w.WriteStartElement(t.TableName, "")
                For Each c As DataColumn In t.Columns
                    w.WriteElementString(XmlConvert.EncodeLocalName(c.ColumnName), "", Db.Format(r(c)))
                Next
                w.WriteEndElement()
            Next
        Next
        w.WriteEndElement()
        w.WriteEndElement()
    End Sub

    Private Function XsdType(v As Object) As String
        Select Case Type.GetTypeCode(v.GetType())
            Case TypeCode.Int16 : Return "short"
            Case TypeCode.Int32 : Return "int"
            Case TypeCode.Int64 : Return "long"
            Case TypeCode.Decimal : Return "decimal"
            Case TypeCode.Double : Return "double"
            Case TypeCode.Single : Return "float"
            Case TypeCode.Boolean : Return "boolean"
            Case TypeCode.DateTime : Return "dateTime"
        End Select
        Return If(TypeOf v Is Byte(), "base64Binary", "string")
    End Function

    Private Function Elements(n As XmlNode) As IEnumerable(Of XmlElement)
        Return n.ChildNodes.OfType(Of XmlElement)()
    End Function

    ' Text of a value element; Nothing for a missing or nil one (bound as NULL).
    Private Function Text(e As XmlElement) As String
        If e Is Nothing OrElse e.GetAttribute("nil", XsiNs) = "true" Then Return Nothing
        Return e.InnerText
    End Function
End Module
