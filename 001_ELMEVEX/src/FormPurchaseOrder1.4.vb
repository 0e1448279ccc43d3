' Supports an order form's line grid and footer totals. Lookup routines fetch product units, the
' base currency, tax and excise ledgers, the latest quotation lines and past bill rates through
' the service layer, and write the results into grid cells, cell tags, labels and text boxes.
' After a line is edited, GridCalculationRows converts between primary and secondary rate and
' quantity and recomputes the line amount, and TotalCallAmt then adds the selected lines into the
' footer. Ledger ids that the help routines store in cell tags decide which excise and GST columns
' TotalCallAmt counts. The grid routines set the grid's shared Row and Col cursor before every
' cell read or write, because a cell access acts on whatever cell the cursor last pointed to.
Imports ELMEVEX.CRM
Namespace ELMEVEX
Partial Public Class FormPurchaseOrder1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Column indices in GridDetails; the routines below set these as the grid's Col before reading
    ''' or writing a cell.
    ''' </summary>
    Private Const COLPri_Qty As Integer = 14
    Private Const COLSec_Qty As Integer = 15
    Private Const COLPri_Rate As Integer = 17
    Private Const COLSec_Rate As Integer = 18
    Private Const COLDiscountPer As Integer = 20
    Private Const COLCGSTDesc As Integer = 25
    Private Const COLCGSTPer As Integer = 26

    ''' <summary>
    ''' Its Tag holds the order id that Chk_DCRaised looks up.
    ''' </summary>
    Private WithEvents txtSalesOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Private WithEvents txtCurrency As System.Windows.Forms.TextBox
    Private WithEvents txtExRate As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Returns the product's primary and secondary unit ids joined as "UOM_Id,Snd_UOM", for example
    ''' "3,7". It returns an empty string when there are no rows, and Nothing after an error,
    ''' because the Catch exits before the result is assigned.
    ''' </summary>
    Private Function Get_Product_UOM(ByVal ProductId As Integer) As String
        Dim MySql As String
        Dim rptDs As DataSet
        Dim Myxml As String
        Dim Return_Str As String = ""
        Dim ObjWww = New ELMEVEX.WovenServ.WovenService

        rptDs = New DataSet
        Try
            MySql = " Select distinct UOM_Id,Snd_UOM from elmevex_Product_Details_Mst where Product_Details_Id=" & ProductId.ToString

            ' The query is sent as text, and the service's XML reply is turned into a DataSet by
            ' GetDataSet.
            Myxml = ObjWww.ExecuteQuery(Trim(MySql)).OuterXml
            rptDs = GetDataSet(Myxml, "")
            ' Each missing level (no DataSet, no table or no row) returns the empty string.
            If rptDs Is Nothing Then Get_Product_UOM = Return_Str : Exit Function
            If rptDs.Tables.Count = 0 Then Get_Product_UOM = Return_Str : Exit Function
            If rptDs.Tables(0).Rows.Count = 0 Then Get_Product_UOM = Return_Str : Exit Function
            ' Only the first row is used, even if DISTINCT yields several unit pairs.
            Return_Str = rptDs.Tables(0).Rows(0).Item(0).ToString & "," & rptDs.Tables(0).Rows(0).Item(1).ToString
            Get_Product_UOM = Return_Str
        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        Finally
        End Try

    End Function
    ''' <summary>
    ''' Keeps the primary and secondary rate and quantity of one row consistent. The conversion
    ''' factor is read from the CellTag of the discount column, and which side is recomputed depends
    ''' on the column being edited.
    ''' </summary>
    Private Sub Calc_Rate_Qty(ByVal introw As Integer)
        Dim cntrl_GridDetails As AxFPUSpreadADO.AxfpSpread

        Dim dblDisc_Per As Double = 0
        Dim Rate_Pri As Double = 0
        Dim Rate_Sec As Double = 0
        Dim Qty_Pri As Double = 0
        Dim Qty_Sec As Double = 0
        Dim Qty_Roll As Double = 0

        Dim Sec_Rate As Double = 0
        Dim Sec_Qty As Double = 0

        cntrl_GridDetails = GridDetails


        ' An edited primary value derives the secondary pair. With rate 100, quantity 2 and factor
        ' 10, the secondary rate is 10 and the secondary quantity is 20.
        If cntrl_GridDetails.ActiveCol = COLPri_Rate Or cntrl_GridDetails.ActiveCol = COLPri_Qty Then

            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLPri_Rate
            Rate_Pri = Val(cntrl_GridDetails.Text)


            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLPri_Qty
            Qty_Pri = Val(cntrl_GridDetails.Text)

            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLDiscountPer
            dblDisc_Per = Val(cntrl_GridDetails.CellTag)
            ' A zero factor leaves the row unchanged, which avoids dividing by zero.
            If dblDisc_Per = 0 Then Exit Sub

            ' Rounding goes through the round-off format string and back to Double, so the stored
            ' values already carry the display precision.
            Rate_Sec = Format(Val(Rate_Pri / dblDisc_Per), gen_Roundoff_Format)
            Qty_Sec = Format(Val(Qty_Pri * dblDisc_Per), gen_Roundoff_Format)

            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLSec_Rate
            cntrl_GridDetails.Text = Val(Rate_Sec)

            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLSec_Qty
            cntrl_GridDetails.Text = Val(Qty_Sec)

        ElseIf cntrl_GridDetails.ActiveCol = COLSec_Qty Or cntrl_GridDetails.ActiveCol = COLSec_Rate Then
            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLSec_Rate
            Sec_Rate = Val(cntrl_GridDetails.Text)


            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLSec_Qty
            Sec_Qty = Val(cntrl_GridDetails.Text)

            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLDiscountPer
            dblDisc_Per = Val(cntrl_GridDetails.CellTag)
            If dblDisc_Per = 0 Then Exit Sub

            Rate_Sec = Format(Val(Sec_Rate * dblDisc_Per), gen_Roundoff_Format)
            Qty_Sec = Format(Val(Sec_Qty / dblDisc_Per), gen_Roundoff_Format)

            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLPri_Rate
            cntrl_GridDetails.Text = Val(Rate_Sec)

            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLPri_Qty
            cntrl_GridDetails.Text = Val(Qty_Sec)
        End If
        cntrl_GridDetails = Nothing
    End Sub

    ''' <summary>
    ''' Opens the tax ledger search for the active row, filtered to ledgers whose tax percentage
    ''' equals the row's CGST % and that belong to this company or are common. The search is seeded
    ''' with the text already in the CGST ledger cell.
    ''' </summary>
    Private Sub VAT_Help()
        Dim strSql As String = ""
        Dim vat As New clsGblSearch
        Dim VATDetail As New clsGblSearch.ELMEVEX_CustomerType

        Dim FillData As String = ""
        Try


            With GridDetails
                .Row = .ActiveRow
                .Col = COLCGSTPer
                strSql = " And tc.TaxPer='" & Val(.Text) & "'"
                strSql = strSql & " and (tc.Company_Id =" & Val(gblCompId) & " or Common=1) "
                ' When VatSepReq is "Y", only Output tax ledgers are offered.
                If VatSepReq = "Y" Then
                    strSql += " and tc.TaxType= 'Output'"
                End If

                .Row = .ActiveRow
                .Col = COLCGSTDesc
                VATDetail = vat.ELMEVEX_CustomerHelp(Trim(.Text), strSql, "")
                If VATDetail.Ret = True Then
                    .Row = .ActiveRow
                    .Col = COLCGSTDesc
                    .Text = Trim(VATDetail.Customer_Name)
                    ' The ledger id goes in the CellTag; TotalCallAmt counts CGST only where this
                    ' tag is non-zero.
                    .CellTag = Val(VATDetail.Customer_Id)
                End If

            End With

        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Works like VAT_Help but for any row and column pair, and it also filters by tax category.
    ''' Common ledgers are not offered here, only this company's.
    ''' </summary>
    Private Sub VAT_Help_new(ByVal rowNo As Long, ByVal Percol As Long, ByVal Ledgercol As Long, ByVal TaxCat As String)
        Dim strSql As String = ""
        Dim vat As New clsGblSearch
        Dim VATDetail As New clsGblSearch.ELMEVEX_CustomerType

        Dim FillData As String = ""
        Try

            With GridDetails
                .Row = rowNo
                .Col = Percol
                strSql = " And tc.TaxPer='" & Val(.Text) & "'"
                strSql = strSql & " and (tc.Company_Id =" & Val(gblCompId) & " ) "
                If VatSepReq = "Y" Then
                    strSql += " and tc.TaxType= 'Output'"
                End If
                ' Single quotes in the category are doubled so they stay inside the SQL string
                ' literal.
                strSql = strSql & " and tc.TaxCat='" & Replace(TaxCat, "'", "''") & "'"
                .Row = rowNo
                .Col = Ledgercol
                VATDetail = vat.ELMEVEX_CustomerHelp(Trim(.Text), strSql, "")
                If VATDetail.Ret = True Then
                    .Row = rowNo
                    .Col = Ledgercol
                    .Text = Trim(VATDetail.Customer_Name)
                    .CellTag = Val(VATDetail.Customer_Id)
                End If
            End With

        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the active base currency into the currency box, putting its id in Tag, and writes its
    ''' exchange rate with two decimals.
    ''' </summary>
    Private Sub CurrencyInitial()
        Dim sqlstr As String
        Dim XmlString As String
        Dim plntDS As DataSet
        Dim Obj = New WovenServ.WovenService
        Obj = New WovenServ.WovenService

        sqlstr = "Select CurrencyId,Currency,EXCHANGE_RATE from CurrencyMaster where BaseCurrency='Y' and Active='1'"
        XmlString = Obj.ExecuteQuery(sqlstr).OuterXml
        plntDS = GetDataSet(XmlString, "")
        If Not plntDS.Tables.Count < 1 Then
            txtCurrency.Text = Trim(plntDS.Tables(0).Rows(0).Item("Currency"))
            txtCurrency.Tag = Trim(plntDS.Tables(0).Rows(0).Item("CurrencyId"))
            txtExRate.Text = Format(Val(plntDS.Tables(0).Rows(0).Item("EXCHANGE_RATE")), "0.00")
        End If
        ' With no table returned, only the currency text and Tag are cleared; the exchange rate
        ' box keeps its previous value.
        If plntDS.Tables.Count = 0 Then
            txtCurrency.Text = ""
            txtCurrency.Tag = ""

        End If

    End Sub
    ''' <summary>
    ''' Returns True whenever the query result contains a table for this order's id.
    ''' </summary>
    Private Function Chk_DCRaised() As Boolean
        Dim Sql As String
        Dim rptDs As DataSet
        Sql = "Select OrderId from ELMEVEX_Delivery_Chellan_Header where Order_Id=" & Val(txtSalesOrderNo.Tag) & ""
        rptDs = ExecuateQuery(Sql)
        ' A failed query gives an empty DataSet, and so the Boolean default, False.
        If rptDs Is Nothing Then Exit Function
        If rptDs.Tables.Count <> 0 Then
            Chk_DCRaised = True
        Else
            Chk_DCRaised = False
        End If
    End Function

    ''' <summary>
    ''' Recomputes one line after an edit: the primary/secondary split of the edited cell, then the
    ''' line amount as actual quantity times actual rate (a zero amount leaves the cell blank).
    ''' </summary>
    Private Sub GridCalculationRows(ByVal IntActRow As Integer)
        Dim dblAmt As Double
        Calc_Rate_Qty(IntActRow)
        With GridDetails
            .Row = IntActRow : .Col = COLSel
            ' Unselected lines keep their old amount, although Calc_Rate_Qty has already run for
            ' them. For a selected line, quantity 2.5 at rate 40 gives an amount of 100.00.
            If Val(.Text) = 0 Then Exit Sub
            .Col = COLAct_Qty : dblAmt = Val(.Text)
            .Col = COLAct_Rate : dblAmt = Format(dblAmt * Val(.Text), Gen_Roundoff_Format)
            .Col = COLAmount
            If dblAmt = 0 Then .Text = "" Else .Text = Format(dblAmt, Gen_Roundoff_Format)
        End With
    End Sub

    ''' <summary>
    ''' Totals every line in use into the footer: discount amounts from the discount %, excise on
    ''' lines with an excise ledger, GST on lines with a tax ledger (CGST and SGST within the
    ''' company's state, IGST outside it or for SEZ with IGST ticked), less the bill discount, with
    ''' the round-off worked out while a new or edited order is open.
    ''' </summary>
    Private Sub TotalCallAmt(ByVal IntActRow As Integer)
        Dim dblAmt, dblDis, dblTaxable, dblQty, dblTotAmt, dblTotDis, dblExc, dblCGST, dblSGST, dblIGST As Double
        ' GST applies only to local orders whose registration type is neither SEZ nor Composition.
        Dim blnGST As Boolean = RbtLocal.Checked And Trim(txtRegType.Text) <> "SEZ" And Trim(txtRegType.Text) <> "Composition"
        ' Intra-state means the company's state code matches the party's, which gives CGST plus
        ' SGST.
        Dim blnIntra As Boolean = blnGST And gblCompDet.StateCode = Trim(txtStateCode.Text)
        ' IGST applies to GST orders outside the state, or to SEZ parties when the IGST box is
        ' ticked. In any other case no GST is added.
        Dim blnIGST As Boolean = (blnGST And Not blnIntra) Or (ChckboxIgstapplicable.Checked And Trim(txtRegType.Text) = "SEZ")
        With GridDetails
            For IntRow As Integer = 1 To .MaxRows
                .Row = IntRow : .Col = COLSel
                If Val(.Text) = 0 Then Continue For
                ' Quantity is counted before the zero-amount check, so a selected line with no
                ' amount still adds to the total quantity.
                .Col = COLAct_Qty : dblQty += Val(.Text)
                .Col = COLAmount : dblAmt = Val(.Text)
                If dblAmt = 0 Then Continue For
                dblTotAmt += dblAmt
                ' With an amount of 1000 and 5% discount, the discount is 50 and the taxable value
                ' is 950. A CGST of 9% then adds 85.5.
                .Col = COLDiscountPer : dblDis = dblAmt * Val(.Text) / 100
                .Col = COLDiscAmt : .Text = Format(dblDis, Gen_Roundoff_Format)
                dblTotDis += dblDis
                dblTaxable = dblAmt - dblDis
                .Col = COLExciseLedger
                ' Excise is counted only when an excise ledger id is stored in that cell's tag.
                If Val(.CellTag) <> 0 Then .Col = COLExcisePer : dblExc += dblTaxable * Val(.Text) / 100
                If blnIntra Then
                    .Col = COLCGSTDesc
                    If Val(.CellTag) <> 0 Then .Col = COLCGSTPer : dblCGST += dblTaxable * Val(.Text) / 100
                    .Col = COLSGSTDesc
                    If Val(.CellTag) <> 0 Then .Col = COLSGSTPer : dblSGST += dblTaxable * Val(.Text) / 100
                ElseIf blnIGST Then
                    .Col = COLIGSTDesc
                    If Val(.CellTag) <> 0 Then .Col = COLIGSTPer : dblIGST += dblTaxable * Val(.Text) / 100
                End If
            Next
        End With
        ' Each tax is rounded once on its total rather than per line.
        dblCGST = Format(dblCGST, Gen_Roundoff_Format) : dblSGST = Format(dblSGST, Gen_Roundoff_Format)
        dblIGST = Format(dblIGST, Gen_Roundoff_Format) : dblExc = Format(dblExc, Gen_Roundoff_Format)
        Dim dblNet As Double = dblTotAmt - dblTotDis - Val(txtBillDisc.Text) + dblExc + dblCGST + dblSGST + dblIGST
        ' The round-off is recalculated only for new or edited orders. Otherwise the stored
        ' round-off amount and its add or take-off choice are applied unchanged.
        If Optype = "New" Or Optype = "Edit" Then
            If CheckBoxRoundoff.Checked Then
                ' Rounds to a whole amount, halves up: 1234.56 gives 0.44 to add (index 0), 1234.40
                ' gives 0.40 to take off (index 1).
                Dim dblRounded As Double = Math.Round(dblNet, MidpointRounding.AwayFromZero)
                txtRoundOff.Text = Format(Math.Abs(dblRounded - dblNet), Gen_Roundoff_Format)
                cmbRoundOff.SelectedIndex = If(dblRounded < dblNet, 1, 0)
            Else
                txtRoundOff.Text = 0
            End If
        End If
        ' Index 0 adds the round-off and any other index subtracts it.
        If cmbRoundOff.SelectedIndex = 0 Then dblNet += Val(txtRoundOff.Text) Else dblNet -= Val(txtRoundOff.Text)
        TextBoxTotalAmount.Text = Format(dblTotAmt, Gen_Roundoff_Format)
        TextBoxDiscount.Text = Format(dblTotDis, Gen_Roundoff_Format)
        txtDutyAmt.Text = Format(dblExc, Gen_Roundoff_Format)
        txtCGSTAmt.Text = Format(dblCGST, Gen_Roundoff_Format)
        txtSGSTAmt.Text = Format(dblSGST, Gen_Roundoff_Format)
        txtIGSTAmt.Text = Format(dblIGST, Gen_Roundoff_Format)
        TextBoxNetAmount.Text = Format(dblNet, Gen_Roundoff_Format)
        txtTotalQty.Text = Format(dblQty, "")
    End Sub

    ''' <summary>
    ''' The latest quotation line of this customer for each product in the comma-separated id list:
    ''' units, conversion, rate, quantity, discount, excise, MRP and other description.
    ''' </summary>
    Private Function Get_Quotation_Rate_UOM(ByVal ProductId As String) As DataSet
        Dim Ids As New List(Of String)
        Dim Params As New List(Of WovenServ.SqlParameter)
        ' The party id is taken from the Tag of the supplier name box.
        Params.Add(New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxSupplierName.Tag)})
        ' Each id in the list becomes its own parameter: "12,15" gives @P0=12 and @P1=15 and the
        ' clause IN (@P0,@P1). Every value passes through Val, so a non-numeric id becomes 0.
        For Each Id As String In ProductId.Split(","c)
            Ids.Add("@P" & Ids.Count)
            Params.Add(New WovenServ.SqlParameter With {.ParameterName = Ids(Ids.Count - 1), .DbType = WovenServ.DbType.Int64, .Value = Val(Id)})
        Next
        Try
            ' The subquery keeps the highest Quotation_Detail_Id per product for this customer, so
            ' each product yields its latest quotation line. On an error the function returns
            ' Nothing after showing the message.
            Return ModMain.FillDatasetFromQuery(" select distinct V.Product_Details_Id,QD.UOM_Id as PriUOM_Id,UOM_Description as PriUOM_Description,Snd_UOM as UOM_Id," &
                "SUOM_Description as UOM_Description,ConQty,Tax_Percentage,QD.Rate,QD.Quantity,QD.ExcisePer,QD.DisPer,QD.ExciseId,V.MRP_Rate,isnull(QD.OtherDesc,'') as OtherDesc " &
                " from ELMEVEX_Quotation_Detail as QD,ELMEVEX_View_Product_Details_ForAllTrans as V where QD.Product_Details_Id=V.Product_Details_Id and QD.Quotation_Detail_Id in " &
                " (select max(QD.Quotation_Detail_Id) from ELMEVEX_Quotation_Header as QH,ELMEVEX_Quotation_Detail as QD where QH.Quotation_Id=QD.Quotation_Id" &
                " and QH.Customer_Id=@Customer_Id and QD.Product_Details_Id in (" & String.Join(",", Ids) & ") group by QD.Product_Details_Id)", Params.ToArray)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Picks the excise (cess) ledger of the active line; a percentage already in the line seeds
    ''' the search.
    ''' </summary>
    Private Sub Excise_Help()
        ' Only this company's ledgers in the Excise tax category are offered.
        Dim strHelpCondition As String = " and tc.Company_Id =" & Val(gblCompId) & " and tc.TaxCat in ('Excise')"
        Dim objHelp As New clsGblSearch
        Dim GetId As clsGblSearch.ELMEVEX_CustomerType
        Try
            With GridDetails
                .Row = .ActiveRow
                .Col = COLExcisePer
                If Val(.Text) <> 0 Then
                    GetId = objHelp.ELMEVEX_CustomerHelp_Cess(Val(.Text), strHelpCondition, "")
                Else
                    GetId = objHelp.ELMEVEX_CustomerHelp_Cess("", strHelpCondition, "")
                End If
                If GetId.Ret Then
                    .Row = .ActiveRow
                    .Col = COLExciseLedger
                    .Text = Trim(GetId.Customer_Name)
                    .CellTag = Val(GetId.Customer_Id)
                    .Col = COLExcisePer
                    ' A chosen ledger also replaces the line's percentage with the ledger's own
                    ' TaxPer.
                    .Text = Trim(GetId.TaxPer)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the last four sales bills of this customer for the product (bill number, date and
    ''' rate) in the previous-price panels; panels without a bill are hidden.
    ''' </summary>
    Private Sub Get_Previous_InvoiceDtl(ByVal ProductId As Integer)
        ' The three arrays are index-aligned, so entry i of each holds the panel, bill label and
        ' rate label of the same slot.
        Dim Panels() As Panel = {PanelInvoice1, PanelInvoice2, PanelInvoice3, PanelInvoice4}
        Dim Bills() As Label = {Labelinvoice11, Labelinvoice21, Labelinvoice31, Labelinvoice41}
        Dim Rates() As Label = {Labelinvoice13, Labelinvoice23, Labelinvoice33, Labelinvoice43}
        Dim ds As DataSet
        Try
            ' Newest bills come first, ordered by descending bill id, and style 103 formats the
            ' date as dd/mm/yyyy.
            ds = ModMain.FillDatasetFromQuery("select top 4 H.Sales_Bill_No,convert(varchar(10),H.Sales_Bill_Date,103) as Sales_Bill_Date,D.Act_Rate" &
                " from ELMEVEX_Sales_Bill_Header as H,ELMEVEX_Sales_Bill_Detail as D where H.Sales_Bill_Id=D.Sales_Bill_Id" &
                " and H.Customer_Id=@Customer_Id and D.Product_Details_Id=@Product_Details_Id order by H.Sales_Bill_Id desc", {
                New WovenServ.SqlParameter With {.ParameterName = "@Customer_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxSupplierName.Tag)},
                New WovenServ.SqlParameter With {.ParameterName = "@Product_Details_Id", .DbType = WovenServ.DbType.Int64, .Value = ProductId}})
            For i As Integer = 0 To 3
                ' Slot i is filled only when the result has more than i rows. With two rows, slots
                ' 0 and 1 are shown, and slots 2 and 3 are hidden with their labels cleared.
                Dim Found As Boolean = ds IsNot Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > i
                Bills(i).Text = If(Found, Trim(ds.Tables(0).Rows(i).Item("Sales_Bill_No")) & " / " & Trim(ds.Tables(0).Rows(i).Item("Sales_Bill_Date")), "")
                Rates(i).Text = If(Found, Format(Val(ds.Tables(0).Rows(i).Item("Act_Rate")), "#0.00"), "")
                Panels(i).Visible = Found
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
End Namespace
