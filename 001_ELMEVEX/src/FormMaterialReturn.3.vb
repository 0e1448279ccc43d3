' Resets and fills parts of the material return form. It clears entry fields and grids, switches
' grid columns and currency defaults by the selected bill type, and keeps a row's return quantity
' and column 16 in step. It also loads default warehouse and round-off ledger names from the web
' service. GetCNType calls ClearText_BillType first whenever Optype is non-empty. Grid cells are
' addressed by setting Row and Col first, after which Text, CellTag or ColHidden act on that cell.
Namespace ELMEVEX
Partial Public Class FormMaterialReturn
    Inherits System.Windows.Forms.Form

#Region "Form Variable"

#End Region

#Region "Form Controls"
    ''' <summary>
    ''' Several boxes carry an id in Tag beside the shown Text, and the code clears or sets both
    ''' together, so resetting only Text would leave a stale id behind.
    ''' </summary>
    Private WithEvents TxtPurNo As System.Windows.Forms.TextBox
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Private WithEvents TextBoxStockQty As System.Windows.Forms.TextBox
    Private WithEvents TxtWarehouse As System.Windows.Forms.TextBox
    Private WithEvents txtExRate As System.Windows.Forms.TextBox
    Private WithEvents txtCurrency As System.Windows.Forms.TextBox
    Private WithEvents TextBoxTotalAmount As System.Windows.Forms.TextBox
    Private WithEvents TextBoxDiscount As System.Windows.Forms.TextBox
    Private WithEvents txtCGSTAmt As System.Windows.Forms.TextBox
    Private WithEvents TextBoxNetAmount As System.Windows.Forms.TextBox
    Private WithEvents TxtOtherChargeAct As System.Windows.Forms.TextBox
    Private WithEvents txtAmountAED As System.Windows.Forms.TextBox
    Private WithEvents txtExciseAmt As System.Windows.Forms.TextBox
    Private WithEvents txtIGSTAmt As System.Windows.Forms.TextBox
    Private WithEvents txtSGSTAmt As System.Windows.Forms.TextBox
    Private WithEvents TxtPurchaseBillNo As System.Windows.Forms.TextBox
    Friend WithEvents GrdOtherCharges As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GrdBillRef As AxFPUSpreadADO.AxfpSpread
    Private WithEvents TxtBalAmt As System.Windows.Forms.TextBox
    Private WithEvents TextBoxRefTotal As System.Windows.Forms.TextBox
    Private WithEvents TxtOtherCharge As System.Windows.Forms.TextBox
