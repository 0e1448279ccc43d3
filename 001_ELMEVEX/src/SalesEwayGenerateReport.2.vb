Imports ELMEVEX.modCommon
Imports System.Xml
Imports ELMEVEX.WovenServ
Imports System.Data.OleDb
Imports System.Data.Common
Imports Microsoft.Office.Interop

Namespace ELMEVEX
Partial Public Class SalesEwayGenerateReport
    Inherits System.Windows.Forms.Form

    Friend WithEvents GridDetails As AxFPSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread1 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread3 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread4 As AxFPSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread5 As AxFPSpreadADO.AxfpSpread

    ''' <summary>
    ''' Exports GridDetails to a chosen .xls file, with six blank rows above the data, then edits
    ''' and opens it.
    ''' </summary>
    Private Function ExportExcel()
        ' With no rows, show a message and never open the save dialog.
        If GridDetails.MaxRows = 0 Then
            MessageBox.Show("No Record Found To Print", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If
        Dim SD As New SaveFileDialog
        SD.Filter = "Excel|*.xls"
        SD.Title = "Save an Excel File"
        SD.FileName = "SalesRegister-BW-" & DtToYMD(DateTimePickerFromDate.Value) & "-" & DtToYMD(DateTimePickerToDate.Value)
        SD.ShowDialog()
        If SD.FileName <> "" Then
            ' The path is accepted if it contains "xls" anywhere, not only as the extension.
            ' Otherwise nothing is exported.
            If SD.FileName.Contains("xls") Then
                GridDetails.PrintColHeaders = True
                GridDetails.Protect = False
                ' Grow the grid before inserting so the six blank rows at the top push no data
                ' rows out. For example, 10 rows become 17, the data moves to rows 7–16, and the
                ' steps after the export return it to 10. The extra column is added the same way.
                GridDetails.MaxRows = GridDetails.MaxRows + 7
                GridDetails.MaxCols = GridDetails.MaxCols + 1
                GridDetails.InsertRows(1, 6)
                GridDetails.ExportExcelBook(SD.FileName, "")
                ' Undo the padding in reverse order so the on-screen grid goes back to its earlier
                ' size and layout.
                GridDetails.DeleteRows(1, 6)
                GridDetails.MaxCols = GridDetails.MaxCols - 1
                GridDetails.MaxRows = GridDetails.MaxRows - 7
                ' The workbook is edited only after the grid is restored, and it is opened with
                ' the file's associated program only after that edit.
                Call ManipulateExcel(SD.FileName)
                System.Diagnostics.Process.Start(SD.FileName)
            End If
        End If
    End Function

    Private Sub BtnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ExportExcel()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A label click is passed on as F2 so it opens the same customer lookup.
        Dim pass As New System.Windows.Forms.KeyEventArgs(Keys.F2)

        TextBoxCompany_KeyDown(sender, pass)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Either F2 or Enter opens the lookup.
        If (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then
            Call Customer_Help()
        End If
    End Sub

    Private Sub TextBoxCustomerPORef_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return) Then
            Call PO_Help()
        End If
    End Sub
    Private Sub CloseButton_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CloseButton1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PnlItemDetail.Visible = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PnlItemDetail.Visible = False
        TxtDCCutPO.Text = ""
    End Sub

    Private Sub AxfpSpread2_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent)

    End Sub


    ''' <summary>
    ''' Shows the detail panel, then loads the challans or invoices for the order Id. Any other Type
    ''' value only shows the panel.
    ''' </summary>
    Private Sub CallItemDetail(ByVal Id As Integer, ByVal Type As String)
        Dim xmlResult As String
        Dim ds As DataSet
        Dim xmlDoc As New XmlDocument
        Dim objService As New WovenService

        PnlItemDetail.Visible = True
        If Type = "DC_Status" Then
            ' Style 103 formats the date as dd/mm/yyyy text.
            xmlResult = objService.ExecuteQuery("select Delivery_Chellan_Id,Delivery_Chellan_No,Convert(varchar(10),Delivery_Chellan_Date,103) as Delivery_Chellan_Date,CM.Customer_Name from ELMEVEX_Delivery_Chellan_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DC.Customer_Id  where Order_Id = " & Id.ToString & "  ").OuterXml
            ds = GetDataSet(xmlResult)
            ' Lets pending window messages run after the service call returns.
            Application.DoEvents()

            If ds.Tables.Count < 0 Then
                MsgBox("No Record Found")
            Else

            End If
        ElseIf Type = "Invoice_Status" Then
            xmlResult = objService.ExecuteQuery("select Sales_Bill_No,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date,CM.Customer_Name from ELMEVEX_Sales_Bill_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DC.Customer_Id  where Order_Id = " & Id.ToString & "  ").OuterXml
            ds = GetDataSet(xmlResult)
            Application.DoEvents()

            If ds.Tables.Count < 0 Then
                MsgBox("No Record Found")
            Else

            End If
        End If

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PnlItemDetail.Visible = False
        TxtInvCutPO.Text = ""
    End Sub

    Private Sub lblNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtboxcustomer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtboxdate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtboxNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Setting MaxRows to 0 and then to 1 clears the grid and leaves one empty row.
        AxfpSpread5.MaxRows = 0
        AxfpSpread5.MaxRows = 1
        PanelInvoiceStatus.Visible = False
        TxtInvCutPO.Text = ""
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AxfpSpread5.MaxRows = 0
        AxfpSpread5.MaxRows = 1
        PanelInvoiceStatus.Visible = False
        TxtInvCutPO.Text = ""
    End Sub

    Private Sub AxfpSpread4_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent)
        With AxfpSpread4
            .Row = .ActiveRow

        End With
    End Sub

    Private Sub AxfpSpread3_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent)
        With AxfpSpread3
            .Row = .ActiveRow
            .Col = .ActiveCol
            If .Col = 1 Then
                ' Only a column 1 cell whose tag has a positive number opens a challan. An empty
                ' or non-numeric tag gives Val 0 and is ignored.
                If Val(.CellTag) > 0 Then
                    DCId = CInt(.CellTag.ToString)
                    Dim ChildFormObj As New FormDeliveryChellan
                    Dim MDIFormObj As New MdiMain
                    ChildFormObj.Tag = "R"
                    CallType = "DC"
                    ' The toolbar icons come from a new MdiMain instance's image list.
                    ChildFormObj.tbrGeneral.ImageList = MDIFormObj.imgIcon
                    ChildFormObj.Show()
                End If
            End If
        End With
    End Sub

    Private Sub PanelInvoiceStatus_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub AxfpSpread5_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent)
        With AxfpSpread5
            .Row = .ActiveRow
            .Col = .ActiveCol

            If .Col = 1 Then
                ' Same rule as the challan grid. Here the tag is stored as text in SalesId.
                If Val(.CellTag) > 0 Then
                    SalesId = .CellTag.ToString
                    Dim ChildFormObj As New FormSalesBill
                    ChildFormObj.Tag = "R"
                    CallType = "Invoice"
                    ChildFormObj.Show()
                End If

            End If
        End With
    End Sub

    Private Sub panelFooter_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

End Class
End Namespace
