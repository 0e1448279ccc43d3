' Handles part of a delivery challan entry form. It keeps a grid row's primary and secondary rate
' and quantity in step through a per-item conversion factor, picks a customer branch, and picks
' sales orders to load into the grid. Hidden ids travel in control Tags and grid CellTags. The
' customer id in TextBoxCustomerCode.Tag gates the branch lookup and narrows the order search, and
' the ids in grid CellTags are used to exclude lines already loaded and to fill getId. Order
' selection builds a SQL filter fragment, passes it to a search helper, then loads the chosen
' orders through Retrive_Edit and sets the round-off fields.
Imports System.Data.SqlClient
Imports System.Math
Imports System.Object

Namespace ELMEVEX
Partial Public Class FormDeliveryChellan
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The customer id is kept in Tag; a zero Tag means no customer is chosen, which blocks the
    ''' branch lookup and drops the customer clause from the order search.
    ''' </summary>
    Private WithEvents TextBoxCustomerCode As TextBox
    Private WithEvents TextBoxName As TextBox
    ''' <summary>
    ''' The spread control reads and writes the cell at its current Row and Col, so every access
    ''' below sets both first; CellTags hold hidden values such as the item conversion factor and
    ''' order ids.
    ''' </summary>
    Friend WithEvents GridDetails As AxFPUSpreadADO.AxfpSpread
    Private WithEvents TextBoxBranch As TextBox
    Private WithEvents txtRoundOff As TextBox
    Private WithEvents txtContactNo As TextBox
    Private WithEvents txtContactPerson As TextBox
    Private WithEvents txtboxdistance As TextBox

    ''' <summary>
    ''' Recomputes one row's paired values from whichever side the user is editing, using the
    ''' conversion factor stored in the item code cell's CellTag; results are rounded to two
    ''' decimals through Format.
    ''' </summary>
    Private Sub Calc_Rate_Qty(ByVal introw As Integer)
        With GridDetails
            Dim ConFact As Double = 0
            Dim Rate As Double = 0
            Dim Qty As Double = 0
            Dim PriRate As Double = 0
            Dim PriQty As Double = 0
            Dim SecRate As Double = 0
            Dim SecQty As Double = 0
            Dim ActUnit As Double = 0
            Dim SecUnit As Double = 0

            ' When the primary side is edited, the secondary rate is the primary rate divided by
            ' the factor and the secondary quantity is the primary quantity multiplied by it, e.g.
            ' factor 12, rate 120, qty 2 gives 10.00 and 24.00.
            If .ActiveCol = COLPri_Rate Or .ActiveCol = COLPri_Qty Then
                .Row = introw
                .Col = COLPri_Rate
                PriRate = Val(.Text)
                .Row = introw
                .Col = COLPri_Qty
                PriQty = Val(.Text)

                .Row = introw
                .Col = COLItemCode
                ConFact = Val(.CellTag)

                Rate = Format(Val((PriRate / ConFact)), "#0.00")
                Qty = Format(Val(PriQty * ConFact), "#0.00")
                .Row = introw
                .Col = COLSec_Rate
                .Text = Val(Rate)

                .Row = introw
                .Col = COLSec_Qty
                .Text = Val(Qty)

            ' When the secondary side is edited, the conversion runs the other way, so factor 12
            ' with secondary rate 10 and qty 24 gives primary 120.00 and 2.00.
            ElseIf .ActiveCol = COLSec_Qty Or .ActiveCol = COLSec_Rate Then
                .Row = introw
                .Col = COLSec_Rate
                SecRate = Val(.Text)
                .Row = introw
                .Col = COLSec_Qty
                SecQty = Val(.Text)

                .Row = introw
                .Col = COLItemCode
                ConFact = Val(.CellTag)

                Rate = Format(Val(SecRate * ConFact), "#0.00")
                Qty = Format(Val(SecQty / ConFact), "#0.00")

                .Row = introw
                .Col = COLPri_Rate
                .Text = Val(Rate)

                .Row = introw
                .Col = COLPri_Qty
                .Text = Val(Qty)

            Else
                ' For any other column, the actual rate and quantity columns are the source, and
                ' only the secondary pair is refreshed.
                .Row = introw
                .Col = COLAct_Rate
                PriRate = Val(.Text)
                .Row = introw
                .Col = COLAct_Qty
                PriQty = Val(.Text)

                .Row = introw
                .Col = COLAct_Unit
                ActUnit = Val(.CellTag)

                .Row = introw
                .Col = COLSec_Unit
                SecUnit = Val(.CellTag)

                .Row = introw
                .Col = COLItemCode
                ConFact = Val(.CellTag)

                ' The unit ids are kept in the CellTags. When the actual unit is the secondary unit,
                ' the actual rate and quantity are the secondary ones; otherwise they are converted
                ' as in the primary branch, the rate divided by the factor and the quantity multiplied.
                If ActUnit = SecUnit Then
                    Rate = PriRate
                    Qty = PriQty
                Else
                    Rate = Format(Val((PriRate / ConFact)), "#0.00")
                    Qty = Format(Val(PriQty * ConFact), "#0.00")
                End If
                .Row = introw
                .Col = COLSec_Rate
                .Text = Val(Rate)

                .Row = introw
                .Col = COLSec_Qty
                .Text = Val(Qty)
            End If
        End With
    End Sub
    ''' <summary>
    ''' The branch lookup needs a customer first; with none, it warns, returns focus to the name box
    ''' if it is enabled, and stops without searching.
    ''' </summary>
    Private Sub Branch_Help()
        Dim Strsql As String = ""
        Dim objBranch As New clsGblSearch
        Dim selBranch As New clsGblSearch.ELMEVEX_BranchType
        Try
            If Val(TextBoxCustomerCode.Tag) <> 0 Then
                Strsql = " And TBM.Customer_Id = " & Val(TextBoxCustomerCode.Tag)
            Else
                MsgBox("Please Select Ledger", MsgBoxStyle.Critical, Me.Text)
                If TextBoxName.Enabled Then TextBoxName.Focus()
                Exit Sub
            End If
            ' The typed branch text seeds the search, and the customer clause limits the results
            ' to that customer's branches.
            selBranch = objBranch.ELMEVEX_BranchHelp(Trim(TextBoxBranch.Text), Strsql)
            ' Only a confirmed selection overwrites the fields; the branch id goes to
            ' TextBoxBranch.Tag and the state code to txtContactNo.Tag.
            If selBranch.Ret Then
                TextBoxBranch.Tag = Val(selBranch.Branch_Id)
                TextBoxBranch.Text = Trim(selBranch.Branch_Name)
                txtContactPerson.Text = Trim(selBranch.Contact_Person)
                txtContactNo.Text = Trim(selBranch.Phone)
                txtContactNo.Tag = Trim(selBranch.StateCode)
                txtboxdistance.Text = Val(selBranch.Distance)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
    ''' <summary>
    ''' Builds a SQL filter for open, approved orders whose ordered quantity exceeds the delivered
    ''' quantity, matching company, branch, the optional customer and the Local or Export choice,
    ''' then offers them for multi-selection.
    ''' </summary>
    Private Sub OrderNo_Help_Grid()
        Dim StrFilter As String = ""
        Dim Outorderid As String = ""
        Dim Strorder As String = ""
        Dim ds As DataSet
        Dim objBrandHelp As New clsGblSearch
        Dim selGrp As New clsGblSearch.ELMEVEX_OrderTypeMulti
        Try
            StrFilter = StrFilter + " And PH.Company_Id =" & Val(gblCompDet.CompanyId)
            StrFilter = StrFilter & " and PH.CBranch_Id = " & Val(gblBranchId)
            If Val(TextBoxCustomerCode.Tag) > 0 Then
                StrFilter = StrFilter + " And PH.Customer_Id = " & Val(TextBoxCustomerCode.Tag)
            End If
            StrFilter += " and PH.Closed='N' and PriOrder_Quantity>Update_DC_Qty"
            StrFilter = StrFilter & " and PH.APPROVED='Y' "
            If RbtLocal.Checked = True Then
                StrFilter = StrFilter & " and So_TransType = 'Local'"
            Else
                StrFilter = StrFilter & " and So_TransType = 'Export'"
            End If
            With GridDetails
                Dim lint As Integer
                ' Order-detail ids of lines already in the grid sit in the actual quantity
                ' column's CellTags; they are gathered into a comma list so that, in New or Edit
                ' mode, those lines are not offered again.
                For lint = 1 To .MaxRows
                    .Row = lint
                    .Col = COLAct_Qty
                    If Val(.CellTag) <> 0 Then
                        Strorder = Strorder & Val(.CellTag) & ","
                    End If
                Next
                StrFilter = StrFilter + " And update_sales_bill_qty = 0"
                If Optype = "New" Or Optype = "Edit" Then
                    If Len(Trim(Strorder)) > 0 Then
                        ' The trailing comma is removed before the list goes into the NOT IN
                        ' clause; an empty list adds no clause.
                        Strorder = Strings.Left(Strorder, Strorder.Length - 1)
                        StrFilter = StrFilter + " And PD.Order_Dtl_ID Not in (" & Strorder & ")"
                    End If
                End If
            End With
            ' Orders used by sales bills with no delivery challan detail, for this company and
            ' customer, are found and excluded; a missing result or no tables leaves the filter
            ' unchanged.
            ds = ExecuateQuery("select distinct D.Order_ID from elmevex_Sales_Bill_Header H,elmevex_Sales_Bill_Detail D where H.Sales_Bill_Id=D.Sales_Bill_Id and Delivery_Chellan_Detail_Id=0 " & _
            " and Company_Id=" & Val(gblCompId) & "  and Customer_Id= " & Val(TextBoxName.Tag))
            If ds Is Nothing Then
            ElseIf ds.Tables.Count = 0 Then

            Else
                Dim iOrderidRowIndex As Integer
                For iOrderidRowIndex = 0 To ds.Tables(0).Rows.Count - 1
                    If ds.Tables(0).Rows(iOrderidRowIndex).Item("Order_ID") <> 0 Then
                        Outorderid = Outorderid + ds.Tables(0).Rows(iOrderidRowIndex).Item("Order_ID") + ","
                    End If
                Next
                If Outorderid <> "" Then
                    Outorderid = Strings.Left(Outorderid, Outorderid.Length - 1)
                    StrFilter = StrFilter & " and PH.Order_Id not in (" & Outorderid & ")"
                End If
            End If
            GridDetails.Col = COLSalesOrder
            GridDetails.Row = GridDetails.ActiveRow
            ' The active row's sales order cell text seeds the multi-select search.
            selGrp = objBrandHelp.ELMEVEX_DC_Order_NoHelp_Multi(Trim(GridDetails.Text), StrFilter)
            If selGrp.Ret = True Then
                GridDetails.Col = COLSalesOrder
                GridDetails.Row = GridDetails.ActiveRow
                Dim OrderId As String = ""
                Dim roundoffamt As Double
                ' The round-off amounts of the chosen orders are summed with their signs, any sign
                ' other than "+" counting as minus, e.g. +0.30 and -0.50 give -0.20.
                For IntIndex As Integer = 0 To selGrp.Order_Id.Length - 1
                    OrderId = OrderId & selGrp.Order_Id(IntIndex) & ","
                    If Trim(selGrp.roundoff(IntIndex)) = "+" Then
                        roundoffamt = roundoffamt + Val(selGrp.roundOffAmt(IntIndex))
                    Else
                        roundoffamt = roundoffamt - Val(selGrp.roundOffAmt(IntIndex))
                    End If

                Next
                'Round OFF Bind
                If OrderId.Length <> 0 Then
                    OrderId = Strings.Left(OrderId, OrderId.Length - 1)
                    ' All chosen orders are loaded into the grid in one Retrive_Edit call through
                    ' an IN filter.
                    Retrive_Edit("  PH.Order_Id in(" & OrderId & ")")
                    ' The box shows the magnitude and the combo shows the sign: a positive total
                    ' selects index 0, and zero or negative selects index 1, so -0.20 shows 0.2
                    ' with index 1.
                    txtRoundOff.Text = System.Math.Abs(roundoffamt)
                    If roundoffamt > 0 Then
                        cmbRoundOff.SelectedIndex = 0
                    Else
                        cmbRoundOff.SelectedIndex = 1
                    End If
                End If

                With GridDetails
                    Dim strOrderid As String = ""
                    Dim tempOrderid As String = ""
                    Dim intRowcount As Integer = 0
                    ' After loading, distinct order ids are collected from the sales order
                    ' CellTags; matching ",id," against the list with a leading comma keeps 5 from
                    ' matching inside 15, e.g. ",15," does not contain ",5,".
                    For i As Integer = 1 To GridDetails.MaxRows
                        .Row = i
                        .Col = COLSalesOrder
                        If Val(.CellTag) <> 0 Then
                            If ("," & strOrderid).Contains("," & Val(.CellTag) & ",") = True Then

                            Else
                                strOrderid = strOrderid & Val(.CellTag) & ","
                            End If

                        End If
                    Next
                    If strOrderid.Length <> 0 Then
                        strOrderid = Strings.Left(strOrderid, strOrderid.Length - 1)
                        ' getId receives the comma-separated distinct order ids, or a single id
                        ' when only one order is in the grid.
                        getId = strOrderid
                        If (strOrderid.Contains(",") = False) Then

                        Else

                        End If

                    End If
                End With

            End If
        Catch ex As Exception
            ' Any failure in building the filter, querying or loading is reported as a warning
            ' instead of propagating.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub
End Class
End Namespace
