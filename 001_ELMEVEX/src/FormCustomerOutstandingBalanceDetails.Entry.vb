' Shows one customer's unpaid sales bills for the login's company, with grid rows and three
' totals. Load fixes the company and reads the NegativeDelaydaysreq parameter, which decides how
' OutstandingBills shows day counts. Picking a customer through the help stores its id in the
' box's Tag. It then calls OutstandingBills, which runs USP_Sales_Outstanding_Receipt_Report and
' refills the grid and totals each time.
Namespace ELMEVEX
Partial Public Class FormCustomerOutstandingBalanceDetails
    Inherits System.Windows.Forms.Form

    ''' <summary>The screen opens for the company of the login with no customer and an empty grid.</summary>
    Private Sub FormCustomerOutstandingBalanceDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' "Y" lets negative day counts show; any other value shows them as 0.
        NegativeDelaydaysreq = UCase(gblParameterValue("NegativeDelaydaysreq", gblCompDet.CompanyId, gblBranchId))
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        ' The company id stays in the Tag and is read through Val by the help filter and the
        ' report.
        TextBoxCompany.Tag = Val(gblCompDet.CompanyId)
        GridDetails.MaxRows = 0
    End Sub

    ''' <summary>F2 / Enter picks the customer (Sundry Debtors of the company) and lists its bills still owed.</summary>
    Private Sub TextBoxNameCustomername_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxNameCustomername.KeyDown
        If e.KeyCode <> Keys.F2 And e.KeyCode <> Keys.Enter Then Exit Sub
        ' Only active Sundry Debtors of this company, or common ones, are offered. The customer's
        ' credit days are copied to their box.
        Dim Help As clsGblSearch.ELMEVEX_CustomerType = New clsGblSearch().ELMEVEX_CustomerHelp(Trim(TextBoxNameCustomername.Text), " and tc.Active = 'Y' and (Company_Id =" & Val(TextBoxCompany.Tag) & " or Common=1) and GroupName = 'Sundry Debtors'", "")
        If Help.Ret = False Then Exit Sub
        TextBoxNameCustomername.Text = Trim(Help.Customer_Name)
        TextBoxNameCustomername.Tag = Val(Help.Customer_Id)
        TextBoxCusCreditDays.Text = Help.Exceed_Days
        OutstandingBills()
    End Sub

    ''' <summary>
    ''' The customer's sales bills still owed (USP_Sales_Outstanding_Receipt_Report), oldest first: amount, received
    ''' (credit notes included), balance, days past the credit days and since the bill; the totals below.
    ''' </summary>
    Private Sub OutstandingBills()
        ' The procedure takes its filter and ordering as one text condition. The customer id goes
        ' in through Val, so only a number is written into it.
        Dim Cond As New WovenServ.SqlParameter With {.ParameterName = "@StrCond", .DbType = WovenServ.DbType.String,
            .Value = " and SBH.Customer_Id = " & Val(TextBoxNameCustomername.Tag) & " order by SBH.Sales_Bill_Date, SBH.Sales_Bill_No"}
        Dim Company As New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxCompany.Tag)}
        Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Sales_Outstanding_Receipt_Report", New WovenServ.SqlParameter() {Cond, Company}).OuterXml)
        ' Grid and totals are cleared first, so an empty reply leaves nothing from the previous
        ' customer.
        GridDetails.MaxRows = 0
        TextBoxtotal.Text = "" : TextBoxPaidAmt.Text = "" : TextBoxBal.Text = ""
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            MsgBox("Records Not Found")
            Exit Sub
        End If
        Dim Total, Paid, Bal As Double
        With GridDetails
            .MaxRows = Ds.Tables(0).Rows.Count
            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                Dim R As DataRow = Ds.Tables(0).Rows(i)
                ' Received counts credit notes as paid: 600 received plus 100 in credit notes
                ' shows 700.
                Dim Received As Double = Val(R("Update_Received_Amount")) + Val(R("Update_Credit_Note_Amount"))
                .Row = i + 1
                .Col = COLCustomer : .Text = Trim(R("Customer_Name")) : .CellTag = Val(R("Customer_Id"))
                .Col = COLBranch : .Text = Trim(R("Branch_Name"))
                .Col = ColMobile : .Text = Trim(R("MobileNo")) & ", " & Trim(R("phone"))
                .Col = COLBillNo : .Text = Trim(R("Sales_Bill_No")) : .CellTag = Val(R("Sales_Bill_Id"))
                .Col = COLBillDate : .Text = Trim(R("Sales_Bill_Date"))
                .Col = COLTotAmt : .Text = Format(Val(R("Net_Amount")), "#0.00")
                .Col = COLPaidAmt : .Text = Format(Received, "#0.00")
                .Col = COLBal : .Text = Format(Val(R("Balance")), "#0.00")
                ' Unless the parameter is "Y", a zero or negative count shows 0. For example, -5
                ' days shows 0, but shows -5 with "Y".
                .Col = COLCreditExceededDays : .Text = IIf(NegativeDelaydaysreq = "Y" Or Val(R("CreditExceedDays")) > 0, Val(R("CreditExceedDays")), 0)
                .Col = COLDelayDays : .Text = IIf(NegativeDelaydaysreq = "Y" Or Val(R("DelayDays")) > 0, Val(R("DelayDays")), 0)
                .Col = COLPono : .Text = Trim(R("Order_Reference_No"))
                ' The balance total sums the procedure's Balance column; it is not worked out as
                ' total minus paid.
                Total += Val(R("Net_Amount")) : Paid += Received : Bal += Val(R("Balance"))
            Next
        End With
        TextBoxtotal.Text = Format(Total, "#0.00")
        TextBoxPaidAmt.Text = Format(Paid, "#0.00")
        TextBoxBal.Text = Format(Bal, "#0.00")
    End Sub

End Class
End Namespace
