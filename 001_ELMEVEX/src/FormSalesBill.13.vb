' Builds and shows (or prints directly) the invoice report for one sales bill. The form reads the
' customer email, header, detail lines, terms and bank data through a chain of WovenService
' stored-procedure calls, each returned as XML and turned into a DataSet by GetDataSet. Which
' header procedure runs depends on the PrintNewmode result, Optype, Branch_add and the branch text
' box tag. NewFormatPrint and the consignee id then pick the .rdlc layout. Header values, form
' settings and the terms rows become named ReportParameters, which are set on the
' frmRDLCReportViewer's local report together with the detail table.
Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Takes the sales bill id and fills one report viewer. It has no return type, so it yields
    ''' Nothing on every path, including the early exits. It reads several form controls and
    ''' form-level fields (Optype, Branch_add, NewFormatPrint, LeftHeader, CenterHeader,
    ''' RightHeader, DueDate), so those must be current before it is called.
    ''' </summary>
    Private Function RDLC_CSTPrint(ByVal InvoiceId As Int64)
        Try
            ' A zero id returns at once, before any service call is made and before the viewer
            ' form is created.
            If InvoiceId = 0 Then Exit Function
            Dim ds As DataSet, dsP As DataSet
            Dim ResXml As New System.Xml.XmlDocument
            Dim Str As String
            Dim WoMas As New WovenServ.WovenService
            ' One-element array that is replaced by a fresh array literal before every service
            ' call, so its initial size has no effect.
            Dim Param(0) As WovenServ.SqlParameter
            Dim QcParam1 As New WovenServ.SqlParameter
            Dim QcParam2 As New WovenServ.SqlParameter
            Dim QcParam3 As New WovenServ.SqlParameter
            Dim SalesBillds As New DataSet
            Dim BillDetailds As New DataSet
            Dim TpDsds As New DataSet
            Dim moneyds As New DataSet

            Dim DsAcc As New DataSet
            Dim DsEmail As New DataSet

            ' The viewer is created up front so the email address can be put on it. Every early
            ' exit below disposes it before leaving.
            Dim f As New frmRDLCReportViewer
            f.picMail.Visible = True

            ' QcParam1 carries the bill id under @Sales_Bill_Id. The header, detail and terms
            ' calls reuse this same object until it is renamed to @InvId for the bank lookup near
            ' the end.
            QcParam1.ParameterName = "@Sales_Bill_Id"
            QcParam1.DbType = WovenServ.DbType.Int64
            QcParam1.Value = InvoiceId

            Param = New WovenServ.SqlParameter() {QcParam1}
            Str = WoMas.FillDatasetFromProcedure("USP_GetEmailDtls", Param).OuterXml
            DsEmail = GetDataSet(Str, "")
            ' The recipient address is copied only when a table exists, it has a row, and EmailId
            ' is not DBNull. Otherwise Tomail keeps whatever the viewer form gives it by default.
            If DsEmail.Tables.Count <> 0 AndAlso DsEmail.Tables(0).Rows.Count > 0 AndAlso Not IsDBNull(DsEmail.Tables(0).Rows(0).Item("EmailId")) Then
                f.Tomail = DsEmail.Tables(0).Rows(0).Item("EmailId")
            End If
            
            Param = New WovenServ.SqlParameter() {QcParam1}

            ' Moving the grid to column 4 sets which cell GridDetails.CellTag reads in the non-New
            ' branch below, where it becomes @Customer_Id.
            With GridDetails
                .Col = 4
            End With
            Str = WoMas.FillDatasetFromProcedure("PrintNewmode", Param).OuterXml

            HelpDS = GetDataSet(Str, "")

            ' A PrintNewmode result with two or more rows always uses the plain header procedure
            ' with only the bill id. Zero or one row falls through to the Optype and branch rules.
            If HelpDS.Tables(0).Rows.Count > 1 Then
                QcParam1.ParameterName = "@Sales_Bill_Id"
                QcParam1.DbType = WovenServ.DbType.Int64
                QcParam1.Value = InvoiceId

                Param = New WovenServ.SqlParameter() {QcParam1}
                Str = WoMas.FillDatasetFromProcedure("USP_Sales_Bill_Header_RdlcPrint", Param).OuterXml
            Else
                ' For a new bill with Branch_add "Y" and an unset branch tag (Val gives 0), the
                ' branch-address header procedure runs. Here the customer id comes from RefDC_no
                ' in the first PrintNewmode row and the customer code from the customer name box
                ' tag.
                If Optype = "New" Then
                    If (Branch_add = "Y") And Val(TextBoxBranch.Tag) = 0 Then
                        QcParam1.ParameterName = "@Sales_Bill_Id"
                        QcParam1.DbType = WovenServ.DbType.Int64
                        QcParam1.Value = InvoiceId

                        QcParam2.ParameterName = "@Customer_Id"
                        QcParam2.DbType = WovenServ.DbType.Int64
                        QcParam2.Value = HelpDS.Tables(0).Rows(0).Item("RefDC_no")
                        If (Branch_add = "Y") And Val(TextBoxBranch.Tag) = 0 Then
                            QcParam3.ParameterName = "@Customer_Code"
                            QcParam3.DbType = WovenServ.DbType.Int64
                            QcParam3.Value = Val(TextBoxCustomerName.Tag)
                            Param = New WovenServ.SqlParameter() {QcParam1, QcParam2, QcParam3}
                            Str = WoMas.FillDatasetFromProcedure("USP_Sales_Bill_Header_RdlcPrint_withBranchAdd", Param).OuterXml
                        End If
                    Else
                        ' Val never returns a negative for an empty tag, so an empty or
                        ' non-numeric tag gives 0 and passes this test.
                        If Val(TextBoxBranch.Tag) >= 0 Then
                            QcParam1.ParameterName = "@Sales_Bill_Id"
                            QcParam1.DbType = WovenServ.DbType.Int64
                            QcParam1.Value = InvoiceId

                            Param = New WovenServ.SqlParameter() {QcParam1}
                            Str = WoMas.FillDatasetFromProcedure("USP_Sales_Bill_Header_RdlcPrint", Param).OuterXml
                        End If
                    End If
                Else

                    ' The same branch-address rule as for new bills, except that @Customer_Id is
                    ' read from the grid cell tag at column 4 instead of from PrintNewmode.
                    If (Branch_add = "Y") And Val(TextBoxBranch.Tag) = 0 Then
                        QcParam1.ParameterName = "@Sales_Bill_Id"
                        QcParam1.DbType = WovenServ.DbType.Int64
                        QcParam1.Value = InvoiceId

                        QcParam2.ParameterName = "@Customer_Id"
                        QcParam2.DbType = WovenServ.DbType.Int64
                        QcParam2.Value = Val(GridDetails.CellTag)
                        If (Branch_add = "Y") And Val(TextBoxBranch.Tag) = 0 Then
                            QcParam3.ParameterName = "@Customer_Code"
                            QcParam3.DbType = WovenServ.DbType.Int64
                            QcParam3.Value = Val(TextBoxCustomerName.Tag)
                            Param = New WovenServ.SqlParameter() {QcParam1, QcParam2, QcParam3}
                            Str = WoMas.FillDatasetFromProcedure("USP_Sales_Bill_Header_RdlcPrint_withBranchAdd", Param).OuterXml
                        End If
                    Else
                        QcParam1.ParameterName = "@Sales_Bill_Id"
                        QcParam1.DbType = WovenServ.DbType.Int64
                        QcParam1.Value = InvoiceId

                        Param = New WovenServ.SqlParameter() {QcParam1}

                        Str = WoMas.FillDatasetFromProcedure("USP_Sales_Bill_Header_RdlcPrint", Param).OuterXml
                    End If
                End If
            End If
            
            ' Whichever header procedure ran, its XML is in Str here. Only a missing table stops
            ' the print; the code below reads row 0 directly.
            ds = GetDataSet(Str, "")
            If ds.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                f.Dispose()
                Exit Function
            End If
            
            Dim CAdd1 As String, CAdd2 As String, Cacity As String
            
            ' Company address lines are read once from the header row and used later. The city and
            ' pin are joined with " - ", so city X and pin 123456 become "X - 123456".
            CAdd1 = Trim(ds.Tables(0).Rows(0).Item("CAdd1"))
            CAdd2 = Trim(ds.Tables(0).Rows(0).Item("CAdd2"))
            Cacity = Trim(ds.Tables(0).Rows(0).Item("CCity")) & " - " & Trim(ds.Tables(0).Rows(0).Item("CPin"))

            ' A new service instance is made for the detail call. Param is rebuilt from QcParam1,
            ' which still holds @Sales_Bill_Id and the bill id.
            WoMas = New WovenServ.WovenService
            Param = New WovenServ.SqlParameter() {QcParam1}
            Str = WoMas.FillDatasetFromProcedure("USP_Sales_Bill_Detail_RdlcPrint", Param).OuterXml
            
            ' dsP.Tables(0) is bound later as the report's only data source, so a missing table
            ' ends the print here.
            dsP = GetDataSet(Str, "")

            If dsP.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                f.Dispose()
                Exit Function
            End If
            
            WoMas = New WovenServ.WovenService

            Param = New WovenServ.SqlParameter() {QcParam1}

            ' Terms and conditions are fetched with the same bill id parameter. An empty or
            ' missing result is handled further down by blank TC values, not by stopping.
            Str = WoMas.FillDatasetFromProcedure("USP_SalesBill_TermsConDetails_RdlcPrint", Param).OuterXml

            TpDsds = GetDataSet(Str, "")

            Dim rptRDL As String


            ' Layout choice. "F" picks InvoiceCST2Print_F2 when ChkFormat2 is ticked and
            ' InvoiceCST2Print otherwise, whatever the consignee. "S" and every other value choose
            ' between a plain file and a WithDeliveryTo file by Consignee_Id. For example, "S"
            ' with Consignee_Id 0 gives InvoiceCSTPrint2.rdlc, and "S" with Consignee_Id 7 gives
            ' InvoiceCSTPrint2WithDeliveryTo.rdlc.
            If NewFormatPrint = "F" Then '15-3-22
                If ds.Tables(0).Rows(0).Item("Consignee_Id") = 0 Then
                    If ChkFormat2.Checked Then
                        rptRDL = System.Windows.Forms.Application.StartupPath & "\RDLC\InvoiceCST2Print_F2.rdlc"
                    Else
                        rptRDL = System.Windows.Forms.Application.StartupPath & "\RDLC\InvoiceCST2Print.rdlc"
                    End If

                Else
                    If ChkFormat2.Checked Then
                        rptRDL = System.Windows.Forms.Application.StartupPath & "\RDLC\InvoiceCST2Print_F2.rdlc"
                    Else
                        rptRDL = System.Windows.Forms.Application.StartupPath & "\RDLC\InvoiceCST2Print.rdlc"
                    End If


                End If
            ElseIf NewFormatPrint = "S" Then
                If ds.Tables(0).Rows(0).Item("Consignee_Id") = 0 Then
                    rptRDL = System.Windows.Forms.Application.StartupPath & "\RDLC\InvoiceCSTPrint2.rdlc"
                Else
                    rptRDL = System.Windows.Forms.Application.StartupPath & "\RDLC\InvoiceCSTPrint2WithDeliveryTo.rdlc"
                End If
            Else
                If ds.Tables(0).Rows(0).Item("Consignee_Id") = 0 Then
                    rptRDL = System.Windows.Forms.Application.StartupPath & "\RDLC\InvoiceCSTPrint3.rdlc"
                Else
                    rptRDL = System.Windows.Forms.Application.StartupPath & "\RDLC\InvoiceCSTPrint3WithDeliveryTo.rdlc"
                End If

            End If

            ' The report path is set before SetParameters further down. The parameter names passed
            ' there must exist in the .rdlc file loaded from this path.
            f.ReportViewer1.LocalReport.ReportPath = rptRDL

            ' Each ReportParameter below takes one trimmed column of header row 0. Its Name has to
            ' match a parameter declared in the chosen .rdlc.
            Dim CustomerName As New Microsoft.Reporting.WinForms.ReportParameter
            CustomerName.Name = "CustomerName"
            CustomerName.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Customer_Name")))

            Dim CustomerAdd1 As New Microsoft.Reporting.WinForms.ReportParameter
            CustomerAdd1.Name = "CustomerAdd1"
            CustomerAdd1.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Address1")))

            Dim CustomerAdd2 As New Microsoft.Reporting.WinForms.ReportParameter
            CustomerAdd2.Name = "CustomerAdd2"
            CustomerAdd2.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Address2")))

            Dim CustomerCityPin As New Microsoft.Reporting.WinForms.ReportParameter
            CustomerCityPin.Name = "CustomerCityPin"
            ' Customer city and zip are joined as "City - Zip". Both empty gives " - ".
            CustomerCityPin.Values.Add(Trim(ds.Tables(0).Rows(0).Item("City")) & " - " & Trim(ds.Tables(0).Rows(0).Item("Zip_Code")))

            Dim CustomerTinNo As New Microsoft.Reporting.WinForms.ReportParameter
            CustomerTinNo.Name = "CustomerTinNo"
            CustomerTinNo.Values.Add(Trim(ds.Tables(0).Rows(0).Item("TIN_No")))

            Dim InvNo As New Microsoft.Reporting.WinForms.ReportParameter
            InvNo.Name = "InvNo"
            ' The form's Tag is trimmed and upper-cased, so "r" or " R " counts as R and prints
            ' the bill number unchanged. Any other tag prefixes " O-", so bill 105 shows as "
            ' O-105" with the leading space kept.
            If UCase(Trim(Me.Tag)) <> "R" Then
                InvNo.Values.Add(" O-" & Trim(ds.Tables(0).Rows(0).Item("Sales_Bill_No")))
            Else

                InvNo.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Sales_Bill_No")))
            End If
            ' A second value is appended, so InvNo always carries two values: the possibly
            ' prefixed number first, then the plain number.
            InvNo.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Sales_Bill_No")))

            Dim InvDate As New Microsoft.Reporting.WinForms.ReportParameter
            InvDate.Name = "InvDate"
            InvDate.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Sales_Bill_Date")))

            Dim ForCompany As New Microsoft.Reporting.WinForms.ReportParameter
            ForCompany.Name = "ForCompany"
            ForCompany.Values.Add("For " & Trim(ds.Tables(0).Rows(0).Item("Company_Name")))

            Dim CompanyName As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyName.Name = "CompanyName"
            CompanyName.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Company_Name")))
            Dim CompanyAddress As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyAddress.Name = "CompanyAddress"
            CompanyAddress.Values.Add(Trim(CAdd1))

            Dim CompanyCityPin As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyCityPin.Name = "CompanyCityPin"
            CompanyCityPin.Values.Add(Trim(Cacity))

            Dim CompanyTinNo As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyTinNo.Name = "CompanyTinNo"
            CompanyTinNo.Values.Add(Trim(ds.Tables(0).Rows(0).Item("CTIN_No")))

            Dim CompanyCstNo As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyCstNo.Name = "CompanyCstNo"
            CompanyCstNo.Values.Add(Trim(ds.Tables(0).Rows(0).Item("CCST")))


            Dim CompanyAreaCode As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyAreaCode.Name = "CompanyAreaCode"
            CompanyAreaCode.Values.Add(Trim(ds.Tables(0).Rows(0).Item("CAreaCode")))

            Dim CompanyTelNo As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyTelNo.Name = "CompanyTelNo"
            CompanyTelNo.Values.Add(Trim(ds.Tables(0).Rows(0).Item("CPhone")))

            Dim CompanyFax As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyFax.Name = "CompanyFax"
            CompanyFax.Values.Add(Trim(ds.Tables(0).Rows(0).Item("CFax")))

            Dim GrossAmt As New Microsoft.Reporting.WinForms.ReportParameter
            GrossAmt.Name = "GrossAmt"
            GrossAmt.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Total_Amount")))

            Dim DiscAmt As New Microsoft.Reporting.WinForms.ReportParameter
            DiscAmt.Name = "DiscAmt"
            DiscAmt.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Discount_Amount")))

            Dim VatAmt As New Microsoft.Reporting.WinForms.ReportParameter
            VatAmt.Name = "VatAmt"
            VatAmt.Values.Add(Trim(ds.Tables(0).Rows(0).Item("VAT_Amount")))

            Dim TotalAmt As New Microsoft.Reporting.WinForms.ReportParameter
            TotalAmt.Name = "TotalAmt"
            ' Net_Amount is passed as the raw column value, untrimmed, unlike the other amount
            ' parameters.
            TotalAmt.Values.Add(ds.Tables(0).Rows(0).Item("Net_Amount"))

            Dim CompanyEmail As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyEmail.Name = "CompanyEmail"
            CompanyEmail.Values.Add(Trim(ds.Tables(0).Rows(0).Item("CEmailId")))

            Dim Signature As New Microsoft.Reporting.WinForms.ReportParameter()
            Signature.Name = "Signature"


            ' The signature line depends only on the checkbox. Ticked gives "Authorised
            ' Signatory"; unticked gives the computer-generated wording.
            If CheckBoxSignRequired.Checked = True Then

                Signature.Values.Add(Trim("Authorised Signatory"))
            Else
                Signature.Values.Add(Trim("Computer generated Invoice not required Signature"))
            End If
            ' The three header texts come from form-level strings, not from the database, so they
            ' are whatever those fields hold when printing starts.
            Dim LeftHeaderA As New Microsoft.Reporting.WinForms.ReportParameter
            LeftHeaderA.Name = "LeftHeader"
            LeftHeaderA.Values.Add(Trim(LeftHeader))
            
            Dim CenterHeaderA As New Microsoft.Reporting.WinForms.ReportParameter
            CenterHeaderA.Name = "CenterHeader"
            
            CenterHeaderA.Values.Add(Trim(CenterHeader))
            

            Dim RightHeaderA As New Microsoft.Reporting.WinForms.ReportParameter
            RightHeaderA.Name = "RightHeader"
            RightHeaderA.Values.Add(Trim(RightHeader))

            Dim Amount_InWords As New Microsoft.Reporting.WinForms.ReportParameter
            Amount_InWords.Name = "Amount_InWords"
            
            ' The words form of the amount comes from RupeeInWord, given the header's Net_Amount
            ' and the trimmed currency text. The result is trimmed before use.
            Dim str1 As String = RupeeInWord(ds.Tables(0).Rows(0).Item("Net_Amount"), Trim(txtCurrency.Text()))
            Amount_InWords.Values.Add(Trim(str1))

            Dim Branch As New Microsoft.Reporting.WinForms.ReportParameter
            Branch.Name = "Branch"
            ' A blank branch box prints "-": Trim(" - ") drops the spaces around the dash.
            If Trim(TextBoxBranch.Text) = "" Then
                Branch.Values.Add(Trim(" - "))
            Else
                Branch.Values.Add(Trim(TextBoxBranch.Text))
            End If


            Dim PayMode As New Microsoft.Reporting.WinForms.ReportParameter
            PayMode.Name = "PayMode"
            ' Index 0 prints "Credit". Any other index prints "Cash", and that includes -1 when
            ' nothing is selected.
            If ComboBoxPayMode.SelectedIndex = 0 Then
                PayMode.Values.Add(Trim("Credit"))
            Else
                PayMode.Values.Add(Trim("Cash"))
            End If

            Dim CompanyBanner As New Microsoft.Reporting.WinForms.ReportParameter
            CompanyBanner.Name = "CompanyBanner"
            CompanyBanner.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Banner")))

            Dim DueDatePara As New Microsoft.Reporting.WinForms.ReportParameter
            DueDatePara.Name = "DueDate"
            DueDatePara.Values.Add(Trim(DueDate))

            ' The six TC parameters get only their names here. Their values are filled from the
            ' terms rows after the logo block.
            Dim TERCON1 As New Microsoft.Reporting.WinForms.ReportParameter
            TERCON1.Name = "TC1"
            Dim TERCON2 As New Microsoft.Reporting.WinForms.ReportParameter
            TERCON2.Name = "TC2"
            Dim TERCON3 As New Microsoft.Reporting.WinForms.ReportParameter
            TERCON3.Name = "TC3"
            Dim TERCON4 As New Microsoft.Reporting.WinForms.ReportParameter
            TERCON4.Name = "TC4"
            Dim TERCON5 As New Microsoft.Reporting.WinForms.ReportParameter
            TERCON5.Name = "TC5"

            Dim TERCON6 As New Microsoft.Reporting.WinForms.ReportParameter
            TERCON6.Name = "TC6"
            Dim RefNoDate As New Microsoft.Reporting.WinForms.ReportParameter
            RefNoDate.Name = "RefNoDate"
            ' The reference text is the order number, " - ", then the order date only when the
            ' number is non-empty. "PO7" with a date d gives "PO7 - d"; an empty number gives " -
            ' ".
            RefNoDate.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Order_Reference_No")) & " - " & IIf(Len(ds.Tables(0).Rows(0).Item("Order_Reference_No")) > 0, Trim(ds.Tables(0).Rows(0).Item("Order_Reference_Date")), ""))

            Dim CSTAT As New Microsoft.Reporting.WinForms.ReportParameter
            CSTAT.Name = "CSTAmt"
            ' Val turns the CST amount into a Double, so "12.50" is passed as 12.5 and a
            ' non-numeric text as 0.
            CSTAT.Values.Add(Val(ds.Tables(0).Rows(0).Item("CST_Amount")))

            Dim CDepartW As New Microsoft.Reporting.WinForms.ReportParameter
            CDepartW.Name = "Dept"

            ' Department and CTNGST get values only in the "S" format. In other formats these
            ' parameters keep just their names.
            If NewFormatPrint = "S" Then '15-3-22
                CDepartW.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Department")))
            End If

            Dim CTngstW As New Microsoft.Reporting.WinForms.ReportParameter
            CTngstW.Name = "Tngst"

            If NewFormatPrint = "S" Then '15-3-22
                CTngstW.Values.Add(Trim(ds.Tables(0).Rows(0).Item("CTNGST")))
            End If

            Dim ConsigneeName As New Microsoft.Reporting.WinForms.ReportParameter
            ConsigneeName.Name = "ConsigneeName"
            ConsigneeName.Values.Add(Trim(ds.Tables(0).Rows(0).Item("ConsigneeName")))

            Dim ConsigneeAddress As New Microsoft.Reporting.WinForms.ReportParameter
            ConsigneeAddress.Name = "ConsigneeAddress"
            ' The two consignee address lines are joined with a bare comma, so two empty lines
            ' give ",".
            ConsigneeAddress.Values.Add(Trim(ds.Tables(0).Rows(0).Item("ConsigneeAddress1")) & "," & Trim(ds.Tables(0).Rows(0).Item("ConsigneeAddress2")))

            Dim ConsigneePhoneNo As New Microsoft.Reporting.WinForms.ReportParameter
            ConsigneePhoneNo.Name = "ConsigneePhoneNo"
            ' City and phone are combined as "City, Ph:Phone", for example "X, Ph:123".
            ConsigneePhoneNo.Values.Add(Trim(ds.Tables(0).Rows(0).Item("ConsigneeCity")) & ", " & "Ph:" & Trim(ds.Tables(0).Rows(0).Item("ConsigneePhone")))

            Dim ConsigneeTinNo As New Microsoft.Reporting.WinForms.ReportParameter
            ConsigneeTinNo.Name = "ConsigneeTinNo"
            ConsigneeTinNo.Values.Add(Trim(ds.Tables(0).Rows(0).Item("ConsigneeTinNo")))

            ' Logo gets a value only in the "F" format, and only as a "File:" path. Two sources
            ' are tried: the company logo from the service, written to C:\TempPhoto.jpeg, then the
            ' Images\Logo.jpeg file under the startup folder.
            Dim Logo As New Microsoft.Reporting.WinForms.ReportParameter
            Logo.Name = "Logo"
            Dim imgPath As String = ""
            Dim dscompany As New DataSet
            Dim objpart1 As New WovenServ.WovenService
            Str = ""
            ' The logo lookup uses the company id from gblCompId through WoMas, the last service
            ' instance created, not through objpart1.
            dscompany = WoMas.CompanyLogoRetrieve(Val(gblCompId))
            Try
                If dscompany.Tables.Count > 0 Then
                    ' A stored logo is used only when its length is more than 10. Anything shorter
                    ' falls back to the startup-folder logo in the "F" format.
                    If Val(dscompany.Tables(0).Rows(0).Item("Company_logo").length) > 10 Then
                        Dim thedataWO(-1) As Byte
                        thedataWO = dscompany.Tables(0).Rows(0).Item("Company_logo")

                        Dim ms As New System.IO.MemoryStream(thedataWO)
                        ' The previous TempImg is disposed before it is replaced, so repeated
                        ' prints do not keep the earlier image object.
                        If TempImg IsNot Nothing Then TempImg.Dispose()
                        TempImg = System.Drawing.Image.FromStream(ms)
                        ' The decoded image is saved to a fixed path, which overwrites any earlier
                        ' file there. That saved file is what the report then loads through the
                        ' "File:" URL.
                        TempImg.Save("C:\TempPhoto.jpeg")

                        If NewFormatPrint = "F" Then '15-3-22
                            Logo.Name = "Logo"
                            imgPath = "C:\TempPhoto.jpeg"
                            ' If the saved file cannot be found, the startup-folder logo is tried
                            ' instead. When neither exists, Logo is left without a value.
                            If System.IO.File.Exists(imgPath) Then
                                imgPath = "File:" & imgPath
                                Logo.Values.Add(imgPath)
                            Else
                                If NewFormatPrint = "F" Then '15-3-22
                                    Logo.Name = "Logo"
                                    imgPath = System.Windows.Forms.Application.StartupPath & "\Images\Logo.jpeg"
                                    If System.IO.File.Exists(imgPath) Then
                                        imgPath = "File:" & imgPath
                                        Logo.Values.Add(imgPath)
                                    End If
                                End If
                            End If
                        End If


                    Else
                        If NewFormatPrint = "F" Then '15-3-22
                            Logo.Name = "Logo"
                            imgPath = System.Windows.Forms.Application.StartupPath & "\Images\Logo.jpeg"
                            If System.IO.File.Exists(imgPath) Then
                                imgPath = "File:" & imgPath
                                Logo.Values.Add(imgPath)
                            End If
                        End If

                    End If
                Else
                    If NewFormatPrint = "F" Then '15-3-22
                        Logo.Name = "Logo"
                        imgPath = System.Windows.Forms.Application.StartupPath & "\Images\Logo.jpeg"
                        If System.IO.File.Exists(imgPath) Then
                            imgPath = "File:" & imgPath
                            Logo.Values.Add(imgPath)
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
           
            ' Every path below gives all six TC parameters exactly one value. A missing dataset, a
            ' missing table or zero rows fill all six with "".
            If Not TpDsds Is Nothing Then
                If TpDsds.Tables.Count > 0 Then
                    If TpDsds.Tables(0).Rows.Count > 0 Then
                        ' Rows fill TC1 to TCn in order and the remaining slots get "". Three rows
                        ' fill TC1 to TC3 and blank TC4 to TC6; eight rows use only the first six,
                        ' and rows seven and eight are dropped.
                        Select Case Val(TpDsds.Tables(0).Rows.Count)
                            Case 1
                                TERCON1.Values.Add(Trim((TpDsds.Tables(0).Rows(0).Item("TermsAndConditions"))))
                                TERCON2.Values.Add(Trim(("")))
                                TERCON3.Values.Add(Trim(("")))
                                TERCON4.Values.Add(Trim(("")))
                                TERCON5.Values.Add(Trim(("")))
                                TERCON6.Values.Add(Trim(("")))
                            Case 2
                                TERCON1.Values.Add(Trim(TpDsds.Tables(0).Rows(0).Item("TermsAndConditions")))
                                TERCON2.Values.Add(Trim(TpDsds.Tables(0).Rows(1).Item("TermsAndConditions")))
                                TERCON3.Values.Add(Trim(("")))
                                TERCON4.Values.Add(Trim(("")))
                                TERCON5.Values.Add(Trim(("")))
                                TERCON6.Values.Add(Trim(("")))
                            Case 3
                                TERCON1.Values.Add(Trim(TpDsds.Tables(0).Rows(0).Item("TermsAndConditions")))
                                TERCON2.Values.Add(Trim(TpDsds.Tables(0).Rows(1).Item("TermsAndConditions")))
                                TERCON3.Values.Add(Trim(TpDsds.Tables(0).Rows(2).Item("TermsAndConditions")))
                                TERCON4.Values.Add(Trim(("")))
                                TERCON5.Values.Add(Trim(("")))
                                TERCON6.Values.Add(Trim(("")))

                            Case 4
                                TERCON1.Values.Add(Trim(TpDsds.Tables(0).Rows(0).Item("TermsAndConditions")))
                                TERCON2.Values.Add(Trim(TpDsds.Tables(0).Rows(1).Item("TermsAndConditions")))
                                TERCON3.Values.Add(Trim(TpDsds.Tables(0).Rows(2).Item("TermsAndConditions")))
                                TERCON4.Values.Add(Trim(TpDsds.Tables(0).Rows(3).Item("TermsAndConditions")))
                                TERCON5.Values.Add(Trim(("")))
                                TERCON6.Values.Add(Trim(("")))
                            Case 5
                                TERCON1.Values.Add(Trim(TpDsds.Tables(0).Rows(0).Item("TermsAndConditions")))
                                TERCON2.Values.Add(Trim(TpDsds.Tables(0).Rows(1).Item("TermsAndConditions")))
                                TERCON3.Values.Add(Trim(TpDsds.Tables(0).Rows(2).Item("TermsAndConditions")))
                                TERCON4.Values.Add(Trim(TpDsds.Tables(0).Rows(3).Item("TermsAndConditions")))
                                TERCON5.Values.Add(Trim(TpDsds.Tables(0).Rows(4).Item("TermsAndConditions")))
                                TERCON6.Values.Add(Trim(("")))
                            Case Is >= 6
                                TERCON1.Values.Add(Trim(TpDsds.Tables(0).Rows(0).Item("TermsAndConditions")))
                                TERCON2.Values.Add(Trim(TpDsds.Tables(0).Rows(1).Item("TermsAndConditions")))
                                TERCON3.Values.Add(Trim(TpDsds.Tables(0).Rows(2).Item("TermsAndConditions")))
                                TERCON4.Values.Add(Trim(TpDsds.Tables(0).Rows(3).Item("TermsAndConditions")))
                                TERCON5.Values.Add(Trim(TpDsds.Tables(0).Rows(4).Item("TermsAndConditions")))
                                TERCON6.Values.Add(Trim(TpDsds.Tables(0).Rows(5).Item("TermsAndConditions")))
                        End Select
                    Else
                        TERCON1.Values.Add(Trim(("")))
                        TERCON2.Values.Add(Trim(("")))
                        TERCON3.Values.Add(Trim(("")))
                        TERCON4.Values.Add(Trim(("")))
                        TERCON5.Values.Add(Trim(("")))
                        TERCON6.Values.Add(Trim(("")))

                    End If
                Else
                    TERCON1.Values.Add(Trim(("")))
                    TERCON2.Values.Add(Trim(("")))
                    TERCON3.Values.Add(Trim(("")))
                    TERCON4.Values.Add(Trim(("")))
                    TERCON5.Values.Add(Trim(("")))
                    TERCON6.Values.Add(Trim(("")))

                End If

            Else
                TERCON1.Values.Add(Trim(("")))
                TERCON2.Values.Add(Trim(("")))
                TERCON3.Values.Add(Trim(("")))
                TERCON4.Values.Add(Trim(("")))
                TERCON5.Values.Add(Trim(("")))
                TERCON6.Values.Add(Trim(("")))
            End If
            ' These parameters are declared before the bank lookup so they exist, with names, even
            ' when GoTo L2 skips their values.
            Dim CompanyAddress1 As New Microsoft.Reporting.WinForms.ReportParameter
            Dim BankName As New Microsoft.Reporting.WinForms.ReportParameter
            Dim IFSC As New Microsoft.Reporting.WinForms.ReportParameter
            Dim AccNo As New Microsoft.Reporting.WinForms.ReportParameter
            Dim PanNo As New Microsoft.Reporting.WinForms.ReportParameter
            Dim ConID As New Microsoft.Reporting.WinForms.ReportParameter
            Dim YourRef As New Microsoft.Reporting.WinForms.ReportParameter
            Dim YourRefDate As New Microsoft.Reporting.WinForms.ReportParameter
            Dim Remarks As New Microsoft.Reporting.WinForms.ReportParameter
            Dim CUName As New Microsoft.Reporting.WinForms.ReportParameter

            Dim CCode As New Microsoft.Reporting.WinForms.ReportParameter

            Dim QRcode As New Microsoft.Reporting.WinForms.ReportParameter
            Dim QRstr As String = ""

            Dim DeptW As New Microsoft.Reporting.WinForms.ReportParameter
            ' QcParam1 is renamed to @InvId with the same bill id for the bank lookup. Any reuse
            ' after this point sends the new name.
            QcParam1.ParameterName = "@InvId"
            QcParam1.DbType = WovenServ.DbType.Int64
            QcParam1.Value = InvoiceId

            Param = New WovenServ.SqlParameter() {QcParam1}

            Str = WoMas.FillDatasetFromProcedure("USP_GetBankDtls", Param).OuterXml

            DsAcc = GetDataSet(Str, "")
            BankName.Name = "BankName"
            IFSC.Name = "IFSC"
            AccNo.Name = "AccNo"
            PanNo.Name = "PanNo"
            ConID.Name = "ConId"
            YourRef.Name = "CPONo"
            YourRefDate.Name = "CPODt"
            Remarks.Name = "Remarks"
            CUName.Name = "UName"
            CCode.Name = "CCode"

            ' With no bank table or no bank row, the jump to L2 skips every value below. Bank,
            ' PAN, consignee id, PO, remarks, user name and customer code parameters are still
            ' added to the list, but with no values.
            If DsAcc.Tables.Count = 0 Then
                GoTo L2
            End If
            If DsAcc.Tables(0).Rows.Count = 0 Then
                GoTo L2
            End If


            BankName.Name = "BankName"
            BankName.Values.Add(Trim(DsAcc.Tables(0).Rows(0).Item("BankName")))
            
            IFSC.Name = "IFSC"
            IFSC.Values.Add(Trim(DsAcc.Tables(0).Rows(0).Item("IFSC")))
            AccNo.Name = "AccNo"
            AccNo.Values.Add(Trim(DsAcc.Tables(0).Rows(0).Item("AccNo")))
            PanNo.Name = "PanNo"
            PanNo.Values.Add(Trim(DsAcc.Tables(0).Rows(0).Item("PanNo")))

            ConID.Name = "ConId"
            ' ConId is taken from the header's Consignee_Id, not from the bank data, yet it is
            ' filled only when a bank row exists.
            ConID.Values.Add(Trim(ds.Tables(0).Rows(0).Item("Consignee_Id")))

            YourRef.Name = "CPONo"
            YourRef.Values.Add(Trim(DsAcc.Tables(0).Rows(0).Item("PONo")))
            YourRefDate.Name = "CPODt"
            YourRefDate.Values.Add(Trim(DsAcc.Tables(0).Rows(0).Item("PODt")))
            Remarks.Name = "Remarks"
            Remarks.Values.Add(Trim(DsAcc.Tables(0).Rows(0).Item("Remarks")))

            CUName.Name = "UName"
            CUName.Values.Add(Trim(DsAcc.Tables(0).Rows(0).Item("UName")))

            CCode.Name = "CCode"
            CCode.Values.Add(Trim(DsAcc.Tables(0).Rows(0).Item("Customer_Code")))


L2:

            QRcode.Name = "QRCode"
            ' The QR image is read from a fixed file. QRCode gets a "File:" value only when that
            ' file already exists.
            QRstr = "C:\QRCode.png"
            If System.IO.File.Exists(QRstr) Then
                QRstr = "File:" & QRstr
                QRcode.Values.Add(QRstr)
            End If

            CompanyAddress1.Name = "CompanyAddress1"

            ' The second company address line, read earlier from the header, goes into its own
            ' parameter separate from CompanyAddress.
            CompanyAddress1.Values.Add(Trim(CAdd2))

            ' DeptW is filled from the form's department text box on every path, independent of
            ' the stored Department column.
            DeptW.Name = "Dept"
            DeptW.Values.Add(Trim(TextBoxDepart.Text))


            ' The list gathers every parameter for the single SetParameters call. Several are
            ' added only for certain NewFormatPrint values, to match what each layout declares.
            Dim p As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            p.Add(CustomerName)
            p.Add(CustomerAdd1)
            p.Add(CustomerAdd2)
            p.Add(CustomerCityPin)
            p.Add(CustomerTinNo)
            p.Add(InvNo)
            p.Add(InvDate)
            p.Add(ForCompany)
            p.Add(CompanyName)
            p.Add(CompanyAddress)
            p.Add(CompanyCityPin)
            p.Add(CompanyTinNo)
            p.Add(CompanyCstNo)
            p.Add(CompanyAreaCode)
            p.Add(CompanyTelNo)
            p.Add(CompanyFax)

            p.Add(GrossAmt)
            p.Add(DiscAmt)
            p.Add(VatAmt)
            p.Add(TotalAmt)
            p.Add(CompanyEmail)
            p.Add(Signature)
            p.Add(LeftHeaderA)
            p.Add(CenterHeaderA)
            p.Add(RightHeaderA)
            p.Add(Amount_InWords)
            p.Add(Branch)
            p.Add(PayMode)

            ' CompanyBanner is left out of the "F" format.
            If NewFormatPrint <> "F" Then '5-3-22
                p.Add(CompanyBanner)
            End If

            p.Add(DueDatePara)
            p.Add(TERCON1)
            p.Add(TERCON2)
            p.Add(TERCON3)
            p.Add(TERCON4)
            p.Add(TERCON5)
            p.Add(TERCON6)
            p.Add(RefNoDate)
            p.Add(CSTAT)
            p.Add(ConsigneeName)
            p.Add(ConsigneeAddress)
            p.Add(ConsigneePhoneNo)
            p.Add(ConsigneeTinNo)
            p.Add(QRcode)
            p.Add(ConID)
            p.Add(PanNo)
            p.Add(AccNo)
            p.Add(IFSC)
            p.Add(BankName)
            p.Add(CompanyAddress1)
            p.Add(CUName)
            p.Add(YourRef)
            p.Add(YourRefDate)
            p.Add(Remarks)
            p.Add(DeptW)
            p.Add(CCode)
            ' CDepartW and CTngstW are added only for formats other than "F". They hold values
            ' only when the format is "S".
            If NewFormatPrint <> "F" Then '5-3-22
                p.Add(CDepartW)
                p.Add(CTngstW)
            End If

            ' Logo is added and external images are enabled only in the "F" format. The "File:"
            ' paths need EnableExternalImages to be rendered.
            If NewFormatPrint = "F" Then '5-3-22
                p.Add(Logo)
                f.ReportViewer1.LocalReport.EnableExternalImages = True
            End If
            ' The data source name must match the dataset name inside the .rdlc. The detail table
            ' from USP_Sales_Bill_Detail_RdlcPrint supplies the report's line items.
            f.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Invoice_SalesBill_Print_USP_Sales_Bill_Detail_RdlcPrint", dsP.Tables(0)))
            f.ReportViewer1.LocalReport.SetParameters(p)
            ' Direct printing sends the report RDLC_Direct_Print once per copy, then disposes the
            ' viewer without showing it. A copies box of 0 shows the message, but the loop then
            ' runs zero times, so nothing is printed.
            If CheckBoxDirectPrint.Checked = True Then
                If Val(TextBoxNoOfCopies.Text) = 0 Then
                    MsgBox("No of Copies should not be less than 1 ", MsgBoxStyle.Information, Me.Text)
                    TextBoxNoOfCopies.Focus()
                End If
                ' Val of the copies text is rounded to Integer, so "2" gives two calls and "2.6"
                ' gives three.
                Dim j As Integer = Val(TextBoxNoOfCopies.Text)
                For i As Integer = 1 To j
                    RDLC_Direct_Print(f.ReportViewer1.LocalReport, 1)

                Next i
                f.Dispose()
            Else
                ' Preview path: the viewer opens in print layout at 100 percent zoom.
                ' RefreshReport renders the layout with the parameters and data source set above
                ' before the form is shown.
                f.ShowInTaskbar = True
                f.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
                f.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
                f.ReportViewer1.ZoomPercent = 100
                f.ReportViewer1.RefreshReport()

                f.Show()
            End If

        Catch ex As Exception
            ' Any failure in the steps above ends the print with the exception message. The viewer
            ' is not shown.
            MsgBox(ex.Message)
        End Try
    End Function
End Class
End Namespace
