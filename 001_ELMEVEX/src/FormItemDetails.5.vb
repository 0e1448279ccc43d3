' Drives a multi-purpose stock report form whose mode is chosen by the string in the form's Tag.
' The load handler hides controls and removes tab pages to suit that mode, and the Load button
' dispatches to the matching loader. The company and category boxes open search helpers on F2 or
' Enter. The company search stores the chosen id in the box's Tag, which the loaders later send as
' the company parameter. LoadStockDtls and BillWiseItemDetails both fetch the company header to
' build companyAddress, call a stored procedure through the WovenServ service, turn the returned
' XML into a DataSet and fill a spreadsheet grid row by row.
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports System.Math
Namespace ELMEVEX
Partial Public Class FormItemDetails
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' The parameter lookup and Init run before the mode switch for every Tag value, including
    ''' values no case below handles.
    ''' </summary>
    Private Sub FormItemDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ProductCodeRequired = Trim(gblParameterValue("ProductCodeRequired", CStr(gblCompDet.CompanyId), gblBranchId))
        Init()
        ' The item name label is visible only in ItemLedger mode; every other Tag, including
        ' unlisted ones, hides it.
        If Me.Tag = "ItemLedger" Then
            LabelItemName.Visible = True
        Else
            LabelItemName.Visible = False
        End If
        ' Each case removes the tab pages that do not belong to its mode and leaves one of the
        ' four named tabs (ledger, stock, fast-moving, bill-wise) in place.
        Select Case Me.Tag

            Case "DailyStockStatement"
                LabelCustomerName.Visible = False
                TextBoxCustomer.Visible = False
                LabelCustError.Visible = False
                TabControl.TabPages.Remove(TabLedgerDtls)
                TabControl.TabPages.Remove(TabStockDtls)
                TabControl.TabPages.Remove(TabBillWiseItemDtls)
                cbNegativeStock.Visible = False

            Case "StockDetails"
                LabelCustomerName.Visible = False
                TextBoxCustomer.Visible = False
                LabelCustError.Visible = False
                TabControl.TabPages.Remove(TabLedgerDtls)
                TabControl.TabPages.Remove(tabFastMoving)
                TabControl.TabPages.Remove(TabBillWiseItemDtls)
                ' The negative-stock checkbox is shown only in the two stock-detail modes;
                ' LoadStockDtls turns its checked state into a HAVING filter.
                cbNegativeStock.Visible = True


            Case "ItemLedger"
                LabelCusBranch.Visible = True
                TextBoxCusBranch.Visible = True
                ' Fixed pixel positions place the customer and customer-branch boxes side by side
                ' on the top row in ledger mode.
                LabelCusBranch.Location = New Point(950, 14)
                TextBoxCusBranch.Location = New Point(1000, 14)
                LabelCustomerName.Location = New Point(553, 19)
                TextBoxCustomer.Location = New Point(613, 14)
                LabelCustError.Visible = False
                TabControl.TabPages.Remove(TabStockDtls)
                TabControl.TabPages.Remove(tabFastMoving)
                TabControl.TabPages.Remove(TabBillWiseItemDtls)
                cbNegativeStock.Visible = False


            Case "D_StockDetails"
                LabelCustomerName.Visible = False
                TextBoxCustomer.Visible = False
                LabelCustError.Visible = False
                TabControl.TabPages.Remove(TabLedgerDtls)
                TabControl.TabPages.Remove(tabFastMoving)
                TabControl.TabPages.Remove(TabBillWiseItemDtls)
                cbNegativeStock.Visible = True

            Case "MvStockStatement"
                LabelCustomerName.Visible = False
                TextBoxCustomer.Visible = False
                LabelCustError.Visible = False
                TabControl.TabPages.Remove(TabLedgerDtls)
                TabControl.TabPages.Remove(TabStockDtls)
                TabControl.TabPages.Remove(TabBillWiseItemDtls)
                cbNegativeStock.Visible = False
                ' Setting index 2 raises SelectedIndexChanged, which disables the from-date and
                ' sets it to the first of the current month. The grid is then loaded straight
                ' away, without waiting for the Load button.
                ComboBoxDateType.SelectedIndex = 2
                LoadGridDalityStatement()

            Case "BillWiseItemDetails"
                LabelCaption.Text = "Bill Wise Item Details "
                TabControl.TabPages.Remove(TabLedgerDtls)
                TabControl.TabPages.Remove(TabStockDtls)
                TabControl.TabPages.Remove(tabFastMoving)
                cbNegativeStock.Visible = False
                TextBoxCategory.Visible = False
                LabelCategory.Visible = False
                ' Bill-wise mode hides the category filter and the report button, so its data
                ' comes only from the Load button through BillWiseItemDetails.
                ButtonShowReport.Visible = False
        End Select


    End Sub
    ''' <summary>
    ''' Index 0 lets the user pick both dates, and index 1 sets the from-date to today and locks the
    ''' to-date. Indexes 2 and 3 lock the from-date to the start of the current month or year while
    ''' the to-date stays editable.
    ''' </summary>
    Private Sub ComboBoxDateType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDateType.SelectedIndexChanged
        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            DateTimePickerToDate.Enabled = True
        End If

        If ComboBoxDateType.SelectedIndex = 0 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerToDate.Enabled = True
        ElseIf ComboBoxDateType.SelectedIndex = 1 Then
            DateTimePickerFromDate.Enabled = True
            DateTimePickerFromDate.Text = Today
            DateTimePickerToDate.Enabled = False
        ElseIf ComboBoxDateType.SelectedIndex = 2 Then
            DateTimePickerFromDate.Enabled = False
            ' The from-date is built as a day/month/year string, e.g. month 3 of year Y gives
            ' "01/3/Y", and is assigned through the picker's Text.
            DateTimePickerFromDate.Text = "01" & "/" & Today.Month.ToString & "/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True

        ElseIf ComboBoxDateType.SelectedIndex = 3 Then
            DateTimePickerFromDate.Enabled = False
            DateTimePickerFromDate.Text = "01/01/" & Today.Year.ToString
            DateTimePickerToDate.Enabled = True
        End If
    End Sub
    Private Sub Company_Help()
        Dim strCondition As String = ""
        Dim HPCompany As New clsGblSearch
        Dim retCompanyList As clsGblSearch.ELMEVEX_CompanyType


        Try

            strCondition = strCondition & " and Active = 'Y'"

            retCompanyList = HPCompany.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), strCondition)

            If retCompanyList.Ret = True Then

                TextBoxCompany.Text = Trim(retCompanyList.Company_Name)
                TextBoxCompany.Tag = Val(retCompanyList.Company_Id)



            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Clicking the label builds a synthetic F2 key event and hands it to the key-down handler, so
    ''' the mouse opens the same search as the keyboard.
    ''' </summary>
    Private Sub lablecompany_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lablecompany.Click
        Dim KE As New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F2)
        TextBoxCompany_KeyDown(sender, KE)

    End Sub
    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Company_Help()
        End If
    End Sub
    ''' <summary>
    ''' Once the box is empty or holds only spaces, the stored id in Tag is cleared as well, so Val
    ''' of the Tag later gives 0 and no earlier company id is sent.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub
    Private Sub LabelCategory_Click(sender As Object, e As EventArgs) Handles LabelCategory.Click
        Dim KE As New Windows.Forms.KeyEventArgs(Windows.Forms.Keys.F2)
        TextBoxCategory_KeyDown(sender, KE)
    End Sub
    Private Sub TextBoxCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCategory.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Category_Help()
        End If
    End Sub
    ''' <summary>
    ''' Only the Tag is cleared here and the typed text is left as it is, so a blank box never keeps
    ''' an earlier category id.
    ''' </summary>
    Private Sub TextBoxCategory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCategory.KeyUp
        If Trim(TextBoxCategory.Text) = "" Then
            TextBoxCategory.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Fills the stock grid for StockDetails mode. It reads the company header into companyAddress,
    ''' then runs the stock procedure with the company id, the filter from Condition("StockDetails")
    ''' and an optional HAVING clause. It writes one grid row per result row and adds a bold totals
    ''' row. An empty result stops with a message and leaves the grid as it was, and exceptions are
    ''' shown in a message box.
    ''' </summary>
    Private Function LoadStockDtls()
        Try
            Dim objDs As DataSet
            Dim strS As String
            Dim xmlDoc As XmlDocument
            xmlDoc = New XmlDocument
            Dim GetService As WovenServ.WovenService
            Dim oPara(-1) As WovenServ.SqlParameter

            GetService = New WovenServ.WovenService
            objDs = New DataSet
            Dim pStrCond, pStrCompId, pStrHaving As New WovenServ.SqlParameter
            Dim dsHeader As New DataSet
            ' The running totals are class-level fields, so they must be zeroed here or a second
            ' load would add onto the previous totals.
            OpbT = 0.0
            PurQtyT = 0.0
            SalesQtyT = 0.0
            Qty_in_Hand_Pri = 0.0
            Qty_in_Hand_Sec = 0.0
            ValesT = 0.0
            pStrCompId.ParameterName = "@Company_Id"
            pStrCompId.DbType = WovenServ.DbType.Int64
            pStrCompId.Value = Val(TextBoxCompany.Tag)
            ' oPara starts empty (upper bound -1) and grows one slot at a time with ReDim
            ' Preserve, so UBound always points at the slot just added.
            ReDim Preserve oPara(0)
            oPara(UBound(oPara)) = pStrCompId
            strS = GetService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", oPara).OuterXml
            dsHeader = GetDataSet(strS, "")
            ' Three checks cover a missing DataSet, a DataSet without tables and a table without
            ' rows. Each one ends the load before row 0 is read.
            If dsHeader Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If dsHeader.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If dsHeader.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            ' Joins Address1, Address2 and City with commas and appends " - " and the zip code,
            ' e.g. parts A, B, C and 123 give "A,B,C - 123".
            companyAddress = Trim(dsHeader.Tables(0).Rows(0).Item("Address1")) & "," & Trim(dsHeader.Tables(0).Rows(0).Item("Address2")) & "," & Trim(dsHeader.Tables(0).Rows(0).Item("City")) & " - " & Trim(dsHeader.Tables(0).Rows(0).Item("Zip_Code"))
            pStrCond.ParameterName = "@StrCond"
            pStrCond.DbType = WovenServ.DbType.String
            pStrCond.Value = Condition("StockDetails")
            pStrHaving.ParameterName = "@StrHaving"
            pStrHaving.DbType = WovenServ.DbType.String

            ' When checked, only items whose opening balance plus inward minus outward quantity is
            ' below zero are returned. For example, opening 10, inward 5 and outward 20 gives -5,
            ' so that item is kept. An empty string sends no HAVING clause.
            If cbNegativeStock.Checked = True Then
                pStrHaving.Value = " having ((isnull(sum(INO.Inward),0)-isnull(sum(INO.Outward),0))+isnull((OP.OpeningBal),0))<0"
            Else
                pStrHaving.Value = ""
            End If


            ' The same array is extended to three parameters in this order: company id, condition,
            ' HAVING.
            ReDim Preserve oPara(1)
            oPara(UBound(oPara)) = pStrCond
            ReDim Preserve oPara(2)
            oPara(UBound(oPara)) = pStrHaving
            strS = GetService.FillDatasetFromProcedure("USP_Stock_Details_For_AllItemsMaster_Report", oPara).OuterXml

            objDs = GetDataSet(strS, "")


            If objDs Is Nothing Then
                MsgBox("Records Not Found")
                Exit Function
            Else
                If objDs.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If objDs.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If
            GridStockDtls.MaxRows = 0
            GridStockDtls.MaxRows = COLSalesAmt
            With GridStockDtls
                .MaxRows = objDs.Tables(0).Rows.Count
                For I As Integer = 0 To GridStockDtls.MaxRows - 1

                    .Row = I + 1
                    .Col = 1
                    .Text = Trim(objDs.Tables(0).Rows(I).Item("Product_Details_Code"))

                    .Row = I + 1
                    .Col = 2
                    .Text = Trim(objDs.Tables(0).Rows(I).Item("Product_Details_Description"))

                    .Row = I + 1
                    .Col = 3
                    ' Each numeric column is added into its running total as the row is written.
                    .Text = Val(objDs.Tables(0).Rows(I).Item("Openning_Balance"))
                    OpbT = OpbT + Val(objDs.Tables(0).Rows(I).Item("Openning_Balance"))
                    .Row = I + 1
                    .Col = 5
                    .Text = Val(objDs.Tables(0).Rows(I).Item("Purchase_Qty"))
                    PurQtyT = PurQtyT + Val(objDs.Tables(0).Rows(I).Item("Purchase_Qty"))


                    .Row = I + 1
                    .Col = 6
                    .Text = Val(objDs.Tables(0).Rows(I).Item("Sales_Qty"))
                    SalesQtyT = SalesQtyT + Val(objDs.Tables(0).Rows(I).Item("Sales_Qty"))
                    .Row = I + 1
                    .Col = 7
                    ' Columns 7 and 8 show a quantity followed by its unit, but the totals add
                    ' only the numbers, so a total can combine items measured in different units.
                    .Text = Val(objDs.Tables(0).Rows(I).Item("Qty_On_Hand")).ToString & " " & Trim(objDs.Tables(0).Rows(I).Item("UOM_Description"))
                    Qty_in_Hand_Pri = Qty_in_Hand_Pri + Val(objDs.Tables(0).Rows(I).Item("Qty_On_Hand"))

                    .Row = I + 1
                    .Col = 8
                    .Text = Val(objDs.Tables(0).Rows(I).Item("SQty_On_Hand")).ToString & " " & Trim(objDs.Tables(0).Rows(I).Item("SUOM_Description"))
                    Qty_in_Hand_Sec = Qty_in_Hand_Sec + Val(objDs.Tables(0).Rows(I).Item("SQty_On_Hand"))
                    .Row = I + 1
                    .Col = 9
                    .Text = Val(objDs.Tables(0).Rows(I).Item("Purchase_Rate"))

                    .Row = I + 1
                    ' Column 4 is filled after column 9. The order does not matter because Row and
                    ' Col are set before each write.
                    .Col = 4
                    .Text = Trim(objDs.Tables(0).Rows(I).Item("UOM_Description"))

                    .Row = I + 1
                    .Col = 10
                    ' Stock value is quantity on hand times purchase rate, e.g. 5 units at 10
                    ' gives 50. The same product is added to ValesT for the totals row.
                    .Text = Val(objDs.Tables(0).Rows(I).Item("Qty_On_Hand")) * Val(objDs.Tables(0).Rows(I).Item("Purchase_Rate"))
                    ValesT = ValesT + Val(objDs.Tables(0).Rows(I).Item("Qty_On_Hand")) * Val(objDs.Tables(0).Rows(I).Item("Purchase_Rate"))
                Next
            End With
            Dim Rw As Integer
            ' Adding two rows leaves one blank row between the data and the totals. For example, 4
            ' result rows give MaxRows 6, with totals on row 6 and row 5 empty.
            GridStockDtls.MaxRows = GridStockDtls.MaxRows + 2
            Rw = GridStockDtls.MaxRows
            With GridStockDtls

                .Row = Rw
                .Col = 1
                ' Merges columns 1 and 2 of the totals row so the right-aligned "Total" label
                ' spans both.
                .AddCellSpan(1, Rw, 2, 1)
                .Text = Trim("Total ")
                .TypeHAlign = FPSpreadADO.TypeHAlignConstants.TypeHAlignRight
                .FontBold = True

                .Row = Rw
                .Col = 3
                ' Totals are formatted to two decimals. Columns 4 and 9 (unit and rate) get no
                ' total.
                .Text = Format(Val(OpbT), "#0.00")
                .FontBold = True
                .Row = Rw
                .Col = 5
                .Text = Format(Val(PurQtyT), "#0.00")
                .FontBold = True
                .Row = Rw
                .Col = 6
                .Text = Format(Val(SalesQtyT), "#0.00")
                .FontBold = True
                .Row = Rw
                .Col = 7
                .Text = Format(Val(Qty_in_Hand_Pri), "#0.00")
                .FontBold = True
                .Row = Rw
                .Col = 8
                .Text = Format(Val(Qty_in_Hand_Sec), "#0.00")
                .FontBold = True
                .Row = Rw
                .Col = 10
                .Text = Format(Val(ValesT), "#0.00")
                .FontBold = True
                .BackColor = Color.LightYellow
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Dispatches on the same Tag values as the load handler. ItemLedger and BillWiseItemDetails
    ''' refuse to load until an item or ledger has been picked, because the id is kept in the box's
    ''' Tag and Val of an empty Tag is 0.
    ''' </summary>
    Private Sub ButtonLoad_Click(sender As Object, e As EventArgs) Handles ButtonLoad.Click
        Select Case Me.Tag
            Case "DailyStockStatement"
                LoadGridDalityStatement()
            Case "StockDetails"
                LoadStockDtls()

            Case "ItemLedger"
                If Val(TextBoxItem.Tag) = 0.0 Then
                    MsgBox("Please Select Item Name", MsgBoxStyle.Information, Me.Text)
                    TextBoxItem.Focus()
                    Exit Sub
                End If
                LoadItemLedger()

            Case "MvStockStatement"
                LoadGridDalityStatement()

            Case "D_StockDetails"

            Case "BillWiseItemDetails"
                If Val(TextBoxCustomer.Tag) = 0.0 Then
                    MsgBox("Please Select ledger Name", MsgBoxStyle.Information, Me.Text)
                    TextBoxCustomer.Focus()
                    Exit Sub
                End If
                BillWiseItemDetails()
        End Select
    End Sub
    ''' <summary>
    ''' Fills the bill-wise grid for the selected ledger. Like LoadStockDtls, it first reads the
    ''' company header, and it also adds the Banner value after ", TR No : " in companyAddress. It
    ''' then runs USP_BillWise_ItemDetails with the condition from Condition("BillWiseItemDetails").
    ''' Every empty-result exit calls clearbillwiseitemdtls, so the grid does not keep rows from an
    ''' earlier load.
    ''' </summary>
    Private Function BillWiseItemDetails()
        Try
            Dim objDs As DataSet
            Dim strS As String
            Dim xmlDoc As XmlDocument
            xmlDoc = New XmlDocument
            Dim GetService As WovenServ.WovenService
            Dim oPara(-1) As WovenServ.SqlParameter

            GetService = New WovenServ.WovenService
            objDs = New DataSet
            Dim pStrCond, pStrCompId As New WovenServ.SqlParameter
            Dim dsHeader As New DataSet
            pStrCompId.ParameterName = "@Company_Id"
            pStrCompId.DbType = WovenServ.DbType.Int64
            pStrCompId.Value = Val(TextBoxCompany.Tag)
            ReDim Preserve oPara(0)
            oPara(UBound(oPara)) = pStrCompId
            strS = GetService.FillDatasetFromProcedure("USP_COMPANY_Header_RdlcPrint", oPara).OuterXml
            dsHeader = GetDataSet(strS, "")
            If dsHeader Is Nothing Then
                MsgBox("Records Not Found")
                clearbillwiseitemdtls()
                Exit Function
            Else
                If dsHeader.Tables.Count = 0 Then
                    MsgBox("Records Not Found")
                    clearbillwiseitemdtls()
                    Exit Function
                Else
                    If dsHeader.Tables(0).Rows.Count = 0 Then
                        MsgBox("Records Not Found")
                        clearbillwiseitemdtls()
                        Exit Function
                    End If
                End If
            End If
            companyAddress = Trim(dsHeader.Tables(0).Rows(0).Item("Address1")) & "," & Trim(dsHeader.Tables(0).Rows(0).Item("Address2")) & "," & Trim(dsHeader.Tables(0).Rows(0).Item("City")) & " - " & Trim(dsHeader.Tables(0).Rows(0).Item("Zip_Code")) & ", TR No : " & Trim(dsHeader.Tables(0).Rows(0).Item("Banner"))

            pStrCond.ParameterName = "@StrCond"
            pStrCond.DbType = WovenServ.DbType.String
            pStrCond.Value = Condition("BillWiseItemDetails")


            ' ReDim Preserve to bound 0 shrinks the array back to one slot, so the condition
            ' replaces the company id and is the only parameter passed to the bill-wise procedure.
            ReDim Preserve oPara(0)
            oPara(UBound(oPara)) = pStrCond
            strS = GetService.FillDatasetFromProcedure("USP_BillWise_ItemDetails", oPara).OuterXml

            objDs = GetDataSet(strS, "")

            If objDs Is Nothing Then
                clearbillwiseitemdtls()
                MsgBox("Records Not Found")
                Exit Function
            Else
                If objDs.Tables.Count = 0 Then
                    clearbillwiseitemdtls()
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If objDs.Tables(0).Rows.Count = 0 Then
                        clearbillwiseitemdtls()
                        MsgBox("Records Not Found")
                        Exit Function
                    End If
                End If
            End If

            With GrdItemWiseCusDtls
                .MaxRows = objDs.Tables(0).Rows.Count
                For I As Integer = 0 To GrdItemWiseCusDtls.MaxRows - 1

                    ' Row is set once per result row, and each following Col change writes into
                    ' that same row.
                    .Row = I + 1

                    .Col = 1
                    .Text = Trim(objDs.Tables(0).Rows(I).Item("Sales_Bill_No"))

                    .Col = 2
                    .Text = Trim(objDs.Tables(0).Rows(I).Item("Sales_Bill_Date"))

                    .Col = 3
                    .Text = Trim(objDs.Tables(0).Rows(I).Item("Branch_Name"))

                    .Col = 4
                    .Text = Trim(objDs.Tables(0).Rows(I).Item("Product_Details_Description"))

                    .Col = 5
                    ' Quantity, rate and amount are taken as returned, through Val; the amount is
                    ' not recomputed from quantity and rate here.
                    .Text = Val(objDs.Tables(0).Rows(I).Item("Quantity"))

                    .Col = 6
                    .Text = Val(objDs.Tables(0).Rows(I).Item("Rate"))

                    .Col = 7
                    .Text = Val(objDs.Tables(0).Rows(I).Item("Amount"))
                Next
            End With


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

End Class
End Namespace
