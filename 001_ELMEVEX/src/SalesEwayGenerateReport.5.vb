' Cancels generated e-invoices, looks up bills and exports the grid to a spreadsheet for a screen
' whose document kind (sales bill, credit note or debit note) comes from the form's Tag. The user
' marks rows in the grid's selection column. The cancel button then takes each marked row's bill
' id and IRN, loads the company and branch API settings, posts a cancel request and, on success,
' updates the e-invoice table and runs the cancellation procedure. The lookups build SQL filter
' strings from the customer, date and e-invoice checkboxes, then store the chosen id in the bill
' box's Tag and a shared field. The export writes the grid to HTML, adds a heading and opens the
' file.
Imports System.Data.SqlClient
Imports System.IO
Imports System
Imports System.Xml
Imports System.Text
Imports System.Web.HttpUtility
Imports System.Net
Imports ELMEVEX.ClsGrid
Imports Newtonsoft.Json.Linq
Imports ELMEVEX.eway
Imports System.Linq
Imports System.Drawing.Printing
Imports ELMEVEX.ELMEVEXReportClass
Imports IsstControls
Namespace ELMEVEX
Partial Public Class SalesEwayGenerateReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses below can bind the KeyDown, KeyUp and
    ''' KeyPress handlers to this box.
    ''' </summary>
    Private WithEvents TextboxBillNo As System.Windows.Forms.TextBox

