' Loads pending sales order lines into the delivery challan grid and copies order or invoice
' reference details into the header fields. Retrive_Edit gathers the detail ids already in the
' grid and adds them to the filter. It passes that filter to a sales order help procedure through
' the web service and turns the XML reply into a DataSet. It then looks up branch stock for the
' returned products, writes one grid row per result and calls GetSORefDetails for the last order.
' GetSORefDetails and GetSI_RefDetails each run one reference procedure through the same service
' and fill header controls from the first returned row.
Imports System.Data.SqlClient
Imports ADODB
Imports Microsoft.Reporting.WinForms
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Math
Imports System.Xml
Namespace ELMEVEX
Partial Public Class FormDeliveryChellan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Retrive_Edit, through GetSORefDetails, fills the department description here and stores the
    ''' department id in Tag; GetSI_RefDetails sets only the text.
    ''' </summary>
    Private WithEvents txtdepartment As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Only Tag is used here: Retrive_Edit leaves it holding the Order_Id of the last row it wrote.
    ''' </summary>
    Private WithEvents txtOrderNo As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Receives the customer PO reference number from GetSORefDetails, or the order reference
    ''' number from GetSI_RefDetails.
    ''' </summary>
    Private WithEvents TextBoxDC_PO_No As System.Windows.Forms.TextBox

    ''' <summary>
    ''' strcond is a filter fragment. It is extended here and then sent, wrapped in single quotes,
    ''' as the single argument of USP_SalesOrder_Help.
    ''' </summary>
    Private Sub Retrive_Edit(ByVal strcond As String)
        Try
            Dim dblOrgOrderQty As Double = 0
            Dim dblBalOrderQty As Double = 0
            Dim dblAdvAdj As Double = 0
            Dim dblBalAdvAdjs As Double = 0
            Dim lngOrder_ID As Long = 0
            Dim strITEMNOs As String
            Dim xmldoc As New XmlDocument
            Dim objwserv As New ELMEVEX.WovenServ.WovenService
            Dim strhelpcond As String = ""
            Dim irow As Integer
            ' Builds a comma list of the order detail ids already in the grid from the
            ' COLOtherDesc cell tags and skips zero tags; tags 12, 0 and 15 give "12,15,".
            For irow = 1 To GridDetails.MaxRows
                GridDetails.Row = irow
                GridDetails.Col = COLOtherDesc
                If Val(GridDetails.CellTag) <> 0 Then
                    strhelpcond = strhelpcond & Val(GridDetails.CellTag) & ","
                End If
            Next


            ' The exclusion is applied only in New or Edit mode, so in any other mode lines
            ' already in the grid can be returned again.
            If Optype = "New" Or Optype = "Edit" Then
                If Len(Trim(strhelpcond)) > 0 Then
                    ' Drops the trailing comma, turning "12,15," into "12,15" for the Not in list.
                    strhelpcond = Microsoft.VisualBasic.Left(strhelpcond, strhelpcond.Length - 1)
                    strcond = strcond & " And PD.Order_Dtl_ID Not in (" & strhelpcond & ")"
                End If
            End If
            StrQuery = "USP_SalesOrder_Help " & Trim("'" & strcond & "'")
            strITEMNOs = objwserv.ExecuteQuery(StrQuery).OuterXml
            DS = GetDataSet(strITEMNOs, "")
            ' These early exits leave the grid untouched and skip GridCalculation, because they
            ' leave before both of its calls.
            If DS Is Nothing Then Exit Sub
            If DS.Tables.Count < 1 Then Exit Sub
            If DS.Tables(0).Rows.Count = 0 Then Exit Sub
            Dim strProdid As String = ""
            ' Builds "," plus each Product_Id in result order, then Mid drops the first comma;
            ' products 7, 9 and 7 give "7,9,7", with duplicates kept.
            Dim Arr() As DataRow = DS.Tables(0).Select
            For Cnt As Integer = 0 To Arr.Length - 1
                strProdid += "," & Arr(Cnt).Item("Product_Id")
            Next
            strProdid = Mid(strProdid, 2)
            Dim ds2 = New DataSet
            ' Stock rows for these products at the current branch are matched per line further
            ' down to fill the COLSec_Qty cell tag.
            ds2 = Get_Stock2(strProdid, gblBranchId)

            With GridDetails
                ' The row count grows by the number of results, and writing starts at the active
                ' row; MaxRows 5 with active row 3 and 4 results gives MaxRows 9 and writes rows 3
                ' to 6.
                .MaxRows = .MaxRows + (DS.Tables(0).Rows.Count)
                Dim Temp_Currow = .ActiveRow
                For rows As Integer = 0 To DS.Tables(0).Rows.Count - 1
                    ' Each cell write sets Row and Col first, because the spread control writes
                    ' Text and CellTag to its current cell.
                    .Row = Temp_Currow

                    ' A value of 1 in COLSel marks the new line as selected.
                    .Col = COLSel
                    .Text = 1
                    .Row = Temp_Currow
                    .Col = COLSalesOrder
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("Order_No"))
                    ' As in the other lookup columns, Text shows the description and CellTag holds
                    ' the id that the other grid code reads.
                    .CellTag = Val(DS.Tables(0).Rows(rows).Item("Order_Id"))

                    .Row = Temp_Currow
                    .Col = COLCategory
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("Category_Description"))
                    .CellTag = Val(DS.Tables(0).Rows(rows).Item("Category_Id"))

                    .Row = Temp_Currow
                    .Col = COLOtherDesc
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("OtherDesc"))
                    ' The detail id stored here is what the loop at the top reads, so in New or
                    ' Edit mode a later call will not return this line again.
                    .CellTag = Val(DS.Tables(0).Rows(rows).Item("Order_Dtl_ID"))

                    .Row = Temp_Currow
                    .Col = COLBrand
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("Brand")) & "/" & Trim(DS.Tables(0).Rows(rows).Item("Category_Description"))
                    .Row = Temp_Currow
                    .Col = COLItemCode
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("ItemCode"))
                    ' The item code cell tag holds ConQty rather than an id.
                    .CellTag = Val(DS.Tables(0).Rows(rows).Item("ConQty"))

                    .Row = Temp_Currow
                    .Col = COLProduct
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("Product_Details_Description"))
                    .CellTag = Val(DS.Tables(0).Rows(rows).Item("Product_Details_Id"))

                    .Row = Temp_Currow
                    .Col = COLHSNCode
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("PHSNCode"))

                    .Row = Temp_Currow
                    .Col = COLSec_Unit
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("UOM_Description"))
                    .CellTag = Val(DS.Tables(0).Rows(rows).Item("UOM_Id"))


                    .Row = Temp_Currow
                    .Col = COLPri_Unit
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("PriUOM_Description"))
                    .CellTag = Val(DS.Tables(0).Rows(rows).Item("PriUOM_Id"))

                    .Row = Temp_Currow
                    .Col = COLAct_Unit
                    .Text = Trim(DS.Tables(0).Rows(rows).Item("Act_UOMDesc"))
                    .CellTag = Val(DS.Tables(0).Rows(rows).Item("Act_UOM"))

                    .Row = Temp_Currow
                    .Col = COLPri_SOQty
                    .Text = Val(DS.Tables(0).Rows(rows).Item("PriOrder_Quantity")).ToString("#0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Row = Temp_Currow
                    .Col = COLSec_SOQty
                    .Text = Val(DS.Tables(0).Rows(rows).Item("Order_Qty")).ToString("#0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Row = Temp_Currow
                    .Col = COLAct_SOQty
                    .Text = Val(DS.Tables(0).Rows(rows).Item("Act_Qty")).ToString("#0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    .Row = Temp_Currow
                    .Col = COLMRP
                    ' MrpFromProduct "Y" takes the product master MRP; any other value takes the
                    ' order's MRP_Rate.
                    If MrpFromProduct = "Y" Then
                        .Text = Format(Val(DS.Tables(0).Rows(rows).Item("ProductMRP")), "#0.00")
                    Else
                        .Text = Format(Val(DS.Tables(0).Rows(rows).Item("MRP_Rate")), "#0.00")
                    End If
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Row = Temp_Currow
                    .Col = COLAct_Qty
                    ' The balance quantity uses the general round-off format rather than two
                    ' decimals, and the cell tag repeats the order detail id.
                    .Text = Val(DS.Tables(0).Rows(rows).Item("BalanceQty")).ToString(Gen_Roundoff_Format)
                    .CellTag = Val(DS.Tables(0).Rows(rows).Item("Order_Dtl_ID"))
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Row = Temp_Currow
                    .Col = COLDiscper
                    .Text = Val(DS.Tables(0).Rows(rows).Item("Discount")).ToString("#0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Row = Temp_Currow
                    ' The primary and secondary delivery quantities both start from Update_DC_Qty.
                    .Col = COLPri_DelQty
                    .Text = Val(DS.Tables(0).Rows(rows).Item("Update_DC_Qty")).ToString("#0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    .Row = Temp_Currow
                    .Col = COLSec_DelQty
                    .Text = Val(DS.Tables(0).Rows(rows).Item("Update_DC_Qty")).ToString("#0.00")
                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    ' Both branches write the same Update_DC_Qty value, so the unit comparison
                    ' does not change the actual delivered quantity.
                    If Val(DS.Tables(0).Rows(rows).Item("PriUOM_Id")) = Val(DS.Tables(0).Rows(rows).Item("Act_UOM")) Then
                        .Row = Temp_Currow
                        .Col = COLAct_DelQty
                        .Text = Val(DS.Tables(0).Rows(rows).Item("Update_DC_Qty")).ToString("#0.00")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                    Else
                        .Row = Temp_Currow
                        .Col = COLAct_DelQty
                        .Text = Val(DS.Tables(0).Rows(rows).Item("Update_DC_Qty")).ToString("#0.00")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    End If

                    ' With ThreedigitsReqinSales "Y" the rates show three decimals; otherwise they
                    ' show two and the cells are set to number type. The secondary and actual
                    ' rates both come from Act_Rate.
                    If ThreedigitsReqinSales = "Y" Then
                        .Row = Temp_Currow
                        .Col = COLPri_Rate
                        .Text = Val(DS.Tables(0).Rows(rows).Item("PriRate")).ToString("#0.000")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        .Row = Temp_Currow
                        .Col = COLSec_Rate
                        .Text = Val(DS.Tables(0).Rows(rows).Item("Act_Rate")).ToString("#0.000")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        .Row = Temp_Currow
                        .Col = COLAct_Rate
                        .Text = Val(DS.Tables(0).Rows(rows).Item("Act_Rate")).ToString("#0.000")
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    Else
                        .Row = Temp_Currow
                        .Col = COLPri_Rate
                        .Text = Val(DS.Tables(0).Rows(rows).Item("PriRate")).ToString("#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        .Row = Temp_Currow
                        .Col = COLSec_Rate
                        .Text = Val(DS.Tables(0).Rows(rows).Item("Act_Rate")).ToString("#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight

                        .Row = Temp_Currow
                        .Col = COLAct_Rate
                        .Text = Val(DS.Tables(0).Rows(rows).Item("Act_Rate")).ToString("#0.00")
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                    End If

                    .Row = Temp_Currow
                    .Col = COLSec_Qty
                    ' Text shows the ordered Act_Qty, while the cell tag below gets the stock on
                    ' hand.
                    .Text = Val(DS.Tables(0).Rows(rows).Item("Act_Qty")).ToString("#0.00")

                    Dim avilable_ROWS() As DataRow
                    ' Val turns the id into a number, and the String holds that number's text,
                    ' which the Select filter then compares as a quoted string.
                    Dim strPId As String = Val(DS.Tables(0).Rows(rows).Item("Product_Details_Id"))
                    If Not ds2 Is Nothing Then
                        If ds2.Tables.Count > 0 Then
                            If ds2.Tables(0).Rows.Count > 0 Then
                                ' The first matching stock row is used. If nothing matches, or the
                                ' stock set is empty, the cell tag keeps whatever it held.
                                avilable_ROWS = ds2.Tables(0).Select("Product_Details_Id='" & strPId & "'")
                                If avilable_ROWS.Length <> 0 Then
                                    ' Row is still Temp_Currow from the COLSec_Qty write above, so
                                    ' only Col needs resetting.
                                    .Col = COLSec_Qty
                                    .CellTag = Val(avilable_ROWS(0).Item("SQty_On_Hand"))
                                End If
                            End If
                        End If
                    End If

                    .Row = Temp_Currow
                    .Col = COLSerial
                    ' The serial cell tag keeps the raw CheckBoxSerialNo flag, and "N" turns the
                    ' cell into static text.
                    .CellTag = DS.Tables(0).Rows(rows).Item("CheckBoxSerialNo")
                    If .CellTag = "N" Then
                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                    End If

                    ' Each result overwrites these, so after the loop they hold the last row's
                    ' Order_Id, and only that order's reference details are loaded.
                    lngOrder_ID = Val(DS.Tables(0).Rows(rows).Item("Order_Id"))
                    txtOrderNo.Tag = Val(DS.Tables(0).Rows(rows).Item("Order_Id"))
                    Temp_Currow += 1
                    ' Moves the active cell below the last written row, so the next call appends
                    ' beneath it.
                    .SetActiveCell(1, Temp_Currow)
                Next
                Call GetSORefDetails(lngOrder_ID)

            End With
            ' Recomputes the grid after filling. The Catch also runs it, so a partly filled grid
            ' is still recalculated before the message is shown.
            GridCalculation(1)

        Catch ex As Exception
            GridCalculation(1)
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the department, PO reference, branch and contact header fields from the first row
    ''' returned for the given sales order id; any error is shown in a message box.
    ''' </summary>
    Private Sub GetSORefDetails(ByVal getlastSOId As Long)
        Dim xmldoc As New XmlDocument
        Dim process As New WovenServ.WovenService
        Dim strdata As String
        Try
            ' The order id is sent as a quoted string argument.
            Dim strof As String = "USP_SO_REFRENCE_DTL " & Trim("'" & getlastSOId & "'")
            strdata = process.ExecuteQuery(strof).OuterXml
            Dim ds As DataSet = GetDataSet(strdata, "")
            If ds Is Nothing Then Exit Sub
            ' Only a missing DataSet or an empty table list ends early here; every field below
            ' comes from row 0.
            If ds.Tables.Count = 0 Then Exit Sub
            txtdepartment.Text = ds.Tables(0).Rows(0)("DEPARTMENT_Description")
            txtdepartment.Tag = ds.Tables(0).Rows(0).Item("depart_id")
            TextBoxDC_PO_No.Text = ds.Tables(0).Rows(0)("SOCust_PO_Ref_No")
            DC_PO_Date.Value = ds.Tables(0).Rows(0)("SOCust_PO_Ref_dt")
            TextBoxBranch.Text = ds.Tables(0).Rows(0)("Branch_Name")
            TextBoxBranch.Tag = ds.Tables(0).Rows(0).Item("Branch_Id")
            txtContactPerson.Text = ds.Tables(0).Rows(0)("Contact_Person")
            txtContactNo.Text = ds.Tables(0).Rows(0)("Contact_Phone")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors GetSORefDetails for a sales invoice id. It takes the order reference number and
    ''' date, stores StateCode in the contact number Tag, sets no department id, and catches
    ''' exceptions without showing a message.
    ''' </summary>
    Private Sub GetSI_RefDetails(ByVal GetlastSIId As Long)
        Dim xmldoc As New XmlDocument
        Dim process As New WovenServ.WovenService
        Dim strdata As String
        Try
            ' The invoice id is sent as a quoted string argument.
            Dim strof As String = "USP_SI_REFRENCE_DTL " & Trim("'" & GetlastSIId & "'")
            strdata = process.ExecuteQuery(strof).OuterXml
            Dim ds As DataSet = GetDataSet(strdata, "")
            ' As in GetSORefDetails, only a missing DataSet or no tables ends early; the fields
            ' are read from row 0.
            If ds Is Nothing Then Exit Sub
            If ds.Tables.Count = 0 Then Exit Sub
            txtdepartment.Text = ds.Tables(0).Rows(0)("DEPARTMENT_Description")
            TextBoxDC_PO_No.Text = ds.Tables(0).Rows(0)("Order_Reference_No")
            DC_PO_Date.Value = ds.Tables(0).Rows(0)("Order_Reference_Date")
            TextBoxBranch.Text = ds.Tables(0).Rows(0)("Branch_Name")
            TextBoxBranch.Tag = ds.Tables(0).Rows(0).Item("Branch_Id")
            txtContactPerson.Text = ds.Tables(0).Rows(0)("Contact_Person")
            txtContactNo.Text = ds.Tables(0).Rows(0)("Contact_Phone")
            txtContactNo.Tag = ds.Tables(0).Rows(0).Item("StateCode")
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
