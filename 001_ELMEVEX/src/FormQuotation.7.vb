' Produces the outputs of the quotation form and routes its toolbar commands. CreatePDF exports a
' Crystal report to a fixed Quotation.pdf, and RDLC_Print builds an on-screen print from two
' stored procedures keyed by the quotation id. The toolbar handler dispatches on the button's Tag:
' it prepares the form for a new or edited quotation, or it calls delete, save, help, print or
' Excel export. Export_excel first calls GetInvoiceno so the shared InvoiceNo holds the quotation
' number, then uses it to name the new worksheet.
Imports System.IO

Namespace ELMEVEX
Partial Public Class FormQuotation
    Inherits System.Windows.Forms.Form

    Private WithEvents TextboxQuotationNo As System.Windows.Forms.TextBox
    Private WithEvents TextBoxCustomerCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Grid of quotation line items; the Edit branch reads its active row and the tag of its
    ''' product cell to decide whether earlier invoice rates are loaded.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GrdPurDtls As AxFPSpreadADO.AxfpSpread
    Friend WithEvents GridOtherCharges As AxFPSpreadADO.AxfpSpread
    Private WithEvents TextBoxCustomerName As System.Windows.Forms.TextBox
    Private WithEvents TextBoxSalesMan As System.Windows.Forms.TextBox

#Region "Create_PDF"
    ''' <summary>
    ''' Any earlier Quotation.pdf is deleted before export so the export always writes a new file;
    ''' the delete sits outside the Try, so an IO error there reaches the caller instead of the
    ''' message box.
    ''' </summary>
    Private Function CreatePDF(ByVal cryRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        'For Delete Purpose
        If (IO.File.Exists(pdf_Directory & "\Quotation.pdf") = True) Then
            IO.File.Delete(pdf_Directory & "\Quotation.pdf")
        End If
        Try
            CheckFolder_Pdf()
            'Creates a destination file
            Dim Expt As CrystalDecisions.Shared.ExportOptions
            Dim strPdfPath As CrystalDecisions.Shared.DiskFileDestinationOptions = New CrystalDecisions.Shared.DiskFileDestinationOptions()
            Dim frmFormatOpt As CrystalDecisions.Shared.PdfRtfWordFormatOptions = New CrystalDecisions.Shared.PdfRtfWordFormatOptions()

            'Assign the filename
            strPdfPath.DiskFileName = pdf_Directory & "\Quotation.pdf"
            ' Expt refers to the report's own export settings, so the values set below are the
            ' ones cryRpt.Export() uses.
            Expt = cryRpt.ExportOptions
            With Expt
                .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                .DestinationOptions = strPdfPath
                ' The format options are left at their defaults, with no page range set on them.
                .FormatOptions = frmFormatOpt
            End With
            cryRpt.Export()

        Catch ex As Exception
            ' An export failure shows the full exception text and is not rethrown.
            MsgBox(ex.ToString)

        End Try
    End Function
#End Region

    ''' <summary>
    ''' Creates the FileContent folder only when it is missing; CreateDirectory also creates any
    ''' missing parent folders.
    ''' </summary>
    Private Sub CheckFolder()
        If Not Directory.Exists(FileContent) Then
            Directory.CreateDirectory(FileContent)
        End If
    End Sub

#Region "RDLC Report"
    ''' <summary>
    ''' Id 0 means no quotation is loaded, so nothing is fetched. Otherwise the header procedure
    ''' supplies twelve named report parameters from its first row, and the detail procedure's first
    ''' table becomes the report body.
    ''' </summary>
    Private Function RDLC_Print(ByVal QuotationId As Long)
        If QuotationId = 0 Then
            Exit Function
        End If
        Try
            Dim Response As String
            Dim Xdoc As New Xml.XmlDocument
            Dim objWos As New WovenServ.WovenService

            Dim Data As New WovenServ.SqlParameter
            Dim dsInvoice As New DataSet
            Dim dsInvoice_Detail As New DataSet

            Dim Params() As WovenServ.SqlParameter

            Data.ParameterName = "@Quotation_Id"
            Data.DbType = WovenServ.DbType.Int64
            Data.Value = QuotationId

            Params = New WovenServ.SqlParameter() {Data}


            ' The service returns XML, and GetDataSet turns its OuterXml back into a DataSet; a
            ' result with no tables stops the print with a message.
            Response = objWos.FillDatasetFromProcedure("USP_Quotation_Header_RdlcPrint", Params).OuterXml
            dsInvoice = GetDataSet(Response, "")
            If dsInvoice.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            objWos = New WovenServ.WovenService
            ' A fresh service object and parameter array are built, but they reuse the same
            ' @Quotation_Id parameter object as the header call.
            Params = New WovenServ.SqlParameter() {Data}
            Response = objWos.FillDatasetFromProcedure("USP_Quotation_Detail_RdlcPrint", Params).OuterXml
            dsInvoice_Detail = GetDataSet(Response, "")
            If dsInvoice_Detail.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Function
            End If

            Dim ReportViewer1 As New frmRDLCReportViewer
            Dim ReportPath As String = Application.StartupPath & "\RDLC\QuotationPrint.rdlc"

            ReportViewer1.ReportViewer1.LocalReport.ReportPath = ReportPath

            Dim RHeader1 As New Microsoft.Reporting.WinForms.ReportParameter
            RHeader1.Name = "CustomerName"
            ' Every header value comes from row 0, so a header table with no rows fails here and
            ' the Catch below shows the message.
            RHeader1.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("Customer_Name")))

            Dim RAdd1 As New Microsoft.Reporting.WinForms.ReportParameter
            RAdd1.Name = "CustomerAdd1"
            RAdd1.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("Address1")))

            Dim RAdd2 As New Microsoft.Reporting.WinForms.ReportParameter
            RAdd2.Name = "CustomerAdd2"
            RAdd2.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("Address2")))

            Dim RAdd3 As New Microsoft.Reporting.WinForms.ReportParameter
            RAdd3.Name = "CustomerCityPin"
            ' Joins two columns with a hyphen: City "Pune" and Zip_Code "411001" become
            ' "Pune-411001".
            RAdd3.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("City")) & "-" & Trim(dsInvoice.Tables(0).Rows(0).Item("Zip_Code")))

            Dim RContact As New Microsoft.Reporting.WinForms.ReportParameter
            RContact.Name = "ContactPerson"
            RContact.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("CContact_Person")))

            Dim RInvoice As New Microsoft.Reporting.WinForms.ReportParameter
            RInvoice.Name = "QuotationNo"
            RInvoice.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("Quotation_No")))

            Dim RINDate As New Microsoft.Reporting.WinForms.ReportParameter
            RINDate.Name = "QuotationDate"
            RINDate.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("Quotation_Date")))

            Dim RCmp As New Microsoft.Reporting.WinForms.ReportParameter
            RCmp.Name = "ForCompany"
            ' The company name is shown prefixed with "For ".
            RCmp.Values.Add("For " & Trim(dsInvoice.Tables(0).Rows(0).Item("Company_Name")))

            Dim RPayment As New Microsoft.Reporting.WinForms.ReportParameter
            RPayment.Name = "Payment"
            RPayment.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("Payment")))

            Dim RDelvry As New Microsoft.Reporting.WinForms.ReportParameter
            RDelvry.Name = "Delivery"
            RDelvry.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("Delivery")))

            Dim RTax As New Microsoft.Reporting.WinForms.ReportParameter
            RTax.Name = "Tax"
            RTax.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("Tax")))

            Dim RSub As New Microsoft.Reporting.WinForms.ReportParameter
            RSub.Name = "Subject"
            ' The report's Subject is filled from the header's Remarks column.
            RSub.Values.Add(Trim(dsInvoice.Tables(0).Rows(0).Item("Remarks")))

            'End Report Header Parameter

            Dim ReportParam As New List(Of Microsoft.Reporting.WinForms.ReportParameter)
            ' Each name added here must match a parameter defined in QuotationPrint.rdlc, or
            ' SetParameters throws.
            ReportParam.Add(RHeader1)
            ReportParam.Add(RAdd1)
            ReportParam.Add(RAdd2)
            ReportParam.Add(RAdd3)
            ReportParam.Add(RContact)
            ReportParam.Add(RInvoice)
            ReportParam.Add(RINDate)
            ReportParam.Add(RCmp)
            ReportParam.Add(RPayment)
            ReportParam.Add(RDelvry)
            ReportParam.Add(RTax)
            ReportParam.Add(RSub)

            'Report Body

            ReportViewer1.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("Quotation_Print_USP_Quotation_Detail_RdlcPrint", dsInvoice_Detail.Tables(0)))

            ' Parameters are set after ReportPath is assigned, because LocalReport checks them
            ' against the loaded report definition.
            ReportViewer1.ReportViewer1.LocalReport.SetParameters(ReportParam)
            ReportViewer1.ShowInTaskbar = True
            ReportViewer1.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
            ReportViewer1.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
            ReportViewer1.ReportViewer1.ZoomPercent = 100
            ReportViewer1.ReportViewer1.RefreshReport()

            ' Show is non-modal, so this function returns while the viewer stays open with its own
            ' copy of the data.
            ReportViewer1.Show()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function

#End Region

#Region "ToolBar"
    ''' <summary>
    ''' Dispatches on the clicked button's Tag string; a tag not listed below does nothing.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, _
                                       ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Dim Button As System.Windows.Forms.ToolBarButton
        Button = e.Button

        Select Case Button.Tag
            Case "Add"
                'Initialise : That is nullify text boxes
                ClearText()
                Enable_Disable_Controls(True)
                TextBoxBranch.Text = gblBranchDet.Branch_Name
                TextBoxBranch.Tag = gblBranchId
                ' The quotation number is locked for new entries unless
                ' QuotationNo_Manual_Required is "Y" further down.
                TextboxQuotationNo.Enabled = False
                TextBoxCustomerName.Focus()
                Optype = "New"
                'Sets toolbar botton
                ToolbarWhenAdd(tbrGeneral)
                Special_User = gblUserDet.Special_User
                User_Active = gblUserDet.User_Active
                SalesMan = gblUserDet.SalesMan
                ' Setting MaxRows to 0 and then 1 empties the grid and leaves one blank row ready
                ' for entry.
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = 1

                ' With salesman tracking "N", the salesman label and box are hidden, though the
                ' lines below still fill them.
                If Trim(SalesManTrack) = "N" Then
                    LabelSalesMan.Visible = False
                    LblCompSalesman.Visible = False
                    TextBoxSalesMan.Visible = False
                End If
                ' A non-special user is fixed as the salesman, with their own name and user id;
                ' only a special user may pick another.
                If Trim(Special_User) = "Y" Then
                    LabelSalesMan.Enabled = True
                Else
                    LabelSalesMan.Enabled = False
                    TextBoxSalesMan.Text = gblUserDet.strUserName
                    TextBoxSalesMan.Tag = Val(gblUserDet.User_Id)
                    TextBoxSalesMan.Enabled = False
                End If
                ' Special_User was copied from gblUserDet at the start of this branch, so this
                ' repeats the test above and also enables the text box.
                If Trim(gblUserDet.Special_User) = "Y" Then
                    LabelSalesMan.Enabled = True
                    TextBoxSalesMan.Enabled = True
                End If
                TextBoxBranch.Text = gblBranchDet.Branch_Name
                TextBoxBranch.Tag = gblBranchId
                CurrencyInitial()
                TextBoxCustomerName.Select()
                If Trim(QuotationNo_Manual_Required) = "Y" Then
                    TextboxQuotationNo.Enabled = True
                    TextboxQuotationNo.BackColor = Color.White
                    TextBoxCustomerName.Focus()
                End If
                Header_WithOut_ReadOnly()

            Case "Edit"

                Optype = "Edit"
                Enable_Disable_Controls(True)

                TextboxQuotationNo.Enabled = False
                'Sets toolbar button
                ToolbarWhenAdd(tbrGeneral)
                Chg_CalcDisc_Ret()

                Dim K As Integer
                ' With "Y" the cursor goes to the product cell of row 1, otherwise to the last
                ' row; K is only used in the first branch.
                If Prd_First_Row_Focus = "Y" Then
                    K = 1
                    GridDetails.SetActiveCell(COLProduct, K)
                    GridDetails.Focus()
                Else
                    K = 1
                    GridDetails.SetActiveCell(COLProduct, GridDetails.MaxRows)
                    GridDetails.Focus()
                End If
                With GridDetails
                    ' Runs only when the active row differs from CurrentRow. A positive
                    ' product-cell tag together with a positive customer tag loads that product's
                    ' previous invoice detail; otherwise the rate display is cleared. CurrentRow
                    ' is then updated so the same row is not reloaded.
                    If CurrentRow <> .ActiveRow Then
                        .Row = .ActiveRow
                        .Col = COLProduct
                        If Val(.CellTag) > 0 And Val(TextBoxCustomerCode.Tag) > 0 Then
                            Get_Previous_InvoiceDtl(Val(.CellTag))
                        Else
                            Clear_InvoiceRate()
                        End If
                        CurrentRow = .ActiveRow
                    End If
                End With
                Header_WithOut_ReadOnly()

            Case "Delete"
                ' Answering No leaves Optype unchanged and deletes nothing.
                If MsgBox(Global_StrDeleteMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Optype = "Delete"
                Call Delete()

            Case "Exit"
                Call CloseButton_Click(sender, e)

            Case "Save"
                Save()

            Case "Mode"
                'Cancell the current operation
                'We need to reset the screen so that previous state is retained
                If MsgBox(Global_StrCancelMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                ' Cancel resets the form through Init and reopens the quotation number box so
                ' another quotation can be entered.
                CheckType = ""
                Init()
                Header_WithOut_ReadOnly()
                TextboxQuotationNo.Enabled = True
                TextboxQuotationNo.ReadOnly = False

            Case "Help"
                Optype = ""
                Call Quotation_Help()

            Case "Print"
                If MsgBox(Global_StrPrintMessage, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                FormName = "Quotation"
                ' Val of an empty Tag gives 0, so the print call receives 0 when no quotation is
                ' loaded.
                Call Crystal_Print(Val(TextboxQuotationNo.Tag))

            Case "Excel"
                If MsgBox(Global_eXPORT_Message, MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    Call Export_excel()
                End If
        End Select
    End Sub

#End Region

#Region "Export Excel"
    ''' <summary>
    ''' Looks up the quotation number for an id and stores it in InvoiceNo. When no row matches,
    ''' InvoiceNo keeps its previous value. A result with no tables raises an error, which is shown
    ''' as a warning.
    ''' </summary>
    Private Sub GetInvoiceno(ByVal Billno As Integer)
        Dim Response As String
        Dim objWos As New WovenServ.WovenService
        Dim SqlStr As String

        ' Billno is an Integer, so only a number is added to the query text.
        SqlStr = " select Quotation_Id,Quotation_No from ELMEVEX_Quotation_Header " & _
                    " where 1=1 and Quotation_Id = " & Billno
        Try
            Response = objWos.ExecuteQuery(SqlStr).OuterXml
            Dim dsTemp As DataSet = GetDataSet(Response, "")
            If dsTemp.Tables(0).Rows.Count <> 0 Then
                InvoiceNo = Trim(dsTemp.Tables(0).Rows(0)("Quotation_No"))
            Else
                Exit Sub
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    'Excel
    Private Sub Export_excel()
        ' Opens a new Excel instance and workbook, then adds one worksheet after the first sheet.
        ' After Exportb2b fills it, the sheet is renamed from the quotation number and the default
        ' "sheet1" is removed. Excel is left visible for the user; any exception ends the export
        ' with no message.
        Dim xlApp As Excel.Application
        Dim xlWorkBook As Excel.Workbook
        Dim xlWorkSheet As Excel.Worksheet
        Try
            Dim misValue As Object = System.Reflection.Missing.Value
            xlApp = New Excel.Application
            xlWorkBook = xlApp.Workbooks.Add(misValue)
            Dim t As Short

            xlApp.Range("A50:I50").EntireColumn.AutoFit()

            With xlWorkBook

                ' The loop runs once, with t = 1.
                For t = 1 To 1
                    ws = New Excel.Worksheet
                    ' The second argument of Worksheets.Add is After, so the new sheet is placed
                    ' after sheet t; ws is a field of the form, not a local.
                    ws = .Worksheets.Add(, .Worksheets(t), , )
                    ' Temporary name; GetInvoiceno must run before the rename below so that
                    ' InvoiceNo holds this quotation's number.
                    ws.Name = "Ixvarix # " & t.ToString
                    If t = 1 Then
                        With ws
                            Call GetInvoiceno(Val(TextboxQuotationNo.Tag))
                            Call Exportb2b()
                            ws.Name = "Quotation-" + InvoiceNo
                        End With
                    End If
                Next t

                ' Deleting by name depends on the workbook's default first sheet being called
                ' "sheet1".
                xlWorkBook.Worksheets("sheet1").Delete()
                MsgBox("Export Completed ", MsgBoxStyle.Information, Me.Text)
                xlApp.Visible = True

            End With
            releaseObject(xlApp)
            releaseObject(xlWorkBook)
            releaseObject(xlWorkSheet)

        Catch ex As Exception


        End Try
    End Sub


#End Region

End Class
End Namespace
