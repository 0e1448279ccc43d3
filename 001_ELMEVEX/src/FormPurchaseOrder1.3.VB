Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Namespace ELMEVEX
Partial Public Class FormPurchaseOrder1
    Inherits System.Windows.Forms.Form
    Private Sub GridHelp(ByVal lngActCol As Long, ByVal lngActRow As Long, ByVal UOM As String, Optional ByVal KeyType As String = "E")
        Dim strCode As Object
        Dim strFilter As String = ""
        Dim p As Long
        Dim strItemFilter As String = ""
        Dim StrCurProductId As String = ""
        Dim StrActProductId As String = ""
        Dim StrProductIdList As String = ""
        dataSet.ReadXml(xmlFilePath)       'Read xml file and generate dataset
        With GridDetails
            Select Case (lngActCol)
                Case 4 'COLItemCode
                    'START: TO FILTER THE PRODUCT IN HELP AND PRODUCT LIST FOR PLUNDER ORDER
                    If DupProduct = "N" Then
                        For intRow As Integer = 1 To .MaxRows
                            .Row = intRow
                            .Col = 5
                            If Val(.CellTag) <> 0 Then
                                strItemFilter = strItemFilter & Val(.CellTag) & ","
                            End If
                        Next
                        If Len(Trim(strItemFilter)) > 0 Then
                            strItemFilter = Strings.Left(strItemFilter, strItemFilter.Length - 1)
                            strFilter = strFilter & " And V.Product_Details_Id Not in (" & strItemFilter & ")"
                        End If
                    End If
                    Dim aPurchaseOrder As New clsGblSearch
                    Dim ro As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                    Dim IsProd As Boolean = False
                    'END: TO FILTER THE PRODUCT IN HELP AND PRODUCT LIST FOR PLUNDER ORDER
                    .Row = lngActRow
                    strFilter = strFilter & "and V.Active = 'Y'"
                    .Col = 4
                    If GetFromQuatation = "N" Then
                        .Col = 4
                        If Trim(.Text) = "" Then
                            ro = aPurchaseOrder.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strFilter, "COLItemCode")
                        End If
                        IsProd = True
                    Else
                        .Col = 4
                        strFilter = strFilter & " and QH.Customer_Id=" & Val(TextBoxSupplierName.Tag)
                        strFilter = strFilter & " and QH.StateId=" & Val(CmbState.SelectedValue) & ""
                        If RbtExport.Checked = True Then
                            strFilter = strFilter & " and QH.QuoType='Export'"
                        Else
                            strFilter = strFilter & " and QH.QuoType='Local'"
                        End If
                        If gblUserDet.Auth_User = "N" Then
                            strFilter = strFilter & " and QH.Created_by=" & Val(gblUserId) & ""
                        End If
                        strFilter = strFilter & " and QH.Company_Id=" & Val(gblCompId) & ""
                        strFilter = strFilter & " and QH.Branch_Id=" & Val(gblBranchId) & ""
                        ro = aPurchaseOrder.ELMEVEX_GetProductFromQuotationMultihelp(Trim(.Text), strFilter, "COLItemCode")
                    End If
                    If ro.Ret = True Then
                        .MaxRows = .MaxRows + ro.Product_Details_Id.Length
                        p = .ActiveRow
                        Dim StrPdId As String, StrRateUOM As String = ""
                        Dim ProductId As Long
                        For Each ProductId In ro.Product_Details_Id
                            StrPdId = CStr(ProductId)
                            StrRateUOM = StrRateUOM + "," + StrPdId
                        Next
                        StrRateUOM = Mid(StrRateUOM, 2)
                        Dim SalesDataset As New DataSet
                        If ChkItemFromQuotation.Checked = False Then
                            SalesDataset = Get_Quotation_Rate_UOM(StrRateUOM)
                        End If
                        Dim ii As Integer
                        For ii = 0 To ro.Product_Details_Id.Length - 1
                            .Row = p
                            .Col = 1 'COLSno
                            .Text = CStr(1)
                            .Col = 2 'ColCategory
                            .Text = Trim(ro.Category_Description(ii).ToString)
                            .CellTag = Val(ro.Category_Id(ii).ToString)
                            .Col = 4 'COLItemCode
                            If ProductCodeRequired = "Y" Then
                                .Text = Trim(ro.Product_Details_Code(ii).ToString)
                            Else
                                .Text = Trim(ro.ItemCode(ii).ToString)
                            End If
                            .Col = 5 'COLProduct
                            .Text = Trim(ro.Product_Details_Description(ii).ToString)
                            .CellTag = Val(ro.Product_Details_Id(ii).ToString)

                            If GetFromQuatation = "N" Then
                                .Col = 6
                                .Text = Trim(ro.Brand(ii).ToString) & "/" & Trim(ro.Category_Description(ii).ToString)
                                .CellTag = Val(0)
                                .Col = 7 'COLHSNCode
                                .Text = Trim(ro.P_HSNCode(ii).ToString)
                                .CellTag = Val(0)
                            Else
                                .Col = 6
                                .Text = Trim(ro.Brand(ii).ToString) & "/" & Trim(ro.Category_Description(ii).ToString)
                                .CellTag = Val(ro.QuotationDtlID(ii).ToString)
                                .Col = 7 'COLHSNCode
                                .Text = Trim(ro.P_HSNCode(ii).ToString)
                                .CellTag = Val(ro.Quotation_Id(ii).ToString)
                            End If

                            .Col = COLMRP
                            .Text = Format(Val(ro.mRP_Rate(ii).ToString), "#0.00")
                            Dim flgGrd As Boolean = False

                            If Not SalesDataset Is Nothing Then
                                If SalesDataset.Tables.Count > 0 Then
                                    If SalesDataset.Tables(0).Rows.Count > 0 Then

                                        Dim StrPId As String
                                        StrPId = Val(ro.Product_Details_Id(ii).ToString)
                                        Dim dr() As DataRow
                                        dr = SalesDataset.Tables(0).Select("Product_Details_Id='" & StrPId & "'")
                                        If dr.Length <> 0 Then
                                            .Col = GRDColDescription
                                            .Text = Trim(dr(0)("OtherDesc"))
                                            .Col = COLSec_Unit
                                            .Text = Trim(dr(0)("UOM_Description"))
                                            .CellTag = Val(dr(0)("PriUOM_Id"))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            Dim PriUOM, SecUOM As Double
                                            PriUOM = Val(.CellTag)

                                            .Col = COLPri_Unit
                                            .Text = Trim(dr(0)("PriUOM_Description"))
                                            .CellTag = Val(dr(0)("UOM_Id"))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            SecUOM = Val(.CellTag)
                                            .Col = COLSec_Rate
                                            If ThreedigitsReqinSales = "Y" Then
                                                .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                            Else
                                                .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                            End If

                                            'TO SET QUOTATION RATE IN PRIMARY UOM AND PRIMARY RATE IN SECODARY UOM
                                            If IsProd = False Then
                                                .Col = COLDiscountPer 'DisPer
                                                .Text = Val(ro.DisPer(ii).ToString)
                                                .CellTag = Val(ro.ConQty(ii).ToString)
                                                .Col = COLDiscAmt
                                                .Text = Val(ro.DisAmt(ii).ToString)
                                            End If
                                            If Trim(ro.UOMtype) = "P" Then
                                                If ThreedigitsReqinSales = "Y" Then
                                                    .Col = 16
                                                    .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                    .Col = COLPri_Rate
                                                    .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                    .Col = COLSec_Rate
                                                    .Text = Format((Val(dr(0)("Rate")) / Val(ro.ConQty(ii).ToString)), "#0.000")
                                                Else
                                                    .Col = 16
                                                    .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    .Col = COLPri_Rate
                                                    .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    .Col = COLSec_Rate
                                                    .Text = Format(Val(dr(0)("Rate")) / Val(ro.ConQty(ii).ToString), Gen_Roundoff_Format)
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                End If
                                                If QuotationQtyNeeded = "Y" Then
                                                    .Col = COLAct_Qty
                                                    .Text = 0
                                                    .Col = COLDiscountPer
                                                    .Text = 0
                                                    .Col = COLExcisePer
                                                    .Text = 0
                                                    .Col = COLExciseLedger
                                                    .CellTag = 0
                                                    .Col = GRDColDescription
                                                    .Text = ""
                                                Else
                                                    .Col = COLAct_Qty
                                                    .Text = Val(dr(0)("Quantity"))
                                                    .Col = COLDiscountPer
                                                    .Text = Val(dr(0)("DisPer"))
                                                    .Col = COLExcisePer
                                                    .Text = Val(dr(0)("ExcisePer"))
                                                    .Col = COLExciseLedger
                                                    .CellTag = Val(dr(0)("ExciseId"))
                                                    .Col = GRDColDescription
                                                    .Text = Trim(dr(0)("OtherDesc"))
                                                End If
                                                .Col = GRDColUOM
                                                .Text = Trim(dr(0)("PriUOM_Description"))
                                                .CellTag = Val(dr(0)("PriUOM_Id"))
                                            Else
                                                If uomhelpreq = "Y" Then
                                                    .Col = GRDColUOM
                                                    .Text = ""
                                                    .CellTag = Val(dr(0)("PriUOM_Id"))
                                                Else
                                                    .Col = GRDColUOM
                                                    .Text = Trim(dr(0)("PriUOM_Description"))
                                                    .CellTag = Val(dr(0)("PriUOM_Id"))
                                                End If
                                                .Col = 16
                                                If ThreedigitsReqinSales = "Y" Then
                                                    .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                Else
                                                    .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                End If
                                                If PriUOM = SecUOM Then
                                                    If ThreedigitsReqinSales = "Y" Then
                                                        .Col = COLPri_Rate
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                        .Col = COLSec_Rate
                                                        .Text = Format(Val(dr(0)("Rate")) * Val(ro.ConQty(ii).ToString), "#0.000")
                                                    Else
                                                        .Col = COLPri_Rate
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                        .Col = COLSec_Rate
                                                        .Text = Format(Val(dr(0)("Rate")) * Val(ro.ConQty(ii).ToString), Gen_Roundoff_Format)
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    End If
                                                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                                Else
                                                    If ThreedigitsReqinSales = "Y" Then
                                                        .Col = COLPri_Rate
                                                        .Text = Format(Val(dr(0)("Rate")) / Val(ro.ConQty(ii).ToString), "#0.000")
                                                        .Col = COLSec_Rate
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                    Else
                                                        .Col = COLPri_Rate
                                                        .Text = Format(Val(dr(0)("Rate")) / Val(ro.ConQty(ii).ToString), "#0.00")
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                        .Col = COLSec_Rate
                                                        .Text = Format(Val(dr(0)("Rate")), Gen_Roundoff_Format)
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    End If
                                                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                                End If
                                                If QuotationQtyNeeded = "Y" Then
                                                    .Col = COLAct_Qty
                                                    .Text = 0
                                                    .Col = COLDiscountPer
                                                    .Text = 0
                                                    .Col = COLExcisePer
                                                    .Text = 0
                                                    .Col = COLExciseLedger
                                                    .CellTag = 0
                                                    .Col = GRDColDescription
                                                    .Text = ""
                                                Else
                                                    .Col = COLAct_Qty
                                                    .Text = Val(dr(0)("Quantity"))
                                                    .Col = COLDiscountPer
                                                    .Text = Val(dr(0)("DisPer"))
                                                    .Col = COLExcisePer
                                                    .Text = Val(dr(0)("ExcisePer"))
                                                    .Col = COLExciseLedger
                                                    .CellTag = Val(dr(0)("ExciseId"))
                                                    .Col = GRDColDescription
                                                    .Text = Trim(dr(0)("OtherDesc"))
                                                End If
                                            End If
                                            .Col = COLGSTPer
                                            .Text = Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If GetFromQuatation = "Y" Then
                                                .Col = COLDiscountPer
                                                .Text = Val(ro.DisPer(ii).ToString)
                                                .CellTag = Val(ro.ConQty(ii).ToString)
                                                .Col = COLDiscAmt
                                                .Text = Val(ro.DisAmt(ii).ToString)
                                                .Col = COLExciseLedger
                                                .Text = Trim(ro.DutyLedger(ii).ToString)
                                                .CellTag = Val(ro.ExciseId(ii).ToString)
                                                .Col = COLExcisePer
                                                .Text = Val(ro.DutyPer(ii).ToString)
                                            End If
                                            .Col = COLCGSTPer
                                            .Text = Format(Val(ro.CGSTPer(ii).ToString), Gen_Roundoff_Format)
                                            Dim CGSTPER As Single = (Format(Val(ro.CGSTPer(ii).ToString), Gen_Roundoff_Format))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim dr1() As DataRow
                                                dr1 = DataSet.Tables(0).Select(" TaxPer ='" & CGSTPER & "' AND TaxCat = 'CGST' ")
                                                If dr1.Length > 0 Then
                                                    .Col = COLCGSTDesc
                                                    .Text = Trim(dr1(0)("Customer_Name"))
                                                    .CellTag = Val(dr1(0)("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If
                                            End If
                                            .Col = COLSGSTPer
                                            .Text = Format(Val(ro.SGSTPer(ii).ToString), Gen_Roundoff_Format)
                                            Dim SGSTPER As Single = (Format(Val(ro.SGSTPer(ii).ToString), Gen_Roundoff_Format))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim dr1() As DataRow
                                                dr1 = DataSet.Tables(0).Select(" TaxPer ='" & SGSTPER & "' AND TaxCat = 'SGST' ")
                                                If dr1.Length > 0 Then
                                                    .Col = COLSGSTDesc
                                                    .Text = Trim(dr1(0)("Customer_Name"))
                                                    .CellTag = Val(dr1(0)("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If
                                            End If
                                            .Col = COLIGSTPer
                                            .Text = Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                            Dim IGSTPER As Single = (Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim dr1() As DataRow
                                                dr1 = DataSet.Tables(0).Select(" TaxPer ='" & IGSTPER & "' AND TaxCat = 'IGST' ")
                                                If dr1.Length > 0 Then
                                                    .Col = COLIGSTDesc
                                                    .Text = Trim(dr1(0)("Customer_Name"))
                                                    .CellTag = Val(dr1(0)("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If
                                            End If
                                            .SetText(COLCSTPer, lngActRow, Format(0, Gen_Roundoff_Format))
                                            .Col = COLCSTPer
                                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                            flgGrd = True
                                        Else
                                            flgGrd = False
                                        End If

                                    End If
                                End If
                            End If
                            'TO CHECK SALES DATASET IS NOTHING
                            If flgGrd = False Then

                                If GetFromQuatation = "Y" Then
                                    .Col = 16
                                    If ThreedigitsReqinSales = "Y" Then
                                        .Text = Format(Val(ro.Quotation_Rate(ii).ToString), "#0.000")
                                    Else
                                        .Text = Format(Val(ro.Quotation_Rate(ii).ToString), "#0.00")
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                    End If
                                    If QuotationQtyNeeded = "Y" Then
                                        .Col = COLAct_Qty
                                        .Text = ""
                                        .Col = COLDiscountPer
                                        .Text = ""
                                        .CellTag = 0
                                        .Col = COLExciseLedger
                                        .Text = ""
                                        .CellTag = 0
                                        .Col = COLExcisePer
                                        .Text = ""
                                        .Col = GRDColDescription
                                        .Text = ""
                                    Else
                                        .Col = COLAct_Qty
                                        .Text = Val(ro.Quantity(ii).ToString)
                                        .Col = COLDiscountPer 'DisPer
                                        .Text = Val(ro.DisPer(ii).ToString)
                                        .CellTag = Val(ro.ConQty(ii).ToString)
                                        .Col = COLExciseLedger
                                        .Text = Trim(ro.DutyLedger(ii).ToString)
                                        .CellTag = Val(ro.ExciseId(ii).ToString)
                                        .Col = COLExcisePer
                                        .Text = Val(ro.DutyPer(ii).ToString)
                                        .Col = GRDColDescription
                                        .Text = Trim(ro.OtherDesc(ii).ToString)
                                    End If
                                    .Col = COLDiscAmt
                                    .Text = Val(ro.DisAmt(ii).ToString)
                                    .Col = GRDColUOM
                                    .Text = Trim(ro.UOM_Description(ii).ToString)
                                    .CellTag = Val(ro.UOM_Id(ii).ToString)
                                    .Col = COLSec_Unit
                                    .CellTag = Val(ro.Snd_UOM(ii).ToString)
                                    .Text = Trim(ro.SUOM_Description(ii).ToString)
                                    .Col = COLPri_Unit
                                    .CellTag = Val(ro.UOM_Id(ii).ToString)
                                    .Text = Trim(ro.UOM_Description(ii).ToString)
                                    .Col = COLGSTPer
                                    .Text = Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    .Col = COLCGSTPer
                                    .Text = Format(Val(ro.CGSTPer(ii).ToString), Gen_Roundoff_Format)
                                    Dim CGSTPER As Single = (Format(Val(ro.CGSTPer(ii).ToString), Gen_Roundoff_Format))
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    If Val(.Text) <> 0 Then
                                        Dim dr1() As DataRow
                                        dr1 = DataSet.Tables(0).Select(" TaxPer ='" & CGSTPER & "' AND TaxCat = 'CGST' ")
                                        If dr1.Length > 0 Then
                                            .Col = COLCGSTDesc
                                            .Text = Trim(dr1(0)("Customer_Name"))
                                            .CellTag = Val(dr1(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If
                                    .Col = COLSGSTPer
                                    .Text = Format(Val(ro.SGSTPer(ii).ToString), Gen_Roundoff_Format)
                                    Dim SGSTPER As Single = (Format(Val(ro.SGSTPer(ii).ToString), Gen_Roundoff_Format))
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    If Val(.Text) <> 0 Then
                                        Dim dr1() As DataRow
                                        dr1 = DataSet.Tables(0).Select(" TaxPer ='" & SGSTPER & "' AND TaxCat = 'SGST' ")
                                        If dr1.Length > 0 Then
                                            .Col = COLSGSTDesc
                                            .Text = Trim(dr1(0)("Customer_Name"))
                                            .CellTag = Val(dr1(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If
                                    .Col = COLIGSTPer
                                    .Text = Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                    Dim IGSTPER As Single = (Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format))
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    If Val(.Text) <> 0 Then
                                        Dim dr1() As DataRow
                                        dr1 = DataSet.Tables(0).Select(" TaxPer ='" & IGSTPER & "' AND TaxCat = 'IGST' ")
                                        If dr1.Length > 0 Then
                                            .Col = COLIGSTDesc
                                            .Text = Trim(dr1(0)("Customer_Name"))
                                            .CellTag = Val(dr1(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If
                                    .Col = COLGSTPer
                                    .Text = Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                Else
                                    .Col = COLPri_Unit
                                    .Text = Trim(ro.UOM_Description(ii).ToString)
                                    .CellTag = Val(ro.UOM_Id(ii).ToString)
                                    If uomhelpreq = "Y" Then
                                        .Col = GRDColUOM
                                        .Text = ""
                                        .CellTag = Val(ro.UOM_Id(ii).ToString)
                                    Else
                                        .Col = GRDColUOM
                                        .Text = Trim(ro.UOM_Description(ii).ToString)
                                        .CellTag = Val(ro.UOM_Id(ii).ToString)
                                    End If
                                    .Col = COLSec_Unit
                                    .Text = Trim(ro.SUOM_Description(ii).ToString)
                                    .CellTag = Val(ro.Snd_UOM(ii).ToString)
                                    If ThreedigitsReqinSales = "Y" Then
                                        .Col = COLPri_Rate
                                        .Text = Format(Val(ro.Sales_Rate(ii).ToString), "#0.000")
                                        .Col = COLSec_Rate
                                        .Text = Format((Val(ro.Sales_Rate(ii).ToString) / Val(ro.ConQty(ii).ToString)), "0.000")
                                        .Col = 16
                                        .Text = Format(Val(ro.Sales_Rate(ii).ToString), "#0.000")
                                    Else
                                        .Col = COLPri_Rate
                                        .Text = Format(Val(ro.Sales_Rate(ii).ToString), "#0.00")
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                        .Col = COLSec_Rate
                                        .Text = Format(Val(ro.Sales_Rate(ii).ToString) / Val(ro.ConQty(ii).ToString), Gen_Roundoff_Format)
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                        .Col = 16
                                        .Text = Format(Val(ro.Sales_Rate(ii).ToString), "#0.00")
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                    End If
                                    .Col = COLDiscountPer ' DisPer
                                    .CellTag = Val(ro.ConQty(ii).ToString)
                                    .Col = COLGSTPer
                                    .Text = Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                    .Col = COLCGSTPer
                                    .Text = Format(Val(ro.CGSTPer(ii).ToString), Gen_Roundoff_Format)
                                    Dim CGSTPER As Single = (Format(Val(ro.CGSTPer(ii).ToString), Gen_Roundoff_Format))
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    If Val(.Text) <> 0 Then
                                        Dim dr1() As DataRow
                                        dr1 = DataSet.Tables(0).Select(" TaxPer ='" & CGSTPER & "' AND TaxCat = 'CGST' ")
                                        If dr1.Length > 0 Then
                                            .Col = COLCGSTDesc
                                            .Text = Trim(dr1(0)("Customer_Name"))
                                            .CellTag = Val(dr1(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If
                                    .Col = COLSGSTPer
                                    .Text = Format(Val(ro.SGSTPer(ii).ToString), Gen_Roundoff_Format)
                                    Dim SGSTPER As Single = (Format(Val(ro.SGSTPer(ii).ToString), Gen_Roundoff_Format))
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    If Val(.Text) <> 0 Then
                                        Dim dr1() As DataRow
                                        dr1 = DataSet.Tables(0).Select(" TaxPer ='" & SGSTPER & "' AND TaxCat = 'SGST' ")
                                        If dr1.Length > 0 Then
                                            .Col = COLSGSTDesc
                                            .Text = Trim(dr1(0)("Customer_Name"))
                                            .CellTag = Val(dr1(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If
                                    .Col = COLIGSTPer
                                    .Text = Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                    Dim IGSTPER As Single = (Format(Val(ro.Tax_Percentage(ii).ToString), Gen_Roundoff_Format))
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                    If Val(.Text) <> 0 Then
                                        Dim dr1() As DataRow
                                        dr1 = DataSet.Tables(0).Select(" TaxPer ='" & IGSTPER & "' AND TaxCat = 'IGST' ")
                                        If dr1.Length > 0 Then
                                            .Col = COLIGSTDesc
                                            .Text = Trim(dr1(0)("Customer_Name"))
                                            .CellTag = Val(dr1(0)("Customer_Id"))
                                        Else
                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                        End If
                                    End If
                                    .SetText(COLCSTPer, lngActRow, Format(0, Gen_Roundoff_Format))
                                End If
                            End If
                            GridCalculationRows(p)
                            TotalCallAmt((p))
                            p = p + 1
                        Next
                    End If
                    aPurchaseOrder = Nothing
                    ro = Nothing
                Case 5 'COLProduct
                    If Val(TextBoxSupplierCode.Tag) = 0 Then
                        MessageBox.Show(Global_SelectCustomer_Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        TextBoxSupplierName.Focus()
                        Exit Sub
                    End If
                    If Val(.CellTag) = 0 Then

                        'START: TO FILTER THE PRODUCT IN HELP AND PRODUCT LIST FOR PLUNDER ORDER
                        If DupProduct = "N" Then
                            For intRow As Integer = 1 To .MaxRows
                                .Row = intRow
                                .Col = 5
                                If Val(.CellTag) <> 0 Then
                                    strItemFilter = strItemFilter & Val(.CellTag) & ","
                                End If
                            Next
                            If Len(Trim(strItemFilter)) > 0 Then
                                strItemFilter = Strings.Left(strItemFilter, strItemFilter.Length - 1)
                                strFilter = strFilter & " And V.Product_Details_Id Not in (" & strItemFilter & ")"
                            End If
                        End If
                        'END: TO FILTER THE PRODUCT IN HELP AND PRODUCT LIST FOR PLUNDER ORDER
                        Dim aSales As New clsGblSearch
                        Dim sao As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        Dim IsProd As Boolean = False
                        .Row = lngActRow
                        strFilter = strFilter & "and V.Active = 'Y'"
                        .Col = 5
                        If GetFromQuatation = "N" Then
                            .Col = 5
                            If Val(.CellTag) = 0 Then
                                sao = aSales.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strFilter, "COLProduct")
                                IsProd = True
                            End If
                        Else
                            strFilter = strFilter & " and QH.Company_Id=" & Val(gblCompId) & ""
                            strFilter = strFilter & " and QH.StateId=" & Val(CmbState.SelectedValue) & ""
                            If RbtExport.Checked = True Then
                                strFilter = strFilter & " and QH.QuoType='Export'"
                            Else
                                strFilter = strFilter & " and QH.QuoType='Local'"
                            End If
                            If gblUserDet.Auth_User = "N" Then
                                strFilter = strFilter & " and QH.Created_by=" & Val(gblUserId) & ""
                            End If
                            strFilter = strFilter & " and QH.Branch_Id=" & Val(gblBranchId) & ""
                            strFilter = strFilter & " and QH.Customer_Id=" & Val(TextBoxSupplierName.Tag)
                            .Col = 5
                            sao = aSales.ELMEVEX_GetProductFromQuotationMultihelp(Trim(.Text), strFilter, "COLProduct")
                        End If

                        If sao.Ret = True Then
                            .MaxRows = .MaxRows + sao.Product_Details_Id.Length
                            p = .ActiveRow
                            Dim StrPdId As String, StrRateUOM As String = ""
                            Dim ProductId As Long
                            For Each ProductId In sao.Product_Details_Id
                                StrPdId = CStr(ProductId)
                                StrRateUOM = StrRateUOM + "," + StrPdId
                            Next
                            StrRateUOM = Mid(StrRateUOM, 2)
                            Dim SalesDataset As New DataSet
                            If ChkItemFromQuotation.Checked = False Then
                                SalesDataset = Get_Quotation_Rate_UOM(StrRateUOM)
                            End If
                            Dim ii As Integer
                            For ii = 0 To sao.Product_Details_Id.Length - 1
                                .Row = p
                                .Col = 1 'COLSno
                                .Text = CStr(1)
                                .Col = 2 'COLCategory
                                .Text = Trim(sao.Category_Description(ii).ToString)
                                .CellTag = Val(sao.Category_Id(ii).ToString)
                                .Col = 4 'COLItemCode
                                If ProductCodeRequired = "Y" Then
                                    .Text = Trim(sao.Product_Details_Code(ii).ToString)
                                Else

                                    .Text = Trim(sao.ItemCode(ii).ToString)
                                End If
                                .Col = 5 'COLProduct
                                .Text = Trim(sao.Product_Details_Description(ii).ToString)
                                .CellTag = Val(sao.Product_Details_Id(ii).ToString)
                                If GetFromQuatation = "N" Then
                                    .Col = 6 'COLBrand 
                                    .Text = Trim(sao.Brand(ii).ToString) & "/" & Trim(sao.Category_Description(ii).ToString)
                                    .Col = 7 'COLHSNCode
                                    .Text = Trim(sao.P_HSNCode(ii).ToString)
                                Else
                                    .Col = 6 'COLBrand 
                                    .Text = Trim(sao.Brand(ii).ToString) & "/" & Trim(sao.Category_Description(ii).ToString)
                                    .CellTag = Val(sao.QuotationDtlID(ii).ToString)
                                    .Col = 7 'COLHSNCode
                                    .Text = Trim(sao.P_HSNCode(ii).ToString)
                                    .CellTag = Val(sao.Quotation_Id(ii).ToString)
                                End If
                                .Col = COLMRP
                                .Text = Format(Val(sao.mRP_Rate(ii).ToString), "#0.00")


                                Dim flgGrd As Boolean = False

                                If Not SalesDataset Is Nothing Then
                                    If SalesDataset.Tables.Count > 0 Then
                                        If SalesDataset.Tables(0).Rows.Count > 0 Then

                                            Dim StrPId As String
                                            StrPId = Val(sao.Product_Details_Id(ii).ToString)
                                            Dim dr() As DataRow
                                            dr = SalesDataset.Tables(0).Select("Product_Details_Id='" & StrPId & "'")
                                            If dr.Length <> 0 Then
                                                .Col = COLSec_Unit
                                                .Text = Trim(dr(0)("UOM_Description"))
                                                .CellTag = Val(dr(0)("PriUOM_Id"))
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                Dim PriUOM, SecUOM As Double
                                                PriUOM = Val(.CellTag)

                                                .Col = COLPri_Unit
                                                .Text = Trim(dr(0)("PriUOM_Description"))
                                                .CellTag = Val(dr(0)("UOM_Id"))
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                SecUOM = Val(.CellTag)

                                                'TO SET QUOTATION RATE IN PRIMARY UOM AND PRIMARY RATE IN SECODARY UOM
                                                .Col = COLSec_Rate
                                                If ThreedigitsReqinSales = "Y" Then
                                                    .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                Else
                                                    .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                End If

                                                If IsProd = False Then
                                                    .Col = COLDiscountPer ' DisPer 
                                                    .Text = Val(sao.DisPer(ii).ToString)
                                                    .CellTag = Val(sao.ConQty(ii).ToString)
                                                    .Col = COLDiscAmt
                                                    .Text = Val(sao.DisAmt(ii).ToString)
                                                End If
                                                If Trim(sao.UOMtype) = "P" Then
                                                    If ThreedigitsReqinSales = "Y" Then
                                                        .Col = 16
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                        .Col = COLPri_Rate
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                        .Col = COLSec_Rate
                                                        .Text = Format((Val(dr(0)("Rate")) / Val(sao.ConQty(ii).ToString)), "#0.000")
                                                    Else
                                                        .Col = 16
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                        .Col = COLPri_Rate
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                        .Col = COLSec_Rate
                                                        .Text = Format(Val(dr(0)("Rate")) / Val(sao.ConQty(ii).ToString), Gen_Roundoff_Format)
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    End If
                                                    If QuotationQtyNeeded = "Y" Then
                                                        .Col = COLAct_Qty
                                                        .Text = 0
                                                        .Col = COLDiscountPer
                                                        .Text = 0
                                                        .Col = COLExcisePer
                                                        .Text = 0
                                                        .Col = COLExciseLedger
                                                        .CellTag = 0
                                                        .Col = GRDColDescription
                                                        .Text = ""
                                                    Else
                                                        .Col = COLAct_Qty
                                                        .Text = Val(dr(0)("Quantity"))
                                                        .Col = COLDiscountPer
                                                        .Text = Val(dr(0)("DisPer"))
                                                        .Col = COLExcisePer
                                                        .Text = Val(dr(0)("ExcisePer"))
                                                        .Col = COLExciseLedger
                                                        .CellTag = Val(dr(0)("ExciseId"))
                                                        .Col = GRDColDescription
                                                        .Text = Trim(dr(0)("OtherDesc"))
                                                    End If
                                                    .Col = GRDColUOM
                                                    .Text = Trim(dr(0)("PriUOM_Description"))
                                                    .CellTag = Val(dr(0)("PriUOM_Id"))
                                                Else
                                                    If uomhelpreq = "Y" Then
                                                        .Col = GRDColUOM
                                                        .Text = ""
                                                        .CellTag = Val(dr(0)("PriUOM_Id"))
                                                    Else
                                                        .Col = GRDColUOM
                                                        .Text = Trim(dr(0)("PriUOM_Description"))
                                                        .CellTag = Val(dr(0)("PriUOM_Id"))
                                                    End If
                                                    .Col = 16
                                                    If ThreedigitsReqinSales = "Y" Then
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                    Else
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    End If
                                                    If PriUOM = SecUOM Then
                                                        If ThreedigitsReqinSales = "Y" Then
                                                            .Col = COLPri_Rate
                                                            .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                            .Col = COLSec_Rate
                                                            .Text = Format(Val(dr(0)("Rate")) * Val(sao.ConQty(ii).ToString), "#0.000")
                                                        Else
                                                            .Col = COLPri_Rate
                                                            .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                            .Col = COLSec_Rate
                                                            .Text = Format(Val(dr(0)("Rate")) * Val(sao.ConQty(ii).ToString), Gen_Roundoff_Format)
                                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                        End If
                                                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                                    Else
                                                        If ThreedigitsReqinSales = "Y" Then
                                                            .Col = COLPri_Rate
                                                            .Text = Format(Val(dr(0)("Rate")) / Val(sao.ConQty(ii).ToString), "#0.000")
                                                            .Col = COLSec_Rate
                                                            .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                        Else
                                                            .Col = COLPri_Rate
                                                            .Text = Format(Val(dr(0)("Rate")) / Val(sao.ConQty(ii).ToString), "#0.00")
                                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                            .Col = COLSec_Rate
                                                            .Text = Format(Val(dr(0)("Rate")), Gen_Roundoff_Format)
                                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                        End If
                                                    End If
                                                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                                    If QuotationQtyNeeded = "Y" Then
                                                        .Col = COLAct_Qty
                                                        .Text = 0
                                                        .Col = COLDiscountPer
                                                        .Text = 0
                                                        .Col = COLExcisePer
                                                        .Text = 0
                                                        .Col = COLExciseLedger
                                                        .CellTag = 0
                                                        .Col = GRDColDescription
                                                        .Text = ""
                                                    Else
                                                        .Col = COLAct_Qty
                                                        .Text = Val(dr(0)("Quantity"))
                                                        .Col = COLDiscountPer
                                                        .Text = Val(dr(0)("DisPer"))
                                                        .Col = COLExcisePer
                                                        .Text = Val(dr(0)("ExcisePer"))
                                                        .Col = COLExciseLedger
                                                        .CellTag = Val(dr(0)("ExciseId"))
                                                        .Col = GRDColDescription
                                                        .Text = Trim(dr(0)("OtherDesc"))
                                                    End If
                                                End If
                                                .Col = COLGSTPer
                                                .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                .Col = COLCGSTPer
                                                .Text = Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format)
                                                Dim CGSTPER As Single = (Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format))
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                If Val(.Text) <> 0 Then
                                                    Dim dr1() As DataRow
                                                    dr1 = DataSet.Tables(0).Select(" TaxPer ='" & CGSTPER & "' AND TaxCat = 'CGST' ")
                                                    If dr1.Length > 0 Then
                                                        .Col = COLCGSTDesc
                                                        .Text = Trim(dr1(0)("Customer_Name"))
                                                        .CellTag = Val(dr1(0)("Customer_Id"))
                                                    Else
                                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                    End If
                                                End If
                                                .Col = COLSGSTPer
                                                .Text = Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format)
                                                Dim SGSTPER As Single = (Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format))
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                If Val(.Text) <> 0 Then
                                                    Dim dr1() As DataRow
                                                    dr1 = DataSet.Tables(0).Select(" TaxPer ='" & SGSTPER & "' AND TaxCat = 'SGST' ")
                                                    If dr1.Length > 0 Then
                                                        .Col = COLSGSTDesc
                                                        .Text = Trim(dr1(0)("Customer_Name"))
                                                        .CellTag = Val(dr1(0)("Customer_Id"))
                                                    Else
                                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                    End If
                                                End If
                                                .Col = COLIGSTPer
                                                .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                                Dim IGSTPER As Single = (Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format))
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                If Val(.Text) <> 0 Then
                                                    Dim dr1() As DataRow
                                                    dr1 = DataSet.Tables(0).Select(" TaxPer ='" & IGSTPER & "' AND TaxCat = 'IGST' ")
                                                    If dr1.Length > 0 Then
                                                        .Col = COLIGSTDesc
                                                        .Text = Trim(dr1(0)("Customer_Name"))
                                                        .CellTag = Val(dr1(0)("Customer_Id"))
                                                    Else
                                                        MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                    End If
                                                End If

                                                .SetText(COLCSTPer, lngActRow, Format(0, Gen_Roundoff_Format))
                                                .Col = COLCSTPer
                                                .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                                flgGrd = True
                                            Else
                                                flgGrd = False
                                            End If

                                        End If
                                    End If
                                End If

                                If flgGrd = False Then

                                    If GetFromQuatation = "Y" Then
                                        .Col = 16
                                        If ThreedigitsReqinSales = "Y" Then
                                            .Text = Format(Val(sao.Quotation_Rate(ii).ToString), "#0.000")
                                        Else
                                            .Text = Format(Val(sao.Quotation_Rate(ii).ToString), "#0.00")
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                        End If
                                        If QuotationQtyNeeded = "Y" Then
                                            .Col = COLAct_Qty
                                            .Text = ""
                                            .Col = COLDiscountPer
                                            .Text = ""
                                            .CellTag = 0
                                            .Col = COLExciseLedger
                                            .Text = ""
                                            .CellTag = 0
                                            .Col = COLExcisePer
                                            .Text = ""
                                            .Col = GRDColDescription
                                            .Text = ""
                                        Else
                                            .Col = COLAct_Qty
                                            .Text = Val(sao.Quantity(ii).ToString)
                                            .Col = COLDiscountPer 'DisPer
                                            .Text = Val(sao.DisPer(ii).ToString)
                                            .CellTag = Val(sao.ConQty(ii).ToString)
                                            .Col = COLExciseLedger
                                            .Text = Trim(sao.DutyLedger(ii).ToString)
                                            .CellTag = Val(sao.ExciseId(ii).ToString)
                                            .Col = COLExcisePer
                                            .Text = Val(sao.DutyPer(ii).ToString)
                                            .Col = GRDColDescription
                                            .Text = Trim(sao.OtherDesc(ii).ToString)
                                        End If
                                        .Col = COLDiscAmt
                                        .Text = Val(sao.DisAmt(ii).ToString)
                                        .Col = GRDColUOM
                                        .Text = Trim(sao.UOM_Description(ii).ToString)
                                        .CellTag = Val(sao.UOM_Id(ii).ToString)
                                        .Col = COLSec_Unit
                                        .CellTag = Val(sao.Snd_UOM(ii).ToString)
                                        .Text = Trim(sao.SUOM_Description(ii).ToString)
                                        .Col = COLPri_Unit
                                        .CellTag = Val(sao.UOM_Id(ii).ToString)
                                        .Text = Trim(sao.UOM_Description(ii).ToString)
                                        .Col = COLGSTPer
                                        .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                        .Col = COLCGSTPer
                                        .Text = Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format)
                                        Dim CGSTPER As Single = (Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format))
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim dr1() As DataRow
                                            dr1 = DataSet.Tables(0).Select(" TaxPer ='" & CGSTPER & "' AND TaxCat = 'CGST' ")
                                            If dr1.Length > 0 Then
                                                .Col = COLCGSTDesc
                                                .Text = Trim(dr1(0)("Customer_Name"))
                                                .CellTag = Val(dr1(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        .Col = COLSGSTPer
                                        .Text = Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format)
                                        Dim SGSTPER As Single = (Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format))
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim dr1() As DataRow
                                            dr1 = DataSet.Tables(0).Select(" TaxPer ='" & SGSTPER & "' AND TaxCat = 'SGST' ")
                                            If dr1.Length > 0 Then
                                                .Col = COLSGSTDesc
                                                .Text = Trim(dr1(0)("Customer_Name"))
                                                .CellTag = Val(dr1(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        .Col = COLIGSTPer
                                        .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                        Dim IGSTPER As Single = (Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format))
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim dr1() As DataRow
                                            dr1 = DataSet.Tables(0).Select(" TaxPer ='" & IGSTPER & "' AND TaxCat = 'IGST' ")
                                            If dr1.Length > 0 Then
                                                .Col = COLIGSTDesc
                                                .Text = Trim(dr1(0)("Customer_Name"))
                                                .CellTag = Val(dr1(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                    Else
                                        .Col = COLPri_Unit
                                        .Text = Trim(sao.UOM_Description(ii).ToString)
                                        .CellTag = Val(sao.UOM_Id(ii).ToString)
                                        If uomhelpreq = "Y" Then
                                            .Col = GRDColUOM
                                            .Text = ""
                                            .CellTag = Val(sao.UOM_Id(ii).ToString)
                                        Else
                                            .Col = GRDColUOM
                                            .Text = Trim(sao.UOM_Description(ii).ToString)
                                            .CellTag = Val(sao.UOM_Id(ii).ToString)
                                        End If
                                        .Col = COLSec_Unit
                                        .Text = Trim(sao.SUOM_Description(ii).ToString)
                                        .CellTag = Val(sao.Snd_UOM(ii).ToString)
                                        If ThreedigitsReqinSales = "Y" Then
                                            .Col = COLPri_Rate
                                            .Text = Format(Val(sao.Sales_Rate(ii).ToString), "#0.000")
                                            .Col = COLSec_Rate
                                            .Text = Format(Val(sao.Sales_Rate(ii).ToString) / Val(sao.ConQty(ii).ToString), "#0.000")
                                            .Col = 16
                                            .Text = Format(Val(sao.Sales_Rate(ii).ToString), "#0.000")
                                        Else
                                            .Col = COLPri_Rate
                                            .Text = Format(Val(sao.Sales_Rate(ii).ToString), "#0.00")
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                            .Col = COLSec_Rate
                                            .Text = Format(Val(sao.Sales_Rate(ii).ToString) / Val(sao.ConQty(ii).ToString), Gen_Roundoff_Format)
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                            .Col = 16
                                            .Text = Format(Val(sao.Sales_Rate(ii).ToString), "#0.00")
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                        End If
                                        .Col = COLCGSTPer
                                        .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                        .Col = COLDiscountPer ' DisPer
                                        .CellTag = Val(sao.ConQty(ii).ToString)
                                        .Col = COLGSTPer
                                        .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                        .Col = COLCGSTPer
                                        .Text = Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format)
                                        Dim CGSTPER As Single = (Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format))
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim dr1() As DataRow
                                            dr1 = DataSet.Tables(0).Select(" TaxPer ='" & CGSTPER & "' AND TaxCat = 'CGST' ")
                                            If dr1.Length > 0 Then
                                                .Col = COLCGSTDesc
                                                .Text = Trim(dr1(0)("Customer_Name"))
                                                .CellTag = Val(dr1(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        .Col = COLSGSTPer
                                        .Text = Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format)
                                        Dim SGSTPER As Single = (Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format))
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim dr1() As DataRow
                                            dr1 = DataSet.Tables(0).Select(" TaxPer ='" & SGSTPER & "' AND TaxCat = 'SGST' ")
                                            If dr1.Length > 0 Then
                                                .Col = COLSGSTDesc
                                                .Text = Trim(dr1(0)("Customer_Name"))
                                                .CellTag = Val(dr1(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        .Col = COLIGSTPer
                                        .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                        Dim IGSTPER As Single = (Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format))
                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                        If Val(.Text) <> 0 Then
                                            Dim dr1() As DataRow
                                            dr1 = DataSet.Tables(0).Select(" TaxPer ='" & IGSTPER & "' AND TaxCat = 'IGST' ")
                                            If dr1.Length > 0 Then
                                                .Col = COLIGSTDesc
                                                .Text = Trim(dr1(0)("Customer_Name"))
                                                .CellTag = Val(dr1(0)("Customer_Id"))
                                            Else
                                                MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                            End If
                                        End If
                                        .SetText(COLCSTPer, lngActRow, Format(0, Gen_Roundoff_Format))
                                    End If
                                End If
                                GridCalculationRows(p)
                                TotalCallAmt((p))
                                p = p + 1
                            Next
                        End If
                        aSales = Nothing
                        sao = Nothing
                    Else
                        With GridDetails
                            .Row = .ActiveRow
                            .Col = 5
                            StrActProductId = Val(.CellTag)
                            .Row = .ActiveRow
                            .Col = 5
                            .Col = COLCGSTDesc
                            .Text = ""
                            .Col = COLSGSTDesc
                            .Text = ""
                            .Col = COLIGSTDesc
                            .Text = ""
                        End With
                        If DupProduct = "N" Then
                            .Col = 5
                            .Row = .ActiveRow
                            StrCurProductId = Val(.CellTag)
                            For intRow As Integer = 1 To .MaxRows
                                .Row = intRow
                                .Col = 5
                                If Val(.CellTag) <> 0 And Val(.CellTag) <> StrCurProductId Then
                                    strItemFilter = strItemFilter & Val(.CellTag) & ","
                                End If
                            Next
                            If Len(Trim(strItemFilter)) > 0 Then
                                strItemFilter = Strings.Left(strItemFilter, strItemFilter.Length - 1)
                                strFilter = strFilter & " And V.Product_Details_Id Not in (" & strItemFilter & ")"
                            End If
                        End If
                        Dim aSales As New clsGblSearch
                        Dim sao As clsGblSearch.ELMEVEX_ProductDetailsTypeMutli
                        Dim IsProd As Boolean = False
                        .Row = lngActRow
                        strFilter = strFilter & "and V.Active = 'Y'"
                        .Col = 5
                        If GetFromQuatation = "N" Then
                            .Col = 5
                            sao = aSales.ELMEVEX_ProductDetailsMutliHelp(Trim(.Text), strFilter, "COLProduct")
                            IsProd = True
                        Else
                            strFilter = strFilter & " and QH.Company_Id=" & Val(gblCompId) & ""
                            strFilter = strFilter & " and QH.StateId=" & Val(CmbState.SelectedValue) & ""
                            If RbtExport.Checked = True Then
                                strFilter = strFilter & " and QH.QuoType='Export'"
                            Else
                                strFilter = strFilter & " and QH.QuoType='Local'"
                            End If
                            If gblUserDet.Auth_User = "N" Then
                                strFilter = strFilter & " and QH.Created_by=" & Val(gblUserId) & ""
                            End If
                            strFilter = strFilter & " and QH.Branch_Id=" & Val(gblBranchId) & ""
                            strFilter = strFilter & " and QH.Customer_Id=" & Val(TextBoxSupplierName.Tag)
                            .Col = 5
                            sao = aSales.ELMEVEX_GetProductFromQuotationMultihelp(Trim(.Text), strFilter, "COLProduct")
                        End If

                        If sao.Ret = True Then
                            .MaxRows = .MaxRows + sao.Product_Details_Id.Length
                            p = .ActiveRow
                            Dim StrPdId As String, StrRateUOM As String = ""
                            Dim ProductId As Long
                            For Each ProductId In sao.Product_Details_Id
                                StrPdId = CStr(ProductId)
                                StrRateUOM = StrRateUOM + "," + StrPdId
                            Next
                            StrRateUOM = Mid(StrRateUOM, 2)
                            Dim SalesDataset As New DataSet
                            If ChkItemFromQuotation.Checked = False Then
                                SalesDataset = Get_Quotation_Rate_UOM(StrRateUOM)
                            End If
                            Dim intIndex As Integer = 0
                            Dim intFound As Integer = 0
                            For Each ProductId In sao.Product_Details_Id
                                StrPdId = CStr(ProductId)
                                If sao.Product_Details_Id(intIndex) = Val(StrCurProductId) Then
                                    intFound = 1
                                End If
                                intIndex = intIndex + 1
                            Next
                            Dim ii As Integer
                            For ii = 0 To sao.Product_Details_Id.Length - 1
                                If sao.Product_Details_Id(ii) = Val(StrCurProductId) Then
                                    .Row = .ActiveRow
                                    .Col = 5
                                    .Text = Trim(sao.Product_Details_Description(ii).ToString)
                                Else
                                    If intFound = 1 Then
                                        p = p + 1
                                    Else
                                        p = p
                                    End If
                                    .Row = p
                                    .Col = 1 'COLSno
                                    .Text = CStr(1)
                                    .Col = 2 'COLCategory
                                    .Text = Trim(sao.Category_Description(ii).ToString)
                                    .CellTag = Val(sao.Category_Id(ii).ToString)
                                    .Col = 4 'COLItemCode
                                    If ProductCodeRequired = "Y" Then
                                        .Text = Trim(sao.Product_Details_Code(ii).ToString)
                                    Else
                                        .Text = Trim(sao.ItemCode(ii).ToString)
                                    End If
                                    .Col = 5 'COLProduct
                                    .Text = Trim(sao.Product_Details_Description(ii).ToString)
                                    .CellTag = Val(sao.Product_Details_Id(ii).ToString)
                                    strCode = Val(sao.Product_Details_Id(ii).ToString)
                                    If GetFromQuatation = "N" Then
                                        .Col = 6 'COLBrand 
                                        .Text = Trim(sao.Brand(ii).ToString) & "/" & Trim(sao.Category_Description(ii).ToString)
                                        .CellTag = Val(0)
                                        .Col = 7 'COLHSNCode
                                        .Text = Trim(sao.P_HSNCode(ii).ToString)
                                        .CellTag = Val(0)
                                    Else
                                        .Col = 6 'COLBrand 
                                        .Text = Trim(sao.Brand(ii).ToString) & "/" & Trim(sao.Category_Description(ii).ToString)
                                        .CellTag = Val(sao.QuotationDtlID(ii).ToString)
                                        .Col = 7 'COLHSNCode
                                        .Text = Trim(sao.P_HSNCode(ii).ToString)
                                        .CellTag = Val(sao.Quotation_Id(ii).ToString)
                                    End If
                                    .Col = COLMRP
                                    .Text = Format(Val(sao.mRP_Rate(ii).ToString), "#0.00")

                                    Dim flgGrd As Boolean = False

                                    If Not SalesDataset Is Nothing Then
                                        If SalesDataset.Tables.Count > 0 Then
                                            If SalesDataset.Tables(0).Rows.Count > 0 Then

                                                Dim StrPId As String
                                                StrPId = Val(sao.Product_Details_Id(ii).ToString)
                                                Dim dr() As DataRow
                                                dr = SalesDataset.Tables(0).Select("Product_Details_Id='" & StrPId & "'")
                                                If dr.Length <> 0 Then
                                                    .Col = COLSec_Unit
                                                    .Text = Trim(dr(0)("UOM_Description"))
                                                    .CellTag = Val(dr(0)("PriUOM_Id"))
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                    Dim PriUOM, SecUOM As Double
                                                    PriUOM = Val(.CellTag)

                                                    .Col = COLPri_Unit
                                                    .Text = Trim(dr(0)("PriUOM_Description"))
                                                    .CellTag = Val(dr(0)("UOM_Id"))
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                    SecUOM = Val(.CellTag)

                                                    'TO SET QUOTATION RATE IN PRIMARY UOM AND PRIMARY RATE IN SECODARY UOM
                                                    .Col = COLSec_Rate
                                                    If ThreedigitsReqinSales = "Y" Then
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                    Else
                                                        .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                        .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                    End If

                                                    If IsProd = False Then
                                                        .Col = COLDiscountPer ' DisPer 
                                                        .Text = Val(sao.DisPer(ii).ToString)
                                                        .CellTag = Val(sao.ConQty(ii).ToString)
                                                        .Col = COLDiscAmt
                                                        .Text = Val(sao.DisAmt(ii).ToString)
                                                    End If
                                                    If Trim(sao.UOMtype) = "P" Then
                                                        If ThreedigitsReqinSales = "Y" Then
                                                            .Col = 16
                                                            .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                            .Col = COLPri_Rate
                                                            .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                            .Col = COLSec_Rate
                                                            .Text = Format((Val(dr(0)("Rate")) / Val(sao.ConQty(ii).ToString)), "#0.000")
                                                        Else
                                                            .Col = 16
                                                            .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                            .Col = COLPri_Rate
                                                            .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                            .Col = COLSec_Rate
                                                            .Text = Format(Val(dr(0)("Rate")) / Val(sao.ConQty(ii).ToString), Gen_Roundoff_Format)
                                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                        End If
                                                        If QuotationQtyNeeded = "Y" Then
                                                            .Col = COLAct_Qty
                                                            .Text = 0
                                                            .Col = COLDiscountPer
                                                            .Text = 0
                                                            .Col = COLExcisePer
                                                            .Text = 0
                                                            .Col = GRDColDescription
                                                            .Text = ""
                                                        Else
                                                            .Col = COLAct_Qty
                                                            .Text = Val(dr(0)("Quantity"))
                                                            .Col = COLDiscountPer
                                                            .Text = Val(dr(0)("DisPer"))
                                                            .Col = COLExcisePer
                                                            .Text = Val(dr(0)("ExcisePer"))
                                                            .Col = GRDColDescription
                                                            .Text = Trim(dr(0)("OtherDesc"))
                                                        End If
                                                        .Col = GRDColUOM
                                                        .Text = Trim(dr(0)("PriUOM_Description"))
                                                        .CellTag = Val(dr(0)("PriUOM_Id"))
                                                    Else
                                                        If uomhelpreq = "Y" Then
                                                            .Col = GRDColUOM
                                                            .Text = ""
                                                            .CellTag = Val(dr(0)("PriUOM_Id"))
                                                        Else
                                                            .Col = GRDColUOM
                                                            .Text = Trim(dr(0)("PriUOM_Description"))
                                                            .CellTag = Val(dr(0)("PriUOM_Id"))
                                                        End If
                                                        .Col = 16
                                                        If ThreedigitsReqinSales = "Y" Then
                                                            .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                        Else
                                                            .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                        End If
                                                        If PriUOM = SecUOM Then
                                                            If ThreedigitsReqinSales = "Y" Then
                                                                .Col = COLPri_Rate
                                                                .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                                .Col = COLSec_Rate
                                                                .Text = Format(Val(dr(0)("Rate")) * Val(sao.ConQty(ii).ToString), "#0.000")
                                                            Else
                                                                .Col = COLPri_Rate
                                                                .Text = Format(Val(dr(0)("Rate")), "#0.00")
                                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                                .Col = COLSec_Rate
                                                                .Text = Format(Val(dr(0)("Rate")) * Val(sao.ConQty(ii).ToString), Gen_Roundoff_Format)
                                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                            End If
                                                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                                        Else
                                                            If ThreedigitsReqinSales = "Y" Then
                                                                .Col = COLPri_Rate
                                                                .Text = Format(Val(dr(0)("Rate")) / Val(sao.ConQty(ii).ToString), "#0.000")
                                                                .Col = COLSec_Rate
                                                                .Text = Format(Val(dr(0)("Rate")), "#0.000")
                                                            Else
                                                                .Col = COLPri_Rate
                                                                .Text = Format(Val(dr(0)("Rate")) / Val(sao.ConQty(ii).ToString), "#0.00")
                                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                                .Col = COLSec_Rate
                                                                .Text = Format(Val(dr(0)("Rate")), Gen_Roundoff_Format)
                                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                            End If
                                                        End If
                                                        .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                                        If QuotationQtyNeeded = "Y" Then
                                                            .Col = COLAct_Qty
                                                            .Text = 0
                                                            .Col = COLDiscountPer
                                                            .Text = 0
                                                            .Col = COLExcisePer
                                                            .Text = 0
                                                            .Col = COLExciseLedger
                                                            .CellTag = 0
                                                            .Col = GRDColDescription
                                                            .Text = ""
                                                        Else
                                                            .Col = COLAct_Qty
                                                            .Text = Val(dr(0)("Quantity"))
                                                            .Col = COLDiscountPer
                                                            .Text = Val(dr(0)("DisPer"))
                                                            .Col = COLExcisePer
                                                            .Text = Val(dr(0)("ExcisePer"))
                                                            .Col = COLExciseLedger
                                                            .CellTag = Val(dr(0)("ExciseId"))
                                                            .Col = GRDColDescription
                                                            .Text = Trim(dr(0)("OtherDesc"))
                                                        End If
                                                    End If
                                                    .Col = COLGSTPer
                                                    .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                    .Col = COLCGSTPer
                                                    .Text = Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format)
                                                    Dim CGSTPER As Single = (Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format))
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                    If Val(.Text) <> 0 Then
                                                        Dim dr1() As DataRow
                                                        dr1 = DataSet.Tables(0).Select(" TaxPer ='" & CGSTPER & "' AND TaxCat = 'CGST' ")
                                                        If dr1.Length > 0 Then
                                                            .Col = COLCGSTDesc
                                                            .Text = Trim(dr1(0)("Customer_Name"))
                                                            .CellTag = Val(dr1(0)("Customer_Id"))
                                                        Else
                                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                        End If
                                                    End If
                                                    .Col = COLSGSTPer
                                                    .Text = Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format)
                                                    Dim SGSTPER As Single = (Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format))
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                    If Val(.Text) <> 0 Then
                                                        Dim dr1() As DataRow
                                                        dr1 = DataSet.Tables(0).Select(" TaxPer ='" & SGSTPER & "' AND TaxCat = 'SGST' ")
                                                        If dr1.Length > 0 Then
                                                            .Col = COLSGSTDesc
                                                            .Text = Trim(dr1(0)("Customer_Name"))
                                                            .CellTag = Val(dr1(0)("Customer_Id"))
                                                        Else
                                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                        End If
                                                    End If
                                                    .Col = COLIGSTPer
                                                    .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                                    Dim IGSTPER As Single = (Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format))
                                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                                    If Val(.Text) <> 0 Then
                                                        Dim dr1() As DataRow
                                                        dr1 = DataSet.Tables(0).Select(" TaxPer ='" & IGSTPER & "' AND TaxCat = 'IGST' ")
                                                        If dr1.Length > 0 Then
                                                            .Col = COLIGSTDesc
                                                            .Text = Trim(dr1(0)("Customer_Name"))
                                                            .CellTag = Val(dr1(0)("Customer_Id"))
                                                        Else
                                                            MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                        End If
                                                    End If
                                                    .SetText(COLCSTPer, lngActRow, Format(0, Gen_Roundoff_Format))
                                                    .Col = COLCSTPer
                                                    .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                                    flgGrd = True
                                                End If
                                            End If
                                        End If
                                    End If

                                    If flgGrd = False Then
                                        If GetFromQuatation = "Y" Then
                                            .Col = COLAct_Qty
                                            .Text = Val(sao.Quantity(ii).ToString)
                                            .Col = 16
                                            If ThreedigitsReqinSales = "Y" Then
                                                .Text = Format(Val(sao.Quotation_Rate(ii).ToString), "#0.000")
                                            Else
                                                .Text = Format(Val(sao.Quotation_Rate(ii).ToString), "#0.00")
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                            End If
                                            .Col = GRDColDescription
                                            .Text = Trim(sao.OtherDesc(ii).ToString)
                                            .Col = COLDiscountPer 'DisPer
                                            .Text = Val(sao.DisPer(ii).ToString)
                                            .CellTag = Val(sao.ConQty(ii).ToString)
                                            .Col = COLDiscAmt
                                            .Text = Val(sao.DisAmt(ii).ToString)
                                            .Col = COLExciseLedger
                                            .Text = Trim(sao.DutyLedger(ii).ToString)
                                            .CellTag = Val(sao.ExciseId(ii).ToString)
                                            .Col = COLExcisePer
                                            .Text = Val(sao.DutyPer(ii).ToString)
                                            .Col = GRDColUOM
                                            .Text = Trim(sao.UOM_Description(ii).ToString)
                                            .CellTag = Val(sao.UOM_Id(ii).ToString)
                                            .Col = COLSec_Unit
                                            .CellTag = Val(sao.Snd_UOM(ii).ToString)
                                            .Text = Trim(sao.SUOM_Description(ii).ToString)
                                            .Col = COLPri_Unit
                                            .CellTag = Val(sao.UOM_Id(ii).ToString)
                                            .Text = Trim(sao.UOM_Description(ii).ToString)
                                            .Col = COLGSTPer
                                            .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            .Col = COLCGSTPer
                                            .Text = Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format)
                                            Dim CGSTPER As Single = (Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim dr1() As DataRow
                                                dr1 = DataSet.Tables(0).Select(" TaxPer ='" & CGSTPER & "' AND TaxCat = 'CGST' ")
                                                If dr1.Length > 0 Then
                                                    .Col = COLCGSTDesc
                                                    .Text = Trim(dr1(0)("Customer_Name"))
                                                    .CellTag = Val(dr1(0)("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If
                                            End If
                                            .Col = COLSGSTPer
                                            .Text = Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format)
                                            Dim SGSTPER As Single = (Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim dr1() As DataRow
                                                dr1 = DataSet.Tables(0).Select(" TaxPer ='" & SGSTPER & "' AND TaxCat = 'SGST' ")
                                                If dr1.Length > 0 Then
                                                    .Col = COLSGSTDesc
                                                    .Text = Trim(dr1(0)("Customer_Name"))
                                                    .CellTag = Val(dr1(0)("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If
                                            End If
                                            .Col = COLIGSTPer
                                            .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                            Dim IGSTPER As Single = (Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim dr1() As DataRow
                                                dr1 = DataSet.Tables(0).Select(" TaxPer ='" & IGSTPER & "' AND TaxCat = 'IGST' ")
                                                If dr1.Length > 0 Then
                                                    .Col = COLIGSTDesc
                                                    .Text = Trim(dr1(0)("Customer_Name"))
                                                    .CellTag = Val(dr1(0)("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If
                                            End If
                                        Else
                                            .Col = GRDColDescription
                                            .Text = ""
                                            .Col = COLAct_Qty
                                            .Text = ""
                                            .Col = COLDiscountPer
                                            .Text = ""
                                            .CellTag = 0
                                            .Col = COLExcisePer
                                            .Text = ""
                                            .Col = COLPri_Unit
                                            .Text = Trim(sao.UOM_Description(ii).ToString)
                                            .CellTag = Val(sao.UOM_Id(ii).ToString)
                                            If uomhelpreq = "Y" Then
                                                .Col = GRDColUOM
                                                .Text = ""
                                                .CellTag = Val(sao.UOM_Id(ii).ToString)
                                            Else
                                                .Col = GRDColUOM
                                                .Text = Trim(sao.UOM_Description(ii).ToString)
                                                .CellTag = Val(sao.UOM_Id(ii).ToString)
                                            End If
                                            .Col = COLSec_Unit
                                            .Text = Trim(sao.SUOM_Description(ii).ToString)
                                            .CellTag = Val(sao.Snd_UOM(ii).ToString)
                                            If ThreedigitsReqinSales = "Y" Then
                                                .Col = 16
                                                .Text = Format(Val(sao.Sales_Rate(ii).ToString), "#0.000")
                                                .Col = COLPri_Rate
                                                .Text = Format(Val(sao.Sales_Rate(ii).ToString), "#0.000")
                                                .Col = COLSec_Rate
                                                .Text = Format(Val(sao.Sales_Rate(ii).ToString) / Val(sao.ConQty(ii).ToString), "#0.000")
                                            Else
                                                .Col = 16
                                                .Text = Format(Val(sao.Sales_Rate(ii).ToString), "#0.00")
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                .Col = COLPri_Rate
                                                .Text = Format(Val(sao.Sales_Rate(ii).ToString), "#0.00")
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                                .Col = COLSec_Rate
                                                .Text = Format(Val(sao.Sales_Rate(ii).ToString) / Val(sao.ConQty(ii).ToString), Gen_Roundoff_Format)
                                                .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                            End If
                                            .Col = COLCGSTPer
                                            .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                            .Col = COLDiscountPer ' DisPer
                                            .CellTag = Val(sao.ConQty(ii).ToString)
                                            .Col = COLGSTPer
                                            .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            .TypeHAlign = FPUSpreadADO.TypeHAlignConstants.TypeHAlignRight
                                            .Col = COLCGSTPer
                                            .Text = Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format)
                                            Dim CGSTPER As Single = (Format(Val(sao.CGSTPer(ii).ToString), Gen_Roundoff_Format))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim dr1() As DataRow
                                                dr1 = DataSet.Tables(0).Select(" TaxPer ='" & CGSTPER & "' AND TaxCat = 'CGST' ")
                                                If dr1.Length > 0 Then
                                                    .Col = COLCGSTDesc
                                                    .Text = Trim(dr1(0)("Customer_Name"))
                                                    .CellTag = Val(dr1(0)("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If
                                            End If
                                            .Col = COLSGSTPer
                                            .Text = Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format)
                                            Dim SGSTPER As Single = (Format(Val(sao.SGSTPer(ii).ToString), Gen_Roundoff_Format))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim dr1() As DataRow
                                                dr1 = DataSet.Tables(0).Select(" TaxPer ='" & SGSTPER & "' AND TaxCat = 'SGST' ")
                                                If dr1.Length > 0 Then
                                                    .Col = COLSGSTDesc
                                                    .Text = Trim(dr1(0)("Customer_Name"))
                                                    .CellTag = Val(dr1(0)("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If
                                            End If
                                            .Col = COLIGSTPer
                                            .Text = Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format)
                                            Dim IGSTPER As Single = (Format(Val(sao.Tax_Percentage(ii).ToString), Gen_Roundoff_Format))
                                            .CellType = FPUSpreadADO.CellTypeConstants.CellTypeStaticText
                                            If Val(.Text) <> 0 Then
                                                Dim dr1() As DataRow
                                                dr1 = DataSet.Tables(0).Select(" TaxPer ='" & IGSTPER & "' AND TaxCat = 'IGST' ")
                                                If dr1.Length > 0 Then
                                                    .Col = COLIGSTDesc
                                                    .Text = Trim(dr1(0)("Customer_Name"))
                                                    .CellTag = Val(dr1(0)("Customer_Id"))
                                                Else
                                                    MsgBox("Records Not Found", MsgBoxStyle.Critical)
                                                End If
                                            End If
                                            .SetText(COLCSTPer, lngActRow, Format(0, Gen_Roundoff_Format))
                                        End If
                                    End If
                                    GridCalculationRows(p)
                                    TotalCallAmt((p))
                                    p = p + 1
                                End If
                            Next
                        End If
                        aSales = Nothing
                        sao = Nothing
                    End If
                Case 22
                    .Row = .ActiveRow
                    Excise_Help()
                Case 12
                    Dim aUOM As New clsGblSearch
                    Dim uo As clsGblSearch.ELMEVEX_UOMType
                    .Row = lngActRow
                    .Col = COLSec_Unit
                    uo = aUOM.ELMEVEX_UOMHelp(Trim(.Text), strFilter)
                    If uo.Ret = True Then
                        .Row = lngActRow
                        .Col = COLSec_Unit
                        .Text = Trim(uo.UOM_Description)
                        .CellTag = Trim(uo.UOM_Id)
                    End If
                    aUOM = Nothing
                    uo = Nothing
                Case 3
                    If Val(TextBoxSupplierCode.Tag) = 0 Then
                        MessageBox.Show(Global_SelectCustomer_Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        TextBoxSupplierName.Focus()
                        Exit Sub
                    End If
                    For intRow As Integer = 1 To .MaxRows
                        .Row = intRow
                        .Col = 5
                        If Val(.CellTag) <> 0 Then
                            strItemFilter = strItemFilter & Val(.CellTag) & ","
                        End If
                    Next
                    If Len(Trim(strItemFilter)) > 0 Then
                        strItemFilter = Strings.Left(strItemFilter, strItemFilter.Length - 1)
                        strFilter = strFilter & " And V.Product_Details_Id Not in (" & strItemFilter & ")"
                    End If
                    Dim aPI As New clsGblSearch
                    Dim pio As clsGblSearch.ELMEVEX_PITypeMutli
                    .Row = lngActRow
                    .Col = 2
                    If Val(.CellTag) > 0 Then
                        strFilter = strFilter & " and V.Category_Id = " & Val(.CellTag)
                    End If
                    strFilter = strFilter & "and V.Active = 'Y'"
                    .Col = 5
                    strFilter = strFilter & " and QH.Customer_Id=" & Val(TextBoxSupplierName.Tag)
                    .Col = 5
                    pio = aPI.ELMEVEX_GetFromPIMultihelpZ(Trim(.Text), strFilter, "COLProduct")
                    If pio.Quotationno.Length = 1 Then
                        txtOrderNo.Text = pio.Lpono(0)
                        DateTimePickerRefDate.Text = pio.LpoDate(0)
                    End If
                    If pio.Ret = True Then
                        .MaxRows = .MaxRows + pio.Product_Details_Id.Length
                        p = .ActiveRow
                        Dim ii As Integer
                        For ii = 0 To pio.Product_Details_Id.Length - 1
                            .Row = p
                            .Col = 1 'COLSno
                            .Text = CStr(1)
                            .Col = 2 'COLCategory
                            .Text = Trim(pio.Category_Description(ii).ToString)
                            .CellTag = Val(pio.Category_Id(ii).ToString)
                            .Col = 4 'COLItemCode
                            .Text = Trim(pio.ItemCode(ii).ToString)
                            .Col = 3
                            .Text = Trim(pio.Quotationno(ii).ToString)
                            .CellTag = Trim(pio.Quotation_Id(ii).ToString)
                            .Col = 5 'COLProduct
                            .Text = Trim(pio.Product_Details_Description(ii).ToString)
                            .CellTag = Val(pio.Product_Details_Id(ii).ToString)
                            .Col = 7 'COLHSNCode
                            .Text = Trim(pio.P_HsnCode(ii).ToString)
                            Get_Previous_InvoiceDtl(CInt(Val(pio.Product_Details_Id(ii).ToString)))
                            If Trim(pio.UOMtype(ii).ToString) = "P" Then
                                .Row = p
                                .Col = COLAct_Qty
                                .Text = Val(pio.Quotation_Qty(ii).ToString)
                                If ThreedigitsReqinSales = "Y" Then
                                    .Row = p
                                    .Col = 16
                                    .Text = Format(Val(pio.Quotation_Rate(ii).ToString), "#0.000")
                                    .Row = p
                                    .Col = COLPri_Rate
                                    .Text = Format(Val(pio.Quotation_Qty(ii).ToString), "#0.000")
                                Else
                                    .Row = p
                                    .Col = 16
                                    .Text = Format(Val(pio.Quotation_Rate(ii).ToString), "#0.00")
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                    .Row = p
                                    .Col = COLPri_Rate
                                    .Text = Format(Val(pio.Quotation_Qty(ii).ToString), "#0.00")
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                End If
                                .Row = p
                                .Col = COLPri_Qty
                                .Text = Val(pio.Quotation_Rate(ii).ToString)
                                .Row = p
                                .Col = COLSec_Qty
                                .Text = Val(pio.Quotation_Qty(ii).ToString) * Val(pio.ConQty(ii).ToString)
                                .Row = p
                                .Col = COLSec_Rate
                                If ThreedigitsReqinSales = "Y" Then
                                    .Text = Format(Val(pio.Quotation_Rate(ii).ToString) / Val(pio.ConQty(ii).ToString), "#0.000")
                                Else
                                    .Text = Format(Val(pio.Quotation_Rate(ii).ToString) / Val(pio.ConQty(ii).ToString), "#0.00")
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                End If
                            Else
                                .Row = p
                                .Col = COLAct_Qty
                                .Text = Val(pio.Quotation_Qty(ii).ToString)
                                If ThreedigitsReqinSales = "Y" Then
                                    .Row = p
                                    .Col = 16
                                    .Text = Format(Val(pio.Quotation_Rate(ii).ToString), "#0.000")
                                    .Row = p
                                    .Col = COLPri_Rate
                                    .Text = Format(Val(pio.Quotation_Qty(ii).ToString) * Val(pio.ConQty(ii).ToString), "#0.000")
                                Else
                                    .Row = p
                                    .Col = 16
                                    .Text = Format(Val(pio.Quotation_Rate(ii).ToString), "#0.00")
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                    .Row = p
                                    .Col = COLPri_Rate
                                    .Text = Format(Val(pio.Quotation_Qty(ii).ToString) * Val(pio.ConQty(ii).ToString), "#0.00")
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                End If
                                .Row = p
                                .Col = COLPri_Qty
                                .Text = Val(pio.Quotation_Rate(ii).ToString) * Val(pio.ConQty(ii).ToString)
                                .Row = p
                                .Col = COLSec_Qty
                                .Text = Val(pio.Quotation_Qty(ii).ToString)
                                .Row = p
                                .Col = COLSec_Rate
                                If ThreedigitsReqinSales = "Y" Then
                                    .Text = Format(Val(pio.Quotation_Rate(ii).ToString), "#0.000")
                                Else
                                    .Text = Format(Val(pio.Quotation_Rate(ii).ToString), "#0.00")
                                    .CellType = FPUSpreadADO.CellTypeConstants.CellTypeNumber
                                End If
                            End If
                            .Row = p
                            .Col = COLDiscountPer 'DisPer
                            .Text = Val(pio.DisPer(ii).ToString)
                            .CellTag = Val(pio.ConQty(ii).ToString)
                            .Row = p
                            .Col = COLDiscAmt
                            .Text = Val(pio.DisAmt(ii).ToString)
                            .Row = p
                            .Col = COLExciseLedger
                            .Text = Trim(pio.DutyLedger(ii).ToString)
                            .CellTag = Val(pio.ExciseId(ii).ToString)
                            .Row = p
                            .Col = COLExcisePer
                            .Text = Val(pio.DutyPer(ii).ToString)
                            .Row = p
                            .Col = GRDColUOM
                            .Text = Trim(pio.Act_UOMDes(ii).ToString)
                            .CellTag = Val(pio.Act_UOMId(ii).ToString)
                            .Row = p
                            .Col = COLSec_Unit
                            .CellTag = Val(pio.Snd_UOM(ii).ToString)
                            .Text = Trim(pio.SUOM_Description(ii).ToString)
                            .Row = p
                            .Col = COLPri_Unit
                            .CellTag = Val(pio.UOM_Id(ii).ToString)
                            .Text = Trim(pio.UOM_Description(ii).ToString)
                            .Row = p
                            .Col = COLCGSTDesc
                            .Text = Trim(pio.VatLedger(ii).ToString)
                            .CellTag = Val(pio.Tax_Id(ii).ToString)
                            .Row = p
                            .Col = COLCGSTPer
                            .Text = Val(pio.Tax_Percentage(ii).ToString)
                            .Row = p
                            .Col = GRDColDescription
                            .Text = Trim(pio.OtherDesc(ii).ToString)
                            GridCalculationRows(GridDetails.ActiveRow)
                            TotalCallAmt(1)
                            p = p + 1
                        Next
                    End If
                    aPI = Nothing
                    pio = Nothing
                Case GRDColUOM
                    strFilter = ""
                    Dim StrUOMList As String = ""
                    Dim aUOM As New clsGblSearch
                    Dim uo As clsGblSearch.ELMEVEX_UOMType
                    .Row = .ActiveRow
                    .Col = 5
                    If Val(.CellTag) <> 0 Then
                        StrUOMList = Get_Product_UOM(CInt(Val(.CellTag)))
                    End If
                    If StrUOMList <> "" Then
                        strFilter = " and UOM_Id in (" & StrUOMList & ")"
                    End If
                    .Row = lngActRow
                    .Col = GRDColUOM
                    If UOM = "F1" Then
                        uo = aUOM.ELMEVEX_UOMHelp(Trim(.Text), "")
                    Else
                        uo = aUOM.ELMEVEX_UOMHelp(Trim(.Text), strFilter)
                    End If
                    If uo.Ret = True Then
                        .Row = lngActRow
                        .Col = GRDColUOM
                        .Text = Trim(uo.UOM_Description)
                        .CellTag = Trim(uo.UOM_Id)
                    End If
                    aUOM = Nothing
                    uo = Nothing
            End Select
        End With
    End Sub
End Class
End Namespace
