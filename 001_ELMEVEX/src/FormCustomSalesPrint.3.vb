' Builds a printable sales invoice as a PDF for one bill. Crystal_Print fetches the bill header,
' terms and other charges through web service procedures, then picks a Crystal Reports layout from
' the print format combo and fills that layout's parameters. It then hands the report to
' CreatePDF, which exports it to pdf_Directory. The order matters: the layout must be loaded
' before any parameter is set, and image files are saved to disk before their paths go to the
' report. The bill dataset, the chosen format and the decoded pictures live in form-level members,
' and each call overwrites them.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail
Imports System.Windows.Forms.ListViewItem
Imports CrystalDecisions.CrystalReports.Engine


Namespace ELMEVEX
Partial Public Class FormCustomSalesPrint
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the bill id for every query, the copy label for the PrintCopy parameter, and the bill
    ''' number that names the PDF file. No return value is ever assigned, so callers always receive
    ''' Nothing. Failures reach the user only as a message box from the outer Catch.
    ''' </summary>
    Public Function Crystal_Print(ByVal SalesId As Long, ByVal prntCopy As String, ByVal SalesBillNo As String)

        Try
            ' An id of zero stops before any service call, report load or file write.
            If SalesId = 0 Then Exit Function


            Dim DS1 As DataSet
            Dim DS2 As DataSet
            Dim sqlstr As String
            Dim xmlstr As String
            Dim xmlstr1 As String
            Dim xmlstr2 As String
            Dim WhatsAppStr As String
            Dim ohere As String
            Dim smsstr As String
            Dim cmdstr As String
            Dim mdstr As String
            Dim TopMargin As String
            Dim SalesBilldate As String
            Dim custname As String
            Dim Ledgeradd1 As String
            Dim amt As String
            Dim RupeesInWords As String
            Dim ackDt As String
            Dim ackNO As String
            Dim IrnNo As String
            Dim taxableamt As String
            Dim nontaxableamt As String
            Dim DSCUR As DataSet
            Dim Descimal As String
            Dim RsDetail As String
            Dim Doc As New Xml.XmlDocument
            ' WService serves every procedure and query call made in this method.
            Dim WService As New ELMEVEX.WovenServ.WovenService
            Dim D1 As DataSet
            Dim sp() As ELMEVEX.WovenServ.SqlParameter
            Dim spr As New ELMEVEX.WovenServ.SqlParameter
            Dim frm As New frmCryReport
            Dim oRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim oRpt1 As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim fileStringamt, fileStringnontaxableamt As String
            Dim CurrencyType As String
            fileStringamt = 0
            fileStringnontaxableamt = 0

            ' The due date is 15 days after the From date picker's value. It is stored in a
            ' form-level member and passed near the end as the DueDat parameter.
            DueDate = DateTimePickerFromDate.Value.AddDays(+15)
            spr.ParameterName = "@Sales_Bill_Id"
            spr.DbType = ELMEVEX.WovenServ.DbType.Int64
            spr.Value = SalesId
            ' The service takes a parameter array, so the single parameter object is wrapped in a
            ' one-element array. The same object and array are reused for the next procedure
            ' calls.
            sp = {spr}
            '!Branchadressrequired
            If BranchAddressRequiredforPrint = "Y" Then
                ' The BranchAddressRequiredforPrint flag only chooses which procedure supplies the
                ' header. Both receive the same bill id, and their result is parsed into the
                ' form-level DS.
                xmlstr = WService.FillDatasetFromProcedure("UspSalesBillPrintNewATOZaddressprint", sp).OuterXml
            Else
                xmlstr = WService.FillDatasetFromProcedure("UspSalesBillPrintNewPELLELIA", sp).OuterXml
            End If

            ' GetDataset turns the service's XML text back into a DataSet. Everything after this
            ' reads row 0 of its first table, so a bill with no header row raises an error that
            ' ends in the outer Catch.
            DS = GetDataset(xmlstr, "")

            Dim DsTCsalesBill As DataSet
            Dim DsotherchargeSalesBill As DataSet
            Dim Contact_Not_Req_SI As String = ""
            Dim Contactpersonphoneno As String = ""
            'mail
            Tomail = DS.Tables(0).Rows(0).Item("Email")
            ' The subject and the addresses read just above go into form-level fields and are not
            ' read again in this method.
            Subjectmail = Trim("RE : " + "Sales Invoice")
            Ccmail = DS.Tables(0).Rows(0).Item("CCEmailId")
            ' The taxable and non-taxable totals are captured now and formatted only near the end,
            ' as the taxableamt and nontaxableamt parameters.
            taxableamt = DS.Tables(0).Rows(0).Item("taxableamt")
            nontaxableamt = DS.Tables(0).Rows(0).Item("nontaxableamt")

            ' Setting the same values again leaves the shared parameter object identical for the
            ' terms and other-charges procedures.
            spr.ParameterName = "@Sales_Bill_Id"
            spr.DbType = ELMEVEX.WovenServ.DbType.Int64
            spr.Value = SalesId
            sp = {spr}

            xmlstr = WService.FillDatasetFromProcedure("USP_SalesBill_TermsConDetails_RdlcPrint", sp).OuterXml
            ' A missing or empty terms result is allowed here. The slot filling below tests for
            ' Nothing, for no table and for no rows, and the other-charges result is handled the
            ' same way.
            DsTCsalesBill = GetDataset(xmlstr, "")

            sp = {spr}

            xmlstr = WService.FillDatasetFromProcedure("USP_SalesBill_OtherCharges_RdlcPrint", sp).OuterXml
            DsotherchargeSalesBill = GetDataset(xmlstr, "")

            ' DoEvents lets the window process pending messages after three blocking service
            ' calls.
            Application.DoEvents()

            If DS.Tables.Count < 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            ' The bill dataset is written to SalesBillPrint.xml in CryXmlPath here, and written
            ' once more, unchanged, after the parameters are filled.
            DS.WriteXml(CryXmlPath & "\SalesBillPrint.xml")

            ' The combo text picks the layout file. Any text not listed, such as "Eight", loads
            ' the Hygine layout, yet later checks still treat "Eight" as its own format for the
            ' Otherreq and Contact_Not_Req_SI parameters.
            FormatPrint = CmbPrintFormat.Text

            If FormatPrint = "One" Then
                oRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANew.rpt")
            ElseIf FormatPrint = "Two" Then
                oRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_F2.rpt")
            ElseIf FormatPrint = "Three" Then
                oRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewFrmt3.rpt")
            ElseIf FormatPrint = "Four" Then
                oRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewFrmt4.rpt")
            ElseIf FormatPrint = "Six" Then
                oRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewOthers.rpt")
            ElseIf FormatPrint = "Seven" Then
                oRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewF7.rpt")
                ''Added for Brand ,Model and Serialno print
            ElseIf FormatPrint = "Five" Then
                oRpt.Load(CryFilePath & "\barcodeSalesBillPrintGSTNew_PELLELIANew.rpt")
            ElseIf FormatPrint = "Nine" Then
                oRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIA_Ask.rpt")
            ElseIf FormatPrint = "Ten" Then ''summarize with previous pending invoice amount
                oRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_PELLELIANewFrmt10.rpt")
            Else
                oRpt.Load(CryFilePath & "\SalesBillPrintGSTNew_Hygine.rpt")
            End If

            ' Surrounding spaces are removed from the copy label before it reaches the report.
            oRpt.SetParameterValue("PrintCopy", Trim(prntCopy))

            ' Terms go to four fixed slots, TC1 to TC4, and every path sets all four. A missing
            ' dataset, no table or no rows gives four blanks. One to four rows fill that many
            ' slots in row order and blank the rest. More than four rows blanks all four. For
            ' example, three rows fill TC1 to TC3 and leave TC4 empty, while six rows leave every
            ' slot empty.
            If Not DsTCsalesBill Is Nothing Then
                If DsTCsalesBill.Tables.Count > 0 Then
                    If DsTCsalesBill.Tables(0).Rows.Count > 0 Then
                        Select Case Val(DsTCsalesBill.Tables(0).Rows.Count)

                            Case 1
                                oRpt.SetParameterValue("TC1", Trim(DsTCsalesBill.Tables(0).Rows(0).Item("TermsAndConditions")))
                                oRpt.SetParameterValue("TC2", Trim(""))
                                oRpt.SetParameterValue("TC3", Trim(""))
                                oRpt.SetParameterValue("TC4", Trim(""))

                            Case 2
                                oRpt.SetParameterValue("TC1", Trim(DsTCsalesBill.Tables(0).Rows(0).Item("TermsAndConditions")))
                                oRpt.SetParameterValue("TC2", Trim(DsTCsalesBill.Tables(0).Rows(1).Item("TermsAndConditions")))
                                oRpt.SetParameterValue("TC3", Trim(""))
                                oRpt.SetParameterValue("TC4", Trim(""))

                            Case 3
                                oRpt.SetParameterValue("TC1", Trim(DsTCsalesBill.Tables(0).Rows(0).Item("TermsAndConditions")))
                                oRpt.SetParameterValue("TC2", Trim(DsTCsalesBill.Tables(0).Rows(1).Item("TermsAndConditions")))
                                oRpt.SetParameterValue("TC3", Trim(DsTCsalesBill.Tables(0).Rows(2).Item("TermsAndConditions")))
                                oRpt.SetParameterValue("TC4", Trim(""))

                            Case 4
                                ' This slot converts with ToString, which turns a DBNull into an
                                ' empty string. The other slots hand the raw value to Trim, where
                                ' a DBNull raises a cast error that ends in the outer Catch.
                                oRpt.SetParameterValue("TC1", Trim(DsTCsalesBill.Tables(0).Rows(0).Item("TermsAndConditions").ToString))
                                oRpt.SetParameterValue("TC2", Trim(DsTCsalesBill.Tables(0).Rows(1).Item("TermsAndConditions")))
                                oRpt.SetParameterValue("TC3", Trim(DsTCsalesBill.Tables(0).Rows(2).Item("TermsAndConditions")))
                                oRpt.SetParameterValue("TC4", Trim(DsTCsalesBill.Tables(0).Rows(3).Item("TermsAndConditions")))

                            Case Is > 4
                                oRpt.SetParameterValue("TC1", Trim(""))
                                oRpt.SetParameterValue("TC2", Trim(""))
                                oRpt.SetParameterValue("TC3", Trim(""))
                                oRpt.SetParameterValue("TC4", Trim(""))

                        End Select
                    Else
                        oRpt.SetParameterValue("TC1", Trim(""))
                        oRpt.SetParameterValue("TC2", Trim(""))
                        oRpt.SetParameterValue("TC3", Trim(""))
                        oRpt.SetParameterValue("TC4", Trim(""))
                    End If
                Else
                    oRpt.SetParameterValue("TC1", Trim(""))
                    oRpt.SetParameterValue("TC2", Trim(""))
                    oRpt.SetParameterValue("TC3", Trim(""))
                    oRpt.SetParameterValue("TC4", Trim(""))
                End If
            Else
                oRpt.SetParameterValue("TC1", Trim(""))
                oRpt.SetParameterValue("TC2", Trim(""))
                oRpt.SetParameterValue("TC3", Trim(""))
                oRpt.SetParameterValue("TC4", Trim(""))
            End If

            ' Billtype is "Inter" whenever the bill's IGSTApplicable is "Y". Otherwise the
            ' company's state code is compared with the customer's trimmed state code: codes "S1"
            ' and "S1" give "Intra", while "S1" and "S2" give "Inter".
            If DS.Tables(0).Rows(0).Item("IGSTApplicable") = "Y" Then
                oRpt.SetParameterValue("Billtype", Trim("Inter"))

            Else
                If gblCompDet.StateCode = Trim(DS.Tables(0).Rows(0).Item("CuStateCode")) Then
                    oRpt.SetParameterValue("Billtype", Trim("Intra"))

                Else
                    oRpt.SetParameterValue("Billtype", Trim("Inter"))

                End If

            End If


            ' Other charges follow the same four-slot rule as the terms. Each row's Ledger becomes
            ' LabelN and its Amount becomes ValueN. For example, two rows fill Label1, Label2,
            ' Value1 and Value2 and blank slots three and four, while five or more rows blank all
            ' eight.
            If Not DsotherchargeSalesBill Is Nothing Then
                If DsotherchargeSalesBill.Tables.Count > 0 Then
                    If DsotherchargeSalesBill.Tables(0).Rows.Count > 0 Then
                        Select Case Val(DsotherchargeSalesBill.Tables(0).Rows.Count)

                            Case 1
                                oRpt.SetParameterValue("Label1", Trim(DsotherchargeSalesBill.Tables(0).Rows(0).Item("Ledger")))
                                oRpt.SetParameterValue("Label2", Trim(""))
                                oRpt.SetParameterValue("Label3", Trim(""))
                                oRpt.SetParameterValue("Label4", Trim(""))

                                oRpt.SetParameterValue("Value1", Trim(DsotherchargeSalesBill.Tables(0).Rows(0).Item("Amount")))
                                oRpt.SetParameterValue("Value2", Trim(""))
                                oRpt.SetParameterValue("Value3", Trim(""))
                                oRpt.SetParameterValue("Value4", Trim(""))

                            Case 2
                                oRpt.SetParameterValue("Label1", Trim(DsotherchargeSalesBill.Tables(0).Rows(0).Item("Ledger")))
                                oRpt.SetParameterValue("Label2", Trim(DsotherchargeSalesBill.Tables(0).Rows(1).Item("Ledger")))
                                oRpt.SetParameterValue("Label3", Trim(""))
                                oRpt.SetParameterValue("Label4", Trim(""))

                                oRpt.SetParameterValue("Value1", Trim(DsotherchargeSalesBill.Tables(0).Rows(0).Item("Amount")))
                                oRpt.SetParameterValue("Value2", Trim(DsotherchargeSalesBill.Tables(0).Rows(1).Item("Amount")))
                                oRpt.SetParameterValue("Value3", Trim(""))
                                oRpt.SetParameterValue("Value4", Trim(""))


                            Case 3
                                oRpt.SetParameterValue("Label1", Trim(DsotherchargeSalesBill.Tables(0).Rows(0).Item("Ledger")))
                                oRpt.SetParameterValue("Label2", Trim(DsotherchargeSalesBill.Tables(0).Rows(1).Item("Ledger")))
                                oRpt.SetParameterValue("Label3", Trim(DsotherchargeSalesBill.Tables(0).Rows(2).Item("Ledger")))
                                oRpt.SetParameterValue("Label4", Trim(""))

                                oRpt.SetParameterValue("Value1", Trim(DsotherchargeSalesBill.Tables(0).Rows(0).Item("Amount")))
                                oRpt.SetParameterValue("Value2", Trim(DsotherchargeSalesBill.Tables(0).Rows(1).Item("Amount")))
                                oRpt.SetParameterValue("Value3", Trim(DsotherchargeSalesBill.Tables(0).Rows(2).Item("Amount")))
                                oRpt.SetParameterValue("Value4", Trim(""))

                            Case 4
                                oRpt.SetParameterValue("Label1", Trim(DsotherchargeSalesBill.Tables(0).Rows(0).Item("Ledger")))
                                oRpt.SetParameterValue("Label2", Trim(DsotherchargeSalesBill.Tables(0).Rows(1).Item("Ledger")))
                                oRpt.SetParameterValue("Label3", Trim(DsotherchargeSalesBill.Tables(0).Rows(2).Item("Ledger")))
                                oRpt.SetParameterValue("Label4", Trim(DsotherchargeSalesBill.Tables(0).Rows(3).Item("Ledger")))

                                oRpt.SetParameterValue("Value1", Trim(DsotherchargeSalesBill.Tables(0).Rows(0).Item("Amount")))
                                oRpt.SetParameterValue("Value2", Trim(DsotherchargeSalesBill.Tables(0).Rows(1).Item("Amount")))
                                oRpt.SetParameterValue("Value3", Trim(DsotherchargeSalesBill.Tables(0).Rows(2).Item("Amount")))
                                oRpt.SetParameterValue("Value4", Trim(DsotherchargeSalesBill.Tables(0).Rows(3).Item("Amount")))

                            Case Is > 4
                                oRpt.SetParameterValue("Label1", Trim(""))
                                oRpt.SetParameterValue("Label2", Trim(""))
                                oRpt.SetParameterValue("Label3", Trim(""))
                                oRpt.SetParameterValue("Label4", Trim(""))

                                oRpt.SetParameterValue("Value1", Trim(""))
                                oRpt.SetParameterValue("Value2", Trim(""))
                                oRpt.SetParameterValue("Value3", Trim(""))
                                oRpt.SetParameterValue("Value4", Trim(""))

                        End Select
                    Else
                        oRpt.SetParameterValue("Label1", Trim(""))
                        oRpt.SetParameterValue("Label2", Trim(""))
                        oRpt.SetParameterValue("Label3", Trim(""))
                        oRpt.SetParameterValue("Label4", Trim(""))

                        oRpt.SetParameterValue("Value1", Trim(""))
                        oRpt.SetParameterValue("Value2", Trim(""))
                        oRpt.SetParameterValue("Value3", Trim(""))
                        oRpt.SetParameterValue("Value4", Trim(""))
                    End If
                Else
                    oRpt.SetParameterValue("Label1", Trim(""))
                    oRpt.SetParameterValue("Label2", Trim(""))
                    oRpt.SetParameterValue("Label3", Trim(""))
                    oRpt.SetParameterValue("Label4", Trim(""))

                    oRpt.SetParameterValue("Value1", Trim(""))
                    oRpt.SetParameterValue("Value2", Trim(""))
                    oRpt.SetParameterValue("Value3", Trim(""))
                    oRpt.SetParameterValue("Value4", Trim(""))
                End If
            Else
                oRpt.SetParameterValue("Label1", Trim(""))
                oRpt.SetParameterValue("Label2", Trim(""))
                oRpt.SetParameterValue("Label3", Trim(""))
                oRpt.SetParameterValue("Label4", Trim(""))

                oRpt.SetParameterValue("Value1", Trim(""))
                oRpt.SetParameterValue("Value2", Trim(""))
                oRpt.SetParameterValue("Value3", Trim(""))
                oRpt.SetParameterValue("Value4", Trim(""))
            End If


            ' Each image path stays empty unless its picture is saved and found on disk. An empty
            ' string is what the report receives for a missing picture.
            Dim imgpath As String = ""
            Dim imgbanpath As String = ""
            Dim imagesealpath As String = ""
            Dim QRPath As String = ""
            Dim bankPath As String = ""

            Dim DsImage As New DataSet


            ' Logo and seal come from the same company row, and the banner and bank picture come
            ' from two further calls. All three calls are keyed by the numeric value of gblCompId.
            DsImage = WService.CompanyLogoRetrieve(Val(gblCompId))
            Dim DsBanImage As New DataSet

            DsBanImage = WService.BannerLogoRetrieve(Val(gblCompId))
            Dim DsBankImage As New DataSet

            DsBankImage = WService.BankImgRetrieve(Val(gblCompId))
            ' Any exception from here to the matching Catch is passed on to the outer Catch, which
            ' shows the message and creates no PDF.
            ' The pictures are written into the "Dont Delete" folder (PictureFolder).
            Try
                Dim PicFolder As String = PictureFolder()
                ' When the logo dataset has no table, no Logo value is set at all here. The seal
                ' below instead falls back to an empty string.
                If DsImage.Tables.Count > 0 Then
                    ' complogo, imageSeal and BankQrReq act as switches: any value other than "Y"
                    ' sends an empty path for that picture.
                    If complogo = "Y" Then
                        ' Length is read late-bound on the column value. A blob of 10 bytes or
                        ' fewer counts as no logo, and so does an empty (DBNull) value.
                        If Not IsDBNull(DsImage.Tables(0).Rows(0)("Company_logo")) AndAlso Val(DsImage.Tables(0).Rows(0)("Company_logo").length) > 10 Then

                            Dim byteLogo As Byte()
                            byteLogo = DsImage.Tables(0).Rows(0).Item("Company_logo")

                            Dim mstream As New System.IO.MemoryStream(byteLogo)

                            ' TempImg is a form-level member holding the last decoded picture. The
                            ' seal reuses it, so after this block it holds the seal whenever one
                            ' was printed.
                            TempImg = System.Drawing.Image.FromStream(mstream)
                            ' Images go to fixed file names in the Dont Delete folder and are
                            ' overwritten on each print. The report receives only the path, so the
                            ' file must still exist when CreatePDF runs.
                            TempImg.Save(PicFolder & "TempPhoto.jpeg")
                            ' The path handed to the report is built from the startup folder, not
                            ' from PicFolder. The existence check sends an empty string when no
                            ' file sits at that path.
                            imgpath = Application.StartupPath & "\Dont Delete\TempPhoto.jpeg"
                            If System.IO.File.Exists(imgpath) Then

                                oRpt.SetParameterValue("Logo", imgpath)
                            Else
                                oRpt.SetParameterValue("Logo", "")
                            End If
                        Else
                            oRpt.SetParameterValue("Logo", "")
                        End If
                    Else
                        oRpt.SetParameterValue("Logo", "")
                    End If
                End If

                ' The seal is saved as TempPhoto2.jpeg, so it does not overwrite the logo file,
                ' and goes to the Logo1 parameter.
                If imageSeal = "Y" Then

                    If DsImage.Tables.Count > 0 Then
                        If Not IsDBNull(DsImage.Tables(0).Rows(0)("imgseal")) AndAlso Val(DsImage.Tables(0).Rows(0)("imgseal").length) > 10 Then

                            Dim byteLogo As Byte()
                            byteLogo = DsImage.Tables(0).Rows(0).Item("imgseal")

                            Dim mstream As New System.IO.MemoryStream(byteLogo)

                            TempImg = System.Drawing.Image.FromStream(mstream)
                            TempImg.Save(PicFolder & "TempPhoto2.jpeg")
                            imagesealpath = Application.StartupPath & "\Dont Delete\TempPhoto2.jpeg"
                            If System.IO.File.Exists(imagesealpath) Then

                                oRpt.SetParameterValue("Logo1", imagesealpath)
                            Else
                                oRpt.SetParameterValue("Logo1", "")
                            End If
                        Else
                            oRpt.SetParameterValue("Logo1", "")
                        End If
                    Else
                        oRpt.SetParameterValue("Logo1", "")
                    End If
                Else
                    oRpt.SetParameterValue("Logo1", "")
                End If

                ' The banner has no on/off switch. It is printed as BanLogo whenever its blob
                ' passes the same length test.
                If DsBanImage.Tables.Count > 0 Then

                    If Not IsDBNull(DsBanImage.Tables(0).Rows(0)("BannerLogo")) AndAlso Val(DsBanImage.Tables(0).Rows(0)("BannerLogo").length) > 10 Then

                        Dim byteLogo As Byte()
                        byteLogo = DsBanImage.Tables(0).Rows(0).Item("BannerLogo")

                        Dim mstream As New System.IO.MemoryStream(byteLogo)

                        TempBanImg = System.Drawing.Image.FromStream(mstream)
                        TempBanImg.Save(PicFolder & "TempBanPhoto.jpeg")
                        imgbanpath = Application.StartupPath & "\Dont Delete\TempBanPhoto.jpeg"
                        If System.IO.File.Exists(imgbanpath) Then

                            oRpt.SetParameterValue("BanLogo", imgbanpath)
                        Else
                            oRpt.SetParameterValue("BanLogo", "")
                        End If
                    Else
                        oRpt.SetParameterValue("BanLogo", "")
                    End If
                Else
                    oRpt.SetParameterValue("BanLogo", "")
                End If

                'Added Bank Image
                If FormatPrint = "One" Then

                    If BankQrReq = "Y" Then
                        If DsBankImage.Tables.Count > 0 Then

                            If Not IsDBNull(DsBankImage.Tables(0).Rows(0)("bankimg")) AndAlso Val(DsBankImage.Tables(0).Rows(0)("bankimg").length) > 10 Then


                                Dim byteLogo As Byte()
                                byteLogo = DsBankImage.Tables(0).Rows(0).Item("bankimg")

                                Dim mstream As New System.IO.MemoryStream(byteLogo)

                                TempBankImg = System.Drawing.Image.FromStream(mstream)
                                TempBankImg.Save(PicFolder & "TempBankPhoto.jpeg")
                                bankPath = Application.StartupPath & "\Dont Delete\TempBankPhoto.jpeg"
                                If System.IO.File.Exists(bankPath) Then

                                    oRpt.SetParameterValue("Logo2", bankPath)
                                Else
                                    oRpt.SetParameterValue("Logo2", "")
                                End If
                            Else
                                oRpt.SetParameterValue("Logo2", "")
                            End If
                        Else
                            oRpt.SetParameterValue("Logo2", "")
                        End If
                    Else
                        oRpt.SetParameterValue("Logo2", "")
                    End If
                End If

                ' GPAY_NO is read only for format Seven, so other formats do not depend on that
                ' header column.
                If FormatPrint = "Seven" Then
                    oRpt.SetParameterValue("GPAY_NO", Trim(DS.Tables(0).Rows(0).Item("GPAY_NO")))
                End If
                If FormatPrint = "One" Then
                    Dim sqlstr13 As String
                    Dim xmlstr13 As String
                    Dim WService12 As New ELMEVEX.WovenServ.WovenService
                    ' The query text embeds the numeric value of SalesId. Style 103 renders AckDt
                    ' as dd/mm/yyyy, and ISNULL turns missing values into empty strings.
                    sqlstr13 = "select salesbillid,isnull(AckNo,'') as AckNo,isnull(convert(varchar(20),AckDt,103),'') as AckDt,isnull(Irn,'') as Irn " & _
                     "from TBL_SALES_E_Invoice_E_WAY where  InvType='INV' and salesbillid =" & Val(SalesId)
                    xmlstr13 = WService.ExecuteQuery(sqlstr13).OuterXml
                    Dim ds3 As DataSet
                    ds3 = GetDataset(xmlstr13, "")
                    QRPath = ""
                    oRpt.SetParameterValue("QRCode", QRPath)
                    ackDt = ""
                    oRpt.SetParameterValue("Ackdate", ackDt)
                    ackNO = ""
                    oRpt.SetParameterValue("AckNo", ackNO)
                    IrnNo = ""
                    oRpt.SetParameterValue("IRNNO", IrnNo)
                End If
                ' ISEWAY is always "N" from this method.
                oRpt.SetParameterValue("ISEWAY", "N")
                ' These two flags go only to the layouts whose format names are listed, and the
                ' lists differ. Four gets Contact_Not_Req_SI but not Otherreq, while Ten gets
                ' Otherreq but not Contact_Not_Req_SI.
                If FormatPrint = "One" Or FormatPrint = "Seven" Or FormatPrint = "Ten" Or FormatPrint = "Five" Or FormatPrint = "Eight" Then
                    oRpt.SetParameterValue("Otherreq", OtherDescRequiredForPrint) 'otherdesc
                End If
                If FormatPrint = "One" Or FormatPrint = "Two" Or FormatPrint = "Three" Or FormatPrint = "Four" Or FormatPrint = "Six" Or FormatPrint = "Seven" Or FormatPrint = "Eight" Then
                    ' Contact_Not_Req_SI is still the empty string it was declared with.
                    oRpt.SetParameterValue("Contact_Not_Req_SI", Contact_Not_Req_SI)
                End If

            Catch ex As Exception
                Throw
            End Try

            Dim SQLstr12 As String
            Dim XMLstr12 As String
            ' Only an active base currency row is read. Its CURRENCY_DECIMAL is the decimal count
            ' passed to RupeeInWord for every bill, whatever the bill's own currency.
            SQLstr12 = "Select CurrencyId,Currency,EXCHANGE_RATE,CURRENCY_DECIMAL from CurrencyMaster where BaseCurrency='Y' and Active= 1"
            XMLstr12 = WService.ExecuteQuery(SQLstr12).OuterXml
            DSCUR = GetDataset(XMLstr12, "")
            ' The test means "at least one table". With no table, Descimal and CurrencyType stay
            ' Nothing. A table without rows raises an error caught by the outer Catch.
            If CBool(DSCUR.Tables.Count < 1) = False Then
                Descimal = Trim(DSCUR.Tables(0).Rows(0).Item("CURRENCY_DECIMAL"))
                CurrencyType = Trim(DSCUR.Tables(0).Rows(0).Item("Currency"))
            End If

            ' For a non-INR bill, RsInWords is first set to the currency name and then replaced by
            ' the amount in words, so both branches end with the words. The INR branch reads the
            ' same net amount, because DataTable column lookup ignores case.
            If DS.Tables(0).Rows(0).Item("Currency").ToString <> "INR" Then

                oRpt.SetParameterValue("RsInWords", Trim(DS.Tables(0).Rows(0).Item("Currency")))
                ' Val takes the leading number of the text and gives 0 for text with none. A net
                ' amount of "1500.5" becomes 1500.5, and an empty value becomes 0, before
                ' Gen_Roundoff_Format is applied.
                amt = Format(Val(DS.Tables(0).Rows(0).Item("NET_AMOUNT")), Gen_Roundoff_Format)
                RupeesInWords = RupeeInWord(amt, Descimal)

                oRpt.SetParameterValue("RsInWords", Trim(RupeesInWords))

            Else
                amt = Format(Val(DS.Tables(0).Rows(0).Item("Net_Amount")), Gen_Roundoff_Format)
                RupeesInWords = RupeeInWord(amt, Descimal)
                oRpt.SetParameterValue("RsInWords", Trim(RupeesInWords))
            End If
            ' Val works the same way on the totals captured earlier, so a missing total prints as
            ' zero in the round-off format.
            oRpt.SetParameterValue("taxableamt", Format(Val(taxableamt), Gen_Roundoff_Format))
            oRpt.SetParameterValue("nontaxableamt", Format(Val(nontaxableamt), Gen_Roundoff_Format))
            ' The PO parameter joins reference and date with " / ", so reference "P7" with date
            ' text "D1" prints "P7 / D1". An empty reference prints nothing even when a date
            ' exists.
            If Trim(DS.Tables(0).Rows(0).Item("Order_Reference_No")) = "" Then
                oRpt.SetParameterValue("pono", "")
            Else
                oRpt.SetParameterValue("pono", Trim(DS.Tables(0).Rows(0).Item("Order_Reference_No")) + " / " + Trim(DS.Tables(0).Rows(0).Item("Order_Reference_Date")))
            End If

            ' Only a trimmed PayMode of exactly "Cash" prints that word. Any other mode prints the
            ' bill's Paydetails text.
            If Trim(DS.Tables(0).Rows(0).Item("PayMode")) = "Cash" Then

                oRpt.SetParameterValue("PayRef", "Cash")

            Else
                oRpt.SetParameterValue("PayRef", Trim(DS.Tables(0).Rows(0).Item("Paydetails")))

            End If

            ' The text gets three spaces after "For", so company "X" becomes "For   X".
            oRpt.SetParameterValue("CompanyName", "For " & "  " & gblCompDet.Company)

            oRpt.SetParameterValue("Dateandtimereq", Dateandtimereq_Print)
            oRpt.SetParameterValue("Depart", "")
            ' Only "Y" prints the signatory line. The leading dot and spaces are part of the
            ' printed text.
            If Invoice_Signature_Required = "Y" Then
                oRpt.SetParameterValue("Signature", Trim(".                  Authorised Signatory"))
            Else
                oRpt.SetParameterValue("Signature", "Computer generated Invoice not required Signature")
            End If

            oRpt.SetParameterValue("CurrCode", Trim(DS.Tables(0).Rows(0).Item("CurrencyCode")))

            ' Writing again leaves the XML file holding the bill dataset after all parameter work.
            ' The dataset has not changed since the first write.
            DS.WriteXml(CryXmlPath & "\SalesBillPrint.xml")
            oRpt.SetParameterValue("DueDat", DueDate)

            ' Format Four is the only layout that does not receive the Address parameter.
            If FormatPrint <> "Four" Then
                oRpt.SetParameterValue("Address", AddressReq)
            End If

            oRpt.SetParameterValue("Prefix", Prefix)
            oRpt.SetParameterValue("BannerImg", BannerImg)
            ' Rateformat is a form-level member, so the Y or N set here stays in place for any
            ' later code that reads it.
            If ThreedigitsReqinSales = "Y" Then
                Rateformat = "Y"
            Else
                Rateformat = "N"
            End If
            oRpt.SetParameterValue("Rateformat", Rateformat)

            ' Format One always gets a single space for ReverseChargeApplicable and "N" for
            ' Withnetrate.
            If FormatPrint = "One" Then
                ReverseChargeApplicable = " "
                oRpt.SetParameterValue("ReverseChargeApplicable", ReverseChargeApplicable)
            End If
            If FormatPrint = "One" Then
                oRpt.SetParameterValue("Withnetrate", "N")
            End If
            ' The report is attached to a new viewer form that this method does not show. The PDF
            ' export that follows is what produces the output.
            frm.crv.ReportSource = oRpt
            ' CreatePDF runs last because every parameter must be set before Export.
            CreatePDF(oRpt, SalesBillNo)

        Catch ex As Exception
            ' Any failure, including one in the image block, ends the print here with only a
            ' message, and no PDF is created.
            MsgBox(ex.Message)

        End Try
    End Function

    ''' <summary>
    ''' Exports the report to pdf_Directory as the bill number with ".pdf", replacing an earlier
    ''' export of the same bill.
    ''' </summary>
    Private Function CreatePDF(ByVal cryRpt As ReportDocument, ByVal SalesBillNo As String)
        ' The bill number is trimmed, so " B12 " becomes B12.pdf in pdf_Directory.
        Dim FileName As String = pdf_Directory & "\" & Trim(SalesBillNo) & ".pdf"
        ' The earlier file is deleted outside the Try. A file that cannot be deleted raises an
        ' error that reaches Crystal_Print's Catch rather than the message below.
        If File.Exists(FileName) Then
            File.Delete(FileName)
        End If
        Try
            ' CheckFolder_Pdf runs before the export options are built. The export then writes to
            ' FileName on disk.
            CheckFolder_Pdf()
            Dim CrDiskFileDestinationOptions As New CrystalDecisions.Shared.DiskFileDestinationOptions()
            CrDiskFileDestinationOptions.DiskFileName = FileName
            With cryRpt.ExportOptions
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = CrDiskFileDestinationOptions
                ' Fresh PDF format options are set on each call, replacing whatever options the
                ' loaded report carried.
                .FormatOptions = New CrystalDecisions.Shared.PdfRtfWordFormatOptions()
            End With
            cryRpt.Export()
        Catch ex As Exception
            ' Export errors show the full exception text, including its stack, and are not passed
            ' on to Crystal_Print.
            MsgBox(ex.ToString)
        End Try
    End Function

End Class
End Namespace
