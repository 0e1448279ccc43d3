Imports ELMEVEX.CRM
Namespace ELMEVEX
Partial Public Class FormPurchaseOrder1
    Inherits System.Windows.Forms.Form
    Private Const COLPri_Qty As Integer = 14
    Private Const COLSec_Qty As Integer = 15
    Private Const COLPri_Rate As Integer = 17
    Private Const COLSec_Rate As Integer = 18
    Private Const COLDiscountPer As Integer = 20
    Private Const COLCGSTDesc As Integer = 25
    Private Const COLCGSTPer As Integer = 26

    Private WithEvents txtSalesOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Private WithEvents txtCurrency As System.Windows.Forms.TextBox
    Private WithEvents txtExRate As System.Windows.Forms.TextBox

    Private Function Get_Product_UOM(ByVal ProductId As Integer) As String
        Dim MySql As String
        Dim rptDs As DataSet
        Dim Myxml As String
        Dim Return_Str As String = ""
        Dim ObjWww = New ELMEVEX.WovenServ.WovenService

        rptDs = New DataSet
        Try
            MySql = " Select distinct UOM_Id,Snd_UOM from elmevex_Product_Details_Mst where Product_Details_Id=" & ProductId.ToString

            Myxml = ObjWww.ExecuteQuery(Trim(MySql)).OuterXml
            rptDs = GetDataSet(Myxml, "")
            ' With no table or row, an empty string is returned. On an exception the message is
            ' shown and the result stays Nothing.
            If rptDs Is Nothing Then Get_Product_UOM = Return_Str : Exit Function
            If rptDs.Tables.Count = 0 Then Get_Product_UOM = Return_Str : Exit Function
            If rptDs.Tables(0).Rows.Count = 0 Then Get_Product_UOM = Return_Str : Exit Function
            ' The result has the form "UOM_Id,Snd_UOM", and callers split it on the comma.
            Return_Str = rptDs.Tables(0).Rows(0).Item(0).ToString & "," & rptDs.Tables(0).Rows(0).Item(1).ToString
            Get_Product_UOM = Return_Str
        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        Finally
        End Try

    End Function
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


        ' The edited column sets the direction. Editing a primary cell rewrites the secondary
        ' pair, and editing a secondary cell rewrites the primary pair, so the two pairs never
        ' overwrite each other.
        If cntrl_GridDetails.ActiveCol = COLPri_Rate Or cntrl_GridDetails.ActiveCol = COLPri_Qty Then

            ' Text and CellTag act on the cell picked by Row and Col, so both are set before every
            ' read or write.
            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLPri_Rate
            Rate_Pri = Val(cntrl_GridDetails.Text)


            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLPri_Qty
            Qty_Pri = Val(cntrl_GridDetails.Text)

            cntrl_GridDetails.Row = introw
            cntrl_GridDetails.Col = COLDiscountPer
            dblDisc_Per = Val(cntrl_GridDetails.CellTag)

            ' Column 20's CellTag holds the factor between the two units, so primary is divided
            ' and multiplied by it. For example, rate 100, qty 2 and factor 4 give a secondary
            ' rate of 25 and a secondary qty of 8.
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

            ' This reverses the primary-side step. A secondary rate of 25 and qty of 8 with factor
            ' 4 give a rate of 100 and a qty of 2.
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

    Private Sub VAT_Help()
        Dim strSql As String = ""
        Dim vat As New clsGblSearch
        Dim VATDetail As New clsGblSearch.ELMEVEX_CustomerType

        Dim FillData As String = ""
        Try


            With GridDetails
                .Row = .ActiveRow
                .Col = COLCGSTPer
                ' The ledger search is narrowed to the tax percent in the CGST column, and to rows
                ' of this company or rows marked Common.
                strSql = " And tc.TaxPer='" & Val(.Text) & "'"
                strSql = strSql & " and (tc.Company_Id =" & Val(gblCompId) & " or Common=1) "
                If VatSepReq = "Y" Then
                    strSql += " and tc.TaxType= 'Output'"
                End If

                .Row = .ActiveRow
                .Col = COLCGSTDesc
                VATDetail = vat.ELMEVEX_CustomerHelp(Trim(.Text), strSql, "")
                ' When the search returns no pick, the cell keeps its old text and tag.
                If VATDetail.Ret = True Then
                    .Row = .ActiveRow
                    .Col = COLCGSTDesc
                    .Text = Trim(VATDetail.Customer_Name)
                    ' The ledger id goes in CellTag while the visible text is the name, so later
                    ' code reads the id from the tag.
                    .CellTag = Val(VATDetail.Customer_Id)
                End If

            End With

        Catch excep As Exception
            MessageBox.Show(excep.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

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
                ' Unlike VAT_Help, this leaves out Common rows and also filters on the tax
                ' category.
                strSql = strSql & " and (tc.Company_Id =" & Val(gblCompId) & " ) "
                If VatSepReq = "Y" Then
                    strSql += " and tc.TaxType= 'Output'"
                End If
                ' Single quotes in TaxCat are doubled so the value stays inside its SQL literal.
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
            ' The exchange rate is shown with two decimals.
            txtExRate.Text = Format(Val(plntDS.Tables(0).Rows(0).Item("EXCHANGE_RATE")), "0.00")
        End If
        If plntDS.Tables.Count = 0 Then
            txtCurrency.Text = ""
            txtCurrency.Tag = ""

        End If

    End Sub
    Private Function Chk_DCRaised() As Boolean
        Dim Sql As String
        Dim rptDs As DataSet
        Sql = "Select OrderId from ELMEVEX_Delivery_Chellan_Header where Order_Id=" & Val(txtSalesOrderNo.Tag) & ""
        rptDs = ExecuateQuery(Sql)
        ' A Nothing result exits with the Boolean default, False.
        If rptDs Is Nothing Then Exit Function
        If rptDs.Tables.Count <> 0 Then
            Chk_DCRaised = True
        Else
            Chk_DCRaised = False
        End If
    End Function

End Class
End Namespace