#Region "SalesERP Generatetion"

    ''' <summary>
    ''' Writes "1" or "0" into the selection column of every grid row. ButtonInvoiceCancel_Click
    ''' later treats only rows whose cell text is exactly "1" as chosen.
    ''' </summary>
    Private Sub chkboxselectall_CheckedChanged(sender As Object, e As EventArgs) Handles chkboxselectall.CheckedChanged
        With AxfpSpread4
            If chkboxselectall.Checked = True Then
                For i As Integer = 1 To AxfpSpread4.MaxRows
                    AxfpSpread4.Row = i
                    AxfpSpread4.Col = COLSEL
                    AxfpSpread4.Text = "1"
                Next
            Else
                For i As Integer = 1 To AxfpSpread4.MaxRows
                    AxfpSpread4.Row = i
                    AxfpSpread4.Col = COLSEL
                    AxfpSpread4.Text = "0"
                Next
            End If
        End With
    End Sub


    ''' <summary>
    ''' Runs one independent cancel request for each marked grid row. Each row's work sits in its
    ''' own Try block, so a failure on one row is logged and the loop moves on to the next.
    ''' </summary>
    Private Sub ButtonInvoiceCancel_Click(sender As Object, e As EventArgs) Handles ButtonInvoiceCancel.Click

        If MsgBox("Do You Want to Cancel E-Invoice ?", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub


        Dim actCol, actRow As Long
        With AxfpSpread4
            actCol = .ActiveCol
            actRow = .ActiveRow
        End With

        For i As Integer = 1 To AxfpSpread4.MaxRows

            Dim Salesbillid As Integer = 0
            Try
                ' Sets TLS 1.2 for the whole process before any web request is made. Later
                ' requests in the application inherit this setting too.
                System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
                ' The document type of the screen (as @InvType below) goes into the log entries.
                Dim typ As String = If(Me.Tag = "EInvoiceBill", "INV", If(Me.Tag = "EDebitNote", "DBN", "CRN"))
                AxfpSpread4.Row = i
                AxfpSpread4.Col = COLSEL

                ' Only rows whose selection cell holds "1" are processed, so unmarked rows are
                ' skipped without any database or web call.
                If AxfpSpread4.Text = "1" Then

                    AxfpSpread4.Row = i
                    AxfpSpread4.Col = 1
                    ' The sales bill id is kept in the CellTag of column 1, not in its text. Val
                    ' turns a missing tag into 0.
                    Salesbillid = Val(AxfpSpread4.CellTag)
                    AxfpSpread4.Col = ColEinv

                    Dim BillNoStr As String

                    ' The ColEinv cell holds the IRN of the generated e-invoice, which identifies
                    ' the invoice to cancel on the remote service.
                    BillNoStr = AxfpSpread4.Text

                    Dim xmlDoc As XmlDocument = New XmlDocument()
                    Dim ObjWovenservice As New WovenServ.WovenService
                    Dim ParObjct As New WovenServ.SqlParameter
                    Application.DoEvents()
                    ParObjct.ParameterName = "@Sales_Bill_Id"
                    ParObjct.DbType = WovenServ.DbType.String
                    ParObjct.Value = Val(Salesbillid)

                    Dim CanEwayjsonnew As String
                    Dim CanEwayjsonstr As String
                    CanEwayjsonnew = BillNoStr
                    If CanEwayjsonnew <> "" Then
                        ' Builds the cancel body by hand from the IRN, with a fixed reason code
                        ' "1" and remark "Wrong entry". For IRN abc the body is
                        ' {"Irn":"abc","CnlRsn":"1","CnlRem":"Wrong entry"}.
                        CanEwayjsonstr = "{""Irn"":""" & CanEwayjsonnew & """,""CnlRsn"":""1"",""CnlRem"":""Wrong entry""}"
                    End If
                    Dim cancsonstr As String


                    Dim orgJsonData As String
                    orgJsonData = Newtonsoft.Json.JsonConvert.SerializeObject(CanEwayjsonstr)
                    Dim pathString As String = My.Computer.FileSystem.SpecialDirectories.Desktop

                    Dim objWriter As System.IO.StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(pathString & "\jsobData1.json", True)
                    objWriter.WriteLine(CanEwayjsonstr)
                    objWriter.Close()

                    Dim jsonData As String = CanEwayjsonstr
                    Dim JsonRes As String = cancsonstr
                    'Start of consume REST API

                    Dim ObjWovenserviceGst As New WovenServ.WovenService
                    Dim sqlcomd As String = ""

                    ' Picks the API settings row of type 'ECancel' for the current company, branch
                    ' and the production type in Etype, doubling quotes in Etype. Only the first
                    ' returned row is used below.
                    sqlcomd = " Select distinct TNGST,c.Company_Id,Company_Name,Branch_Name,E_invoice_username,E_invoice_password,Productiontype,BillType,URL,CustomerCode,APIId,APISecret,CompanyID,BranchID from TblApiConfig as A left outer join elmevex_company_mst as c on c.Company_Id=A.CompanyID left outer join elmevex_company_branch as tc on c.Company_Id=C.Company_Id and  A.BranchID=tc.Branch_Id where 1=1 and BillType='ECancel'  and c.Company_Id = " & gblCompId & " And branch_id = " & gblBranchId & " and A.Productiontype='" & Replace(Etype, "'", "''") & "'"
                    Dim DsGstPer As DataSet = GetDataSet(ObjWovenserviceGst.ExecuteQuery(sqlcomd).OuterXml, "")

                    ' If no settings row matches, Rows(0) throws here. The outer Catch then logs
                    ' the error for this bill, and no request is sent.
                    Dim gst As String = Trim(DsGstPer.Tables(0).Rows(0).Item("TNGST"))

                    Dim Companynames As String = Trim(DsGstPer.Tables(0).Rows(0).Item("Company_Name"))
                    Dim Branchname As String = Trim(DsGstPer.Tables(0).Rows(0).Item("Branch_Name"))
                    Dim user As String = Trim(DsGstPer.Tables(0).Rows(0).Item("E_invoice_username"))
                    Dim pwd As String = Trim(DsGstPer.Tables(0).Rows(0).Item("E_invoice_password"))
                    Dim userid As String = Trim(DsGstPer.Tables(0).Rows(0).Item("CustomerCode"))
                    Dim apid As String = Trim(DsGstPer.Tables(0).Rows(0).Item("APIId"))
                    Dim apisecret As String = Trim(DsGstPer.Tables(0).Rows(0).Item("APISecret"))
                    Dim url As String = Trim(DsGstPer.Tables(0).Rows(0).Item("URL"))

                    System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

                    Dim requestText = jsonData
                    ' The endpoint URL and every credential header come from the settings row, so
                    ' switching between test and production needs only a different Etype value.
                    Dim request = DirectCast(HttpWebRequest.Create(url), HttpWebRequest)

                    request.Headers.Add("Source", "API")

                    request.Headers.Add("Gstin", gst)

                    request.Headers.Add("Username", user)

                    request.Headers.Add("Password", pwd)

                    request.Headers.Add("CustomerId", userid)


                    request.Headers.Add("APIId", apid)

                    request.Headers.Add("APISecret", apisecret)

                    request.Headers.Add("Encryption", "False")

                    request.ContentType = "application/json;charset=utf-8"

                    request.Method = "POST"

                    Try
                        ' Logs the outgoing request with flag 0 and mode "New" before it is sent.
                        ' A failure inside Log_Save is swallowed so that it cannot stop the
                        ' cancel.
                        Log_Save(0, url, jsonData, "", "ECancel", "", "", "", "New", typ, Salesbillid)
                    Catch ex As Exception

                    End Try
                    ' ContentLength must be the UTF-8 byte count, not the string length. For
                    ' example, a body with one "é" among 10 characters is 11 bytes long.
                    Dim bytes As Byte() = Encoding.UTF8.GetBytes(jsonData)
                    request.ContentLength = bytes.Length
                    Using requestStream As Stream = request.GetRequestStream()
                        requestStream.Write(bytes, 0, bytes.Length)
                    End Using

                    Dim responseText As String
                    Using response2 As WebResponse = request.GetResponse()
                        Using reader As StreamReader = New StreamReader(response2.GetResponseStream())
                            Dim res = reader.ReadToEnd()
                            responseText = res

                            Dim objResponse As JObject
                            objResponse = JObject.Parse(res)
                            Dim objEinvoice As New Example
                            Dim objResdata As New ResponseData
                            Dim ObjWovenservice1 As New WovenServ.WovenService
                            Dim status_cd As String = objResponse.SelectToken("status_cd").ToString()

                            ' VB compares the status text with the number 1 after converting the
                            ' text to a number. A status_cd of "1" takes the success branch, and
                            ' "0" takes the error branch.
                            If objResponse.SelectToken("status_cd").ToString() = 1 Then

                                Dim Signedinvoice As String = objResponse.SelectToken("response_data.Irn")
                                Dim AsknowledgementDate As String = objResponse.SelectToken("response_data.CancelDate")


                                ' Strips any quote characters and spaces that came back around the
                                ' IRN and the cancel date, so they fit into the SQL literals
                                ' below.
                                Signedinvoice = Signedinvoice.Replace("""", "").Trim
                                AsknowledgementDate = AsknowledgementDate.Replace("""", "").Trim
                                Dim ObjWovenservice3 As New WovenServ.WovenService
                                Dim ECanStatus1 As String = "Y"
                                ' Marks both the e-invoice and the e-way fields as cancelled, with
                                ' the service's cancel date and the current user. The row is
                                ' matched by the IRN the service returned, with quotes doubled.
                                Dim updatestr As String = "Update TBL_SALES_E_Invoice_E_WAY Set CancelDate='" & DtToYMD(AsknowledgementDate) & "',CancelStatus='" & ECanStatus1 & "', EwayCancelDate='" & DtToYMD(AsknowledgementDate) & "',EwayCancelStatus='" & ECanStatus1 & "',CancelBy='" & Val(gblUserId) & "'  Where Irn ='" & Signedinvoice.Replace("'", "''") & "'"
                                ObjWovenservice3.ExecuteQuery(updatestr)

                                Dim ObjWovenservice2 As New WovenServ.WovenService
                                Dim ParaObj As New WovenServ.SqlParameter
                                Dim ParaObj1 As New WovenServ.SqlParameter
                                Dim ParaObj2 As New WovenServ.SqlParameter


                                AxfpSpread4.Row = i
                                AxfpSpread4.Col = 1
                                ' Reads the same bill id again from column 1 of this row into the
                                ' shared field Salesbillidnew, which supplies the procedure's
                                ' @Sales_Bill_Id.
                                Salesbillidnew = Val(AxfpSpread4.CellTag)

                                ParaObj.ParameterName = "@Sales_Bill_Id"
                                ParaObj.DbType = WovenServ.DbType.String
                                ParaObj.Value = Val(Salesbillidnew)

                                ParaObj1.ParameterName = "@Cancellation"
                                ParaObj1.DbType = WovenServ.DbType.String
                                ParaObj1.Value = "Y"

                                ParaObj2.ParameterName = "@InvType"
                                ParaObj2.DbType = WovenServ.DbType.String

                                ' The tag "EInvoiceBill" maps to INV, "EDebitNote" to DBN; ECreditNote is cancelled as CRN.
                                If Me.Tag = "EInvoiceBill" Then
                                    ParaObj2.Value = "INV"
                                ElseIf Me.Tag = "EDebitNote" Then
                                    ParaObj2.Value = "DBN"
                                Else
                                    ParaObj2.Value = "CRN"
                                End If

                                Dim ParaAbjArray() As WovenServ.SqlParameter = {ParaObj, ParaObj1, ParaObj2}
                                Application.DoEvents()

                                ' Runs the cancellation procedure with the bill id, flag "Y" and
                                ' the document type. The type must agree with the Tag mapping used
                                ' in the log entries.
                                Dim strAudit_log As String = ObjWovenservice2.FillDatasetFromProcedure("USP_sales_Bill_Cancellation", ParaAbjArray).OuterXml

                                Dim ReportStr As String = "E-Invoice Cancelled Successfully"
                                MsgBox("E-Invoice Cancelled Successfully")
                                ' Init is called after every successful cancel, while the loop is
                                ' still running over the grid rows.
                                Init()
                                Try
                                    ' Logs the completed call with flag 1 and mode "Edit", saving
                                    ' the response and the success text next to the request.
                                    Log_Save(1, url, jsonData, responseText, "ECancel", status_cd, "", ReportStr, "Edit", typ, Salesbillid)
                                Catch ex As Exception

                                End Try
                            Else
                                ' Shows the service's "Error" token as the message. If that token
                                ' is missing, ToString throws, and the outer Catch handles the
                                ' failure.
                                Dim response1 = objResponse.SelectToken("Error")
                                Dim msg1 As String = response1.ToString
                                MsgBox(response1.ToString)
                                Try
                                    Log_Save(1, url, jsonData, responseText, "ECancel", status_cd, msg1, "", "Edit", typ, Salesbillid)
                                Catch ex As Exception

                                End Try
                            End If


                        End Using
                    End Using

                    ' End of consume REST API


                End If


            Catch ex As Exception

                Dim ErrMesg As String = ex.ToString
                Dim typ As String = If(Me.Tag = "EInvoiceBill", "INV", If(Me.Tag = "EDebitNote", "DBN", "CRN"))
                Try
                    ' Logs the exception text for this bill first, so the entry is saved even when
                    ' no response body can be read.
                    Log_Save(0, "", "", "", "Einvoice", "0", ErrMesg, "", "Edit", typ, Salesbillid)
                    ' Only a WebException carries a server response. For any other exception the
                    ' cast fails and the inner Catch swallows it, so the user sees no message.
                    Dim response As WebResponse = DirectCast(ex, WebException).Response
                    Dim msg1 As Object = ""
                    Using stream As Stream = response.GetResponseStream()
                        Using reader As StreamReader = New StreamReader(stream)
                            msg1 = reader.ReadToEnd()
                            MsgBox(msg1.ToString)
                            reader.Dispose()
                            reader.Close()
                        End Using
                    End Using
                Catch ex2 As Exception

                End Try
            End Try
        Next

    End Sub

    ''' <summary>
    ''' Clicking the label acts as if F2 were pressed in the bill box, opening the same lookup.
    ''' </summary>
    Private Sub LabelBillNo_Click(sender As Object, e As EventArgs) Handles LabelBillNo.Click
        Dim EArg As New KeyEventArgs(Keys.F2)
        TextboxBillNo_KeyDown(sender, EArg)
    End Sub

    Private Sub TextboxBillNo_TextChanged(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Enter or F2 opens the lookup that matches the form's Tag.
    ''' </summary>
    Private Sub TextboxBillNo_KeyDown(sender As Object, e As KeyEventArgs) Handles TextboxBillNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If Me.Tag = "EInvoiceBill" Then
                SalesBill_Help()
            ElseIf Me.Tag = "ECreditNote" Then
                CreditNote_Help()
            ElseIf Me.Tag = "EDebitNote" Then
                ' Builds the debit note filter inline: the current company, the supplier only when
                ' TextBoxCompany.Tag is non-zero, and an e-invoice status of Y or N following the
                ' checkbox.
                Dim Ret = New clsGblSearch().ELMEVEX_DebitNoteHelp(Trim(TextboxBillNo.Text), " and DNH.Company_Id = " & Val(gblCompDet.CompanyId) &
                    If(Val(TextBoxCompany.Tag) = 0, "", " and DNH.Supplier_Id = " & Val(TextBoxCompany.Tag)) & " and DNH.DN_Einvoice_Staus = '" & If(ChkboxEinvoice.Checked, "Y", "N") & "'")
                ' Only a confirmed pick overwrites the box. The debit note number becomes the text
                ' and its id becomes the Tag.
                If Ret.Ret Then TextboxBillNo.Text = Ret.Debit_Note_No : TextboxBillNo.Tag = Ret.Debit_Note_Id
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the sales bill lookup filtered by company, fiscal year, optional customer and optional
    ''' date range. A pick stores the bill id and triggers Button4.
    ''' </summary>
    Private Sub SalesBill_Help(Optional ByVal TransId As Long = 0)
        Dim CondStr As String = ""
        Dim ClsGblSearch As New clsGblSearch
        Dim SalesBillHeader As New clsGblSearch.ELMEVEX_SalesBillHeaderType

        Try
            CondStr = " And SBH.Company_Id = " & Val(gblCompDet.CompanyId)
            ' The fiscal year has its quotes doubled because it is placed inside a quoted SQL
            ' literal.
            CondStr &= " And SBH.Fiscal_Year = '" & Replace(Trim(gblFiscalYear), "'", "''") & "'"
            If Not Val(TextBoxCompany.Tag) = 0 Then CondStr &= " And SBH.Customer_Id = " & Val(TextBoxCompany.Tag)
            If Chkboxdate.Checked = True Then
                ' Style 112 turns the bill date into yyyymmdd text. Fixed-width digit strings sort
                ' in the same order as dates, so BETWEEN on text works as a date range.
                CondStr = CondStr & " and convert(varchar(10),SBH.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Text) & "' and '" & DtToYMD(DateTimePickerToDate.Text) & "' "
            End If
            ' With the e-invoice box checked, the list shows bills already e-invoiced and not
            ' cancelled, the ones that can be cancelled. Unchecked, it shows bills with no
            ' e-invoice yet.
            If ChkboxEinvoice.Checked = True Then
                CondStr = CondStr & " and SBH.E_InvoiceStatus ='Y'"
                CondStr = CondStr & " and CancelStatus ='N'"
            Else
                CondStr = CondStr & " and SBH.E_InvoiceStatus ='N'"
            End If

            SalesBillHeader = ClsGblSearch.ELMEVEX_SalesBillHeaderHelp(Trim(TextboxBillNo.Text), CondStr, True)

            If SalesBillHeader.Ret = True Then
                TextboxBillNo.Tag = Val(SalesBillHeader.Sales_Bill_Id)

                ' Val drops leading zeros and any non-digit suffix, so a bill number "0012" is
                ' shown as 12.
                TextboxBillNo.Text = (Val(SalesBillHeader.Sales_Bill_No))
                BillNotag = Val(SalesBillHeader.Sales_Bill_Id)
                ' BillNotag must be set before Button4 is clicked, since it holds the selected id
                ' alongside the box's Tag.
                Button4.PerformClick()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the customer credit note (item return) lookup with filters like the sales bill lookup.
    ''' It also requires the returned sales bill to be e-invoiced already.
    ''' </summary>
    Private Sub CreditNote_Help(Optional ByVal TransId As Long = 0)
        Dim CondStr As String = ""
        Dim SearchKey As String = ""
        Dim ClsGblSearch As New clsGblSearch
        Dim itemReturnDetails As New clsGblSearch.ELMEVEX_ItemReturnCust
        Try

            CondStr = " And ICH.Company_Id =" & Val(gblCompDet.CompanyId)
            CondStr = CondStr & " and Fin_year ='" & Replace(gblFiscalYear, "'", "''") & "'"
            If Not Val(TextBoxCompany.Tag) = 0 Then CondStr &= " And ICH.Customer_id = " & Val(TextBoxCompany.Tag)
            If Chkboxdate.Checked = True Then
                CondStr = CondStr & " and convert(varchar(10),Return_date,112) between '" & DtToYMD(DateTimePickerFromDate.Text) & "' and '" & DtToYMD(DateTimePickerToDate.Text) & "' "
            End If

            ' A credit note is listed only when its source sales bill has an e-invoice status of
            ' Y, whatever the checkbox state.
            CondStr = CondStr & " and sbh.E_InvoiceStatus='Y' "

            If ChkboxEinvoice.Checked = True Then
                CondStr = CondStr & " and CN_Einvoice_Staus ='Y'"
                CondStr = CondStr & " and ICH.Cancellation ='N'"
            Else
                CondStr = CondStr & " and CN_Einvoice_Staus ='N'"
            End If
            ' ORDER BY is added last so that the newest returns come first. Any filter added after
            ' this line would produce invalid SQL.
            CondStr = CondStr & " Order by ICH.Return_id Desc"

            itemReturnDetails = ClsGblSearch.ItemReturnCustomer(Trim(TextboxBillNo.Text), CondStr)
            If itemReturnDetails.Ret = True Then
                TextboxBillNo.Tag = Val(itemReturnDetails.Return_id)
                TextboxBillNo.Text = (Val(itemReturnDetails.Return_no))
                BillNotag = Val(itemReturnDetails.Return_id)
                Button4.PerformClick()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TextboxBillNo_KeyUp(sender As Object, e As KeyEventArgs) Handles TextboxBillNo.KeyUp
        ' Clearing a blank box also resets its Tag, so a stale id is not reused once the number
        ' has been erased.
        If Trim(TextboxBillNo.Text) = "" Then
            TextboxBillNo.Text = ""
            TextboxBillNo.Tag = ""
        End If
    End Sub

    Private Sub TextboxBillNo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextboxBillNo.KeyPress
        Dim ClsGblSearch As New clsGblSearch
        ' The check's result sets Handled, which decides whether the keystroke is dropped before
        ' it reaches the box.
        e.Handled = ClsGblSearch.CheckNumber(TextboxBillNo.Text, 2, e)
    End Sub
    Private Sub Chkboxdate_CheckedChanged(sender As Object, e As EventArgs) Handles Chkboxdate.CheckedChanged
        ' The date pickers are enabled only while the date filter is on. The lookups apply the
        ' date range only when this box is checked.
        If Chkboxdate.Checked = True Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        Else
            DateTimePickerFromDate.Enabled = False
            DateTimePickerToDate.Enabled = False
        End If
    End Sub
    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        Try
            Export_To_Excel()
        Catch ex As Exception
            ' If the export throws, the HTML file is opened directly with the application
            ' associated with its type.
            System.Diagnostics.Process.Start(HtmlFilePath_For_Write_FileName)
        End Try
    End Sub
    Function FileWrite(ByVal str As String, ByVal FilePath As String)
        ' FileMode.Create truncates an existing file, so the heading-wrapped HTML replaces the
        ' exported grid file instead of being appended to it.
        Dim fs As FileStream = New FileStream(FilePath, FileMode.Create)
        Dim w As StreamWriter = New StreamWriter(fs)
        w.Write(str)
        ' Closing the writer flushes its buffered text to the file before the stream is closed.
        w.Close()
        fs.Close()
    End Function
    ''' <summary>
    ''' Returns the HTML heading placed above the grid in the Excel export: the screen's title,
    ''' the time of export, the company and the date range.
    ''' </summary>
    Function Rep() As Object
        Dim BWRepTxt As New StringBuilder
        Dim strReportName As String
        ' The heading title follows the same Tag values as the lookups. Any Tag other than the
        ' debit or credit note values gets the sales bill title.
        If Me.Tag = "EDebitNote" Then
            strReportName = "Debit Note E-Invoice Bill Generation"
        ElseIf Me.Tag = "ECreditNote" Then
            strReportName = "Credit Note E-Invoice Bill Generation"
        Else
            strReportName = "E-Invoice Bill Generation"
        End If
        BWRepTxt.Append("<Table width=1000 border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<br>")
        BWRepTxt.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25 color=DodgerBlue>&nbsp; " & strReportName & " &nbsp;</FONT></td>")
        BWRepTxt.Append("</tr>")
        BWRepTxt.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Date :" & Format(Now, "dd/MM/yyyy HH:mm") & "  &nbsp;</FONT></td>")
        BWRepTxt.Append("</tr>")
        BWRepTxt.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<td  Colspan=5 Align=Right><B><Font Face=Verdana size=0.25>Company:</Font></td>")
        BWRepTxt.Append("<td Colspan=5>&nbsp;" & Trim(gblCompDet.Company) & "</td>")
        BWRepTxt.Append("</tr>")
        BWRepTxt.Append("</table>")
        BWRepTxt.Append("<Table width=1000 border=1 CellSpacing  = 0>")
        BWRepTxt.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        BWRepTxt.Append("<td Colspan=2><B><Font Face=Verdana size=1>Year</Font></td>")
        ' The Year cell shows the year of the From date only, even when the range runs into the
        ' next year.
        BWRepTxt.Append("<td >&nbsp;" & DateTimePickerFromDate.Value.Year & "</td>")
        BWRepTxt.Append("<td Colspan=4><B><Font Face=Verdana size=1>Date From : </Font></b>" & Trim(DateTimePickerFromDate.Value.Date) & "<b><Font Face=Verdana size=1>&nbsp;&nbsp;To</font></B> : " & Trim(DateTimePickerToDate.Value.Date) & " </td>")
        BWRepTxt.Append("</tr>")
        BWRepTxt.Append("</table>")
        Return BWRepTxt.ToString
    End Function
    Private Sub Export_To_Excel()
        Try
            Dim style As String
            Dim result As Boolean
            Dim htmlstring1 As String
            htmlstring1 = Rep()
            ' Exports every grid column and row, including header row and column 0, to the shared
            ' HTML path.
            result = AxfpSpread4.ExportRangeToHTML(0, 0, AxfpSpread4.MaxCols, AxfpSpread4.MaxRows, HtmlFilePath_For_Write_FileName, False, "")
            Dim fs1 As FileStream = New FileStream(HtmlFilePath_For_Write_FileName, FileMode.Open)
            Dim w1 As StreamReader = New StreamReader(fs1)
            ' The exported file must be read fully and closed before FileWrite reopens the same
            ' path with Create, which would otherwise erase it.
            style = w1.ReadToEnd
            w1.Close()
            fs1.Close()
            htmlstring1 = "<html>" + htmlstring1 + style + "</html>"
            FileWrite(htmlstring1, HtmlFilePath_For_Write_FileName)
            ' Starts Excel.exe with the rewritten file. The sheet shows the heading from Rep
            ' followed by the grid table.
            System.Diagnostics.Process.Start("Excel.exe", HtmlFilePath_For_Write_FileName)
        Catch ex As Exception
            ' The locked-file message appears when the output file is still open in another
            ' program, for example from an earlier export.
            If ex.Message.Contains("it is being used by another process.") Then
                MsgBox("Excel Sheet Already Openned in this Name.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
            End If
        End Try
    End Sub
#End Region
End Class
End Namespace
