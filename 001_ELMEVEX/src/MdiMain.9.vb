' Holds the main MDI window's event handlers. A timer makes a label blink while approved customer
' purchase orders wait for confirmation. A pair of helpers asks a configured web endpoint about
' HSN data. The menu handlers each create a form and, unless an open one is found and restored,
' make this window its MdiParent and show it. Several form classes are reused under different Tag
' values. CheckHSNDdate depends on GetHSNUpdatedDate having filled the shared CreatedDate before
' it builds its URL.
Imports System.Net
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Namespace ELMEVEX
Partial Public Class MdiMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While ChkOnlinePo is on, each tick checks for orders: if the query returns at least one, the
    ''' label's visibility is flipped, so successive ticks make it blink; if none come back, the
    ''' label is hidden. The parameter is re-read on every tick, so changing it takes effect without
    ''' a restart. When it isn't "Y", the label is left in whatever state it had.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' UCase makes the test case-insensitive, so a stored "y" turns polling on just as "Y"
        ' does.
        ChkOnlinePo = UCase(TBSMODCommon.gblParameterValue("ChkOnlinePo", gblCompDet.CompanyId, gblBranchId))
        If ChkOnlinePo = "Y" Then

            ' A new service proxy and DataSet are created on every tick.
            Dim WovSrv As New WovenServ.WovenService
            Dim ds As New DataSet
            Dim vcmd As String
            Dim vWhere As String
            Dim xmlsrt As String

            ' Any exception from the query, the XML conversion or the label is caught and dropped.
            ' A failed tick therefore leaves the label as it was, and the next tick tries again.
            Try
                ' vWhere starts as Nothing, which & treats as an empty string, so after this line
                ' it holds only this condition.
                vWhere = vWhere & " and QH.Confirmed_Status='N'"
                vcmd = "select distinct  Order_Id"
                ' WHERE 1=1 lets the appended condition begin with "and". The left outer joins
                ' never drop header rows, and DISTINCT collapses any duplicates they add. Only
                ' whether any row comes back matters below.
                vcmd = vcmd & "  from ELMEVEX_Customer_PO_Hdr as QH left outer join ELMEVEX_CUSTOMER_MST as CM on  CM.Customer_Id=QH.Customer_Id left outer join ELMEVEX_BRANCH_MST as BM on BM.Branch_Id=QH.Cus_Branchid left outer join ELMEVEX_CUSTOMER_USER_MST as UM on QH.ApproveBy=UM.User_Id WHERE 1=1 and Approve='Y' "
                vcmd = vcmd & vWhere
                ' The service returns an XML node, and its OuterXml is turned back into a DataSet
                ' by GetDataSet.
                xmlsrt = WovSrv.ExecuteQuery(Trim(vcmd)).OuterXml
                ds = GetDataSet(xmlsrt, "")

                ' The three nested checks hide the label if the conversion gave no DataSet, no
                ' table, or a table with no rows.
                If Not ds Is Nothing Then
                    If ds.Tables.Count > 0 Then
                        If ds.Tables(0).Rows.Count > 0 Then
                            ' Example: with one approved, unconfirmed order, three ticks show the
                            ' label as visible, hidden, visible; once the query returns zero rows,
                            ' the next tick hides it.
                            If LblBlink.Visible = True Then
                                LblBlink.Visible = False
                            Else
                                LblBlink.Visible = True
                            End If

                            ' DoEvents lets the window repaint the label's new state before the
                            ' handler returns.
                            Application.DoEvents()
                        Else
                            LblBlink.Visible = False
                        End If
                    Else
                        LblBlink.Visible = False
                    End If
                Else
                    LblBlink.Visible = False

                End If
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub LblBlink_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblBlink.MouseHover
        ' Hovering over the label turns the polling timer on.
        Timer1.Enabled = True
    End Sub

    Private Sub LblBlink_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblBlink.MouseLeave
        ' Timer.Start does the same as setting Enabled to True, so after these two lines the timer
        ' is running again.
        Timer1.Enabled = False
        Timer1.Start()
    End Sub

    ''' <summary>
    ''' The blinking "New Purchase Order" (approved customer orders not yet confirmed) opens Approval > Customer PO
    ''' Acceptance, as its menu item does.
    ''' </summary>
    Private Sub LblBlink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblBlink.Click
        MnuCusAprv.PerformClick()
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    ''' <summary>
    ''' FormDCReport is opened here with Tag "PendingSales" and further down with
    ''' "CustomerWiseBillDetails"; the Tag is what tells the two uses apart.
    ''' </summary>
    Private Sub MenuItem2_Click_3(ByVal sender As Object, ByVal e As System.EventArgs) Handles MnuPendingInvoice.Click
        Dim rptFrm As New FormDCReport
        rptFrm.Tag = "PendingSales"
        ' ReportType is shared state assigned before Show, so it already holds "R" when the new
        ' form loads.
        ReportType = "R"
        rptFrm.MdiParent = Me
        rptFrm.Show()
    End Sub

    Private Sub MenuPriceList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuPriceList.Click


        Dim rptfrm As New FrmPriceList
        rptfrm.Tag = "PriceList"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MnuCustomerdetailupdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCustomerdetailupdate.Click


        Dim rptfrm As New FormCustomerDetailUpdate()

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MnuUpdateDeviceid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuUpdateDeviceid.Click


        Dim rptfrm As New FormTomsConnect()

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MnuDelHis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDelHis.Click


        Dim rptfrm As New FrmDeleteHistory()

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MenuItemMonthWiseSalesRegisterWithoutReceipt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemMonthWiseSalesRegisterWithoutReceipt.Click

        Dim rptfrm As New FormSalesRegisterMonthWise_WithoutReceipt
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MnuCustomerWiseSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCustomerWiseSales.Click

        Dim rptfrm As New FormItemWiselastsales()
        ReportType = "R"
        rptfrm.Tag = "CustomerWiseItemSales"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MnuCustomerWiseBillDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCustomerWiseBillDetails.Click


        ' Unlike the pending invoice handler, which opens the same form class, this one leaves
        ' ReportType unchanged.
        Dim rptfrm As New FormDCReport()
        rptfrm.Tag = "CustomerWiseBillDetails"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MnubillwiseItemDtls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnubillwiseItemDtls.Click


        Dim rptfrm As New FormItemDetails()
        rptfrm.Tag = "BillWiseItemDetails"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MnuItemZeroSales_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItemZeroSales.Click


        Dim rptfrm As New FormZeroSales()
        rptfrm.Tag = "ZeroSalesCustomer"

        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MnuItemContractDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItemContractDetails.Click
        ' The form is built before the lookup because its Name is the key FindForm searches this
        ' window's children for.
        Dim FrmSales As New FormContractMaster
        Dim tFrm As Form
        tFrm = New Form
        tFrm = modCommon.FindForm(FrmSales.Name, Me)
        ' When no open window has that name, the new instance becomes a child and gets the main
        ' window's imgIcon list for its toolbar before it is shown.
        If IsNothing(tFrm) Then
            FrmSales.MdiParent = Me
            FrmSales.tbrGeneral.ImageList = imgIcon
            FrmSales.Show()
        Else
            ' When one is open, it is set back to normal size and the unused new instance is
            ' disposed. The variable is then pointed at the open window, so a second click brings
            ' back the existing contract master instead of adding another.
            tFrm.WindowState = FormWindowState.Normal
            FrmSales.Dispose()
            FrmSales = DirectCast(tFrm, FormContractMaster)
        End If
        ' AuthenticateToolbars receives the window on screen, either the new FrmSales instance or
        ' the restored one. sender.TAG is resolved at run time from the clicked menu
        ' item.
        AuthenticateToolbars(FrmSales, sender.TAG)
    End Sub

    Private Sub MnuItemSalesPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItemSalesPrint.Click


        Dim Rptfrm As New FormSalesBillPrint
        Rptfrm.Tag = "Sales Bill Print"
        Rptfrm.MdiParent = Me
        Rptfrm.Show()
    End Sub

    Private Sub Mnuitemcontractdetailsrpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnuitemcontractdetailsrpt.Click

        Dim rptfrm As New FormContractDetailsreport
        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MenuItemQuotationReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemQuotationReport.Click

        Dim rptFrm As New FormQuotationReport
        rptFrm.Tag = "R"
        ReportType = "R"
        rptFrm.MdiParent = Me
        rptFrm.Show()
    End Sub

    Private Sub Mnueinvoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnueinvoice.Click


        ' SalesEwayGenerateReport is also opened by the credit note and debit note handlers;
        ' across the three, only the Tag and the caption differ.
        Dim rptfrm As New SalesEwayGenerateReport

        rptfrm.Tag = "EInvoiceBill"
        rptfrm.Text = "E-Invoice Generated"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MenuItemMailLogStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemMailLogStatus.Click


        Dim rptfrm As New FormMaillogStatus()

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MnuitemPrpductwisetracking_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuitemPrpductwisetracking.Click

        Dim rptfrm As New FormSOproductstatusReport()

        rptfrm.Tag = "SoproductstatusReport"

        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MenuItem2_Click_4(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim rptfrm As New SalesEwayGenerateReport

        rptfrm.Tag = "EInvoiceBill"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MnuCrNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCrNote.Click

        Dim rptfrm As New SalesEwayGenerateReport

        rptfrm.Tag = "ECreditNote"
        rptfrm.Text = " Credit Note Generated"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MnuEway_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEway.Click


        ' SalesEwayGenerateoldReport is also opened by the DC handler below with Tag
        ' "SalesGenerateDCTag"; apart from the caption, that Tag is all that separates the two.
        Dim rptfrm As New SalesEwayGenerateoldReport()

        rptfrm.Tag = "SalesEwayGenerateoldReport"

        rptfrm.Text = "Eway Bill Generated"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MnuDebitNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDebitNote.Click

        Dim rptfrm As New SalesEwayGenerateReport

        rptfrm.Tag = "EDebitNote"
        rptfrm.Text = "Debit Note Generate"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MenuEwbDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuEwbDetails.Click


        Dim rptfrm As New FormEwayBillDetails()

        rptfrm.Tag = "UpdateEwb"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MnuInvdetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuInvdetails.Click


        Dim rptfrm As New FormInvReportBillWise()

        rptfrm.Tag = "CustOutStadingBillwise"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()


    End Sub

    Private Sub MnuUpdatedintally_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuUpdatedintally.Click

        Dim rptfrm As New FromSalesTallyInUpdate()

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MenuItem2_Click_5(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MenuApiConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuApiConfig.Click


        Dim Rptfrm As New FormApiConfig
        Rptfrm.Tag = "R"
        ReportType = "R"
        Rptfrm.MdiParent = Me
        ' Forms that have a tbrGeneral toolbar are handed the main window's imgIcon list, so their
        ' buttons draw from the same images.
        Rptfrm.tbrGeneral.ImageList = imgIcon
        Rptfrm.Show()
    End Sub

    Private Sub MenuItemTransporterMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemTransporterMaster.Click

        Dim Rptfrm As New FormTransporterMaster
        Rptfrm.Tag = "TransporterMaster"
        ReportType = "R"
        Rptfrm.MdiParent = Me
        Rptfrm.tbrGeneral.ImageList = imgIcon
        Rptfrm.Show()
    End Sub

    Private Sub MenuItemEInvoiceLogDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemEInvoiceLogDetail.Click


        Dim rptfrm As New FormEInvoiceLogDetail

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MenuItemCRM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCRM.Click

    End Sub

    Private Sub MenuItemDriverMaster_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemDriverMaster.Click


        Dim Rptfrm As New FormDriverMaster
        Rptfrm.Tag = "DriverMaster"
        ReportType = "R"
        Rptfrm.MdiParent = Me
        Rptfrm.tbrGeneral.ImageList = imgIcon
        Rptfrm.Show()
    End Sub

    Private Sub MenuItem2_Click_6(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MnuEwayDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEwayDC.Click


        Dim rptfrm As New SalesEwayGenerateoldReport()

        rptfrm.Tag = "SalesGenerateDCTag"

        rptfrm.Text = "Eway Bill Generated-DC"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MenuItemContactUs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemContactUs.Click


        Dim rptfrm As New FormContactHelp()

        rptfrm.Tag = "ContactHelp"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MenuItemCustomBillPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCustomBillPrint.Click


        Dim rptfrm As New FormCustomSalesPrint

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MenuUpdateEInvoiceResponse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuUpdateEInvoiceResponse.Click


        Dim rptfrm As New FormUpdateEInvoiceResponse
        rptfrm.Tag = "UpdateEInvoiceResponse"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.tbrGeneral.ImageList = imgIcon
        rptfrm.Show()


    End Sub

    Private Sub MenuItemSalesUploadCusPortal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSalesUploadCusPortal.Click


        Dim rptfrm As New FromSalesUploadPortal

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MenuUpdateEWayBillResponse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuUpdateEWayBillResponse.Click


        Dim rptfrm As New FormUpdateEwaybillResponse
        rptfrm.Tag = "UpdateEWayBillResponse"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.tbrGeneral.ImageList = imgIcon
        rptfrm.Show()
    End Sub

    ''' <summary>
    ''' Reads the creation date of the newest HSN_validate row into the shared CreatedDate, which
    ''' CheckHSNDdate then appends to its URL.
    ''' </summary>
    Private Sub GetHSNUpdatedDate()

        Dim ds As New DataSet
        Dim WovSrv As New WovenServ.WovenService
        Dim xmlstr As String
        Dim Qry As String = ""

        ' TOP 1 with ORDER BY Id DESC picks the row with the highest Id. CONVERT style 112 turns
        ' its date into an eight-digit year-month-day string with no separators.
        Qry = "select top 1 convert(varchar(15),createdDate,112) as createdDate   from HSN_validate order by Id desc"

        xmlstr = WovSrv.ExecuteQuery(Qry.ToString).OuterXml
        If xmlstr = "" Then

        End If

        ds = GetDataSet(xmlstr, "")

        ' If there is no table or no row, CreatedDate becomes a string of two single-quote
        ' characters, and that text is what later goes into the URL.
        If ds.Tables.Count <> 0 Then
            If ds.Tables(0).Rows.Count <> 0 Then
                CreatedDate = ds.Tables(0).Rows(0).Item("createdDate")
            Else
                CreatedDate = ("''")
            End If
        Else
            CreatedDate = ("''")
        End If

    End Sub


    ''' <summary>
    ''' Returns True only when the JSON body fetched from the configured URL carries a StatusCode of
    ''' 200.
    ''' </summary>
    Private Function CheckHSNDdate() As Boolean
        Dim type As String = "API"
        Dim hsnInfo As String

        Dim y As String = hsnInfo
        Dim wbSrv As New WovenServ.WovenService
        Dim url As String

        ' The comparison is case-sensitive, so only an exact "N" skips the request. Return Nothing
        ' in a Boolean function yields False.
        Dim IsNeedHSN As String = My.Settings.IsNeedHSN.ToString
        If IsNeedHSN = "N" Then
            Return Nothing
        End If

        ' SystemDefault leaves the choice of TLS version to the operating system.
        ' ServicePointManager settings apply to the whole process, so later requests are affected
        ' as well.
        System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.SystemDefault
        Dim request As Object = hsnInfo
        ' This call must come before the URL is built, because it sets CreatedDate, which the next
        ' lines read.
        GetHSNUpdatedDate()
        hsnvaL = My.Settings.hsnurl1.ToString
        ' The date is appended with no separator, so hsnurl1 must already end exactly where the
        ' date belongs in the address.
        url = hsnvaL & CreatedDate
        Dim httpRequest As Object = DirectCast(WebRequest.Create(url), HttpWebRequest)
        httpRequest.Method = "GET"

        ' GetResponse throws a WebException for HTTP error statuses, so those propagate out of
        ' this function instead of returning False.
        Using httpResponse As WebResponse = httpRequest.GetResponse()
            Using streamReader As New IO.StreamReader(httpResponse.GetResponseStream())
                Dim result As Object = streamReader.ReadToEnd()
                ' The whole body is read as one string and parsed as a JSON token; a body that
                ' isn't JSON makes DeserializeObject throw.
                Dim jsonObj As JToken = JsonConvert.DeserializeObject(Of JToken)(result)
                ' The test reads a StatusCode field inside the JSON body, not the HTTP status
                ' line. Any other value, for example 400, returns False.
                If CInt(jsonObj.SelectToken("StatusCode")) = 200 Then
                    Return True
                Else
                    Return False
                End If
            End Using
        End Using

    End Function

    Private Sub MenuItemHSNImportReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemHSNImportReport.Click


        Dim Rptfrm As New FormHSNImportReport
        Rptfrm.Tag = "R"
        ReportType = "R"
        Rptfrm.MdiParent = Me

        Rptfrm.Show()

    End Sub

    Private Sub MenuItemFormPaymentFollowUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFormPaymentFollowUp.Click


        Dim Rptfrm As New FormPaymentFollowUp
        Rptfrm.Tag = "R"
        ReportType = "R"
        Rptfrm.MdiParent = Me

        Rptfrm.Show()

    End Sub

    Private Sub MenuItemSales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSales.Click

    End Sub

    Private Sub MenuItemAdmin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemAdmin.Click

    End Sub

    Private Sub MenuItemFormSalesEventMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFormSalesEventMaster.Click
        ' Uses the same lookup-or-create pattern as the contract master: an open window with this
        ' form's Name is restored and the freshly built instance is disposed.
        Dim FrmSales As New FormSalesEventTitleMaster
        Dim TFrm As Form
        TFrm = New Form
        TFrm = modCommon.FindForm(FrmSales.Name, Me)
        If IsNothing(TFrm) Then
            FrmSales.MdiParent = Me
            FrmSales.tbrGeneral.ImageList = imgIcon
            FrmSales.Show()
        Else
            TFrm.WindowState = FormWindowState.Normal
            FrmSales.Dispose()
            FrmSales = DirectCast(TFrm, FormSalesEventTitleMaster)
        End If
        ' The window on screen, new or restored, is passed here.
        AuthenticateToolbars(FrmSales, sender.TAG)
    End Sub

    Private Sub MenuItemCustomerOutstandingForPaymentFollowup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCustomerOutstandingForPaymentFollowup.Click

        Dim rptfrm As New FormCOPaymetFollowup()

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MenuItemCustomerOutstandingForPaymentDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCustomerOutstandingForPaymentDetails.Click


        Dim rptfrm As New FormCustomerOutstandingBalanceDetails

        rptfrm.Tag = "R"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

    Private Sub MenuUpdateEwayDetailsPortal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuUpdateEwayDetailsPortal.Click

        Dim rptfrm As New FormUdateBEwayBillDetails
        rptfrm.Tag = "UpdateEWayDetailsPortal"
        ReportType = "R"
        rptfrm.MdiParent = Me

        rptfrm.Show()
    End Sub

    Private Sub MenuItemGSTLimitationForEwayBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemGSTLimitationForEwayBill.Click

        ' Tag is set to an empty string here and in the fiscal year handler, where many report
        ' handlers use "R".
        Dim rptfrm As New FormGstLimitationForEwayBill
        rptfrm.Tag = ""
        ReportType = "R"
        rptfrm.MdiParent = Me

        rptfrm.Show()
    End Sub

    Private Sub MenuItemFiscalYearUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemFiscalYearUpdate.Click


        Dim rptfrm As New FormFinancialyearUpdate
        rptfrm.Tag = ""
        ReportType = "R"
        rptfrm.MdiParent = Me

        rptfrm.Show()
    End Sub

    Private Sub MenuItemUserControlCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemUserControlCenter.Click
        ' Unlike the contract master and event title handlers, this one does no lookup, so each
        ' click opens another User Control Center window.
        Dim FrmUserControlCenter As New FormUserControlCenter
        FrmUserControlCenter.MdiParent = Me
        FrmUserControlCenter.tbrGeneral.ImageList = imgIcon
        FrmUserControlCenter.Show()
        ' Called after Show, with the clicked item's Tag resolved at run time.
        AuthenticateToolbars(FrmUserControlCenter, sender.TAG)
    End Sub

    Private Sub MenuItemExporttoExcelGSTR1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExporttoExcelGSTR1.Click

        ' The GSTR1, GSTR2A and GSTR2B export handlers set neither Tag nor ReportType before
        ' showing their form.
        Dim rptfrm As New FrmExcelExportGSTR1
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MenuItemExportExcelGSTR2A_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExportExcelGSTR2A.Click

        Dim rptfrm As New FrmExcelExportGSTR2A
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MenuItemExportExcelGSTR2B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemExportExcelGSTR2B.Click

        Dim rptfrm As New FrmExcelExportGSTR2B
        rptfrm.MdiParent = Me
        rptfrm.Show()

    End Sub

    Private Sub MenuItemCreditDebitReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemCreditDebitReport.Click


        Dim rptfrm As New FormDebitCreditReport()

        ' The Tag holds a slash, so any code matching on it must use this exact text.
        rptfrm.Tag = "Debit/CreditReport"
        ReportType = "R"
        rptfrm.MdiParent = Me
        rptfrm.Show()
    End Sub

End Class
End Namespace
