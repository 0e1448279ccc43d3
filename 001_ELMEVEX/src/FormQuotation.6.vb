' Builds a quotation printout with Crystal Reports and shows it in a report viewer form.
' Crystal_Print fetches the quotation, its terms, its other charges and a branch greeting through
' WovenService. It picks a .rpt layout from Quo_Format and the product-image checkbox, then points
' every report table at the database named in the service's connection string. It fills the report
' parameters from those results, the company logo and seal, the currency and the form's fields.
' The report is shown in frmCryReport and the same ReportDocument is then passed to CreatePDF. Its
' data shares the class-level DS with other parts of the form.
Imports ELMEVEX.RateAskClass
Imports ELMEVEX.WovenServ
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports CrystalDecisions.ReportSource

Imports ELMEVEX.ModCommon
Imports Newtonsoft.Json
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json.Linq

Namespace ELMEVEX
Partial Public Class FormQuotation
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its Tag, not its Text, supplies the branch id sent to getkindatt; a missing or non-numeric
    ''' Tag becomes 0 through Val.
    ''' </summary>
    Private WithEvents TextBoxBranch As System.Windows.Forms.TextBox

    ''' <summary>
    ''' An id of 0 returns at once with nothing printed. Any exception after that, including a
    ''' missing column or an empty row set, lands in the outer Catch and is shown as a message box,
    ''' so nothing is displayed.
    ''' </summary>
    Private Function Crystal_Print(ByVal QuotationId As Long)
        Try
            If QuotationId = 0 Then Exit Function

            Dim XmlOfIds As New Xml.XmlDocument
            Dim Strings, TotalAmt, CurrDecimals, CurrencyName As String

            Dim objservice = New WovenService
            Dim Label As System.Drawing.Image

            Dim OutName As String
            Dim param(), param1() As SqlParameter, paramqtn As New SqlParameter, Branchparam As New SqlParameter

            Dim Taxableamt As String
            ' Every path of the taxable-amount block below replaces this initial value before it
            ' reaches the TaxAmt parameter.
            Taxableamt = "N"

            paramqtn.ParameterName = "@Quotation_Id"
            paramqtn.DbType = DbType.Int64
            paramqtn.Value = QuotationId

            Branchparam.ParameterName = "@branch_id"
            Branchparam.DbType = DbType.Int64
            ' The branch parameter is used only for the greeting lookup; the three quotation
            ' procedures share paramqtn.
            Branchparam.Value = Val(TextBoxBranch.Tag)

            param = {paramqtn}

            ' DS is a class-level field filled here with the main print data, and it is read again
            ' further down. The id is put into the Exec text as a plain number. Table 0 row 0
            ' supplies mail, currency and net amount, and the optional table 2 supplies the
            ' taxable amount.
            DS = objservice.ExecuteQuery_DS("Exec USP_Quotation_Print_Img " & Val(QuotationId).ToString)

            ' Only the table count is checked. If table 0 exists with no rows, the Rows(0) reads
            ' below throw and end up in the outer Catch.
            If DS.Tables.Count < 1 Then
                MsgBox("Records Not Found") : Exit Function
            End If

            param = {paramqtn}
            ' Each procedure returns XML whose OuterXml text is handed to GetDataSet, and the
            ' result is treated as a DataSet further down. The null and count checks on terms and
            ' otherparams guard that result.
            OutName = objservice.FillDatasetFromProcedure("USP_Quotation_TermsConDetails_RdlcPrint", param).OuterXml
            Dim terms = GetDataSet(OutName, "")


            param = {paramqtn}
            OutName = objservice.FillDatasetFromProcedure("USP_Quotation_OtherCharges_RdlcPrint", param).OuterXml
            Dim otherparams = GetDataSet(OutName, "")

            param1 = {Branchparam}
            ' The first cell of this result becomes the Greeting parameter. No null or row check
            ' is made here, so an empty result fails at that point.
            OutName = objservice.FillDatasetFromProcedure("getkindatt", param1).OuterXml
            Dim Greetings = GetDataSet(OutName, "")

            ' The main data is also written out as QuotationPrint.xml under CryXmlPath, replacing
            ' any earlier file of that name.
            DS.WriteXml(CryXmlPath & "\QuotationPrint.xml")

            Dim RatefmtReq As String
            Dim frm1 As New frmCryReport
            Dim rpt As New ReportDocument
            Dim myTableLogOnInfos As New TableLogOnInfos
            Dim myTableLogOnInfo As New TableLogOnInfo
            Dim myConnectionInfo As New ConnectionInfo
            Dim myTables As CrystalDecisions.CrystalReports.Engine.Tables
            Dim str As String = ""
            Dim str1 As String = ""
            ' The viewer form's mail fields are prefilled from the first quotation row: recipient,
            ' CC address and customer id, with a fixed subject.
            frm1.Tomail = DS.Tables(0).Rows(0).Item("Email")
            frm1.Subjectmail = Trim("RE : Quotation")
            frm1.Ccmail = DS.Tables(0).Rows(0).Item("CCEmailId")
            frm1.LedgerId = DS.Tables(0).Rows(0).Item("Customer_Id")
            ' Formats "1" and "3" each have a layout with product images, chosen by CheckPrdimg.
            ' Formats "2", "5" and "6" have one layout each. Any other value, including "4", falls
            ' to the default Fmt3_Img layout.
            If Quo_Format = "1" Then
                If CheckPrdimg.Checked = True Then
                    rpt.Load(CryFilePath & "\Q_Print_Fmt3_with_ProductImg.rpt")
                Else
                    rpt.Load(CryFilePath & "\Q_Print_Fmt3_Img.rpt")
                End If
            ElseIf Quo_Format = "3" Then
                If CheckPrdimg.Checked = True Then
                    rpt.Load(CryFilePath & "\Q_Print_Fmt4_with_ProductImg.rpt")
                Else
                    rpt.Load(CryFilePath & "\Q_Print_Fmt4_Img.rpt")
                End If

            ElseIf Quo_Format = "2" Then
                rpt.Load(CryFilePath & "\Q_Print_FmtBGLRU_Img.rpt")
            ElseIf Quo_Format = "5" Then
                rpt.Load(CryFilePath & "\Q_Print_Fmt3_Img_Ask.rpt")
            ElseIf Quo_Format = "6" Then
                rpt.Load(CryFilePath & "\Q_Print_Fmt3_Img_F6.rpt")
            Else
                rpt.Load(CryFilePath & "\Q_Print_Fmt3_Img.rpt")
            End If


            Dim connectionBuilder = New System.Data.Common.DbConnectionStringBuilder()

            ' The connection string is parsed with DbConnectionStringBuilder so its parts can be
            ' copied into ConnectionInfo. Reading a key the string lacks throws, which ends in the
            ' outer Catch. TryCast yields Nothing when a value isn't a string.
            Dim strconn As String = objservice.Get_Con_Uname_Pwd("")
            connectionBuilder.ConnectionString = objservice.Get_Con_Uname_Pwd("")
            Dim cdatasourcebs As String = TryCast(connectionBuilder("Data Source"), String)
            Dim cinitialcatalogbs As String = TryCast(connectionBuilder("Initial Catalog"), String)
            Dim cuseridbs As String = TryCast(connectionBuilder("User ID"), String)
            Dim cpasswordbs As String = TryCast(connectionBuilder("Password"), String)

            myConnectionInfo.ServerName = cdatasourcebs
            myConnectionInfo.DatabaseName = cinitialcatalogbs
            myConnectionInfo.UserID = cuseridbs
            myConnectionInfo.Password = cpasswordbs
            myTables = rpt.Database.Tables

            ' Log-on details are applied table by table, so each table the .rpt defines connects
            ' with these credentials and not with those stored in the file.
            For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
                myTableLogOnInfo = myTable.LogOnInfo
                myTableLogOnInfo.ConnectionInfo = myConnectionInfo
                myTable.ApplyLogOnInfo(myTableLogOnInfo)
            Next

            ' Up to four terms rows map in order to TC1 to TC4, and the unused slots get empty
            ' strings. For example, two rows fill TC1 and TC2 and blank TC3 and TC4. No result, no
            ' table, zero rows or more than four rows leave all four blank. Every path sets all
            ' four parameters.
            If terms IsNot Nothing Then
                If terms.Tables.Count > 0 Then
                    If terms.Tables(0).Rows.Count > 0 Then
                        Select Case Val(terms.Tables(0).Rows.Count)
                            Case 1
                                rpt.SetParameterValue("TC1", Trim(terms.Tables(0).Rows(0).Item("TermsAndConditions")))
                                rpt.SetParameterValue("TC2", Trim(""))
                                rpt.SetParameterValue("TC3", Trim(""))
                                rpt.SetParameterValue("TC4", Trim(""))
                            Case 2
                                rpt.SetParameterValue("TC1", Trim(terms.Tables(0).Rows(0).Item("TermsAndConditions")))
                                rpt.SetParameterValue("TC2", Trim(terms.Tables(0).Rows(1).Item("TermsAndConditions")))
                                rpt.SetParameterValue("TC3", Trim(""))
                                rpt.SetParameterValue("TC4", Trim(""))
                            Case 3
                                rpt.SetParameterValue("TC1", Trim(terms.Tables(0).Rows(0).Item("TermsAndConditions")))
                                rpt.SetParameterValue("TC2", Trim(terms.Tables(0).Rows(1).Item("TermsAndConditions")))
                                rpt.SetParameterValue("TC3", Trim(terms.Tables(0).Rows(2).Item("TermsAndConditions")))
                                rpt.SetParameterValue("TC4", Trim(""))
                            Case 4
                                rpt.SetParameterValue("TC1", Trim(terms.Tables(0).Rows(0).Item("TermsAndConditions").ToString))
                                rpt.SetParameterValue("TC2", Trim(terms.Tables(0).Rows(1).Item("TermsAndConditions")))
                                rpt.SetParameterValue("TC3", Trim(terms.Tables(0).Rows(2).Item("TermsAndConditions")))
                                rpt.SetParameterValue("TC4", Trim(terms.Tables(0).Rows(3).Item("TermsAndConditions")))
                            Case Is > 4
                                rpt.SetParameterValue("TC1", Trim(""))
                                rpt.SetParameterValue("TC2", Trim(""))
                                rpt.SetParameterValue("TC3", Trim(""))
                                rpt.SetParameterValue("TC4", Trim(""))
                        End Select
                    Else
                        rpt.SetParameterValue("TC1", Trim(""))
                        rpt.SetParameterValue("TC2", Trim(""))
                        rpt.SetParameterValue("TC3", Trim(""))
                        rpt.SetParameterValue("TC4", Trim(""))
                    End If
                Else
                    rpt.SetParameterValue("TC1", Trim(""))
                    rpt.SetParameterValue("TC2", Trim(""))
                    rpt.SetParameterValue("TC3", Trim(""))
                    rpt.SetParameterValue("TC4", Trim(""))
                End If
            Else
                rpt.SetParameterValue("TC1", Trim(""))
                rpt.SetParameterValue("TC2", Trim(""))
                rpt.SetParameterValue("TC3", Trim(""))
                rpt.SetParameterValue("TC4", Trim(""))
            End If

            ' A "~" in the greeting text becomes a line break, so "Dear Sir~Greetings" prints on
            ' two lines.
            rpt.SetParameterValue("Greeting", Trim(Greetings.Tables(0).Rows(0).Item(0).ToString.Replace("~", vbNewLine)))

            ' The bill is Intra when the company's state code equals the trimmed state code on the
            ' form, and Inter for any other value, including an empty box.
            If gblCompDet.StateCode = Trim(txtStateCode.Text) Then
                rpt.SetParameterValue("Billtype", Trim("Intra"))
            Else
                rpt.SetParameterValue("Billtype", Trim("Inter"))
            End If

            ' Other charges follow the same rule as the terms: up to four rows fill Label1 to
            ' Label4 from Ledger and Value1 to Value4 from Amount, in row order. Zero rows, a
            ' missing result or more than four rows blank all eight parameters.
            If otherparams IsNot Nothing Then
                If otherparams.Tables.Count > 0 Then
                    If otherparams.Tables(0).Rows.Count > 0 Then
                        Select Case Val(otherparams.Tables(0).Rows.Count)
                            Case 1
                                rpt.SetParameterValue("Label1", Trim(otherparams.Tables(0).Rows(0).Item("Ledger")))
                                rpt.SetParameterValue("Label2", Trim(""))
                                rpt.SetParameterValue("Label3", Trim(""))
                                rpt.SetParameterValue("Label4", Trim(""))
                                rpt.SetParameterValue("Value1", Trim(otherparams.Tables(0).Rows(0).Item("Amount")))
                                rpt.SetParameterValue("Value2", Trim(""))
                                rpt.SetParameterValue("Value3", Trim(""))
                                rpt.SetParameterValue("Value4", Trim(""))

                            Case 2
                                rpt.SetParameterValue("Label1", Trim(otherparams.Tables(0).Rows(0).Item("Ledger")))
                                rpt.SetParameterValue("Label2", Trim(otherparams.Tables(0).Rows(1).Item("Ledger")))
                                rpt.SetParameterValue("Label3", Trim(""))
                                rpt.SetParameterValue("Label4", Trim(""))
                                rpt.SetParameterValue("Value1", Trim(otherparams.Tables(0).Rows(0).Item("Amount")))
                                rpt.SetParameterValue("Value2", Trim(otherparams.Tables(0).Rows(1).Item("Amount")))
                                rpt.SetParameterValue("Value3", Trim(""))
                                rpt.SetParameterValue("Value4", Trim(""))

                            Case 3
                                rpt.SetParameterValue("Label1", Trim(otherparams.Tables(0).Rows(0).Item("Ledger")))
                                rpt.SetParameterValue("Label2", Trim(otherparams.Tables(0).Rows(1).Item("Ledger")))
                                rpt.SetParameterValue("Label3", Trim(otherparams.Tables(0).Rows(2).Item("Ledger")))
                                rpt.SetParameterValue("Label4", Trim(""))
                                rpt.SetParameterValue("Value1", Trim(otherparams.Tables(0).Rows(0).Item("Amount")))
                                rpt.SetParameterValue("Value2", Trim(otherparams.Tables(0).Rows(1).Item("Amount")))
                                rpt.SetParameterValue("Value3", Trim(otherparams.Tables(0).Rows(2).Item("Amount")))
                                rpt.SetParameterValue("Value4", Trim(""))
                            Case 4
                                rpt.SetParameterValue("Label1", Trim(otherparams.Tables(0).Rows(0).Item("Ledger")))
                                rpt.SetParameterValue("Label2", Trim(otherparams.Tables(0).Rows(1).Item("Ledger")))
                                rpt.SetParameterValue("Label3", Trim(otherparams.Tables(0).Rows(2).Item("Ledger")))
                                rpt.SetParameterValue("Label4", Trim(otherparams.Tables(0).Rows(3).Item("Ledger")))
                                rpt.SetParameterValue("Value1", Trim(otherparams.Tables(0).Rows(0).Item("Amount")))
                                rpt.SetParameterValue("Value2", Trim(otherparams.Tables(0).Rows(1).Item("Amount")))
                                rpt.SetParameterValue("Value3", Trim(otherparams.Tables(0).Rows(2).Item("Amount")))
                                rpt.SetParameterValue("Value4", Trim(otherparams.Tables(0).Rows(3).Item("Amount")))
                            Case Is > 4
                                rpt.SetParameterValue("Label1", Trim(""))
                                rpt.SetParameterValue("Label2", Trim(""))
                                rpt.SetParameterValue("Label3", Trim(""))
                                rpt.SetParameterValue("Label4", Trim(""))

                                rpt.SetParameterValue("Value1", Trim(""))
                                rpt.SetParameterValue("Value2", Trim(""))
                                rpt.SetParameterValue("Value3", Trim(""))
                                rpt.SetParameterValue("Value4", Trim(""))
                        End Select
                    Else
                        rpt.SetParameterValue("Label1", Trim(""))
                        rpt.SetParameterValue("Label2", Trim(""))
                        rpt.SetParameterValue("Label3", Trim(""))
                        rpt.SetParameterValue("Label4", Trim(""))

                        rpt.SetParameterValue("Value1", Trim(""))
                        rpt.SetParameterValue("Value2", Trim(""))
                        rpt.SetParameterValue("Value3", Trim(""))
                        rpt.SetParameterValue("Value4", Trim(""))
                    End If
                Else
                    rpt.SetParameterValue("Label1", Trim(""))
                    rpt.SetParameterValue("Label2", Trim(""))
                    rpt.SetParameterValue("Label3", Trim(""))
                    rpt.SetParameterValue("Label4", Trim(""))

                    rpt.SetParameterValue("Value1", Trim(""))
                    rpt.SetParameterValue("Value2", Trim(""))
                    rpt.SetParameterValue("Value3", Trim(""))
                    rpt.SetParameterValue("Value4", Trim(""))
                End If

            Else
                rpt.SetParameterValue("Label1", Trim(""))
                rpt.SetParameterValue("Label2", Trim(""))
                rpt.SetParameterValue("Label3", Trim(""))
                rpt.SetParameterValue("Label4", Trim(""))

                rpt.SetParameterValue("Value1", Trim(""))
                rpt.SetParameterValue("Value2", Trim(""))
                rpt.SetParameterValue("Value3", Trim(""))
                rpt.SetParameterValue("Value4", Trim(""))
            End If


            ' The company name is printed with a "For " prefix. The currency code is taken from
            ' the text box, while the currency lookup below uses the box's Tag.
            rpt.SetParameterValue("CompanyName", "For " & gblCompDet.Company)
            rpt.SetParameterValue("CurrCode", Trim(txtCurrency.Text))
            Dim strLogo As String = ""
            Dim strLogo1 As String = ""
            Dim ParamLogo As New System.Data.DataSet
            Dim ByteLogo As Byte()
            ' The first row of this result carries both images: Company_logo for the Logo
            ' parameter and imgseal for the Logo1 seal.
            ParamLogo = objservice.CompanyLogoRetrieve(Val(gblCompId))
            ' Errors while decoding or saving the logo are caught here, and printing continues.
            ' Any parameter not yet set in this block, such as Otherreq, then stays unset.
            ' The logo and seal are written into the "Dont Delete" folder (PictureFolder).
            Try
                If ParamLogo.Tables.Count > 0 Then
                    ' A blob of 10 bytes or fewer counts as no logo. The report gets a file path,
                    ' not image bytes, so the image is written to the Dont Delete folder under the
                    ' startup path.
                    If Val(ParamLogo.Tables(0).Rows(0).Item("Company_logo").length) > 10 Then
                        ByteLogo = ParamLogo.Tables(0).Rows(0).Item("Company_logo")
                        Dim stream As New IO.MemoryStream(ByteLogo)
                        Label = Image.FromStream(stream)
                        Label.Save(PictureFolder() & "TempPhoto.jpeg")
                        strLogo = Application.StartupPath & "\Dont Delete\TempPhoto.jpeg"
                        ' The path is passed only if a file now exists there; otherwise Logo is
                        ' blank, as it is when the blob is too short or the result has no table.
                        If IO.File.Exists(strLogo) = True Then
                            rpt.SetParameterValue("Logo", strLogo)
                        Else
                            rpt.SetParameterValue("Logo", "")
                        End If
                    Else
                        rpt.SetParameterValue("Logo", "")
                    End If
                Else
                    rpt.SetParameterValue("Logo", "")
                End If
                ' Otherreq is set only for formats "1", "6" and "4". Because this line sits inside
                ' the inner Try, a logo failure above skips it.
                If Quo_Format = "1" Or Quo_Format = "6" Or Quo_Format = "4" Then rpt.SetParameterValue("Otherreq", OtherDescRequiredForPrint)
            Catch ex As Exception

            End Try
            ' The seal is skipped for format "2", and for other formats it needs imageseal "Y" and
            ' a blob longer than 10 bytes. This block is outside the inner Try, so a decode or
            ' save error here reaches the outer Catch and stops the print.
            If Quo_Format <> "2" Then
                If imageseal = "Y" Then
                    If ParamLogo.Tables.Count > 0 Then
                        If Val(ParamLogo.Tables(0).Rows(0).Item("imgseal").length) > 10 Then
                            ByteLogo = ParamLogo.Tables(0).Rows(0).Item("imgseal")
                            Dim stream As New IO.MemoryStream(ByteLogo)
                            Label = Image.FromStream(stream)
                            Label.Save(PictureFolder() & "TempPhoto2.jpeg")
                            strLogo1 = Application.StartupPath & "\Dont Delete\TempPhoto2.jpeg"
                            If IO.File.Exists(strLogo1) = True Then
                                rpt.SetParameterValue("Logo1", strLogo1)
                            Else
                                rpt.SetParameterValue("Logo1", "")
                            End If

                        Else
                            rpt.SetParameterValue("Logo1", "")
                        End If
                    Else
                        rpt.SetParameterValue("Logo1", "")
                    End If
                Else
                    rpt.SetParameterValue("Logo1", "")
                End If
            Else
                rpt.SetParameterValue("Logo1", "")
            End If

            ' The currency is looked up by the Tag of txtCurrency. Its CURRENCY_DECIMAL value is
            ' passed to RupeeInWord as the decimal setting for the amount in words.
            Dim Currencyquery = "Select CurrencyId,Currency,EXCHANGE_RATE,CURRENCY_DECIMAL from CurrencyMaster where CurrencyId= " & Val(txtCurrency.Tag)
            Dim outxml = objservice.ExecuteQuery(Currencyquery).OuterXml
            Dim Currds = GetDataSet(outxml, "")
            If Currds.Tables.Count >= 1 Then
                CurrDecimals = Trim(Currds.Tables(0).Rows(0).Item("CURRENCY_DECIMAL"))
                CurrencyName = Trim(Currds.Tables(0).Rows(0).Item("Currency"))
            End If

            If DS.Tables(0).Rows(0).Item("Currency").ToString <> "INR" Then
                rpt.SetParameterValue("RsInWords", Trim(DS.Tables(0).Rows(0).Item("Currency")))
                ' NetAmount is rounded to two decimals as text before conversion, so 1234.567
                ' becomes "1234.57" and then 1234.57 for RupeeInWord. Both branches end with
                ' RsInWords set to the words for this amount.
                TotalAmt = Format(Val(DS.Tables(0).Rows(0).Item("NetAmount")), "#0.00")
                Strings = RupeeInWord(CDbl(TotalAmt), CurrDecimals)
                rpt.SetParameterValue("RsInWords", Trim(Strings))
            Else
                TotalAmt = Format(Val(DS.Tables(0).Rows(0).Item("NetAmount")), "#0.00")
                Strings = RupeeInWord(CDbl(TotalAmt), CurrDecimals)
                rpt.SetParameterValue("RsInWords", Trim(Strings))
            End If

            ' The taxable amount comes from the first row of table 2 when that table exists. An
            ' empty value or "0.00" is passed as "0.00", and fewer than three tables also gives
            ' "0.00".
            If DS.Tables.Count < 3 Then
                Taxableamt = "0.00"
            Else
                If DS.Tables(2).Rows(0).Item("taxableamt") = "" Or DS.Tables(2).Rows(0).Item("taxableamt") = "0.00" Then
                    Taxableamt = "0.00"
                Else
                    Taxableamt = DS.Tables(2).Rows(0).Item("taxableamt").ToString
                End If
            End If
            rpt.SetParameterValue("QuotationHeader", Trim("Q"))
            rpt.SetParameterValue("Signature", Trim("Receiver's Signature & Seal"))
            rpt.SetParameterValue("TaxAmt", Taxableamt)
            rpt.SetParameterValue("Address", AddressReq)
            ' Rateformat is "Y" only when ThreedigitsReqinSales is exactly "Y"; any other value
            ' gives "N".
            If ThreedigitsReqinSales = "Y" Then
                RatefmtReq = "Y"
            Else
                RatefmtReq = "N"
            End If
            rpt.SetParameterValue("Rateformat", RatefmtReq)
            ' The viewer is shown without waiting for it to close, with the mail picture enabled.
            ' CreatePDF then gets the same ReportDocument with all parameters already set, so any
            ' new parameter must be set before this point.
            frm1.crv.ReportSource = rpt
            frm1.picMail.Visible = True
            frm1.Show()
            CreatePDF(rpt)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function


End Class
End Namespace
