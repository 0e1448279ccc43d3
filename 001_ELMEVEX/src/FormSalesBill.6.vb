' Appends a sales order's outstanding lines to the bill grid and then sets the bill's header
' fields from those orders. Line ids already in the grid are collected first, so that in New or
' Edit mode the order query skips lines that are already loaded. The web service procedure returns
' the order lines, and Get_Stock2 then fetches stock for all of them in one call. One grid row is
' written per result row, starting at the active row. Branch ids build up across calls in state
' kept outside this method (B1, AvoidCamma, branchArraySO, FstbranchSO), which decides whether the
' header is filled or cleared before GridCalculation runs.
Imports System.Xml
Imports FPUSpreadADO
Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' OrderId arrives as a SQL filter fragment, not a bare id: it can gain an "And pd.Order_Dtl_ID
    ''' Not in (...)" clause, and it is later placed straight after "where 1=1 and" in the header
    ''' query.
    ''' </summary>
    Private Sub grid_help_ret(ByVal OrderId As String)
        Try
            Dim Foc_Value As Double = 0, Qty As Double = 0, descid As Double = 0, otherDescId As Double = 0

            Dim OrderDtl_Ids As String = ""
            Dim Item As String
            Dim OrderDtl_Id As Long = 0
            ' The COLOtherDesc cell tag holds the Order_Dtl_ID written for each loaded line, so
            ' this scan builds a comma list of lines already present; for example, tags 15 and 22
            ' give "15,22,".
            For Cnt = 1 To GridDetails.MaxRows
                GridDetails.Row = Cnt
                GridDetails.Col = COLOtherDesc
                If Val(GridDetails.CellTag) <> 0 Then
                    OrderDtl_Ids = OrderDtl_Ids & Val(GridDetails.CellTag) & ","
                End If
            Next

            ' The exclusion applies only when Optype is New or Edit; the trailing comma is cut
            ' first, so "15,22," becomes "15,22" and the filter gains "And pd.Order_Dtl_ID Not in
            ' (15,22)".
            If Optype = "New" Or Optype = "Edit" Then
                If Len(Trim(OrderDtl_Ids)) > 0 Then
                    OrderDtl_Ids = Strings.Left(OrderDtl_Ids, OrderDtl_Ids.Length - 1)
                    OrderId = OrderId & " And pd.Order_Dtl_ID Not  in (" & OrderDtl_Ids & ")"
                End If
            End If

            Dim xml_document As New XmlDocument, xmlstring As String, serv As New ELMEVEX.WovenServ.WovenService

            ' The whole filter fragment goes to the procedure as a single quoted string argument.
            StrQuery = "USP_salesbillorder_Help " & Trim("'" & OrderId & "'")
            ' The service returns an XML node; its OuterXml text is parsed by GetDataSet into DS,
            ' which is shared state and not a local.
            xmlstring = serv.ExecuteQuery(StrQuery).OuterXml
            DS = GetDataSet(xmlstring, "")
            ' A missing DataSet and an empty first table both exit quietly; only a DataSet with no
            ' tables shows "Record Not Found".
            If DS Is Nothing Then Exit Sub

            If DS.Tables.Count < 1 Then
                MessageBox.Show("Record Not Found")
                Exit Sub
            End If
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub
            TextBoxDepart.Text = Trim(DS.Tables(0).Rows(0)("department"))

            ' Builds one comma list of product ids so stock is fetched once for the whole batch;
            ' the leading comma is dropped by Mid, so ids 7 and 9 give ",7,9" and then "7,9".
            Dim Getallproductid As String = ""
            Dim filterdatarow As DataRow() = DS.Tables(0).Select()
            For index = 0 To filterdatarow.Length - 1
                Getallproductid += "," & filterdatarow(index)("Product_Id")
            Next
            Getallproductid = Mid(Getallproductid, 2)
            '----------------------------------------------------Stock Getting--------------------------

            Dim StockDs As DataSet = New DataSet

            StockDs = Get_Stock2(Getallproductid, gblBranchId)

            '-----------------------------------------------------------------------------------------
            Dim getrefdetail As String = ""

            With GridDetails
                ' Rows are added before writing, and writing starts at the active row, so the new
                ' lines fill ActiveRow through ActiveRow plus the result count minus one.
                .MaxRows = .MaxRows + DS.Tables(0).Rows.Count
                Dim i As Integer = GridDetails.ActiveRow
                Dim No As Integer

                For No = 0 To DS.Tables(0).Rows.Count - 1
                    .Row = i : .Col = COLSno : .Text = 1

                    .Row = i : .Col = COLOrderNo
                    .Text = Trim(DS.Tables(0).Rows(No)("Order_No"))
                    .CellTag = Val(DS.Tables(0).Rows(No)("Order_Id"))

                    .Row = i : .Col = COLCategory
                    .Text = Trim(DS.Tables(0).Rows(No)("Category_Description"))
                    .CellTag = Val(DS.Tables(0).Rows(No)("Category_Id"))

                    .Row = i : .Col = COLItemCode
                    .Text = Trim(DS.Tables(0).Rows(No)("ItemCode"))

                    .Row = i : .Col = COLDesc
                    .Text = Trim(DS.Tables(0).Rows(No)("Product_Details_Description"))

                    .CellTag = Val(DS.Tables(0).Rows(No)("Product_Details_Id"))

                    .Row = i : .Col = COLBrand : .Text = Trim(DS.Tables(0).Rows(No)("Brand")) & "/" & Trim(DS.Tables(0).Rows(No)("Category_Description"))

                    .Row = i : .Col = COLHSNCode : .Text = Trim(DS.Tables(0).Rows(No)("PHSNCode"))

                    ' This tag is what the scan at the top of the method reads, so a later call
                    ' for the same order will not add this line again.
                    .Row = i : .Col = COLOtherDesc : .Text = Trim(DS.Tables(0).Rows(No)("OtherDesc")) : .CellTag = Val(DS.Tables(0).Rows(No)("Order_Dtl_ID"))

                    .Row = i : .Col = COLSec_Unit : .Text = Trim(DS.Tables(0).Rows(No)("UOM_Description")) : .CellTag = Val(DS.Tables(0).Rows(No)("UOM_Id"))

                    .Row = i : .Col = COLPri_Unit : .Text = Trim(DS.Tables(0).Rows(No)("priUOM_Description")) : .CellTag = Val(DS.Tables(0).Rows(No)("priUOMId"))

                    .Row = i : .Col = COLAct_Unit : .Text = Trim(DS.Tables(0).Rows(No)("Act_UOMDesc")) : .CellTag = Val(DS.Tables(0).Rows(No)("Act_UOM"))

                    .Row = i : .Col = COLAct_Qty : .Text = Trim(DS.Tables(0).Rows(No)("BalQty"))

                    ' Rates show three decimals when ThreedigitsReqinSales is "Y", otherwise two;
                    ' only the two-decimal branch also sets the cell to a number type.
                    .Row = i : .Col = COLAct_Rate
                    If ThreedigitsReqinSales = "Y" Then
                        .Text = Format(Val(DS.Tables(0).Rows(No)("Act_Rate")), "#0.000")
                    Else
                        .Text = Format(Val(DS.Tables(0).Rows(No)("Act_Rate")), "#0.00")
                        .CellType = CellTypeConstants.CellTypeNumber
                    End If

                    ' The net rate adds GST on top of Act_Rate; a rate of 200 with GSTPer 18 gives
                    ' 200 * 118 / 100 = 236.00.
                    .Row = i : .Col = COLNetrate
                    If ThreedigitsReqinSales = "Y" Then
                        .Text = Format(Val(DS.Tables(0).Rows(No)("Act_Rate")) * (100 + Val(DS.Tables(0).Rows(No)("GSTPer"))) / 100, "#0.000")
                    Else
                        .Text = Format(Val(DS.Tables(0).Rows(No)("Act_Rate")) * (100 + Val(DS.Tables(0).Rows(No)("GSTPer"))) / 100, "#0.00")
                        .CellType = CellTypeConstants.CellTypeNumber
                    End If

                    ' Purchase rates are converted by dividing by the exchange rate in txtExRate,
                    ' and the secondary rate is also divided by ConQty; Purchase_Rate 100, rate 2
                    ' and ConQty 10 give 50 and 5.
                    .Row = i : .Col = COLPurRate : .Text = Val(DS.Tables(0).Rows(No)("Purchase_Rate")) / Val(txtExRate.Text)
                    .Row = i : .Col = COLAct_PurchaseRate : .Text = Val(DS.Tables(0).Rows(No)("Purchase_Rate")) / Val(txtExRate.Text)
                    .Row = i : .Col = COLSec_PurchaseRate : .Text = Val(DS.Tables(0).Rows(No)("Purchase_Rate")) / Val(txtExRate.Text) / Val(DS.Tables(0).Rows(No)("ConQty"))

                    ' Sec_Rate is Rate as returned, and Pri_Rate is Rate divided by ConQty; Rate
                    ' 120 with ConQty 12 gives 10.00.
                    If ThreedigitsReqinSales = "Y" Then
                        .Row = i : .Col = COLSec_Rate : .Text = Format(Val(DS.Tables(0).Rows(No)("Rate")), "#0.000")
                        .Row = i : .Col = COLPri_Rate : .Text = Format(Val(DS.Tables(0).Rows(No)("Rate")) / Val(DS.Tables(0).Rows(No)("ConQty")), "#0.000")
                    Else
                        .Row = i : .Col = COLSec_Rate : .Text = Format(Val(DS.Tables(0).Rows(No)("Rate")), "#0.00")
                        .CellType = CellTypeConstants.CellTypeNumber
                        .Row = i : .Col = COLPri_Rate : .Text = Format(Val(DS.Tables(0).Rows(No)("Rate")) / Val(DS.Tables(0).Rows(No)("ConQty")), "#0.00") : .CellType = CellTypeConstants.CellTypeStaticText
                    End If

                    .Row = i : .Col = COLMRP
                    ' MrpFromProduct chooses whether MRP comes from the product's MRP column or
                    ' the order's MRP_Rate.
                    If MrpFromProduct = "Y" Then
                        .Text = Format(Val(DS.Tables(0).Rows(No)("ProductMRP")), "#0.00")
                    Else
                        .Text = Format(Val(DS.Tables(0).Rows(No)("MRP_Rate")), "#0.00")
                    End If

                    .TypeHAlign = TypeHAlignConstants.TypeHAlignRight
                    ' The order line id is stored again in the ordered-quantity cell tag, next to
                    ' the copy in COLOtherDesc.
                    .Row = i : .Col = COLOrderedQty : .Text = Val(DS.Tables(0).Rows(No)("Order_Qty")).ToString(Gen_Roundoff_Format) : .CellTag = Val(DS.Tables(0).Rows(No)("Order_Dtl_ID"))
                    .Row = i : .Col = COLBalQty : .Text = Val(DS.Tables(0).Rows(No)("BalQty")).ToString(Gen_Roundoff_Format)

                    ' Stock on hand does not show as text: the first stock row whose
                    ' Product_Details_Id matches this line puts SQty_On_Hand into the COLSec_Qty
                    ' cell tag. The inner With changes only Col, so Row stays i.
                    .Row = i : .Col = COLSec_Qty
                    Dim StockRows As DataRow()
                    Dim ValueToFil As String = Val(DS.Tables(0).Rows(No)("Product_Details_Id"))

                    If IsNothing(StockDs) = False Then
                        If StockDs.Tables.Count > 0 Then
                            If StockDs.Tables(0).Rows.Count > 0 Then
                                StockRows = StockDs.Tables(0).Select("Product_Details_Id='" & ValueToFil & "'")
                                If StockRows.Length <> 0 Then
                                    With GridDetails
                                        .Col = COLSec_Qty
                                        .CellTag = Val(StockRows(0)("SQty_On_Hand"))
                                    End With
                                End If
                            End If
                        End If
                    End If

                    .Row = i : .Col = COLCSTPer : .Text = Val(DS.Tables(0).Rows(No)("CST_Percentage"))


                    .Row = i : .Col = COLCGSTPer : .Text = Val(DS.Tables(0).Rows(No)("VAT_Percentage"))
                    .Row = i : .Col = COLCGSTDesc : .Text = Trim(DS.Tables(0).Rows(No)("TaxDesc")) : .CellTag = Val(DS.Tables(0).Rows(No)("TaxId"))
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Row = i : .Col = COLSGSTPer : .Text = Val(DS.Tables(0).Rows(No)("SGSTPer"))
                    .Row = i : .Col = COLSGSTDesc : .Text = Trim(DS.Tables(0).Rows(No)("SGSTLedger")) : .CellTag = Val(DS.Tables(0).Rows(No)("SGSTId"))
                    .CellType = CellTypeConstants.CellTypeStaticText
                    .Row = i : .Col = COLIGSTPer : .Text = Val(DS.Tables(0).Rows(No)("IGSTPer"))
                    .Row = i : .Col = COLIGSTDesc : .Text = Trim(DS.Tables(0).Rows(No)("IGSTLedger")) : .CellTag = Val(DS.Tables(0).Rows(No)("IGSTId"))
                    .CellType = CellTypeConstants.CellTypeStaticText

                    .Row = i : .Col = COLGSTPer : .Text = Val(DS.Tables(0).Rows(No)("GSTPer"))

                    ' ConQty is kept in the discount-percent cell tag, next to the discount value.
                    .Row = i : .Col = COLDiscountPer : .Text = Val(DS.Tables(0).Rows(No)("Discount")) : .CellTag = Val(DS.Tables(0).Rows(No)("ConQty"))
                    .Row = i : .Col = COLDiscAmt : .Text = Format(Val(DS.Tables(0).Rows(No)("SODisAmt")), Gen_Roundoff_Format) : .CellType = CellTypeConstants.CellTypeNumber
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignRight


                    .Row = i : .Col = COLExciseLedger : .Text = Trim(DS.Tables(0).Rows(No)("SOExcise")) : .CellTag = Val(DS.Tables(0).Rows(No)("SODuty_Id"))
                    .Row = i : .Col = COLExcisePer : .Text = Format(Val(DS.Tables(0).Rows(No)("SODutyPer")), Gen_Roundoff_Format) : .CellType = CellTypeConstants.CellTypeNumber
                    .TypeHAlign = TypeHAlignConstants.TypeHAlignRight

                    ' The raw CheckBoxSerialNo flag is kept in the tag; a value of "N" turns the
                    ' serial cell into static text.
                    .Row = i : .Col = COLSerial
                    .CellTag = DS.Tables(0).Rows(No)("CheckBoxSerialNo")
                    If .CellTag = "N" Then
                        .CellType = CellTypeConstants.CellTypeStaticText
                    End If


                    ' Despite its name, this holds the row's header Order_Id; after the loop it
                    ' holds the last row's id, which is then compared with FstRowOrderId.
                    OrderDtl_Id = Val(DS.Tables(0).Rows(No)("Order_Id"))

                    ' B1 is reset only after the loop, so every row of the first batch overwrites
                    ' these two values, and they end up holding the batch's last row.
                    If B1 = True Then
                        FstbranchSO = DS.Tables(0).Rows(No)("Branch_Id")
                        FstRowOrderId = Val(DS.Tables(0).Rows(No)("Order_Id"))
                    End If
                    ' Each branch id is followed by a comma. On a later call, the first row adds a
                    ' leading comma to rejoin the list that an earlier call trimmed. For example,
                    ' a first call with branches 3 and 3 gives "3,3," then "3,3"; a next call with
                    ' branch 5 gives "3,3,5," then "3,3,5".
                    If B1 = True Then
                        branchArraySO = branchArraySO & DS.Tables(0).Rows(No)("Branch_Id") & ","
                    Else
                        If AvoidCamma = True Then
                            branchArraySO = branchArraySO & "," & DS.Tables(0).Rows(No)("Branch_Id") & ","
                            AvoidCamma = False
                        Else
                            branchArraySO = branchArraySO & DS.Tables(0).Rows(No)("Branch_Id") & ","
                        End If
                    End If
                    i = i + 1

                    GetSORefDetails(OrderDtl_Id)
                Next
            End With
            ' Flags are reset so that the next call appends to the list instead of restarting the
            ' first-batch values.
            B1 = False
            AvoidCamma = True
            ' The trailing comma is dropped and the HashSet removes repeated ids, so "3,3,5"
            ' becomes "3,5" after the join.
            branchArraySO = Strings.Left(branchArraySO, branchArraySO.Length - 1)
            Dim branchArray1 = branchArraySO.Split(","c)
            Dim branchArray2 As New HashSet(Of String)(branchArray1)
            Dim branchArray3 As String = String.Join(",", branchArray2)
            Dim row1 = FstbranchSO.Split(","c)
            Dim row2 = row1.Length
            Dim Group_IDF1 As String
            Group_IDF1 = branchArray3
            Dim row11 = branchArray3.Split(","c)
            Dim row21 = row11.Length
            ' Header fields are filled only when the distinct branch list equals FstbranchSO,
            ' meaning every loaded line shares that one branch ("3" equals "3"); a list such as
            ' "3,5" clears every header field instead.
            If FstbranchSO = Group_IDF1 Then
                ' Header, branch, department and detail rows are joined with the same OrderId
                ' filter, and DISTINCT reduces them to one row per order header.
                Dim ds9 As DataSet = ExecuateQuery("select Distinct PH.Order_Id,PH.Branch_Id,PH.depart_id,isnull(Branch_Name,'') as Branch_Name,ISNULL(DEPARTMENT_Description,depart_name) AS DEPARTMENT_Description, " & vbCrLf &
                                    "                                    ISNULL(Contact_Person,'') AS Contact_Person,ISNULL(Phone,'') AS Contact_Phone,PH.Cust_PO_Ref AS SOCust_PO_Ref_No,convert(varchar(10),PH.Cust_PO_Ref_dt,103) as SOCust_PO_Ref_dt from ELMEVEX_SalesOrder_Hdr as PH LEFT OUTER JOIN ELMEVEX_BRANCH_MST AS TBM ON (TBM.Branch_Id=PH.Branch_Id)" & vbCrLf &
                                    "                                    left outer join ELMEVEX_DEPARTMENT_MST as DM on DM.DEPARTMENT_Id = PH.depart_id ,ELMEVEX_SalesOrder_Dtl as PD where 1=1  and " & OrderId)
                If ds9 Is Nothing Then Exit Sub
                If ds9.Tables.Count <> 0 Then
                    ' With exactly one header row, the PO reference, its date and the department
                    ' are copied only if that order is the one recorded from the first batch;
                    ' otherwise only branch and contact are set and the rest is cleared.
                    If ds9.Tables(0).Rows.Count = 1 Then

                        If FstRowOrderId = OrderDtl_Id Then
                            TextBoxBranch.Text = ds9.Tables(0).Rows(0)("Branch_Name")
                            TextBoxBranch.Tag = ds9.Tables(0).Rows(0)("Branch_Id")
                            txtContactPerson.Text = ds9.Tables(0).Rows(0)("Contact_Person")
                            txtContactNo.Text = ds9.Tables(0).Rows(0)("Contact_Phone")
                            txtOrderNo.Text = ds9.Tables(0).Rows(0)("SOCust_PO_Ref_No")
                            DateTimePickerRefDate.Text = ds9.Tables(0).Rows(0)("SOCust_PO_Ref_dt")
                            TextBoxDepart.Text = ds9.Tables(0).Rows(0)("DEPARTMENT_Description")
                            TextBoxDepart.Tag = ds9.Tables(0).Rows(0)("depart_id")
                        Else
                            TextBoxBranch.Text = ds9.Tables(0).Rows(0)("Branch_Name")
                            TextBoxBranch.Tag = ds9.Tables(0).Rows(0)("Branch_Id")
                            txtContactPerson.Text = ds9.Tables(0).Rows(0)("Contact_Person")
                            txtContactNo.Text = ds9.Tables(0).Rows(0)("Contact_Phone")
                            txtOrderNo.Text = ""
                            DateTimePickerRefDate.Text = ""
                            TextBoxDepart.Text = ""
                            TextBoxDepart.Tag = ""
                        End If

                    Else
                        ' Several header rows still take branch and contact from the first row,
                        ' but the reference, date and department are cleared; a result with no
                        ' tables leaves every field unchanged.
                        TextBoxBranch.Text = ds9.Tables(0).Rows(0)("Branch_Name")
                        TextBoxBranch.Tag = ds9.Tables(0).Rows(0)("Branch_Id")
                        txtContactPerson.Text = ds9.Tables(0).Rows(0)("Contact_Person")
                        txtContactNo.Text = ds9.Tables(0).Rows(0)("Contact_Phone")
                        txtOrderNo.Text = ""
                        DateTimePickerRefDate.Text = ""
                        TextBoxDepart.Text = ""
                        TextBoxDepart.Tag = ""
                    End If
                End If
            Else
                TextBoxBranch.Text = ""
                TextBoxBranch.Tag = ""
                txtOrderNo.Text = ""
                DateTimePickerRefDate.Text = ""
                TextBoxDepart.Text = ""
                TextBoxDepart.Tag = ""
                txtContactPerson.Text = ""
                txtContactNo.Text = ""
            End If

            ' GridCalculation runs once, after all rows and header fields are set.
            GridCalculation(1)
        Catch ex As Exception
            ' Any exception is only shown to the user; rows already written stay in the grid, and
            ' if the failure comes before the loop ends, B1 and AvoidCamma keep their old values.
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
End Namespace
