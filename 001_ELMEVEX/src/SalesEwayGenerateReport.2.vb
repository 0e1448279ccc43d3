' Builds a sales register screen. Filters are picked through lookup dialogs, and the results grid
' is exported to an .xls file. That file is then reopened through Excel automation to add a title
' block, filter captions, merged headings and borders before it is launched. ExportExcel pads the
' grid with blank top rows, exports, restores the grid and hands the path to ManipulateExcel,
' which uses GetColumnName to build merge ranges. Double-clicking column 1 of the challan or
' invoice grid opens that document's form, passing its id through DCId or SalesId together with
' CallType. Init resets the filters, and Customer_Help and PO_Help keep a name in each box's Text
' and an id in its Tag.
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
    ''' Exits with an error message when the grid has no rows, so no dialog opens and no empty
    ''' workbook is written.
    ''' </summary>
    Private Function ExportExcel()
        If GridDetails.MaxRows = 0 Then
            MessageBox.Show("No Record Found To Print", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End If
        Dim SD As New SaveFileDialog
        SD.Filter = "Excel|*.xls"
        SD.Title = "Save an Excel File"
        ' The default name pairs the two picker dates in DtToYMD form, giving
        ' "SalesRegister-BW-<from>-<to>".
        SD.FileName = "SalesRegister-BW-" & DtToYMD(DateTimePickerFromDate.Value) & "-" & DtToYMD(DateTimePickerToDate.Value)
        SD.ShowDialog()
        If SD.FileName <> "" Then
            ' Only a path containing "xls" goes on; any other name is passed over without a
            ' message.
            If SD.FileName.Contains("xls") Then
                GridDetails.PrintColHeaders = True
                GridDetails.Protect = False
                ' MaxRows grows by 7 before 6 blank rows are inserted at the top, so rows pushed
                ' down stay inside the grid; the blank rows leave room for the title and filter
                ' block that ManipulateExcel writes.
                GridDetails.MaxRows = GridDetails.MaxRows + 7
                GridDetails.MaxCols = GridDetails.MaxCols + 1
                GridDetails.InsertRows(1, 6)
                GridDetails.ExportExcelBook(SD.FileName, "")
                ' The padding is undone in reverse order right after the export, so the on-screen
                ' grid returns to its former rows and column count.
                GridDetails.DeleteRows(1, 6)
                GridDetails.MaxCols = GridDetails.MaxCols - 1
                GridDetails.MaxRows = GridDetails.MaxRows - 7
                ' Excel formatting finishes and saves the file before Process.Start opens it with
                ' its associated program.
                Call ManipulateExcel(SD.FileName)
                System.Diagnostics.Process.Start(SD.FileName)
            End If
        End If
    End Function

    Private Sub BtnExportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call ExportExcel()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Fakes an F2 key so clicking the label opens the same customer lookup as the keyboard
        ' does.
        Dim pass As New System.Windows.Forms.KeyEventArgs(Keys.F2)

        TextBoxCompany_KeyDown(sender, pass)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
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
        ' Closing the panel this way also clears the DC cut PO box.
        TxtDCCutPO.Text = ""
    End Sub

    Private Sub AxfpSpread2_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent)

    End Sub


    Private Sub CallItemDetail(ByVal Id As Integer, ByVal Type As String)
        Dim xmlResult As String
        Dim ds As DataSet
        Dim xmlDoc As New XmlDocument
        Dim objService As New WovenService

        ' The panel is shown before the query, so it stays visible even when no rows come back.
        PnlItemDetail.Visible = True
        If Type = "DC_Status" Then
            ' Id is an Integer, so it enters the query text as a plain number; style 103 in
            ' Convert returns dates as dd/mm/yyyy.
            xmlResult = objService.ExecuteQuery("select Delivery_Chellan_Id,Delivery_Chellan_No,Convert(varchar(10),Delivery_Chellan_Date,103) as Delivery_Chellan_Date,CM.Customer_Name from ELMEVEX_Delivery_Chellan_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DC.Customer_Id  where Order_Id = " & Id.ToString & "  ").OuterXml
            ds = GetDataSet(xmlResult)
            ' DoEvents lets the form repaint the newly shown panel while the result is converted.
            Application.DoEvents()

            ' An empty DataSet and a table without rows both count as no record.
            If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MsgBox("No Record Found")
            Else

            End If
        ElseIf Type = "Invoice_Status" Then
            xmlResult = objService.ExecuteQuery("select Sales_Bill_No,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date,CM.Customer_Name from ELMEVEX_Sales_Bill_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DC.Customer_Id  where Order_Id = " & Id.ToString & "  ").OuterXml
            ds = GetDataSet(xmlResult)
            Application.DoEvents()

            If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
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
        ' Setting MaxRows to 0 discards every row; setting it back to 1 leaves a single blank row
        ' for the next status list.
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
            ' Only moves the current row to the active one; no form opens from this grid.
            .Row = .ActiveRow

        End With
    End Sub

    Private Sub AxfpSpread3_DblClick(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_DblClickEvent)
        With AxfpSpread3
            .Row = .ActiveRow
            .Col = .ActiveCol
            ' Only column 1 carries the challan id in its cell tag; Val gives 0 for an empty or
            ' non-numeric tag, so such cells open nothing.
            If .Col = 1 Then
                If Val(.CellTag) > 0 Then
                    DCId = CInt(.CellTag.ToString)
                    Dim ChildFormObj As New FormDeliveryChellan
                    ' This MdiMain instance only lends its imgIcon list to the child toolbar; it
                    ' is disposed when the child closes, so the borrowed images live as long as
                    ' the child is open.
                    Dim MDIFormObj As New MdiMain
                    ChildFormObj.Tag = "R"
                    ' DCId and CallType are assigned before Show, together with Tag "R" on the
                    ' child.
                    CallType = "DC"
                    ChildFormObj.tbrGeneral.ImageList = MDIFormObj.imgIcon
                    AddHandler ChildFormObj.FormClosed, Sub(s, ev) MDIFormObj.Dispose()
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
                If Val(.CellTag) > 0 Then
                    ' SalesId takes the tag as text, whereas DCId above is converted with CInt.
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

    ''' <summary>
    ''' Puts the screen back to its start: filters cleared, both dates on gDate, the bills grid
    ''' emptied.
    ''' </summary>
    Private Sub Init()
        ' Clears the class-level StrCond; the lookup routines build their own local StrCond.
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCompany.Text = ""
        ' Tags hold the selected ids; clearing them drops the customer filter in PO_Help, since
        ' Val of an empty tag is 0.
        TextBoxCompany.Tag = ""
        TextBoxCustomerPORef.Text = ""
        TextBoxCustomerPORef.Tag = ""
        TextboxBillNo.Text = ""
        TextboxBillNo.Tag = ""
        chkboxselectall.Checked = False
        AxfpSpread4.MaxRows = 0
        TextBoxCompany.Focus()
    End Sub

    ''' <summary>
    ''' Customer lookup into TextBoxCompany (name in Text, id in Tag).
    ''' </summary>
    Private Sub Customer_Help()
        Dim StrCond As String = ""
        Dim gblSearch As New clsGblSearch
        Dim tblObj As New clsGblSearch.ELMEVEX_CustomerType
        Try
            ' Customer_Log "N" lists active Sundry Debtors of the current company or those marked
            ' common; "Y" lists customers tied to the current user; any other value opens no
            ' lookup.
            If Trim(gblUserDet.Customer_Log) = "N" Then
                StrCond = " and tc.Active = 'Y'"
                StrCond = StrCond & " and GroupName = 'Sundry Debtors'"
                StrCond = StrCond & " and (Company_Id =" & Val(gblCompId) & " or Common=1) "
                tblObj = gblSearch.ELMEVEX_CustomerHelp(Trim(TextBoxCompany.Text), StrCond, "")
                If tblObj.Ret = True Then
                    TextBoxCompany.Text = Trim(tblObj.Customer_Name)
                    ' Tag keeps the id as a number, which PO_Help reads with Val to narrow its
                    ' order search.
                    TextBoxCompany.Tag = Val(tblObj.Customer_Id)
                End If
            ElseIf Trim(gblUserDet.Customer_Log) = "Y" Then
                StrCond = " Customer_Log = 'Y' "
                StrCond = StrCond & " and userID = " & Val(gblUserId)
                tblObj = gblSearch.ELMEVEX_CustomerandLogHelp(Trim(TextBoxCompany.Text), StrCond)
                If tblObj.Ret = True Then
                    TextBoxCompany.Text = Trim(tblObj.Customer_Name)
                    TextBoxCompany.Tag = Val(tblObj.Customer_Id)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Order lookup by customer PO reference; a pick also fills the customer.
    ''' </summary>
    Private Sub PO_Help()
        Dim StrCond As String = ""
        Dim gblSearch As New clsGblSearch
        Dim tblObj As New clsGblSearch.ELMEVEX_OrderType
        Try
            StrCond = StrCond & " And PH.Company_Id =" & Val(gblCompDet.CompanyId)
            ' The customer filter applies only when an id is already in the tag, so an empty tag
            ' lists the orders of every customer of the company.
            If Val(Me.TextBoxCompany.Tag) > 0 Then StrCond = StrCond & " and PH.Customer_Id = " & Val(Me.TextBoxCompany.Tag).ToString
            StrCond = StrCond & " and PH.Type = 'R'"
            StrCond = StrCond & " and Active = 'Y'"
            tblObj = gblSearch.ELMEVEX_Order_NoHelp_New(Trim(TextBoxCustomerPORef.Text), StrCond)
            If tblObj.Ret = True Then
                TextBoxCustomerPORef.Text = Trim(tblObj.Cust_PO_Ref)
                ' Picking an order overwrites any earlier customer with the order's own customer,
                ' keeping both boxes consistent.
                TextBoxCustomerPORef.Tag = Val(tblObj.Order_Id)
                TextBoxCompany.Text = Trim(tblObj.Customer_Name)
                TextBoxCompany.Tag = Val(tblObj.Customer_Id)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the title, the filters and the date range above the grid rows that ExportExcel wrote
    ''' from row 7 on, borders the table and saves the workbook in place.
    ''' </summary>
    Private Sub ManipulateExcel(ByVal FileName As String)
        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        Dim oMissing As Object = System.Reflection.Missing.Value

        oExcel = New Excel.ApplicationClass
        ' With DisplayAlerts off, the SaveAs over the same path goes ahead without an overwrite
        ' prompt.
        oExcel.Visible = True
        oExcel.DisplayAlerts = False
        oBook = oExcel.Workbooks.Open(FileName, 0, False, 5, "", "", False, Excel.XlPlatform.xlWindows, "", True, False, 0, True)
        ' Looks the sheet up by the name "Sheet1", so the exported workbook must contain a sheet
        ' of that name.
        oSheet = CType(oBook.Worksheets.Item("Sheet1"), Excel.Worksheet)

        ' The title is merged across B1:H1, while font, row height and alignment are applied over
        ' B1:Q1.
        oSheet.Range("B1", "H1").Merge(True)
        oSheet.Range("B1", "Q1").Font.Size = "15"
        oSheet.Range("B1", "Q1").Font.Bold = True
        oSheet.Range("B1", "Q1").RowHeight = "20"
        oSheet.Range("B1", "Q1").HorizontalAlignment = Excel.XlHAlign.xlHAlignCenter
        oSheet.Cells(1, 2) = " " & Trim(Me.Text)
        oSheet.Cells(2, 2) = " Customer Name"
        oSheet.Cells(2, 3) = Trim(TextBoxCompany.Text)
        oSheet.Cells(2, 6) = " Customer PO Ref"
        oSheet.Cells(2, 7) = Trim(TextBoxCustomerPORef.Text)
        oSheet.Cells(3, 2) = " Category "
        oSheet.Cells(3, 3) = Trim(TextBoxCategory.Text)
        oSheet.Cells(3, 6) = " Item "
        oSheet.Cells(3, 7) = Trim(TextBoxItem.Text)
        ' A1 receives gDate, to the left of the title in B1.
        oSheet.Cells(1, 1) = gDate
        oSheet.Range("B2", "Q2").Font.Bold = True
        oSheet.Range("B3", "Q3").Font.Bold = True
        oSheet.Range("A3", "B3").Font.Bold = True
        oSheet.Range("A4", "E4").Font.Bold = True
        oSheet.Range("A6", "V6").Font.Bold = True
        ' Row 4 shows the range as the pickers display it; row 5 stays blank above the captions.
        oSheet.Cells(4, 2) = "Date Between :" & DateTimePickerFromDate.Text & " - " & DateTimePickerToDate.Text & ""

        ' Column captions in row 6; a caption followed by blank captions is merged over them.
        Dim Pos1 As Integer = 0
        ' Pos2 holds the column of the last non-blank caption, starting at 2. Example: "Bill" in
        ' column 2, blank in 3, "Qty" in 4; at i=4 Pos1 is 2 and Pos2 becomes 4, so B6:C6 is
        ' merged. A caption in column 1 never starts a merge, and blanks after the last caption
        ' stay unmerged.
        Dim Pos2 As Integer = 2
        For i As Integer = 1 To GridDetails.MaxCols
            ' Row 0 of the spread holds the column headings, so Text here reads each caption.
            GridDetails.Row = 0
            GridDetails.Col = i
            oSheet.Cells(6, i) = GridDetails.Text
            Pos1 = Pos2
            If GridDetails.Text <> "" And i >= 2 Then
                Pos2 = i
                If Pos1 < Pos2 Then oSheet.Range(GetColumnName(Pos1) & 6, GetColumnName(Pos2 - 1) & 6).Merge(True)
            End If
        Next

        ' The last bordered row is 6 plus the grid row count, so 20 rows give A6:U26; the columns
        ' stop at U whatever MaxCols is.
        Dim l As Integer = 6 + GridDetails.MaxRows
        oSheet.Range("A6", "U" & l).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        ' Saved in place in the older Excel workbook format, which matches the .xls filter of the
        ' save dialog.
        oBook.SaveAs(FileName, Excel.XlFileFormat.xlWorkbookNormal, _
                      "", "", False, False, Excel.XlSaveAsAccessMode.xlShared, _
                      5, False, 0, False)
        oBook.Close(oMissing, oMissing, oMissing)
        oSheet = Nothing
        oBook = Nothing
        oExcel.Quit()
        ' With the references cleared, running pending finalizers and a collection lets the
        ' runtime release the COM wrappers that keep Excel running.
        System.GC.WaitForPendingFinalizers()
        System.GC.Collect()
    End Sub

    ''' <summary>
    ''' 1-based column number to Excel column letters: 1 gives "A", 28 gives "AB".
    ''' </summary>
    Function GetColumnName(ByVal columnNumber As Integer) As String
        Dim columnLetter As String = ""
        While columnNumber > 0
            ' Prepends the letter for (n-1) mod 26; subtracting 1 first makes 26 give "Z" instead
            ' of carrying. For 52: 51 mod 26 = 25 gives "Z", then 51 \ 26 = 1 gives "A", so the
            ' result is "AZ".
            columnLetter = "ABCDEFGHIJKLMNOPQRSTUVWXYZ"((columnNumber - 1) Mod 26) & columnLetter
            columnNumber = (columnNumber - 1) \ 26
        End While
        ' Zero or a negative number skips the loop and returns an empty string.
        Return columnLetter
    End Function

End Class
End Namespace