#End Region
    ''' <summary>
    ''' The stock quantity box is shown and cleared only when Stock_Applicable is exactly "Y".
    ''' Otherwise it is hidden but keeps its old text. The purchase bill number and every amount box
    ''' are emptied.
    ''' </summary>
    Private Sub ClearText_BillType()
        If Stock_Applicable = "Y" Then
            LabelStockQty.Visible = True
            TextBoxStockQty.Visible = True
            TextBoxStockQty.Text = ""
        Else
            LabelStockQty.Visible = False
            TextBoxStockQty.Visible = False
        End If

        TxtPurchaseBillNo.Text = ""
        TxtPurchaseBillNo.Tag = ""

        ' Dropping MaxRows to zero before setting it again discards the old rows, so each grid
        ' comes back with blank rows: ColSecRate rows here, four for other charges and one for
        ' bill references.
        GridDetails.MaxRows = 0
        GridDetails.MaxRows = ColSecRate

        GrdOtherCharges.MaxRows = 0
        GrdOtherCharges.MaxRows = 4
        GrdBillRef.MaxRows = 0
        GrdBillRef.MaxRows = 1

        TextBoxTotalAmount.Text = ""
        TextBoxDiscount.Text = ""
        txtCGSTAmt.Text = ""
        TextBoxNetAmount.Text = ""
        txtAmountAED.Text = ""
        TxtOtherChargeAct.Text = ""
        txtExciseAmt.Text = ""
        TxtOtherCharge.Text = ""
        txtSGSTAmt.Text = ""
        txtIGSTAmt.Text = ""
        TextBoxRefTotal.Text = ""
        TxtBalAmt.Text = ""
    End Sub
    ''' <summary>
    ''' Branches on ComboBoxBillType. Index 0 shows LabelNameError, leaves currency blank and shows
    ''' the ColAct_Rec_Qty and ColAct_Rate columns. Any other index hides the label, defaults
    ''' currency to INR at rate 1 and hides those columns.
    ''' </summary>
    Private Sub GetCNType()
        Dim j As Integer
        Dim TempCurrency As String
        Dim RoundOffLedger As String
        ' With an empty Optype the fuller reset is skipped, so stock quantity visibility, bill
        ' number and totals keep their values.
        If Optype <> "" Then ClearText_BillType()
        If ComboBoxBillType.SelectedIndex = 0 Then
            ' Any exception in the block is caught and dropped, so the steps after a failing one
            ' are skipped silently.
            Try
                LabelNameError.Visible = True
                TxtPurNo.Text = ""
                TxtPurNo.Tag = ""
                txtCurrency.Text = ""
                txtCurrency.Tag = ""
                txtExRate.Text = ""
                TextBoxStockQty.Text = ""
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = ColSecRate
                GridDetails.Col = ColAct_Rec_Qty
                GridDetails.ColHidden = False
                GridDetails.Col = ColAct_Rate
                GridDetails.ColHidden = False

                GrdOtherCharges.MaxRows = 0
                GrdOtherCharges.MaxRows = 4
                GrdBillRef.MaxRows = 0
                GrdBillRef.MaxRows = 1
                ' After the reset, both branches give row 1, column 2 of the bill reference grid
                ' the caption Bill Ref.
                GrdBillRef.Row = 1
                GrdBillRef.Col = 2
                GrdBillRef.Text = "Bill Ref"
            Catch ex As Exception

            End Try



        Else
            Try
                LabelNameError.Visible = False
                TxtPurNo.Text = ""
                TxtPurNo.Tag = ""
                txtCurrency.Text = "INR"
                txtExRate.Text = "1"
                TextBoxStockQty.Text = ""
                GridDetails.MaxRows = 0
                GridDetails.MaxRows = ColSecRate
                GridDetails.Col = ColAct_Rec_Qty
                GridDetails.ColHidden = True
                GridDetails.Col = ColAct_Rate
                GridDetails.ColHidden = True

                GrdOtherCharges.MaxRows = 0
                GrdOtherCharges.MaxRows = 4
                GrdBillRef.MaxRows = 0
                GrdBillRef.MaxRows = 1
                GrdBillRef.Row = 1
                GrdBillRef.Col = 2
                GrdBillRef.Text = "Bill Ref"

            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Links the return quantity and column 16 of row introw through the CellTag of the
    ''' COLSecOrderedQty cell, and the active column decides which way the link runs. Editing
    ''' ColReturn sets column 16 to quantity times tag, rounded to two decimals: 3 times 12.5 gives
    ''' 37.50, stored as 37.5. Editing column 16 sets the quantity to that value divided by the tag:
    ''' 37.5 over 12.5 gives 3.
    ''' </summary>
    Private Sub Calc_Rate_Qty(ByVal introw As Integer)
        Dim FpSpread As AxFPUSpreadADO.AxfpSpread
        Dim SecOrderedQty As Double
        Dim ActAccptQty As Double
        Dim ActAccptRate As Double

        FpSpread = GridDetails
        SecOrderedQty = 0
        ActAccptQty = 0
        ActAccptRate = 0
        If FpSpread.ActiveCol = ColReturn Then
            FpSpread.Row = introw
            FpSpread.Col = ColReturn
            ActAccptQty = Val(FpSpread.Text)
            FpSpread.Row = introw
            FpSpread.Col = 16
            ActAccptRate = Val(FpSpread.Text)
            FpSpread.Row = introw
            FpSpread.Col = COLSecOrderedQty
            SecOrderedQty = Val(FpSpread.CellTag)
            ActAccptRate = Format(Val(ActAccptQty * SecOrderedQty), "#0.00")
            FpSpread.Row = introw
            FpSpread.Col = 16
            FpSpread.Text = Val(ActAccptRate)
        End If
        If FpSpread.ActiveCol = 16 Then
            FpSpread.Row = introw
            FpSpread.Col = ColReturn
            ActAccptQty = Val(FpSpread.Text)
            FpSpread.Row = introw
            FpSpread.Col = 16
            ActAccptRate = Val(FpSpread.Text)
            FpSpread.Row = introw
            FpSpread.Col = COLSecOrderedQty
            SecOrderedQty = Val(FpSpread.CellTag)
            ' A zero or blank tag would divide by zero, so the quantity is left as typed.
            If SecOrderedQty <> 0 Then
                ActAccptQty = Format(Val(ActAccptRate / SecOrderedQty), "#0.00")
                FpSpread.Row = introw
                FpSpread.Col = ColReturn
                FpSpread.Text = Val(ActAccptQty)
            End If
        End If
        FpSpread = Nothing
    End Sub
    ''' <summary>
    ''' Asks the web service for the company's active default warehouse and puts the first row's
    ''' name in Text and its id in Tag. When no table comes back, both are emptied.
    ''' </summary>
    Private Sub WarehouseInitial()
        Dim rsTemp As DataSet
        Dim SSQL As String
        Dim strTemp As String
        Dim OBJGET As New WovenServ.WovenService
        OBJGET = New WovenServ.WovenService
        SSQL = "Select Warehouse_Id,Warehouse_Name from ELMEVEX_COMPANY_WAREHOUSE where Active='Y' and Defult='Y' and Company_Id=" & gblCompId & ""
        ' ExecuteQuery returns XML, and its OuterXml text is passed to GetDataSet to build the
        ' DataSet read below.
        strTemp = OBJGET.ExecuteQuery(SSQL).OuterXml
        rsTemp = GetDataSet(strTemp, "")
        If Not rsTemp.Tables.Count < 1 Then
            TxtWarehouse.Text = Trim(rsTemp.Tables(0).Rows(0)("Warehouse_Name"))
            TxtWarehouse.Tag = Trim(rsTemp.Tables(0).Rows(0)("Warehouse_Id"))
        End If
        If rsTemp.Tables.Count = 0 Then
            TxtWarehouse.Text = ""
            TxtWarehouse.Tag = ""
        End If
    End Sub
    ''' <summary>
    ''' Looks up the customer whose id is Roundoffid within the current company and shows its name
    ''' on lblRoundoff, keeping the id in Tag. Val turns a blank Roundoffid into 0. If no table is
    ''' returned, the label keeps what it showed before.
    ''' </summary>
    Private Sub getRoundofldgr()
        Dim rsTemp As DataSet
        Dim SSQL As String
        Dim strTemp As String
        Dim OBJGET As New WovenServ.WovenService
        OBJGET = New WovenServ.WovenService
        SSQL = "select Customer_Name,Customer_Id from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Val(Roundoffid) & " and Company_Id = " & Val(gblCompDet.CompanyId) & ""
        strTemp = OBJGET.ExecuteQuery(SSQL).OuterXml
        rsTemp = GetDataSet(strTemp, "")
        If Not rsTemp.Tables.Count < 1 Then
            lblRoundoff.Text = Trim(rsTemp.Tables(0).Rows(0)("Customer_Name"))
            lblRoundoff.Tag = Val(rsTemp.Tables(0).Rows(0)("Customer_Id"))
        End If

    End Sub

End Class
End Namespace
