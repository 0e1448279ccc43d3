' Builds the quotation print with product images from the Crystal layout
' Q_Print_Fmt3_with_ProductImg.rpt, shows it in a frmCryReport window and saves it as a PDF.
' Get_Image_Path_Report calls WovenService procedures for the quotation header, terms, other
' charges and the branch greeting. It fills the report's parameters from those results, the
' currency master row and the form's currency and state text boxes. The report is shown first and
' then exported to one fixed PDF name under pdf_Directory. The function returns that path, or an
' empty string when no quotation row was found or the export threw.
Imports VB = Microsoft.VisualBasic
Imports ELMEVEX.WovenServ.WovenService
Imports System
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared

Namespace ELMEVEX
Partial Public Class FormQuotation
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Supplies two values to the report: its Text is passed as the CurrCode parameter, and its Tag
    ''' is the currency id used to look up CurrencyMaster.
    ''' </summary>
    Private WithEvents txtCurrency As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Its trimmed Text is compared with the company's StateCode to choose "Intra" or "Inter" for
    ''' the Billtype parameter.
    ''' </summary>
    Private WithEvents txtStateCode As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Requires the form's branch, currency and state controls to be filled before the call,
    ''' because their values are read while the report is built; the returned PDF path lets the
    ''' caller attach or open the saved quotation.
    ''' </summary>
    Private Function Get_Image_Path_Report(ByVal QuoteId As Int64) As String
        Dim i As Integer
        Dim sqlstr, SpellWord, currspell, UnitIds As String
        Dim constr As String

        Dim conn As SqlConnection
        Dim cmd As SqlCommand
        Dim retval As Integer
        Dim NetAmt, Totaddchar As Double
        Dim OkStatus As Boolean
        Dim SoId As Integer
        Dim ds1, ds2, ds3, ds4, ds5, ds6 As DataSet
        Dim imag As Image
        Dim xmlResult As String
        Dim xmlDoc As New Xml.XmlDocument
        Dim strServerPath As String
        Dim TotalPipeString, coltaxvalue, docpath As String
        Dim docstring1, PayMode, counts As String
        Dim ds7, ds8, ds9, ds10, ds11, ds12 As DataSet
        Dim ListDesc() As String
        Dim PointsValue As Integer
        Dim DNumber As String
        Dim Get_bundle As DataSet
        Dim ds13 As DataSet
        Dim MaxValue As Integer
        Dim desc, valvesize, Valve_desc As String
        Dim ds14, ds15, ds16, ds19, ds20, ds21, ds22 As DataSet
        Dim valvename, custName, custCode, SaleIds As String
        Dim Footdesc, Fitdesc, repHeader, RepHead_Id As String
        Dim dss1, dss2, dss3 As DataSet

        Dim service As New ELMEVEX.WovenServ.WovenService
        Dim kndset As DataSet

        Dim para() As ELMEVEX.WovenServ.SqlParameter
        Dim para1 As New ELMEVEX.WovenServ.SqlParameter
        Dim paramMain As New ELMEVEX.WovenServ.SqlParameter
        Dim ff6 As ELMEVEX.WovenServ.SqlParameter
        Dim img_column As String
        Dim cryfrm As frmCryReport = New frmCryReport
        Dim cryRpt As New ReportDocument
        Dim crtableLogoninfos As New TableLogOnInfos
        Dim crtableLogoninfo As New TableLogOnInfo
        Dim crConnectionInfo As New ConnectionInfo
        Dim CrTables As Tables
        Dim CrTable As Table
        Dim value As Date
        ' Stays empty unless the export succeeds, so the caller can tell a saved PDF from a failed
        ' or skipped print by checking for "".
        Dim PdfFileName As String = ""
        ' The "N" start value is always replaced with a figure before the TaxAmt parameter is set
        ' in the printing path.
        Dim TaxAmtValue As String = "N"
        ' Clears any path left on the viewer form's property.
        cryfrm.CRMQuote_Img_Path = ""
        ' The quotation id parameter is built once and reused by three of the procedure calls.
        paramMain.ParameterName = "@Quotation_Id"
        paramMain.DbType = WovenServ.DbType.Int64
        paramMain.Value = QuoteId
        para1.ParameterName = "@branch_id"
        para1.DbType = WovenServ.DbType.Int64
        ' Val turns the branch tag into a number, so an empty or non-numeric tag sends 0 as
        ' @branch_id.
        para1.Value = Val(TextBoxBranch.Tag)
        ' Each procedure call gets a new one-element array around the same quotation id parameter, the
        ' greeting's around the branch's.
        para = {paramMain}
        xmlResult = service.FillDatasetFromProcedure("USP_Quotation_Print_Img", para).OuterXml
        ' DS is not a local of this method; it is assigned here and read throughout the rest of
        ' the method for the header fields, NetAmount, Currency and the taxable amount table.
        DS = GetDataSet(xmlResult, "")
        para = {paramMain}
        xmlResult = service.FillDatasetFromProcedure("USP_Quotation_TermsConDetails_RdlcPrint", para).OuterXml
        ds1 = GetDataSet(xmlResult, "")
        para = {paramMain}
        xmlResult = service.FillDatasetFromProcedure("USP_Quotation_OtherCharges_RdlcPrint", para).OuterXml
        ds3 = GetDataSet(xmlResult, "")
        para = {para1}
        xmlResult = service.FillDatasetFromProcedure("getkindatt", para).OuterXml
        kndset = GetDataSet(xmlResult, "")
        Dim SubjVal As String = ""
        Dim BodyVal As String = ""

        ' Presets the viewer form's mail fields from the first quotation row, so the mail option
        ' shown with picMail starts with the customer's address, CC and ledger id.
        cryfrm.Tomail = DS.Tables(0).Rows(0).Item("Email")
        cryfrm.Subjectmail = VB.Trim("RE : Quotation")
        cryfrm.Ccmail = DS.Tables(0).Rows(0).Item("CCEmailId")
        cryfrm.LedgerId = DS.Tables(0).Rows(0).Item("Customer_Id")

        If DS.Tables.Count <> 0 Then
            If DS.Tables(0).Rows.Count <> 0 Then
                ' The layout is loaded only after the quotation was found to have rows; every
                ' later SetParameterValue call depends on this load.
                cryRpt.Load(CryFilePath & "\Q_Print_Fmt3_with_ProductImg.rpt")
                Dim builder As New System.Data.Common.DbConnectionStringBuilder
                Dim dd As String = service.Get_Con_Uname_Pwd("")

                ' The service's connection string is split into its parts so that the same server,
                ' database and credentials can be handed to Crystal Reports.
                builder.ConnectionString = service.Get_Con_Uname_Pwd("")
                Dim datasource As String = TryCast(builder("Data Source"), String)
                Dim database As String = TryCast(builder("Initial Catalog"), String)
                Dim username As String = TryCast(builder("User ID"), String)
                Dim password As String = TryCast(builder("Password"), String)
                crConnectionInfo.ServerName = datasource
                crConnectionInfo.DatabaseName = database
                crConnectionInfo.UserID = username
                crConnectionInfo.Password = password
                CrTables = cryRpt.Database.Tables
                ' Each table in the report gets the logon info applied one by one; a table left
                ' without it would not use these credentials when the report reads its data.
                For Each CrTable In CrTables
                    crtableLogoninfo = CrTable.LogOnInfo
                    crtableLogoninfo.ConnectionInfo = crConnectionInfo
                    CrTable.ApplyLogOnInfo(crtableLogoninfo)
                Next

                If ds1 IsNot Nothing Then
                    If ds1.Tables.Count > 0 Then
                        If ds1.Tables(0).Rows.Count > 0 Then
                            ' Only four terms slots exist in the layout. For example, 2 rows fill
                            ' TC1 and TC2 and blank TC3 and TC4, while 5 or more rows leave all
                            ' four blank.
                            Select Case Val(ds1.Tables(0).Rows.Count)
                                Case 1
                                    cryRpt.SetParameterValue("TC1", Trim(ds1.Tables(0).Rows(0).Item("TermsAndConditions")))
                                    cryRpt.SetParameterValue("TC2", Trim(""))
                                    cryRpt.SetParameterValue("TC3", Trim(""))
                                    cryRpt.SetParameterValue("TC4", Trim(""))
                                Case 2
                                    cryRpt.SetParameterValue("TC1", Trim(ds1.Tables(0).Rows(0).Item("TermsAndConditions")))
                                    cryRpt.SetParameterValue("TC2", Trim(ds1.Tables(0).Rows(1).Item("TermsAndConditions")))
                                    cryRpt.SetParameterValue("TC3", Trim(""))
                                    cryRpt.SetParameterValue("TC4", Trim(""))
                                Case 3
                                    cryRpt.SetParameterValue("TC1", Trim(ds1.Tables(0).Rows(0).Item("TermsAndConditions")))
                                    cryRpt.SetParameterValue("TC2", Trim(ds1.Tables(0).Rows(1).Item("TermsAndConditions")))
                                    cryRpt.SetParameterValue("TC3", Trim(ds1.Tables(0).Rows(2).Item("TermsAndConditions")))
                                    cryRpt.SetParameterValue("TC4", Trim(""))
                                Case 4
                                    cryRpt.SetParameterValue("TC1", Trim(ds1.Tables(0).Rows(0).Item("TermsAndConditions").ToString))
                                    cryRpt.SetParameterValue("TC2", Trim(ds1.Tables(0).Rows(1).Item("TermsAndConditions")))
                                    cryRpt.SetParameterValue("TC3", Trim(ds1.Tables(0).Rows(2).Item("TermsAndConditions")))
                                    cryRpt.SetParameterValue("TC4", Trim(ds1.Tables(0).Rows(3).Item("TermsAndConditions")))
                                Case Is > 4
                                    cryRpt.SetParameterValue("TC1", Trim(""))
                                    cryRpt.SetParameterValue("TC2", Trim(""))
                                    cryRpt.SetParameterValue("TC3", Trim(""))
                                    cryRpt.SetParameterValue("TC4", Trim(""))
                            End Select
                        Else
                            ' Every path through this nesting sets all four TC parameters, so the
                            ' report never lacks a value for them, even when the terms result has
                            ' no tables or rows.
                            cryRpt.SetParameterValue("TC1", Trim(""))
                            cryRpt.SetParameterValue("TC2", Trim(""))
                            cryRpt.SetParameterValue("TC3", Trim(""))
                            cryRpt.SetParameterValue("TC4", Trim(""))
                        End If
                    Else
                        cryRpt.SetParameterValue("TC1", Trim(""))
                        cryRpt.SetParameterValue("TC2", Trim(""))
                        cryRpt.SetParameterValue("TC3", Trim(""))
                        cryRpt.SetParameterValue("TC4", Trim(""))
                    End If
                Else
                    cryRpt.SetParameterValue("TC1", Trim(""))
                    cryRpt.SetParameterValue("TC2", Trim(""))
                    cryRpt.SetParameterValue("TC3", Trim(""))
                    cryRpt.SetParameterValue("TC4", Trim(""))
                End If
                ' Takes the first cell of the branch's greeting result and turns each "~" into a
                ' line break, so "Dear Sir,~Greetings" prints on two lines.
                cryRpt.SetParameterValue("Greeting", Trim(kndset.Tables(0).Rows(0).Item(0).ToString.Replace("~", vbCrLf)))
                ' For example, a company StateCode of "33" and a state box holding " 33 " match
                ' after trimming, giving "Intra"; any other value gives "Inter".
                If gblCompDet.StateCode = VB.Trim(txtStateCode.Text) Then
                    cryRpt.SetParameterValue("Billtype", Trim("Intra"))
                Else
                    cryRpt.SetParameterValue("Billtype", Trim("Inter"))
                End If
                If ds3 IsNot Nothing Then
                    If ds3.Tables.Count > 0 Then
                        If ds3.Tables(0).Rows.Count > 0 Then
                            ' Other charges map row by row onto Label1..Label4 (the Ledger column)
                            ' and Value1..Value4 (the Amount column). For example, 3 rows fill
                            ' slots 1 to 3 and blank slot 4, and more than 4 rows blank all eight.
                            Select Case Val(ds3.Tables(0).Rows.Count)
                                Case 1
                                    cryRpt.SetParameterValue("Label1", Trim(ds3.Tables(0).Rows(0).Item("Ledger")))
                                    cryRpt.SetParameterValue("Label2", Trim(""))
                                    cryRpt.SetParameterValue("Label3", Trim(""))
                                    cryRpt.SetParameterValue("Label4", Trim(""))

                                    cryRpt.SetParameterValue("Value1", Trim(ds3.Tables(0).Rows(0).Item("Amount")))
                                    cryRpt.SetParameterValue("Value2", Trim(""))
                                    cryRpt.SetParameterValue("Value3", Trim(""))
                                    cryRpt.SetParameterValue("Value4", Trim(""))
                                Case 2
                                    cryRpt.SetParameterValue("Label1", Trim(ds3.Tables(0).Rows(0).Item("Ledger")))
                                    cryRpt.SetParameterValue("Label2", Trim(ds3.Tables(0).Rows(1).Item("Ledger")))
                                    cryRpt.SetParameterValue("Label3", Trim(""))
                                    cryRpt.SetParameterValue("Label4", Trim(""))

                                    cryRpt.SetParameterValue("Value1", Trim(ds3.Tables(0).Rows(0).Item("Amount")))
                                    cryRpt.SetParameterValue("Value2", Trim(ds3.Tables(0).Rows(1).Item("Amount")))
                                    cryRpt.SetParameterValue("Value3", Trim(""))
                                    cryRpt.SetParameterValue("Value4", Trim(""))
                                Case 3
                                    cryRpt.SetParameterValue("Label1", Trim(ds3.Tables(0).Rows(0).Item("Ledger")))
                                    cryRpt.SetParameterValue("Label2", Trim(ds3.Tables(0).Rows(1).Item("Ledger")))
                                    cryRpt.SetParameterValue("Label3", Trim(ds3.Tables(0).Rows(2).Item("Ledger")))
                                    cryRpt.SetParameterValue("Label4", Trim(""))

                                    cryRpt.SetParameterValue("Value1", Trim(ds3.Tables(0).Rows(0).Item("Amount")))
                                    cryRpt.SetParameterValue("Value2", Trim(ds3.Tables(0).Rows(1).Item("Amount")))
                                    cryRpt.SetParameterValue("Value3", Trim(ds3.Tables(0).Rows(2).Item("Amount")))
                                    cryRpt.SetParameterValue("Value4", Trim(""))
                                Case 4
                                    cryRpt.SetParameterValue("Label1", Trim(ds3.Tables(0).Rows(0).Item("Ledger")))
                                    cryRpt.SetParameterValue("Label2", Trim(ds3.Tables(0).Rows(1).Item("Ledger")))
                                    cryRpt.SetParameterValue("Label3", Trim(ds3.Tables(0).Rows(2).Item("Ledger")))
                                    cryRpt.SetParameterValue("Label4", Trim(ds3.Tables(0).Rows(3).Item("Ledger")))

                                    cryRpt.SetParameterValue("Value1", Trim(ds3.Tables(0).Rows(0).Item("Amount")))
                                    cryRpt.SetParameterValue("Value2", Trim(ds3.Tables(0).Rows(1).Item("Amount")))
                                    cryRpt.SetParameterValue("Value3", Trim(ds3.Tables(0).Rows(2).Item("Amount")))
                                    cryRpt.SetParameterValue("Value4", Trim(ds3.Tables(0).Rows(3).Item("Amount")))
                                Case Is > 4
                                    cryRpt.SetParameterValue("Label1", Trim(""))
                                    cryRpt.SetParameterValue("Label2", Trim(""))
                                    cryRpt.SetParameterValue("Label3", Trim(""))
                                    cryRpt.SetParameterValue("Label4", Trim(""))

                                    cryRpt.SetParameterValue("Value1", Trim(""))
                                    cryRpt.SetParameterValue("Value2", Trim(""))
                                    cryRpt.SetParameterValue("Value3", Trim(""))
                                    cryRpt.SetParameterValue("Value4", Trim(""))
                            End Select
                        Else
                            ' As with the terms, each branch sets all eight Label and Value
                            ' parameters, so an empty or missing charges result still leaves the
                            ' report with a value for every slot.
                            cryRpt.SetParameterValue("Label1", Trim(""))
                            cryRpt.SetParameterValue("Label2", Trim(""))
                            cryRpt.SetParameterValue("Label3", Trim(""))
                            cryRpt.SetParameterValue("Label4", Trim(""))

                            cryRpt.SetParameterValue("Value1", Trim(""))
                            cryRpt.SetParameterValue("Value2", Trim(""))
                            cryRpt.SetParameterValue("Value3", Trim(""))
                            cryRpt.SetParameterValue("Value4", Trim(""))

                        End If
                    Else
                        cryRpt.SetParameterValue("Label1", Trim(""))
                        cryRpt.SetParameterValue("Label2", Trim(""))
                        cryRpt.SetParameterValue("Label3", Trim(""))
                        cryRpt.SetParameterValue("Label4", Trim(""))

                        cryRpt.SetParameterValue("Value1", Trim(""))
                        cryRpt.SetParameterValue("Value2", Trim(""))
                        cryRpt.SetParameterValue("Value3", Trim(""))
                        cryRpt.SetParameterValue("Value4", Trim(""))

                    End If
                Else
                    cryRpt.SetParameterValue("Label1", Trim(""))
                    cryRpt.SetParameterValue("Label2", Trim(""))
                    cryRpt.SetParameterValue("Label3", Trim(""))
                    cryRpt.SetParameterValue("Label4", Trim(""))

                    cryRpt.SetParameterValue("Value1", Trim(""))
                    cryRpt.SetParameterValue("Value2", Trim(""))
                    cryRpt.SetParameterValue("Value3", Trim(""))
                    cryRpt.SetParameterValue("Value4", Trim(""))

                End If
                ' The company name is passed with a "For " prefix, e.g. a company called Acme
                ' prints as "For Acme".
                cryRpt.SetParameterValue("CompanyName", "For " & gblCompDet.Company)

                cryRpt.SetParameterValue("CurrCode", Trim(txtCurrency.Text))
                Dim logo_path As String = ""
                Dim dscomp As New DataSet
                ' The logo is fetched by company id; Val makes an empty id 0.
                dscomp = service.CompanyLogoRetrieve(Val(gblCompId))
                ' Any exception while reading, decoding or saving the logo is caught and ignored,
                ' and building the report continues with the remaining parameters.
                Try
                    If dscomp.Tables.Count > 0 Then
                        ' Only a logo value longer than 10 bytes is decoded as an image; a shorter
                        ' one sets an empty Logo parameter.
                        If Val(dscomp.Tables(0).Rows(0).Item("Company_logo").length) > 10 Then
                            Dim arrImage As Byte() = dscomp.Tables(0).Rows(0).Item("Company_logo")
                            Dim ms As New MemoryStream(arrImage)
                            imag = Image.FromStream(ms)
                            ' The report takes a file path for the logo, not bytes. The image is
                            ' therefore written to one fixed file in the "Dont Delete" folder
                            ' (PictureFolder); each print overwrites it.
                            imag.Save(PictureFolder() & "TempPhoto.jpeg")
                            ' The Logo parameter is set only if a file exists at this
                            ' startup-folder path; otherwise the report gets an empty logo path.
                            logo_path = Application.StartupPath & "\Dont Delete\TempPhoto.jpeg"
                            If File.Exists(logo_path) = True Then
                                cryRpt.SetParameterValue("Logo", logo_path)
                            Else
                                cryRpt.SetParameterValue("Logo", "")
                            End If
                        Else
                            cryRpt.SetParameterValue("Logo", "")
                        End If
                    Else
                        cryRpt.SetParameterValue("Logo", "")
                    End If

                Catch ex As Exception

                End Try

                ' Val turns the currency tag into a number, so the SQL text ends in a numeric id,
                ' 0 when the tag is empty.
                Dim squomid As String = "Select CurrencyId,Currency,EXCHANGE_RATE,CURRENCY_DECIMAL from CurrencyMaster where CurrencyId= " & Val(txtCurrency.Tag)
                Dim dCurValue As DataSet
                Dim decimal_value As String
                Dim Currency_St As String
                Dim Other_sq As String = service.ExecuteQuery(squomid).OuterXml
                dCurValue = GetDataSet(Other_sq, "")
                ' Only the first row of the first table is read, for the number of currency
                ' decimals and the currency name passed on below.
                If dCurValue.Tables.Count >= 1 Then
                    decimal_value = Trim(dCurValue.Tables(0).Rows(0).Item("CURRENCY_DECIMAL"))
                    Currency_St = Trim(dCurValue.Tables(0).Rows(0).Item("Currency"))

                End If
                ' For any currency other than INR, the parameter is first given the currency name
                ' and then set again to the spelled amount, so the words are what the report
                ' receives. The INR branch sets only the words.
                If DS.Tables(0).Rows(0).Item("Currency").ToString <> "INR" Then
                    cryRpt.SetParameterValue("RsInWords", Trim(DS.Tables(0).Rows(0).Item("Currency")))
                    ' Val and the "#0.00" format give a two-decimal string before spelling, e.g. a
                    ' NetAmount of 1234.5 becomes "1234.50" and a non-numeric one "0.00".
                    currspell = Format(Val(DS.Tables(0).Rows(0).Item("NetAmount")), "#0.00")
                    SpellWord = RupeeInWord(currspell, decimal_value)
                    cryRpt.SetParameterValue("RsInWords", Trim(SpellWord))
                Else
                    currspell = Format(Val(DS.Tables(0).Rows(0).Item("NetAmount")), "#0.00")
                    SpellWord = RupeeInWord(currspell, decimal_value)
                    cryRpt.SetParameterValue("RsInWords", Trim(SpellWord))
                End If
                ' The taxable amount comes from the first row of the third result table. With
                ' fewer than three tables, or a value of "" or "0.00", TaxAmt is "0.00"; otherwise
                ' the stored text is passed unchanged.
                If DS.Tables.Count < 3 Then
                    TaxAmtValue = "0.00"
                Else
                    ' Or evaluates both comparisons, so the cell is read twice whichever test
                    ' matches first.
                    If DS.Tables(2).Rows(0).Item("taxableamt") = "" Or DS.Tables(2).Rows(0).Item("taxableamt") = "0.00" Then
                        TaxAmtValue = "0.00"
                    Else
                        TaxAmtValue = DS.Tables(2).Rows(0).Item("taxableamt").ToString
                    End If
                End If
                cryRpt.SetParameterValue("QuotationHeader", Trim("Q"))
                cryRpt.SetParameterValue("Signature", Trim("Receiver's Signature & Seal"))
                cryRpt.SetParameterValue("TaxAmt", TaxAmtValue)
                cryRpt.SetParameterValue("Address", AddressReq)
                ' The report is handed to the viewer and shown before the export, so the user sees
                ' it even if saving the PDF fails.
                cryfrm.crv.ReportSource = cryRpt
                cryfrm.picMail.Visible = True
                cryfrm.Show()
                ' The PDF always uses the same name, so the file left by the previous print is
                ' removed before this one is written.
                If File.Exists(pdf_Directory & "\CRMQuotation_Img1.pdf") = True Then
                    File.Delete(pdf_Directory & "\CRMQuotation_Img1.pdf")
                End If
                Try
                    ' Called inside the Try, so any exception it raises is reported through the
                    ' same message box as an export failure.
                    CheckFolder_Pdf()
                    Dim CryDiskFileDestinationOptions1 As New CrystalDecisions.Shared.DiskFileDestinationOptions
                    Dim CryExportOptions1 As CrystalDecisions.Shared.ExportOptions
                    Dim CryFormatTypeOptions1 As New CrystalDecisions.Shared.PdfRtfWordFormatOptions
                    CryDiskFileDestinationOptions1.DiskFileName = pdf_Directory & "\CRMQuotation_Img1.pdf"
                    ' The export settings are set on the report's own ExportOptions object, so
                    ' Export below writes a PDF to the disk file named above.
                    CryExportOptions1 = cryRpt.ExportOptions
                    With CryExportOptions1
                        .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                        .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                        .DestinationOptions = CryDiskFileDestinationOptions1
                        .FormatOptions = CryFormatTypeOptions1
                    End With
                    cryRpt.Export()
                    ' The path is recorded only after Export returns, so a failed export never
                    ' returns a file name.
                    PdfFileName = pdf_Directory & "\CRMQuotation_Img1.pdf"
                Catch ex As Exception
                    ' The full exception text is shown, and the function then returns "" so the
                    ' caller knows no PDF was saved.
                    MsgBox(ex.ToString)
                    PdfFileName = ""
                End Try
            End If
        End If
        ' Returns the PDF path, or "" when the quotation returned no tables or rows or when the
        ' export failed.
        Get_Image_Path_Report = PdfFileName
    End Function
End Class
End Namespace
