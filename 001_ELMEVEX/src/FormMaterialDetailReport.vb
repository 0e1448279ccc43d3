' Drives a material receipt detail report. The user narrows receipts by supplier, purchase order,
' receipt number, product and a date mode, then either fills the on-form grid or opens an RDLC
' report. Each lookup text box keeps the shown text in Text and the chosen id in Tag, and the
' lookup helpers read the other boxes' Tags to narrow their lists and to fill related boxes that
' are still empty. Condition turns those Tags and dates into an SQL fragment,
' GetMaterialReceiptData sends it to a stored procedure through WovenService after fetching the
' company header, and both LoadGridMaterialReceipt and MaterialReceipt consume the ReturnValue it
' yields. The form's Tag must be "MaterialReceipt" for the Load and Show buttons to do anything.
Imports System.Xml
Namespace ELMEVEX
Public Class FormMaterialDetailReport
    ''' <summary>
    ''' Holds the last filter fragment built by Condition; ClearText empties it.
    ''' </summary>
    Private StrCond As String
    ''' <summary>
    ''' Set on every activation from gblCompDet, then overwritten by GetMaterialReceiptData from the
    ''' company header procedure; MaterialReceipt reads it after that call, so the report shows the
    ''' procedure's address.
    ''' </summary>
    Private companyAddress As String
    ''' <summary>
    ''' The column constants are 1-based grid column numbers used by LoadGridMaterialReceipt;
    ''' changing one moves that field to another grid column, so they must stay matched to the grid
    ''' layout.
    ''' </summary>
    Private Const ColSupplierName As Integer = 1
    Private Const ColIRNo As Integer = 2
    Private Const colIRDate As Integer = 3
    Private Const ColInvoiceNo As Integer = 4
    Private Const ColInvoiceDate As Integer = 5
    Private Const ColPONo As Integer = 6
    Private Const ColPODate As Integer = 7
    Private Const ColProductDescription As Integer = 8
    Private Const ColIRQty As Integer = 9
    Private Const ColRate As Integer = 10
    Private Const ColAmount As Integer = 11
    
    ''' <summary>
    ''' Runs on load and on Cancel: resets every filter and the grid, then puts focus on the
    ''' supplier box.
    ''' </summary>
    Private Sub Init()
        ClearText()
        Enable_Disable_Controls(False)
        TextBoxSupplier.Focus()

    End Sub
    ''' <summary>
    ''' An empty Tag means nothing is chosen, because Val("") gives 0 and every filter check treats
    ''' 0 as unset. Both date pickers go back to gDate.
    ''' </summary>
    Private Sub ClearText()
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxSupplier.Text = ""
        TextBoxSupplier.Tag = ""
        ' Index 0 is the range mode; if another mode was selected, the change handler runs and
        ' re-enables both pickers.
        ComboBoxDateType.SelectedIndex = 0
        TextBoxProduct.Text = ""
        TextBoxProduct.Tag = ""
        txtPoNo.Text = ""
        txtPoNo.Tag = ""
        txtGRN.Text = ""
        txtGRN.Tag = ""
        ' Setting the row count to 0 and then to 13 empties the grid and leaves 13 blank rows on
        ' show.
        With GridMaterialDetail
            .MaxRows = 0
            .MaxRows = 13
        End With
    End Sub
    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

    End Sub
    ''' <summary>
    ''' Lists active suppliers in the Sundry Creditors group that belong to the current company or
    ''' are marked Common = 1, searching with the typed text. A pick puts the name in Text and the
    ''' id in Tag; when Ret is False the box is left unchanged.
    ''' </summary>
    Private Sub Supplier_Help()
        Dim Cond As String = ""
        Dim MyHelp1 As New clsGblSearch
        Dim Response As New clsGblSearch.ELMEVEX_CustomerType
        Try
            Cond = Cond & " and tc.Active = 'Y'"
            Cond = Cond & " and GroupName = 'Sundry Creditors'"
            Cond = Cond & " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
            Response = MyHelp1.ELMEVEX_CustomerHelp(Trim(TextBoxSupplier.Text), Cond, "")
            If Response.Ret = True Then
                TextBoxSupplier.Text = Trim(Response.Customer_Name)
                TextBoxSupplier.Tag = Val(Response.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Product lookup for the product box. When a receipt (GRN) is chosen, the list is limited to
    ''' products on receipts that match the company, supplier, PO, GRN and any product already
    ''' chosen; with no GRN it falls back to Item_Help, which has no filter.
    ''' </summary>
    Private Sub Item()
        Dim Cond As String = ""
        Dim MyHelp1 As New clsGblSearch
        Dim Response As New clsGblSearch.ELMEVEX_POReceiptType

        Try
            ' The company filter here uses gblCompDet.CompanyId, while the supplier lookup and the
            ' company header call use gblCompId.
            Cond = Cond & " And PRH.Company_Id =" & Val(gblCompDet.CompanyId)
            If Val(TextBoxSupplier.Tag) > 0 Then
                Cond = Cond & " And PRH.Supplier_Id = " & Val(TextBoxSupplier.Tag)
            End If
            If Val(txtPoNo.Tag) <> 0 Then
                Cond = Cond & " And PH.PO_Id = " & Val(txtPoNo.Tag)
            End If
            If Val(txtGRN.Tag) <> 0 Then
                Cond = Cond & " And PRH.PO_Receipt_Id = " & Val(txtGRN.Tag)
            End If
            If Val(TextBoxProduct.Tag) <> 0 Then
                Cond = Cond & " And PRD.Product_Details_Id = " & Val(TextBoxProduct.Tag)
            End If
            If Val(txtGRN.Tag) <> 0 Then
                Response = MyHelp1.ELMEVEX_POReceiptReportItemHelp(Trim(TextBoxProduct.Text), Cond)
                If Response.Ret = True Then
                    TextBoxProduct.Text = Trim(Response.Product_Details_Description)
                    ' The Tag is stored as trimmed text here but as a number in Item_Help; every
                    ' reader passes it through Val, so both forms give the same id.
                    TextBoxProduct.Tag = Trim(Response.Product_Details_Id)
                End If
            Else
                Item_Help()
            End If
            If Val(TextBoxProduct.Tag) <> 0 Then
                Cond = Cond & " And PRD.Product_Details_Id = " & Val(TextBoxProduct.Tag)
            End If
            If ComboBoxDateType.SelectedIndex = 1 Then
                Cond = Cond & " and  PO_Receipt_Date = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
            Else
                Cond = Cond & " and  PO_Receipt_Date between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & _
                DtToYMD(DateTimePickerToDate.Value) & "'"
            End If
            Cond = Cond & " Order by PRH.PO_Receipt_Id Desc"
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' Unfiltered product lookup, searching with the typed text; on a pick it stores the
    ''' description and the numeric id.
    ''' </summary>
    Private Sub Item_Help()
        Dim MyHelp1 As New clsGblSearch
        Dim Response As New clsGblSearch.ELMEVEX_ProductDetailsType
        Try
            Response = MyHelp1.ELMEVEX_ProductDetailsHelp(Trim(TextBoxProduct.Text), "", "")
            If Response.Ret = True Then
                TextBoxProduct.Text = Trim(Response.Product_Details_Description)
                TextBoxProduct.Tag = Val(Response.Product_Details_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Only "MaterialReceipt" is handled; any other name returns an empty string. Every piece
    ''' starts with " and ", so the result can only follow another condition. Example: supplier Tag
    ''' 7, nothing else chosen, range mode gives " and PRH.Supplier_Id = 7 and
    ''' convert(varchar(10),PO_Receipt_Date,112) between 'F' and 'T'", where F and T are DtToYMD of
    ''' the two pickers.
    ''' </summary>
    Private Function Condition(ByVal RptName As String) As String
        StrCond = ""
        Select Case RptName
            Case "MaterialReceipt"
                ' Val turns each Tag into a number before it is joined in, so only digits reach
                ' the fragment from these ids.
                If Val(TextBoxSupplier.Tag) <> 0 Then
                    StrCond = StrCond & " and PRH.Supplier_Id = " & Val(TextBoxSupplier.Tag)
                End If
                If Val(txtPoNo.Tag) <> 0 Then
                    StrCond = StrCond & " and POH.PO_No= " & Val(txtPoNo.Text)
                End If
                If Val(txtGRN.Tag) <> 0 Then
                    StrCond = StrCond & " and PRD.PO_Receipt_Id= " & Val(txtGRN.Tag)
                End If
                If Val(TextBoxProduct.Tag) <> 0 Then
                    StrCond = StrCond & " and PRD.Product_Details_Id= " & Val(TextBoxProduct.Tag)
                End If
                ' Style 112 turns the receipt date into yyyymmdd text with no time part, so a
                ' whole day matches whatever time is stored. The match is a text comparison
                ' against DtToYMD's output, so both must use the same layout.
                If ComboBoxDateType.SelectedIndex = 1 Then
                    StrCond = StrCond & " and convert(varchar(10),PO_Receipt_Date,112) = '" & DtToYMD(DateTimePickerFromDate.Value) & "'"
                Else
                    StrCond = StrCond & " and  convert(varchar(10),PO_Receipt_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & _
                                      DtToYMD(DateTimePickerToDate.Value) & "'"
                End If

        End Select
        Return (StrCond)
    End Function
    ''' <summary>
    ''' Makes two procedure calls in a fixed order: the company header first, to set companyAddress,
    ''' then the receipt details filtered by Condition. It returns Nothing after showing a message
    ''' when the header has no rows or any step throws; callers check for Nothing.
    ''' </summary>
    Private Function GetMaterialReceiptData() As ReturnValue
        Try
            Dim strXML As String
            Dim XMLDoc As New XmlDocument
            Dim MyService As New WovenServ.WovenService
            Dim prmArr(0) As WovenServ.SqlParameter
            Dim DataSet As New DataSet
            Dim SqlPrm As WovenServ.SqlParameter
            Dim SqlPrmCompany_ID As WovenServ.SqlParameter
            Application.DoEvents()

            Application.DoEvents()
            SqlPrm = New WovenServ.SqlParameter
            SqlPrmCompany_ID = New WovenServ.SqlParameter
            Dim DtList As New DataSet

            ' The company id is sent as a 64-bit integer parameter taken from gblCompId.
            SqlPrmCompany_ID.ParameterName = "@Company_Id"
            SqlPrmCompany_ID.DbType = WovenServ.DbType.Int64
            SqlPrmCompany_ID.Value = Val(gblCompId)
            prmArr = New WovenServ.SqlParameter() {SqlPrmCompany_ID}
            Application.DoEvents()
            strXML = MyService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", prmArr).OuterXml
            DtList = GetDataSet(strXML, "")
            Application.DoEvents()
            ' All three empty cases (no dataset, no table, no row) stop before the detail query
            ' runs.
            If DtList Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf DtList.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf DtList.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                ' Joins the first header row as "Address1,Address2,City - Zip_Code"; e.g. "A,B,C -
                ' 123".
                companyAddress = Trim(DtList.Tables(0).Rows(0).Item("Address1")) & "," & Trim(DtList.Tables(0).Rows(0).Item("Address2")) & "," & Trim(DtList.Tables(0).Rows(0).Item("City")) & " - " & Trim(DtList.Tables(0).Rows(0).Item("Zip_Code"))
            End If
            Application.DoEvents()
            'Material Details

            SqlPrm.ParameterName = "@StrCon"
            SqlPrm.DbType = WovenServ.DbType.String
            ' The filter is built at this moment from the current control values and is sent whole
            ' as the text parameter @StrCon.
            SqlPrm.Value = Condition("MaterialReceipt")
            Application.DoEvents()
            prmArr = New WovenServ.SqlParameter() {SqlPrm}
            strXML = MyService.FillDatasetFromProcedure("USP_Material_Detail", prmArr).OuterXml
            DataSet = GetDataSet(strXML, "")
            ' Packs the address and the detail dataset together, so each caller gets both from one
            ' call.
            Dim ret As New ReturnValue
            ret.ComAddress = companyAddress
            ret.DataSet = DataSet
            Return (ret)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' Return type of GetMaterialReceiptData: the company address string and the detail dataset.
    ''' </summary>
    Public Class ReturnValue
        Public ComAddress As String
        Public DataSet As DataSet
    End Class
    ''' <summary>
    ''' Fills the on-form grid from the first detail table. MaxRows is set to the row count, so rows
    ''' left from an earlier load are dropped; dataset row i goes to grid row i + 1 because the grid
    ''' rows start at 1.
    ''' </summary>
    Private Function LoadGridMaterialReceipt()
        Try

            Dim ds As New ReturnValue
            ds = GetMaterialReceiptData()
            Application.DoEvents()
            If ds Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.DataSet Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.DataSet.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.DataSet.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            Application.DoEvents()
            With GridMaterialDetail
                .MaxRows = ds.DataSet.Tables(0).Rows.Count
                For i As Integer = 0 To ds.DataSet.Tables(0).Rows.Count - 1
                    .Row = i + 1
                    .Col = ColSupplierName
                    .Text = Trim(ds.DataSet.Tables(0).Rows(i).Item("Customer_Name"))
                    .Col = ColIRNo
                    .Text = Trim(ds.DataSet.Tables(0).Rows(i).Item("PO_Receipt_No"))
                    .Col = colIRDate
                    .Text = Trim(ds.DataSet.Tables(0).Rows(i).Item("PO_Receipt_Date"))
                    .Col = ColInvoiceNo
                    .Text = Trim(ds.DataSet.Tables(0).Rows(i).Item("DC_No"))
                    .Col = ColInvoiceDate
                    .Text = Trim(ds.DataSet.Tables(0).Rows(i).Item("DC_Date"))
                    .Col = ColPONo
                    ' A PO number of 0 is shown as a blank cell rather than "0".
                    If Val(ds.DataSet.Tables(0).Rows(i).Item("PO_No")) <> 0 Then
                        .Text = Val(ds.DataSet.Tables(0).Rows(i).Item("PO_No"))
                    Else
                        .Text = ""
                    End If
                    .Col = ColPODate
                    .Text = Trim(ds.DataSet.Tables(0).Rows(i).Item("PO_Date"))
                    .Col = ColProductDescription
                    .Text = Trim(ds.DataSet.Tables(0).Rows(i).Item("Product_Details_Description"))
                    .Col = ColIRQty
                    .Text = Trim(ds.DataSet.Tables(0).Rows(i).Item("Received_Quantity"))
                    .Col = ColRate
                    .Text = Trim(ds.DataSet.Tables(0).Rows(i).Item("RateinAED"))

                    .Col = ColAmount
                    ' Amount is worked out here, not read from the data: rate times received
                    ' quantity, e.g. 2.5 × 4 gives 10.
                    .Text = Val(ds.DataSet.Tables(0).Rows(i).Item("RateinAED") * ds.DataSet.Tables(0).Rows(i).Item("Received_Quantity"))

                Next i
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Opens the RDLC viewer for the same data the grid uses, plus four header parameters.
    ''' </summary>
    Private Function MaterialReceipt()
        Try
            Dim ds As New ReturnValue
            ds = GetMaterialReceiptData()
            Application.DoEvents()
            ' Nothing comes back only after GetMaterialReceiptData has already shown a message, so
            ' this exits without another one.
            If ds Is Nothing Then
                Exit Function
            ElseIf ds.DataSet Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.DataSet.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            ElseIf ds.DataSet.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If
            Application.DoEvents()
            Dim frmRviewer As New frmRDLCReportViewer
            Application.DoEvents()
            ' The report file is looked up under an RDLC folder next to the executable, so it has
            ' to be deployed there.
            Dim ReportPath As String = Application.StartupPath() & "\RDLC\MaterialDetailReport.rdlc"
            frmRviewer.ReportViewer1.LocalReport.ReportPath = ReportPath
            Application.DoEvents()
            Dim rparam1 As New Microsoft.Reporting.WinForms.ReportParameter()
            rparam1.Name = "CompanyName"
            rparam1.Values.Add(Trim(gblCompDet.Company))
            Dim rparam2 As New Microsoft.Reporting.WinForms.ReportParameter()
            rparam2.Name = "CompanyAddress"
            rparam2.Values.Add(Trim(companyAddress))
            Dim rparam3 As New Microsoft.Reporting.WinForms.ReportParameter()
            rparam3.Name = "ReportHeading"
            ' In single-day mode (index 1) both ends of the heading show the from date, matching
            ' the single-day filter in Condition.
            rparam3.Values.Add("Item Receipt Between  " & Trim(DateTimePickerFromDate.Text) & "  and  " & IIf(ComboBoxDateType.SelectedIndex = 1, Trim(DateTimePickerFromDate.Text), Trim(DateTimePickerToDate.Text)))
            Dim rparam4 As New Microsoft.Reporting.WinForms.ReportParameter()
            rparam4.Name = "SupplierName"
            ' With no supplier chosen the parameter gets a single space instead of the supplier
            ' line.
            If Val(TextBoxSupplier.Tag) = 0 Then
                rparam4.Values.Add(" ")
            Else
                rparam4.Values.Add(" For the Supplier : " & Trim(TextBoxSupplier.Text))
            End If

            Dim UserParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            UserParam.Add(rparam1)
            UserParam.Add(rparam2)
            UserParam.Add(rparam3)
            UserParam.Add(rparam4)

            ' The data source name has to match the dataset name inside the .rdlc file; only the
            ' first table is bound.
            frmRviewer.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("MaterialDetailDS_USP_Material_Detail", ds.DataSet.Tables(0)))
            ' The parameters are set before RefreshReport so the first render uses them; each of
            ' the four names must exist in the report.
            frmRviewer.ReportViewer1.LocalReport.SetParameters(UserParam)
            frmRviewer.ShowInTaskbar = True
            frmRviewer.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            frmRviewer.ReportViewer1.ZoomPercent = 100
            frmRviewer.ReportViewer1.RefreshReport()
            frmRviewer.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function
    ''' <summary>
    ''' Receipt lookup narrowed by company and by any supplier or PO already chosen, newest receipt
    ''' first. A pick fills the GRN box, and fills the PO and supplier boxes only when they are
    ''' empty, so earlier choices are never overwritten.
    ''' </summary>
    Private Sub PO_Receipt_Help()
        Dim Cond As String = ""
        Dim MyHelp1 As New clsGblSearch
        Dim Response As New clsGblSearch.ELMEVEX_POReceiptType
        Try
            Cond = Cond & " And PRH.Company_Id =" & Val(gblCompDet.CompanyId)
            If Val(TextBoxSupplier.Tag) > 0 Then
                Cond = Cond & " And PRH.Supplier_Id = " & Val(TextBoxSupplier.Tag)
            End If
            If Val(txtPoNo.Tag) <> 0 Then
                Cond = Cond & " And PH.PO_Id = " & Val(txtPoNo.Tag)
            End If
            Cond = Cond & " Order by PRH.PO_Receipt_Id Desc"
            Response = MyHelp1.ELMEVEX_POReceiptHelp(Trim(txtGRN.Text), Cond)
            If Response.Ret = True Then
                txtGRN.Text = Trim(Response.PO_Receipt_No)
                txtGRN.Tag = Val(Response.PO_Receipt_Id)
                If Val(txtPoNo.Tag) = 0 Then
                    txtPoNo.Text = Trim(Response.PO_No)
                    txtPoNo.Tag = Val(Response.PO_Id)
                End If
                If Val(TextBoxSupplier.Tag) = 0 Then
                    TextBoxSupplier.Text = Trim(Response.Supplier_Name)
                    TextBoxSupplier.Tag = Val(Response.Supplier_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Same filters and fill rules as PO_Receipt_Help but calls the report variant of the search;
    ''' this is the one the GRN box's keys and label open.
    ''' </summary>
    Private Sub PO_ReceiptReport_Help()
        Dim Cond As String = ""
        Dim MyHelp1 As New clsGblSearch
        Dim Response As New clsGblSearch.ELMEVEX_POReceiptType
        Try
            Cond = Cond & " And PRH.Company_Id =" & Val(gblCompDet.CompanyId)
            If Val(TextBoxSupplier.Tag) > 0 Then
                Cond = Cond & " And PRH.Supplier_Id = " & Val(TextBoxSupplier.Tag)
            End If
            If Val(txtPoNo.Tag) <> 0 Then
                Cond = Cond & " And PH.PO_Id = " & Val(txtPoNo.Tag)
            End If
            Cond = Cond & " Order by PRH.PO_Receipt_Id Desc"
            Response = MyHelp1.ELMEVEX_POReceiptReportHelp(Trim(txtGRN.Text), Cond)
            If Response.Ret = True Then
                txtGRN.Text = Trim(Response.PO_Receipt_No)
                txtGRN.Tag = Val(Response.PO_Receipt_Id)
                If Val(txtPoNo.Tag) = 0 Then
                    txtPoNo.Text = Trim(Response.PO_No)
                    txtPoNo.Tag = Val(Response.PO_Id)
                End If
                If Val(TextBoxSupplier.Tag) = 0 Then
                    TextBoxSupplier.Text = Trim(Response.Supplier_Name)
                    TextBoxSupplier.Tag = Val(Response.Supplier_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' PO lookup limited to the current company and any chosen supplier; a pick fills the PO box
    ''' and, if it is empty, the supplier box.
    ''' </summary>
    Private Sub PO_Help()
        Dim Cond As String = ""
        Dim MyHelp1 As New clsGblSearch
        Dim Response As New clsGblSearch.ELMEVEX_POType
        Try

            Cond = Cond & " And PH.Company_Id =" & Val(gblCompDet.CompanyId)
            If Val(TextBoxSupplier.Tag) > 0 Then
                Cond = Cond & " And PH.Supplier_Id = " & Val(TextBoxSupplier.Tag)
            End If
            Cond = Cond & "and SM.Active = 'Y'"
            Response = MyHelp1.ELMEVEX_POHelp(Trim(txtPoNo.Text), Cond)
            If Response.Ret = True Then
                txtPoNo.Text = Trim(Response.PO_No)
                txtPoNo.Tag = Val(Response.PO_Id)
                If Val(TextBoxSupplier.Tag) = 0 Then
                    TextBoxSupplier.Text = Trim(Response.Supplier_Name)
                    TextBoxSupplier.Tag = Val(Response.Supplier_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds companyAddress from gblCompDet each time the form is activated;
    ''' GetMaterialReceiptData replaces it before any report uses it.
    ''' </summary>
    Private Sub FormOutstandingSummaryReport_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        companyAddress = Trim(gblCompDet.Addr1) & "," & Trim(gblCompDet.Addr2) & _
                             "," & Trim(gblCompDet.Addr3) & Trim(gblCompDet.Area) & "," & _
                             Trim(gblCompDet.City) & "-" & Trim(gblCompDet.Pincode)
        ' The form turns orange whenever CommonMessages.ReportType, once trimmed, is anything
        ' other than "R".
        If Trim(CommonMessages.ReportType) <> "R" Then
            Me.BackColor = Color.Orange
        End If

    End Sub

    Private Sub FormOutstandingSummaryReport_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub
    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs MaterialReceipt only when the form's Tag is "MaterialReceipt"; any other Tag does
    ''' nothing.
    ''' </summary>
    Private Sub ButtonShowReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShowReport.Click
        Select Case Me.Tag
            Case "MaterialReceipt"

                MaterialReceipt()
        End Select
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

    ''' <summary>
    ''' A click on the label is sent to the key handler as a made-up F2 press, so it opens the same
    ''' lookup as the keyboard.
    ''' </summary>
    Private Sub LabelSupplierName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelSupplierName.Click
        Dim ev As KeyEventArgs = New KeyEventArgs(Keys.F2)
        TextBoxSupplier_KeyDown(sender, ev)
    End Sub
    Private Sub TextBoxSupplier_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyDown
        ' Both F2 and Enter open the supplier lookup.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Supplier_Help()
        End If
    End Sub

    ''' <summary>
    ''' When the text is cleared, the Tag is cleared too, so filters and later lookups stop using a
    ''' stale supplier id.
    ''' </summary>
    Private Sub TextBoxSupplier_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxSupplier.KeyUp
        If Len(TextBoxSupplier.Text) = 0 Then
            TextBoxSupplier.Text = ""
            TextBoxSupplier.Tag = ""
        End If
    End Sub
  
    ''' <summary>
    ''' Date modes: 0 is a free range; 1 is a single day (the to-picker is disabled and ignored by
    ''' Condition); 2 and 3 fix the start of the range and leave only the end date editable.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerFromDate.Text = Today
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            ' The start is built as "01/" & month & "/" & year, e.g. month 3 gives "01/3/"
            ' followed by the year; the picker parses this text.
            DateTimePickerFromDate.Text = "01/" & Today.Month.ToString & "/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            ' Start of the range becomes 1 January of the current year.
            DateTimePickerFromDate.Text = "01/" & "01/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        End If
    End Sub
    Private Sub Company_Help()
        Dim Cond As String = ""
        Dim MyHelp1 As New clsGblSearch
        Dim Response As New clsGblSearch.ELMEVEX_CompanyType
        Try

            Cond = Cond & " and Active = 'Y'"
            Response = MyHelp1.ELMEVEX_CompanyHelp(Trim(txtPoNo.Text), Cond)
            If Response.Ret = True Then
                txtPoNo.Text = Trim(Response.Company_Name)
                txtPoNo.Tag = Val(Response.Company_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub
    ''' <summary>
    ''' A click is sent as F2 to the txtPoNo key handler, which opens the PO lookup.
    ''' </summary>
    Private Sub lablecompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lablecompany.Click
        Dim ev As KeyEventArgs = New KeyEventArgs(Keys.F2)
        TextBoxCompany_KeyDown(sender, ev)
    End Sub

    ''' <summary>
    ''' Handles txtPoNo: F2 or Enter opens PO_Help.
    ''' </summary>
    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            PO_Help()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the PO text also clears its Tag so the id stops filtering.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyUp
        If Trim(txtPoNo.Text) = "" Then
            txtPoNo.Text = ""
            txtPoNo.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' A click is sent as F2 to the GRN key handler.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Dim ev As KeyEventArgs = New KeyEventArgs(Keys.F2)
        txtGRN_KeyDown(sender, ev)
    End Sub

    ''' <summary>
    ''' F2 or Enter opens the receipt report lookup.
    ''' </summary>
    Private Sub txtGRN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGRN.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            PO_ReceiptReport_Help()
        End If
    End Sub

    ''' <summary>
    ''' Clearing the GRN text clears its Tag, which also sends Item back to the unfiltered product
    ''' lookup.
    ''' </summary>
    Private Sub txtGRN_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGRN.KeyUp
        If Trim(txtGRN.Text) = "" Then
            txtGRN.Text = ""
            txtGRN.Tag = ""
        End If
    End Sub

    Private Sub LabelProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProduct.Click
        Dim ev As KeyEventArgs = New KeyEventArgs(Keys.F2)
        TextBoxProduct_KeyDown(sender, ev)
    End Sub

    ''' <summary>
    ''' F2 or Enter runs Item, which picks the filtered or plain product lookup.
    ''' </summary>
    Private Sub TextBoxProduct_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Item()
        End If
    End Sub

    Private Sub TextBoxProduct_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxProduct.KeyUp
        If Trim(TextBoxProduct.Text = "") Then
            TextBoxProduct.Text = ""
            TextBoxProduct.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills the grid only when the form's Tag is "MaterialReceipt".
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoad.Click
        Select Case Me.Tag
            Case "MaterialReceipt"
                LoadGridMaterialReceipt()
        End Select
    End Sub

    ''' <summary>
    ''' Closes only after the user answers Yes to the shared close message.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If MessageBox.Show(Trim(TBSMODCommon.Global_StrCloseMessage), _
       Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Escape closes the form, which then goes through the FormClosing handler.
    ''' </summary>
    Private Sub FormMaterialDetailReport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closing is handed to Esc_FormClosing along with the event args and the form's title.
    ''' </summary>
    Private Sub FormMaterialDetailReport_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub
    ''' <summary>
    ''' Minimizing switches to a tool-window border and returning to normal restores the sizable
    ''' border; a maximized window keeps its current border.
    ''' </summary>
    Private Sub FormMaterialDetailReport_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If
    End Sub
End Class
End Namespace
