' Builds and shows the Sales Register report, and sets up the multi-report filter form around it.
' The form's Tag picks the report: Load removes the tabs the report does not use, and each
' activation sets the captions and which filter controls are visible. Init fills the filters with
' the logged-in company, branch and date. Condition turns those filters into an " and ..." text
' that the stored procedures take. SalesRegister reads the company header, the register rows and
' optional extra fields over the WovenServ service, merges the extra values into the register
' table, and passes everything to a new RDLC viewer window.
Imports Microsoft.Reporting.WinForms
Imports System.Web.HttpUtility
Imports TBSMODCommon
Namespace ELMEVEX
Partial Public Class FormDCReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes three service calls in a fixed order: company header, register rows, then extra
    ''' fields. Each later step uses the earlier results. An empty header or register result shows
    ''' "Records Not Found" and stops, so no viewer opens. Any exception outside the inner Try
    ''' blocks goes to the outer Catch, which shows the exception message.
    ''' </summary>
    Private Function SalesRegister()
        Try
            Dim strPath As String
            Dim RDLCPath As String
            Dim strXMLDoc As String
            Dim xmlDoc As New System.Xml.XmlDocument()
            ' One service object is reused for all three calls. strXMLDoc is overwritten by each
            ' call before its result is parsed.
            Dim objService As New WovenServ.WovenService
            Dim ReportDataset As New DataSet
            Dim param0 As New WovenServ.SqlParameter
            param0.ParameterName = "@Company_Id"
            param0.DbType = WovenServ.DbType.Int64
            ' TextBoxCompany.Tag holds the company id that Init stored, so Val gives that id here;
            ' an empty Tag gives 0.
            param0.Value = Val(TextBoxCompany.Tag)
            Dim Paramlist1() As WovenServ.SqlParameter = {param0}
            ' The service returns an XML document. Its OuterXml text is handed to GetDataSet,
            ' which turns it back into a DataSet.
            strXMLDoc = objService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", Paramlist1).OuterXml
            Dim DS As New DataSet
            ' Nothing, no tables and no rows are three separate checks. Each one ends the report
            ' with the same message.
            DS = GetDataSet(strXMLDoc, "")
            If DS Is Nothing Then
                MsgBox("Records Not Found")
            Else
                If DS.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                Else
                    If DS.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                    Else
                        ' The address line is built from the first header row as
                        ' "Address1,Address2,City - Zip_Code, GSTIN : TNGST". It replaces the
                        ' value that the Activated handler stored from gblCompDet, so the report
                        ' shows the header procedure's address.
                        companyAddress = (Trim(DS.Tables(0).Rows(0).Item("Address1")) + "," + Trim(DS.Tables(0).Rows(0).Item("Address2"))) + "," + Trim(DS.Tables(0).Rows(0).Item("City")) + " - " + Trim(DS.Tables(0).Rows(0).Item("Zip_Code")) + ", GSTIN : " + Trim(DS.Tables(0).Rows(0).Item("TNGST"))

                        Dim param01 As New WovenServ.SqlParameter
                        param01.ParameterName = "@Strcond"
                        param01.DbType = WovenServ.DbType.String
                        ' Condition also rewrites the shared StrCond field. The text sent as
                        ' @Strcond therefore matches what the filters show at the moment of the
                        ' click.
                        Dim StrCond1 As String = Condition("SalesRegister")
                        param01.Value = StrCond1
                        Dim param20 As New WovenServ.SqlParameter
                        param20.ParameterName = "@VatPer1"
                        param20.DbType = WovenServ.DbType.Double
                        ' TAX1 and TAX2 go into the procedure as @VatPer1/@VatPer2. They are also
                        ' passed to the report as parameters further down, so both sides see the
                        ' same rates.
                        param20.Value = TAX1
                        Dim param21 As New WovenServ.SqlParameter
                        param21.ParameterName = "@VatPer2"
                        param21.DbType = WovenServ.DbType.Double
                        param21.Value = TAX2
                        Dim param3 As New WovenServ.SqlParameter
                        param3.ParameterName = "@Company_Id"
                        ' @Company_Id is declared as String here, while the header call above
                        ' declares it as Int64. Both calls get the same numeric value from the
                        ' Tag.
                        param3.DbType = WovenServ.DbType.String
                        param3.Value = Val(TextBoxCompany.Tag)
                        Dim Paramlist As WovenServ.SqlParameter() = {param01, param20, param21, param3}
                        ' The register rows come back as table 0 of ReportDataset. This is the
                        ' table the RDLC binds to, and the table the extra-field loop below edits
                        ' in place.
                        strXMLDoc = objService.FillDatasetFromProcedure("USP_Sales_Register_RdlcReport", Paramlist).OuterXml
                        ReportDataset = GetDataSet(strXMLDoc, "")
                        If ReportDataset Is Nothing Then
                            MsgBox("Records Not Found")
                        Else
                            If ReportDataset.Tables.Count = 0 Then
                                MsgBox("Records Not Found")
                            Else
                                If ReportDataset.Tables(0).Rows.Count = 0 Then
                                    MsgBox("Records Not Found")
                                Else
                                    ' Starts as an empty DataSet. If the query throws, the
                                    ' exception is swallowed and this stays empty, so the report
                                    ' still runs with blank labels and no merged values.
                                    Dim CustomerOtherFoundField As New DataSet
                                    Try
                                        ' TempSalesOther_Fn is read as a whole. Its column layout
                                        ' decides how many label and value fields the report gets:
                                        ' position 0 is skipped, and positions 1 to 4 carry the
                                        ' extra fields.
                                        strXMLDoc = objService.ExecuteQuery("Select * from TempSalesOther_Fn").OuterXml
                                        CustomerOtherFoundField = GetDataSet(strXMLDoc, "")
                                    Catch ex As Exception
                                    End Try
                                    ' Each run creates a new viewer form and opens it with Show,
                                    ' not ShowDialog. Running the report twice leaves two
                                    ' independent windows.
                                    Dim cr As New frmRDLCReportViewer
                                    ' The RDLC file is loaded from an RDLC folder under the
                                    ' executable's startup directory, by path, not as an embedded
                                    ' resource.
                                    RDLCPath = Application.StartupPath & "\RDLC\SalesRegister.rdlc"
                                    cr.ReportViewer1.LocalReport.ReportPath = RDLCPath
                                    Dim ReportParameterCompanyName As New ReportParameter
                                    ReportParameterCompanyName.Name = "CompanyName"
                                    ReportParameterCompanyName.Values.Add(Trim(DS.Tables(0).Rows(0).Item("Company_Name")))

                                    Dim ReportParameterCompanyAddress As New ReportParameter
                                    ReportParameterCompanyAddress.Name = "CompanyAddress"
                                    ReportParameterCompanyAddress.Values.Add(Trim(companyAddress))

                                    Dim ReportParameterHeadingDetail As New ReportParameter
                                    ReportParameterHeadingDetail.Name = "ReportHeading"
                                    ' When the pay mode is not "All", the heading starts with the
                                    ' mode in brackets, e.g. "(Cash) ". When ComboBoxDateType
                                    ' index 1 is selected, the from-date text is shown at both
                                    ' ends of the range, matching the single-date filter in
                                    ' Condition.
                                    ReportParameterHeadingDetail.Values.Add(IIf(ComboBoxPayMode.SelectedItem = "All", "", "(" & ComboBoxPayMode.SelectedItem & ") ") & " Sales Report Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))

                                    Dim ReportParameterCustomerName As New ReportParameter
                                    ReportParameterCustomerName.Name = "CustomerName"
                                    ' A Tag of 0 or empty means no customer was picked. The
                                    ' parameter then gets a single space instead of the "For the
                                    ' Customer" line.
                                    If Val(TextBoxCustomer.Tag) = 0 Then
                                        ReportParameterCustomerName.Values.Add(" ")
                                    Else
                                        ReportParameterCustomerName.Values.Add(" For the Customer : " & Trim(TextBoxCustomer.Text))
                                    End If
                                    Dim ReportParameterTAX1 As New ReportParameter
                                    ReportParameterTAX1.Name = "TAX1"
                                    ReportParameterTAX1.Values.Add(TAX1)

                                    Dim ReportParameterTAX2 As New ReportParameter
                                    ReportParameterTAX2.Name = "TAX2"
                                    ReportParameterTAX2.Values.Add(TAX2)

                                    ' Label1 to Label4 are created without values here. The
                                    ' column-count branches below fill them with either decoded
                                    ' column names or single spaces.
                                    Dim ReportParameterLabelField1 As New ReportParameter
                                    ReportParameterLabelField1.Name = "Label1"
                                    Dim ReportParameterLabelField2 As New ReportParameter
                                    ReportParameterLabelField2.Name = "Label2"

                                    Dim ReportParameterLabelField3 As New ReportParameter
                                    ReportParameterLabelField3.Name = "Label3"

                                    Dim ReportParameterLabelField4 As New ReportParameter
                                    ReportParameterLabelField4.Name = "Label4"

                                    Dim ReportParameterProfit As New ReportParameter
                                    ReportParameterProfit.Name = "Profit"

                                    Dim ReportParameterSalesMan As New ReportParameter
                                    ReportParameterSalesMan.Name = "SalesMan"

                                    ' Profit and SalesMan are passed as "Y"/"N" flags. SalesMan is
                                    ' "Y" only when a salesman id is in txtsalesman.Tag, which is
                                    ' the same tag that Condition uses for the SBH.SalesManId
                                    ' filter.
                                    If ChkWithProfit.Checked Then
                                        ReportParameterProfit.Values.Add("Y")
                                    Else
                                        ReportParameterProfit.Values.Add("N")
                                    End If

                                    If Not Val(txtsalesman.Tag) = 0 Then
                                        ReportParameterSalesMan.Values.Add("Y")
                                    Else
                                        ReportParameterSalesMan.Values.Add("N")
                                    End If
                                    ' The label fields get their text only when the extra-field
                                    ' result has a table with at least one row. The three Else
                                    ' branches below give all four labels a single space when the
                                    ' DataSet, its table or its rows are missing.
                                    If CustomerOtherFoundField IsNot Nothing Then
                                        If CustomerOtherFoundField.Tables.Count > 0 Then
                                            If CustomerOtherFoundField.Tables(0).Rows.Count > 0 Then
                                                ' The column count chooses how many labels carry
                                                ' real text. Example: with 3 columns, the names of
                                                ' positions 1 and 2 become Label1 and Label2, and
                                                ' Label3 and Label4 get a space.
                                                Select Case Val(CustomerOtherFoundField.Tables(0).Columns.Count)
                                                    Case 2
                                                        ' Column names pass through DecodeInternalField.
                                                        ' Encoded characters in a name therefore appear as
                                                        ' readable label text, and other underscores are
                                                        ' dropped.
                                                        ReportParameterLabelField1.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(1).ColumnName)))
                                                        ReportParameterLabelField2.Values.Add(" ")
                                                        ReportParameterLabelField3.Values.Add(" ")
                                                        ReportParameterLabelField4.Values.Add(" ")
                                                    Case 3
                                                        ReportParameterLabelField1.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(1).ColumnName)))
                                                        ReportParameterLabelField2.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(2).ColumnName)))

                                                        ReportParameterLabelField3.Values.Add(" ")
                                                        ReportParameterLabelField4.Values.Add(" ")
                                                    Case 4
                                                        ReportParameterLabelField1.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(1).ColumnName)))
                                                        ReportParameterLabelField2.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(2).ColumnName)))
                                                        ReportParameterLabelField3.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(3).ColumnName)))
                                                        ReportParameterLabelField4.Values.Add(" ")
                                                    Case 5
                                                        ReportParameterLabelField1.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(1).ColumnName)))
                                                        ReportParameterLabelField2.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(2).ColumnName)))
                                                        ReportParameterLabelField3.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(3).ColumnName)))
                                                        ReportParameterLabelField4.Values.Add(DecodeInternalField(Trim(CustomerOtherFoundField.Tables(0).Columns(4).ColumnName)))
                                                    ' Case 5 is listed first, so this branch is reached
                                                    ' only with 6 or more columns. In that case all four
                                                    ' labels are blanked.
                                                    Case Is > 4
                                                        ReportParameterLabelField1.Values.Add(" ")
                                                        ReportParameterLabelField2.Values.Add(" ")
                                                        ReportParameterLabelField3.Values.Add(" ")
                                                        ReportParameterLabelField4.Values.Add(" ")
                                                End Select
                                            Else
                                                ReportParameterLabelField1.Values.Add(" ")
                                                ReportParameterLabelField2.Values.Add(" ")
                                                ReportParameterLabelField3.Values.Add(" ")
                                                ReportParameterLabelField4.Values.Add(" ")
                                            End If
                                        Else
                                            ReportParameterLabelField1.Values.Add(" ")
                                            ReportParameterLabelField2.Values.Add(" ")
                                            ReportParameterLabelField3.Values.Add(" ")
                                            ReportParameterLabelField4.Values.Add(" ")
                                        End If
                                    Else
                                        ReportParameterLabelField1.Values.Add(" ")
                                        ReportParameterLabelField2.Values.Add(" ")
                                        ReportParameterLabelField3.Values.Add(" ")
                                        ReportParameterLabelField4.Values.Add(" ")
                                    End If

                                    ' Extra values are merged into the register rows before the
                                    ' table is attached to the viewer, so the report shows the
                                    ' merged values. This step needs only a table; the row count
                                    ' is checked by the loop itself.
                                    If CustomerOtherFoundField IsNot Nothing Then
                                        If CustomerOtherFoundField.Tables.Count <> 0 Then
                                            Try
                                                Dim i As Integer
                                                Dim DefaultCount As Integer
                                                Dim ValueCount1 As Double = 0
                                                Dim ValueCount2 As Double = 0
                                                Dim ValueCount3 As Double = 0
                                                Dim ValueCount4 As Double = 0
                                                Dim DRNew As DataRow
                                                Dim DR() As DataRow
                                                ' Each row of the extra-field table is matched to
                                                ' its bill through the Sales_Bill_Id column.
                                                For i = 0 To CustomerOtherFoundField.Tables(0).Rows.Count - 1
                                                    DRNew = CustomerOtherFoundField.Tables(0).Rows(i)
                                                    DefaultCount = CustomerOtherFoundField.Tables(0).Rows(i).Item("Sales_Bill_Id")
                                                    ' The filter is built with the id in quotes.
                                                    ' Example: id 57 gives "Sales_Bill_Id='57'". The
                                                    ' first matching register row is the one updated.
                                                    DR = ReportDataset.Tables(0).Select("Sales_Bill_Id=" & "'" & DefaultCount.ToString & "'")
                                                    Dim DR1 As DataRow
                                                    DR1 = DR(0)
                                                    Dim DefaultValue As Double
                                                    Dim DefaultValue1 As Double

                                                    ' The same column count used for the labels decides
                                                    ' how many Value columns are written, so Label N
                                                    ' describes Value N.
                                                    Select Case CustomerOtherFoundField.Tables(0).Columns.Count
                                                        ' With a single extra column, Value1 is always
                                                        ' replaced by the extra value, even if it already
                                                        ' held a nonzero number.
                                                        Case 2
                                                            DefaultValue = DRNew(1)
                                                            DR1.Item("Value1") = DefaultValue.ToString
                                                        ' With two or more extra columns, a ValueN cell is
                                                        ' written only when Val of its current content is 0.
                                                        ' Example: Value1 = "12" stays, and Value2 = ""
                                                        ' becomes the extra value. Nonzero register values
                                                        ' therefore win.
                                                        Case 3
                                                            DefaultValue = DRNew(1)
                                                            DefaultValue1 = DRNew(2)
                                                            If Val(DR1.Item("Value1")) = 0 Then
                                                                DR1.Item("Value1") = DefaultValue.ToString
                                                            End If
                                                            If Val(DR1.Item("Value2")) = 0 Then
                                                                DR1.Item("Value2") = DefaultValue1.ToString
                                                            End If
                                                        Case 4
                                                            DefaultValue = DRNew(1)
                                                            DefaultValue1 = DRNew(2)
                                                            Dim DefaultValue2 As Double
                                                            DefaultValue2 = DRNew(3)
                                                            If Val(DR1.Item("Value1")) = 0 Then
                                                                DR1.Item("Value1") = DefaultValue.ToString
                                                            End If
                                                            If Val(DR1.Item("Value2")) = 0 Then
                                                                DR1.Item("Value2") = DefaultValue1.ToString
                                                            End If
                                                            If Val(DR1.Item("Value3")) = 0 Then
                                                                DR1.Item("Value3") = DefaultValue2.ToString
                                                            End If
                                                        Case 5
                                                            DefaultValue = DRNew(1)
                                                            DefaultValue1 = DRNew(2)
                                                            Dim DefaultValue2 As Double
                                                            Dim DefaultValue3 As Double
                                                            DefaultValue2 = DRNew(3)
                                                            DefaultValue3 = DRNew(4)
                                                            If Val(DR1.Item("Value1")) = 0 Then
                                                                DR1.Item("Value1") = DefaultValue.ToString
                                                            End If
                                                            If Val(DR1.Item("Value2")) = 0 Then
                                                                DR1.Item("Value2") = DefaultValue1.ToString
                                                            End If
                                                            If Val(DR1.Item("Value3")) = 0 Then
                                                                DR1.Item("Value3") = DefaultValue2.ToString
                                                            End If
                                                            If Val(DR1.Item("Value4")) = 0 Then
                                                                DR1.Item("Value4") = DefaultValue3.ToString
                                                            End If
                                                    End Select
                                                Next
                                            Catch ex As Exception
                                                ' Any failure in the loop shows its message and
                                                ' leaves the remaining rows unmerged. Execution
                                                ' continues, so the viewer still opens with what was
                                                ' merged so far.
                                                MsgBox(ex.Message)
                                            End Try
                                        End If
                                    End If

                                    ' Bound 11 gives twelve slots, indexes 0 to 11, one per
                                    ' parameter below. The names set on each parameter, not these
                                    ' positions, are what the report matches.
                                    Dim ReportParameterCollection(11) As ReportParameter
                                    ReportParameterCollection.SetValue(ReportParameterCompanyName, 0)
                                    ReportParameterCollection.SetValue(ReportParameterCompanyAddress, 1)
                                    ReportParameterCollection.SetValue(ReportParameterHeadingDetail, 2)
                                    ReportParameterCollection.SetValue(ReportParameterCustomerName, 3)
                                    ReportParameterCollection.SetValue(ReportParameterTAX1, 4)
                                    ReportParameterCollection.SetValue(ReportParameterTAX2, 5)
                                    ReportParameterCollection.SetValue(ReportParameterLabelField1, 6)
                                    ReportParameterCollection.SetValue(ReportParameterLabelField2, 7)
                                    ReportParameterCollection.SetValue(ReportParameterLabelField3, 8)
                                    ReportParameterCollection.SetValue(ReportParameterLabelField4, 9)
                                    ReportParameterCollection.SetValue(ReportParameterProfit, 10)
                                    ReportParameterCollection.SetValue(ReportParameterSalesMan, 11)
                                    ' The data source name must equal the dataset name defined
                                    ' inside SalesRegister.rdlc, or the report cannot bind table
                                    ' 0.
                                    cr.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Sales_Register_Report1_USP_Sales_Register_RdlcReport", ReportDataset.Tables(0)))
                                    ' Parameters are set after the data source is added and before
                                    ' RefreshReport, so the first render already has both.
                                    cr.ReportViewer1.LocalReport.SetParameters(ReportParameterCollection)
                                    cr.ShowInTaskbar = True
                                    cr.ReportViewer1.ZoomMode = ZoomMode.PageWidth
                                    cr.ReportViewer1.ZoomPercent = 100
                                    cr.ReportViewer1.RefreshReport()
                                    cr.Show()

                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Catches anything thrown by the service calls, the parsing or the viewer setup. It
            ' shows the exception message and opens no report.
            MsgBox(ex.Message)
        End Try
    End Function


    ''' <summary>
    ''' Reverses the encoding of characters in column names. Each "_x" becomes "%u" and every other
    ''' underscore is removed before URL-decoding. Example: "Net_x0020_Wt" becomes "Net%u0020Wt",
    ''' then "Net Wt". A name like "Sales_Bill" becomes "SalesBill".
    ''' </summary>
    Private Function DecodeInternalField(ByVal toDecode As String) As String
        If Not toDecode Is Nothing Then
            Dim ENCODEstring As String
            ENCODEstring = toDecode.Replace("_x", "%u").Replace("_", "")
            Return UrlDecode(ENCODEstring)
        Else
            ' A Nothing input returns Nothing instead of calling Replace on it.
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Runs on every activation, not just once. For that reason the caption and control visibility
    ''' are reapplied each time the form regains focus, and companyAddress is reset from gblCompDet.
    ''' </summary>
    Private Sub FormDCReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' This address form (Addr1,Addr2,Addr3+Area,City-Pincode) is the default. SalesRegister
        ' overwrites it with the header procedure's address before using it.
        companyAddress = (Trim(gblCompDet.Addr1) + "," + Trim(gblCompDet.Addr2) + "," + Trim(gblCompDet.Addr3) + Trim(gblCompDet.Area)) + "," + Trim(gblCompDet.City) + "-" + Trim(gblCompDet.Pincode)
        ' Tags not listed here leave the designer's visibility and captions unchanged.
        Select Case Tag
            Case "All"
                Labeldelaydays.Visible = False
                TextBoxdelaydays.Visible = False
                txtsalesman.Visible = True
                lblSalesMan.Visible = True
                LabelCaption.Text = "Delivery Challan"
                Text = "Delivery Challan"
            Case "PendingDC"
                Labeldelaydays.Visible = False
                TextBoxdelaydays.Visible = False
                txtsalesman.Visible = True
                lblSalesMan.Visible = True
                LabelCaption.Text = "Pending Delivery Challan"
                Text = "Pending Delivery Challan"
            Case "CustomerOutstandingSummary"
                ChkPDC.Visible = True
                Labeldelaydays.Visible = False
                TextBoxdelaydays.Visible = False
                LabelCaption.Text = "Customer Outstanding Summary"
                Text = "Customer Outstanding Summary"
            Case "CustomerOutstandingReceipts"
                LabelCaption.Text = "Customer Outstanding"
                Text = "Customer Outstanding"
            Case "CustomerStatementAccount"
                Labeldelaydays.Visible = False
                LabelCustError.Visible = True
                TextBoxdelaydays.Visible = False
                PnlSD.Visible = True
                RbtSummary.Visible = True
                RbtDetail.Visible = True
                lblBranchMandatory.Visible = True
                LabelCaption.Text = "Statement Of Account [Customer]"
                Text = "Statement Of Account [Customer]"
            Case "CustomerItemDetails"
                Labeldelaydays.Visible = False
                TextBoxdelaydays.Visible = False
                LabelCustError.Visible = True
                LabelCaption.Text = "Customer Item Details"
                Text = "Customer Item Details"
            Case "SalesRegister"
                Labeldelaydays.Visible = False
                TextBoxdelaydays.Visible = False
                ComboBoxPayMode.Visible = True
                LabelPayMode.Visible = True
                txtsalesman.Visible = True
                lblSalesMan.Visible = True
                ChkWithProfit.Visible = True
                LabelCaption.Text = "Sales Register"
                Text = "Sales Register"
            Case "PaymentReceiptDetails"
                Labeldelaydays.Visible = False
                TextBoxdelaydays.Visible = False
                LabelCaption.Text = "Payment Receipt Details"
                Text = "Payment Receipt Details"
            ' The D_ variant turns itself into CustomerOutstandingSummary by rewriting Tag, then
            ' loads the summary at once. Later activations therefore take the plain branch and do
            ' not load again.
            Case "D_CustomerOutstandingSummary"
                ChkPDC.Visible = True
                Labeldelaydays.Visible = False
                TextBoxdelaydays.Visible = False
                LabelCaption.Text = "Customer Outstanding Summary"
                Text = "Customer Outstanding Summary"
                Tag = "CustomerOutstandingSummary"
                LoadCustomerOutstanding_Summary_Report()
        End Select
    End Sub

    ''' <summary>
    ''' Every close goes through Esc_FormClosing with the form's current caption, including the
    ''' close triggered by the Escape key below.
    ''' </summary>
    Private Sub FormDCReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)

    End Sub

    ''' <summary>
    ''' Escape calls Close, which raises FormClosing, so the same closing handler runs.
    ''' </summary>
    Private Sub FormDCReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' Load runs once, before the first Activated. Its Select therefore still sees the original
    ''' Tag, including "D_CustomerOutstandingSummary", before Activated rewrites it.
    ''' </summary>
    Private Sub FormDCReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Init runs first so the filters hold the logged-in company, branch and date before the
        ' parameter reads and tab removal below.
        Init()


        ' Both settings are read per company and branch from gblParameterValue and trimmed. Only
        ' the exact value "Y" for IncPDC pre-checks ChkPDC.
        IncPDC = Trim(gblParameterValue("IncPDC", gblCompDet.CompanyId, gblBranchId))
        DCPendingForPIRequired = Trim(gblParameterValue("DCPendingForPIRequired", gblCompDet.CompanyId, gblBranchId))


        If IncPDC = "Y" Then
            ChkPDC.Checked = True
        End If

        ' Each report keeps only the tab pages it needs by removing the others from the
        ' TabControl.
        Select Case Me.Tag
            Case "All", "PendingDC"
                TabControl.TabPages.Remove(TabStamtAccntCus)
                TabControl.TabPages.Remove(TabCusItemD)
                TabControl.TabPages.Remove(TabOSRecievable)
                TabControl.TabPages.Remove(TabSalesRegister)
                TabControl.TabPages.Remove(TabCuswisebilldtls)

            ' The pending-sales view reuses the delivery-note tab and grid. It renames the tab and
            ' turns the headers of columns 3 and 4 in header row 0 into button cells labelled for
            ' sales bills.
            Case "PendingSales"
                LabelCaption.Text = "Pending  Sales Invoice "
                TabDN.Text = "Sales Invoice"
                TabControl.TabPages.Remove(TabStamtAccntCus)
                TabControl.TabPages.Remove(TabCusItemD)
                TabControl.TabPages.Remove(TabOSRecievable)
                TabControl.TabPages.Remove(TabSalesRegister)
                TabControl.TabPages.Remove(TabCuswisebilldtls)
                With GridDN
                    .Row = 0
                    .Col = 3
                    .CellType = FPSpreadADO.CellTypeConstants.CellTypeButton
                    .TypeButtonText = "Sales Bill No"
                    .Row = 0
                    .Col = 4
                    .CellType = FPSpreadADO.CellTypeConstants.CellTypeButton
                    .TypeButtonText = "Sales Bill Date"
                End With
            Case "CustomerOutstandingSummary"
                TabControl.TabPages.Remove(TabDN)
                TabControl.TabPages.Remove(TabStamtAccntCus)
                TabControl.TabPages.Remove(TabCusItemD)
                TabControl.TabPages.Remove(TabSalesRegister)
                TabControl.TabPages.Remove(TabCuswisebilldtls)
            ' This branch removes no tabs, so every tab page stays visible for this report.
            Case "CustomerOutstandingReceipts"
            Case "CustomerStatementAccount"
                TabControl.TabPages.Remove(TabDN)
                TabControl.TabPages.Remove(TabCusItemD)
                TabControl.TabPages.Remove(TabOSRecievable)
                TabControl.TabPages.Remove(TabSalesRegister)
                TabControl.TabPages.Remove(TabCuswisebilldtls)
                lblBranchMandatory.Visible = True
            Case "CustomerItemDetails"
                TabControl.TabPages.Remove(TabDN)
                TabControl.TabPages.Remove(TabStamtAccntCus)
                TabControl.TabPages.Remove(TabOSRecievable)
                TabControl.TabPages.Remove(TabSalesRegister)
                TabControl.TabPages.Remove(TabCuswisebilldtls)
                lblBranchMandatory.Visible = True
            Case "SalesRegister"
                TabControl.TabPages.Remove(TabDN)
                TabControl.TabPages.Remove(TabStamtAccntCus)
                TabControl.TabPages.Remove(TabOSRecievable)
                TabControl.TabPages.Remove(TabCusItemD)
                TabControl.TabPages.Remove(TabCuswisebilldtls)
            Case "PaymentReceiptDetails"
                TabControl.TabPages.Remove(TabDN)
                TabControl.TabPages.Remove(TabStamtAccntCus)
                TabControl.TabPages.Remove(TabOSRecievable)
                TabControl.TabPages.Remove(TabSalesRegister)
                TabControl.TabPages.Remove(TabCuswisebilldtls)
            Case "D_CustomerOutstandingSummary"
                TabControl.TabPages.Remove(TabDN)
                TabControl.TabPages.Remove(TabStamtAccntCus)
                TabControl.TabPages.Remove(TabCusItemD)
                TabControl.TabPages.Remove(TabSalesRegister)
                TabControl.TabPages.Remove(TabCuswisebilldtls)

            ' Here the Show Report button is made visible, and TabCuswisebilldtls is the only one
            ' of the listed tabs left in place.
            Case "CustomerWiseBillDetails"
                LabelCaption.Text = "Customer Wise Bill Details "
                ButtonShowReport.Visible = True
                TabControl.TabPages.Remove(TabDN)
                TabControl.TabPages.Remove(TabStamtAccntCus)

                TabControl.TabPages.Remove(TabCusItemD)
                TabControl.TabPages.Remove(TabSalesRegister)
                TabControl.TabPages.Remove(TabOSRecievable)
        End Select
    End Sub


    ''' <summary>
    ''' Resets the filters and puts back the logged-in company and branch.
    ''' </summary>
    Private Sub Init()
        ' StrCond is the shared field that Condition rebuilds. Clearing it here drops any filter
        ' text from an earlier run.
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCustomer.Text = ""
        ' The tags are set to empty strings, which Val reads as 0, so Condition adds no customer,
        ' customer-branch or salesman filter until one is picked.
        TextBoxCustomer.Tag = ""
        Txtcustomerbranch.Text = ""
        Txtcustomerbranch.Tag = ""
        txtsalesman.Text = ""
        txtsalesman.Tag = ""
        ComboBoxDateType.SelectedIndex = 0
        ' Index 3 is the "All" pay mode. Condition adds no PayMode clause for it, and the report
        ' heading omits the bracketed mode.
        ComboBoxPayMode.SelectedIndex = 3
        txtBranchName.Text = Trim(gblBranchDet.Branch_Name)
        ' The branch and company ids go into the Tags as numbers through Val. Condition and
        ' SalesRegister read the filter ids back from these Tags.
        txtBranchName.Tag = Val(gblBranchDet.Branch_Id)
        TextBoxCustomer.Focus()
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
    End Sub

    ''' <summary>
    ''' Builds the filter text the report procedures append to their WHERE. Every clause starts
    ''' with " and"; a zero Tag adds no filter for that field.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        ' Each call starts from an empty StrCond. The first clause of each branch assigns with "="
        ' instead of appending, so a skipped customer filter still leaves the text empty at that
        ' point.
        StrCond = ""
        Select Case RptName
            Case "All", "PendingDC"
                ' Example for "All": customer tag 12 and branch tag 0 give " and DCH.Customer_Id =
                ' 12", followed by the Type clause and a date clause.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and DCH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                If Val(txtBranchName.Tag) <> 0 Then StrCond = StrCond & " and DCH.CBranch_Id = " & Val(txtBranchName.Tag)
                ' The Type clause is always added for the delivery-challan reports, using the
                ' trimmed ReportType value.
                StrCond = StrCond & " and DCH.Type = '" & Trim(ReportType) & "'"
                ' Index 1 of ComboBoxDateType filters on the single from-date. Any other index
                ' uses the from/to range, and the to-date picker is ignored in the single-date
                ' case.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Delivery_Chellan_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Delivery_Chellan_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                ' PendingDC keeps only challans that have at least one detail row with
                ' Invoice_Raised = 'N'.
                If RptName = "PendingDC" Then StrCond = StrCond & " and DCH.Delivery_Chellan_Id in (select Delivery_Chellan_Id from ELMEVEX_Delivery_Chellan_Detail where Invoice_Raised = 'N')"
            Case "CustomerOutstandingSummary"
                ' Ledger transactions (alias T), as in the ledger report's condition.
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and T.LedgerId = " & Val(TextBoxCustomer.Tag)
                ' Unlike the delivery-challan branch, this branch also filters on the company id
                ' from TextBoxCompany.Tag.
                If Val(TextBoxCompany.Tag) <> 0 Then StrCond = StrCond & " and T.CompanyId = " & Val(TextBoxCompany.Tag)
                If Val(txtBranchName.Tag) <> 0 Then StrCond = StrCond & " and T.BranchId = " & Val(txtBranchName.Tag)
                ' The transaction date is converted with style 112 (yyyymmdd) and compared as
                ' text. This branch always uses the range form, whatever ComboBoxDateType shows.
                StrCond = StrCond & " and  convert(varchar(10),T.Trans_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            ' Both reports share one filter on the sales bill header. Besides customer, company
            ' and company branch, they can also filter on the customer branch from
            ' Txtcustomerbranch.Tag.
            Case "CustomerItemDetails", "CustomerWiseBillDetails"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                If Val(TextBoxCompany.Tag) <> 0 Then StrCond = StrCond & " and SBH.Company_Id = " & Val(TextBoxCompany.Tag)
                If Val(txtBranchName.Tag) <> 0 Then StrCond = StrCond & " and SBH.CBranch_Id = " & Val(txtBranchName.Tag)
                ' Branch_Id here is the customer branch. CBranch_Id above is the company branch
                ' from txtBranchName.
                If Val(Txtcustomerbranch.Tag) <> 0 Then StrCond = StrCond & " and SBH.Branch_Id = " & Val(Txtcustomerbranch.Tag)
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
            ' Example for the Sales Register: customer 12, no branch or salesman, date type 0 and
            ' pay mode index 1 with item "Cash". This gives " and SBH.Customer_Id = 12", then the
            ' Type clause, the Sales_Bill_Date range, and " and  SBH.PayMode = 'Cash'".
            Case "SalesRegister"
                If Val(TextBoxCustomer.Tag) <> 0 Then StrCond = " and SBH.Customer_Id = " & Val(TextBoxCustomer.Tag)
                If Val(txtBranchName.Tag) <> 0 Then StrCond = StrCond & " and SBH.CBranch_Id = " & Val(txtBranchName.Tag)
                ' This salesman filter uses the same tag that sets the report's SalesMan flag to
                ' "Y".
                If Val(txtsalesman.Tag) <> 0 Then StrCond = StrCond & " and SBH.SalesManId = " & Val(txtsalesman.Tag)
                StrCond = StrCond & " and SBH.Type = '" & Trim(ReportType) & "'"
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and  Sales_Bill_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  Sales_Bill_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
                End If
                ' Credit, Cash and Card filter on the pay mode; "All" (index 3) does not.
                Select Case ComboBoxPayMode.SelectedIndex
                    Case 0, 1, 2
                        StrCond = StrCond & " and  SBH.PayMode = '" & Trim(ComboBoxPayMode.SelectedItem) & "'"
                End Select
        End Select
        ' The result is also left in the StrCond field, so the field holds the last condition
        ' built.
        Return StrCond
    End Function

    ''' <summary>
    ''' Each clear empties its grid (back to blank rows) and the totals that belong to it.
    ''' </summary>
    Private Sub clearItemsDN()
        ' Setting MaxRows to 0 first removes every row and its data. Restoring the count then
        ' leaves only empty rows.
        GridDN.MaxRows = 0
        ' The row count is restored to COLTaxableAmt, and the same value is used by every clear
        ' routine below.
        GridDN.MaxRows = COLTaxableAmt
    End Sub

    Private Sub clearItemsSR()
        GridSalesRegister.MaxRows = 0
        GridSalesRegister.MaxRows = COLTaxableAmt
    End Sub

    ''' <summary>
    ''' Besides the grid, the customer item total text and the running ToTtl are reset, so the next
    ''' load starts from 0.
    ''' </summary>
    Private Sub clearItemCusItemDetails()
        GridCusDtls.MaxRows = 0
        GridCusDtls.MaxRows = COLTaxableAmt
        txtCusTotal.Text = ""
        ToTtl = 0
    End Sub

    ''' <summary>
    ''' The gross, tax and net amount boxes are emptied together with the grid, so no totals from a
    ''' previous load remain.
    ''' </summary>
    Private Sub clearCustomerWisebilldtls()
        GrdCusWiseBilldtls.MaxRows = 0
        GrdCusWiseBilldtls.MaxRows = COLTaxableAmt
        TextBoxGrossAmount.Text = ""
        TextBoxTaxAmount.Text = ""
        TextBoxNetAmount.Text = ""
    End Sub
End Class
End Namespace
