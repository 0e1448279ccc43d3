' A dashboard form that fills its labels with sales, invoice, purchase order, outstanding-balance
' and payment totals for one company. Load and the Refresh button run the same six loader methods
' in the same order. Each loader builds a SQL string, sends it through
' WovenServ.WovenService.ExecuteQuery, turns the returned XML into a DataSet with GetDataSet, and
' reads the first row into labels. All loaders except GetOutstandingDetails filter by the
' DtpFromDate to DtpToDate range, and every query filters by gblCompDet.CompanyId. GetSalesStatus
' copies a label that GetDetails fills, so GetDetails must run first.
Namespace ELMEVEX
Public Class FrmDashboard

    ''' <summary>
    ''' Clicking this picture box closes the dashboard form.
    ''' </summary>
    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sets up the user name and the default date range, then runs the six loaders in the same
    ''' order BtnRefresh_Click uses.
    ''' </summary>
    Private Sub FrmDashboard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblName.Text = Trim(gblUserName)
        ' The value from DateTime.Now is replaced on the next line, so only the first-of-month
        ' date reaches the picker.
        Dim sDate As Date = DateTime.Now
        ' Builds midnight on day 1 of the current month, so the default range starts at the month
        ' start: on 17 March it becomes 1 March. DtpToDate is not set here and keeps whatever
        ' value it already has.
        sDate = New Date(DateTime.Now.Year, DateTime.Now.Month, 1)
        DtpFromDate.Value = sDate
        ' GetDetails must come before GetSalesStatus, because GetSalesStatus copies
        ' LabelSOCount.Text, which only GetDetails writes.
        GetDetails()
        GetSalesStatus()
        GetSalesInvoiceDetails()
        GetPODetails()
        GetOutstandingDetails()
        GetPaymentReceiptDetails()
    End Sub
    ''' <summary>
    ''' Receives a panel and its caption label. The shown callers pass PanelTransaction with
    ''' labelTransaction, or PanelMaster with labelSupplier.
    ''' </summary>
    Private Sub MouseOn(ByVal Name As Panel, ByVal Lbl As Label)
    End Sub
    ''' <summary>
    ''' Same pairs as MouseOn plus a colour. Callers pass Color.DarkOliveGreen for the transaction
    ''' pair and Color.Sienna for the master pair.
    ''' </summary>
    Private Sub MouseOff(ByVal Name As Panel, ByVal Lbl As Label, ByVal ColorName As Color)
    End Sub
#Region "Production Master Summary"
    Private Sub PanelMRP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelMRP.MouseHover

    End Sub

    Private Sub PanelMRP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelMRP.MouseLeave

    End Sub
    Private Sub labelMRP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labelMRP.MouseHover

    End Sub

    Private Sub labelMRP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labelMRP.MouseLeave

    End Sub
    Private Sub panel17_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel17.MouseHover

    End Sub

    Private Sub panel17_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel17.MouseLeave

    End Sub

#End Region

#Region "Transaction Summary"

    Private Sub PanelTransaction_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelTransaction.MouseHover

    End Sub

    Private Sub PanelTransaction_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelTransaction.MouseLeave

    End Sub

    Private Sub labelTransaction_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labelTransaction.MouseHover
        MouseOn(PanelTransaction, labelTransaction)
    End Sub

    Private Sub labelTransaction_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labelTransaction.MouseLeave

    End Sub

    Private Sub panel10_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel10.MouseHover
        MouseOn(PanelTransaction, labelTransaction)
    End Sub

    Private Sub panel10_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel10.MouseLeave

    End Sub

#End Region

#Region "Master Summary"
    Private Sub PanelMaster_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelMaster.MouseHover

    End Sub

    Private Sub PanelMaster_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelMaster.MouseLeave

    End Sub

    Private Sub labelSupplier_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles labelSupplier.MouseHover

    End Sub

    Private Sub labelSupplier_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles labelSupplier.MouseLeave

    End Sub

    Private Sub panel11_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel11.MouseHover

    End Sub

    Private Sub panel11_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel11.MouseLeave

    End Sub

#End Region

    Private Sub panel5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel5.MouseHover

    End Sub

    Private Sub panel5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel5.MouseLeave

    End Sub

    Private Sub label2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles label2.MouseHover

    End Sub

    Private Sub label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles label2.MouseLeave

    End Sub

    Private Sub panel12_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel12.MouseHover

    End Sub

    Private Sub panel12_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel12.MouseLeave

    End Sub

    ''' <summary>
    ''' The Handles clause, not the method name, decides the control: this handler fires for
    ''' LblPOOrdered.
    ''' </summary>
    Private Sub LblPendingMRP_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblPOOrdered.MouseHover

    End Sub

    Private Sub LblPendingMRP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblPOOrdered.MouseLeave

    End Sub

    Private Sub panel4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel4.MouseHover

    End Sub

    Private Sub panel4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel4.MouseLeave

    End Sub

    Private Sub label3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles label3.MouseHover

    End Sub

    Private Sub label3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles label3.MouseLeave

    End Sub

    Private Sub panel13_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel13.MouseHover

    End Sub

    Private Sub panel13_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel13.MouseLeave

    End Sub

    ''' <summary>
    ''' Wired to LblPendingSales despite the LblPendingPur name.
    ''' </summary>
    Private Sub LblPendingPur_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblPendingSales.MouseHover

    End Sub

    Private Sub LblPendingPur_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblPendingSales.MouseLeave

    End Sub

    Private Sub panel3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel3.MouseHover

    End Sub

    Private Sub panel3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel3.MouseLeave

    End Sub

    Private Sub label4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles label4.MouseHover

    End Sub

    Private Sub label4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles label4.MouseLeave

    End Sub

    Private Sub panel14_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel14.MouseLeave
    End Sub

    Private Sub panel14_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles panel14.MouseHover
    End Sub

    ''' <summary>
    ''' Wired to LblReceived despite the LblPendingPO name.
    ''' </summary>
    Private Sub LblPendingPO_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblReceived.MouseHover

    End Sub

    Private Sub LblPendingPO_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblReceived.MouseLeave

    End Sub

    Private Sub LabelSOCount_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSOCount.MouseHover

    End Sub

    Private Sub LabelSOCount_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSOCount.MouseLeave

    End Sub

    Private Sub LabelSOAmount_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSOAmount.MouseHover

    End Sub

    Private Sub LabelSOAmount_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSOAmount.MouseLeave

    End Sub
    ''' <summary>
    ''' Counts sales orders dated within the picker range and totals their Net_Amount, writing both
    ''' into LabelSOCount and LabelSOAmount.
    ''' </summary>
    Private Sub GetDetails()
        Dim sSql, sResult As String
        Dim clsFinance As New WovenServ.WovenService
        Dim dsTemp As New DataSet
        Try
            ' Style 112 renders Order_Date as yyyymmdd text and drops the time, so BETWEEN
            ' compares strings. DtToYMD must return the same format for the range to work. Whole
            ' days are inclusive: an order at 18:30 on the To date is counted. An aggregate with
            ' no GROUP BY returns one row even when nothing matches, giving count 0, and isnull
            ' turns the null sum into 0.
            sSql = " select count(*)as OrderCount," & _
                   "Convert(numeric(18,0),isnull(sum(Net_Amount),0))as Amount " & _
                   "from ELMEVEX_SalesOrder_Hdr  where " & _
                   "Convert(varchar(20),Order_Date,112) between '" & DtToYMD(DtpFromDate.Value) & "' and '" & DtToYMD(DtpToDate.Value) & "' " & _
                   "and Company_Id=" & Val(gblCompDet.CompanyId)
            ' OuterXml turns the service's XML result into a string, and GetDataSet parses that
            ' string back into tables.
            sResult = clsFinance.ExecuteQuery(Trim(sSql)).OuterXml
            dsTemp = GetDataSet(sResult, "")
            ' Cleared only after the query has returned. If ExecuteQuery or GetDataSet throws,
            ' control jumps to the Catch and these labels keep their earlier text.
            LabelSOCount.Text = ""
            LabelSOAmount.Text = ""

            ' Each of the three nested checks guards the next: a missing DataSet, no table, or no
            ' row leaves the labels blank instead of raising an index error.
            If Not (dsTemp Is Nothing) Then
                If dsTemp.Tables.Count > 0 Then
                    If dsTemp.Tables(0).Rows.Count > 0 Then
                        LabelSOCount.Text = "Total Received : " & dsTemp.Tables(0).Rows(0).Item("OrderCount")
                        LabelSOAmount.Text = "Total Value : " & dsTemp.Tables(0).Rows(0).Item("Amount")

                    End If
                End If
            End If

        Catch ex As Exception
            ' Each loader has its own Try, so one failed query shows a message box titled with the
            ' form caption, and the remaining loaders still run.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Makes two counts of sales orders in the range. The first counts orders that have at least
    ''' one delivery challan detail line, and the second counts orders that have at least one sales
    ''' bill detail line. Both counts reuse one service instance.
    ''' </summary>
    Private Sub GetSalesStatus()
        Dim sSql, sResult As String
        Dim clsFinance As New WovenServ.WovenService
        Dim dsTemp As New DataSet
        Try
            ' The innermost subquery applies only the date filter, and the outer WHERE adds the
            ' company filter. An order with three challan lines is still counted once, because the
            ' outer query counts header rows whose Order_ID appears in the list.
            sSql = " select Count(Order_ID)as SalesOrder from ELMEVEX_SalesOrder_Hdr where Order_ID in( " & _
                    " select distinct order_ID from ELMEVEX_Delivery_Chellan_Detail where order_ID in( select Order_Id from ELMEVEX_SalesOrder_Hdr where Convert(varchar(20),Order_Date,112) between '" & DtToYMD(DtpFromDate.Value) & "' and '" & DtToYMD(DtpToDate.Value) & "')) " & _
                    "and Company_Id=" & Val(gblCompDet.CompanyId)
            sResult = clsFinance.ExecuteQuery(Trim(sSql)).OuterXml
            dsTemp = GetDataSet(sResult, "")
            LabelDC.Text = ""
            ' Shows the same text GetDetails put in LabelSOCount, so this line depends on the call
            ' order in Load and Refresh.
            LabelSODDC.Text = LabelSOCount.Text


            If Not (dsTemp Is Nothing) Then
                If dsTemp.Tables.Count > 0 Then
                    If dsTemp.Tables(0).Rows.Count > 0 Then
                        LabelDC.Text = "DC Raised : " & dsTemp.Tables(0).Rows(0).Item("SalesOrder")

                    End If
                End If
            End If
            dsTemp = New DataSet
            ' Same shape as the first query, but tests Order_ID against ELMEVEX_Sales_Bill_Detail,
            ' so an order counts here once any bill line refers to it.
            sSql = " select Count(Order_ID)as SalesOrder from ELMEVEX_SalesOrder_Hdr where Order_ID in( " & _
                    " select distinct order_ID from ELMEVEX_Sales_Bill_Detail where order_ID in( select Order_Id from ELMEVEX_SalesOrder_Hdr where Convert(varchar(20),Order_Date,112) between '" & DtToYMD(DtpFromDate.Value) & "' and '" & DtToYMD(DtpToDate.Value) & "')) " & _
                    "and Company_Id=" & Val(gblCompDet.CompanyId)
            sResult = clsFinance.ExecuteQuery(Trim(sSql)).OuterXml
            dsTemp = GetDataSet(sResult, "")
            LabelBill.Text = ""


            If Not (dsTemp Is Nothing) Then
                If dsTemp.Tables.Count > 0 Then
                    If dsTemp.Tables(0).Rows.Count > 0 Then
                        LabelBill.Text = "Bill Raised : " & dsTemp.Tables(0).Rows(0).Item("SalesOrder")

                    End If
                End If
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Same count-and-total pattern as GetDetails, applied to sales bill headers filtered on
    ''' Sales_Bill_Date. Results go to LabelSICount and LabelSIAmount.
    ''' </summary>
    Private Sub GetSalesInvoiceDetails()
        Dim sSql, sResult As String
        Dim clsFinance As New WovenServ.WovenService
        Dim dsTemp As New DataSet
        Try
            sSql = " select count(*)as OrderCount," & _
                   "Convert(numeric(18,0),isnull(sum(Net_Amount),0))as Amount " & _
                   "from ELMEVEX_Sales_Bill_Header  where " & _
                   "Convert(varchar(20),Sales_Bill_Date,112) between '" & DtToYMD(DtpFromDate.Value) & "' and '" & DtToYMD(DtpToDate.Value) & "' " & _
                   "and Company_Id=" & Val(gblCompDet.CompanyId)
            sResult = clsFinance.ExecuteQuery(Trim(sSql)).OuterXml
            dsTemp = GetDataSet(sResult, "")
            LabelSICount.Text = ""
            LabelSIAmount.Text = ""
            ' LabelProfit is cleared here along with the two invoice labels.
            LabelProfit.Text = ""

            If Not (dsTemp Is Nothing) Then
                If dsTemp.Tables.Count > 0 Then
                    If dsTemp.Tables(0).Rows.Count > 0 Then
                        LabelSICount.Text = "Invoice Raised : " & dsTemp.Tables(0).Rows(0).Item("OrderCount")
                        LabelSIAmount.Text = "Invoice Value : " & dsTemp.Tables(0).Rows(0).Item("Amount")

                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Count-and-total over purchase order headers filtered on PO_Date. Results go to LblPOOrdered
    ''' and LblPOValue.
    ''' </summary>
    Private Sub GetPODetails()
        Dim sSql, sResult As String
        Dim clsFinance As New WovenServ.WovenService
        Dim dsTemp As New DataSet
        Try
            sSql = " select count(*)as OrderCount," & _
                   "Convert(numeric(18,0),isnull(sum(Net_Amount),0))as Amount " & _
                   "from ELMEVEX_PO_Header  where " & _
                   "Convert(varchar(20),PO_Date,112) between '" & DtToYMD(DtpFromDate.Value) & "' and '" & DtToYMD(DtpToDate.Value) & "' " & _
                   "and Company_Id=" & Val(gblCompDet.CompanyId)
            sResult = clsFinance.ExecuteQuery(Trim(sSql)).OuterXml
            dsTemp = GetDataSet(sResult, "")
            LblPOOrdered.Text = ""
            LblPOValue.Text = ""

            If Not (dsTemp Is Nothing) Then
                If dsTemp.Tables.Count > 0 Then
                    If dsTemp.Tables(0).Rows.Count > 0 Then
                        LblPOOrdered.Text = "PO Raised : " & dsTemp.Tables(0).Rows(0).Item("OrderCount")
                        LblPOValue.Text = "PO Value : " & dsTemp.Tables(0).Rows(0).Item("Amount")
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Computes the open receivable and payable balances across all of the company's bills. Neither
    ''' query applies the date range, so changing the pickers does not change these two labels.
    ''' </summary>
    Private Sub GetOutstandingDetails()
        Dim sSql, sResult As String
        Dim clsFinance As New WovenServ.WovenService
        Dim dsTemp As New DataSet
        Try

            ' Sums each bill's Net_Amount minus Update_Received_Amount. For example, bills of 1000
            ' with 400 received and 500 with 500 received give 600 + 0 = 600. A row where either
            ' column is null yields a null difference, which SUM skips. With no rows the sum is
            ' null and isnull returns 0.
            sSql = " select isnull(Convert(Numeric(18,0),sum(Net_Amount-Update_Received_Amount)),0) as Balance from ELMEVEX_Sales_Bill_Header  where " & _
                "Company_Id=" & Val(gblCompDet.CompanyId)
            sResult = clsFinance.ExecuteQuery(Trim(sSql)).OuterXml
            dsTemp = GetDataSet(sResult, "")
            LblPendingSales.Text = ""

            If Not (dsTemp Is Nothing) Then
                If dsTemp.Tables.Count > 0 Then
                    If dsTemp.Tables(0).Rows.Count > 0 Then
                        LblPendingSales.Text = "Receivable : " & dsTemp.Tables(0).Rows(0).Item("Balance")

                    End If
                End If
            End If
            dsTemp = New DataSet
            ' Same calculation for purchase bills, using Update_Bill_Amount as the part already
            ' settled. The result is shown as Payable.
            sSql = " select isnull(Convert(numeric(18,0),sum(Net_Amount-Update_Bill_Amount)),0)as Balance from Elmevex_PurchaseBill_Hdr  " & _
                    "Where Company_Id=" & Val(gblCompDet.CompanyId)
            sResult = clsFinance.ExecuteQuery(Trim(sSql)).OuterXml
            dsTemp = GetDataSet(sResult, "")
            LblPendingPur.Text = ""

            If Not (dsTemp Is Nothing) Then
                If dsTemp.Tables.Count > 0 Then
                    If dsTemp.Tables(0).Rows.Count > 0 Then
                        LblPendingPur.Text = "Payable : " & dsTemp.Tables(0).Rows(0).Item("Balance")

                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub
    ''' <summary>
    ''' Totals receipts and bill payments in the date range with one query. The result row carries
    ''' Payment_Receipt_Amount and Bill_Payment_Amount side by side.
    ''' </summary>
    Private Sub GetPaymentReceiptDetails()
        Dim sSql, sResult As String
        Dim clsFinance As New WovenServ.WovenService
        Dim dsTemp As New DataSet
        Try
            ' Each inner SELECT yields one row and puts 0 in the other column, and the outer SUM
            ' folds the rows into one. Receipts of 5000 and payments of 3000 give rows (5000,0)
            ' and (0,3000), and those become (5000,3000). If both totals are 0, UNION merges the
            ' two identical (0,0) rows into one, and the result is still (0,0).
            sSql = " select isnull(Convert(numeric(18,0),sum(Payment_Receipt_Amount)),0)as Payment_Receipt_Amount,isnull(convert(Numeric(18,0),sum(Bill_Payment_Amount)),0)as Bill_Payment_Amount from( " & _
                    " select isnull(sum(Payment_Receipt_Amount),0)as Payment_Receipt_Amount,0 as Bill_Payment_Amount from ELMEVEX_Payment_Receipt_Header " & _
                    "where Convert(varchar(20),Payment_Receipt_Date,112) between '" & DtToYMD(DtpFromDate.Value) & "' and '" & DtToYMD(DtpToDate.Value) & "' and Company_Id=" & Val(gblCompDet.CompanyId) & " union " & _
                    " select 0 as Payment_Receipt_Amount,isnull(sum(Bill_Payment_Amount),0)as Bill_Payment_Amount from ELMEVEX_Bill_Payment_Header " & _
                    "where Convert(varchar(20),Bill_Payment_Date,112) between '" & DtToYMD(DtpFromDate.Value) & "' and '" & DtToYMD(DtpToDate.Value) & "' and Company_Id=" & Val(gblCompDet.CompanyId) & ")as D"
            sResult = clsFinance.ExecuteQuery(Trim(sSql)).OuterXml
            dsTemp = GetDataSet(sResult, "")
            LblPaid.Text = ""
            LblReceived.Text = ""

            If Not (dsTemp Is Nothing) Then
                If dsTemp.Tables.Count > 0 Then
                    If dsTemp.Tables(0).Rows.Count > 0 Then
                        ' Paid comes from bill payments and Received from payment receipts, so the
                        ' column names and labels are crossed only in wording, not in data.
                        LblPaid.Text = "Total Paid : " & dsTemp.Tables(0).Rows(0).Item("Bill_Payment_Amount")
                        LblReceived.Text = "Total Received : " & dsTemp.Tables(0).Rows(0).Item("Payment_Receipt_Amount")


                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Hovering over any of the transaction-area labels calls MouseOn or MouseOff with
    ''' PanelTransaction and labelTransaction.
    ''' </summary>
    Private Sub LabelDC_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDC.MouseHover
        MouseOn(PanelTransaction, labelTransaction)
    End Sub

    Private Sub LabelDC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelDC.MouseLeave
        MouseOff(PanelTransaction, labelTransaction, Color.DarkOliveGreen)
    End Sub

    Private Sub LabelBill_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBill.MouseHover
        MouseOn(PanelTransaction, labelTransaction)
    End Sub

    Private Sub LabelBill_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBill.MouseLeave
        MouseOff(PanelTransaction, labelTransaction, Color.DarkOliveGreen)
    End Sub

    Private Sub LabelSODDC_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSODDC.MouseHover
        MouseOn(PanelTransaction, labelTransaction)
    End Sub

    Private Sub LabelSODDC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSODDC.MouseLeave
        MouseOff(PanelTransaction, labelTransaction, Color.DarkOliveGreen)
    End Sub

    ''' <summary>
    ''' A single handler serves three controls through its Handles list, so each invoice label
    ''' reacts the same way on hover.
    ''' </summary>
    Private Sub LabelSICount_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSIAmount.MouseHover, LabelSICount.MouseHover, LabelProfit.MouseHover
        MouseOn(PanelMaster, labelSupplier)
    End Sub

    ''' <summary>
    ''' Leaving any of the three invoice labels passes Color.Sienna along with PanelMaster and
    ''' labelSupplier.
    ''' </summary>
    Private Sub LabelSICount_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelSIAmount.MouseLeave, LabelSICount.MouseLeave, LabelProfit.MouseLeave
        MouseOff(PanelMaster, labelSupplier, Color.Sienna)
    End Sub

    ''' <summary>
    ''' Re-runs every loader with the pickers' current values, in the same order as Load, which
    ''' keeps LabelSODDC in step with LabelSOCount.
    ''' </summary>
    Private Sub BtnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRefresh.Click
        GetDetails()
        GetSalesStatus()
        GetSalesInvoiceDetails()
        GetPODetails()
        GetOutstandingDetails()
        GetPaymentReceiptDetails()
    End Sub
End Class
End Namespace
