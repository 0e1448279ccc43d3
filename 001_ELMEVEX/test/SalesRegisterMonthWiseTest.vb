' Month Wise Sales Register and its twin without the receipts (FormSalesRegisterMonthWise and _WithoutReceipt), each
' opened from its menu item: printed for the test's own customer over the current fiscal year, from a bill of 236 and a
' receipt of 100 made today; another fiscal year finds nothing; a cleared company is refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesRegisterMonthWiseTest

    ''' <summary>
    ''' A customer "PL Customer N" under Sundry Debtors, an item PLIN of 2 x 100 on a bill today (cost 2 x 80, net 236),
    ''' and a receipt of 100 today set against it; returns the bill's id.
    ''' </summary>
    Friend Shared Function Documents(ByVal N As String) As String
        Dim NextId = Function(Table As String, Key As String) "(select isnull(max(" & Key & "),0)+1 from " & Table & ")"
        Dim Cust = Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Common,Group_Id) select " & NextId("ELMEVEX_CUSTOMER_MST", "Customer_Id") &
             ",'PL Customer " & N & "',1,'Y',0,Group_Id from ELMEVEX_ACCGROUP_MST where GroupName='Sundry Debtors' returning Customer_Id")
        Dim Uom = Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & NextId("ELMEVEX_UOM_MST", "UOM_Id") & ",'Nos" & N & "') returning UOM_Id")
        Dim Item = Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,ItemCode,Product_Details_Description,UOM_Id,Active) values (" & NextId("ELMEVEX_Product_Details_Mst", "Product_Details_Id") &
             ",'PLI" & N & "','PL Item " & N & "'," & Uom & ",'Y') returning Product_Details_Id")
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Company_Id,CBranch_Id,Customer_Id,Total_Amount,VAT_Amount,SGSTAmt,Net_Amount) values (" &
             NextId("ELMEVEX_Sales_Bill_Header", "Sales_Bill_Id") & ",0,current_date,'R',1,1," & Cust & ",200,18,18,236) returning Sales_Bill_Id")
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,UOM_Id,Quantity,Act_Rate,Amount,Purchase_Rate) values (" &
             NextId("ELMEVEX_Sales_Bill_Detail", "Sales_Bill_Detail_Id") & "," & Bill & "," & Item & "," & Uom & ",2,100,200,80) returning 1")
        Dim Receipt = Rows("insert into ELMEVEX_PAYMENT_RECEIPT_HEADER (Payment_Receipt_Id,Payment_Receipt_Date,Company_Id,Payment_Receipt_Amount) values (" &
             NextId("ELMEVEX_PAYMENT_RECEIPT_HEADER", "Payment_Receipt_Id") & ",current_date,1,100) returning Payment_Receipt_Id")
        Rows("insert into ELMEVEX_Payment_Receipt_Detail (Payment_Receipt_Id,LedgerId,Sales_Bill_Id,Bill_Amount_Paid) values (" & Receipt & "," & Cust & "," & Bill & ",100) returning 1")
        Return Bill
    End Function

    ''' <summary>The month's column name in the registers (April ... March) for today.</summary>
    Friend Shared ReadOnly Property ThisMonth As String
        Get
            Return {"Jan", "Feb", "March", "April", "May", "June", "July", "Augest", "Sept", "Oct", "Nov", "Dec"}(Today.Month - 1)
        End Get
    End Property

    ''' <summary>
    ''' Opens the menu item's screen of exactly this type, with the customer (or item) of N entered as its help leaves it:
    ''' the name in the box, the id in its Tag (ELMEVEX_CustomerHelp reads every column of the customer's row, which the
    ''' test's bare row lacks).
    ''' </summary>
    Friend Shared Function Open(Of T As Form)(ByVal Item As MenuItem, ByVal N As String, Optional ByVal Box As String = "TextBoxCustomer", Optional ByVal Name As String = "PL Customer ") As T
        Answering(AddressOf Item.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of T).Last(Function(f) f.GetType() Is GetType(T))
        Dim Picked = Form.Controls.Find(Box, True).First()
        Picked.Text = Name & N
        Picked.Tag = Val(If(Box = "TextBoxItem", Rows("select Product_Details_Id from ELMEVEX_Product_Details_Mst where ItemCode='PLI" & N & "'"),
                            Rows("select Customer_Id from ELMEVEX_CUSTOMER_MST where Customer_Name='PL Customer " & N & "'")))
        Return Form
    End Function

    Friend Shared Sub Press(ByVal Form As Form, ByVal Button As String)
        Answering(Sub() CType(Form.Controls.Find(Button, True).First(), Button).PerformClick())
    End Sub

    ''' <summary>The rows of the viewer's data source (the first when no name is given): these columns joined by ",", rows by ";".</summary>
    Friend Shared Function Printed(ByVal Source As String, ByVal ParamArray Columns As String()) As String
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table As DataTable = If(Source = "", Viewer.ReportViewer1.LocalReport.DataSources.First(),
                                    Viewer.ReportViewer1.LocalReport.DataSources.First(Function(d) d.Name = Source)).Value
        Return String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) CStr(r(c))))))
    End Function

    Friend Shared Sub CloseViewer()
        Application.OpenForms.OfType(Of frmRDLCReportViewer).Single().Dispose()
    End Sub

    <Test>
    Public Sub SalesAndReceiptsOfTheFiscalYearByMonth()
        ClientSession.InMessageLoop(AddressOf RegisterJob)
    End Sub

    Private Shared Sub RegisterJob()
        Dim N = CStr(Now.Ticks)
        Documents(N)
        LogIn()
        Dim Form = Open(Of FormSalesRegisterMonthWise)(frmLogin.FMain.MenuItemMonthWiseSalesRegister, N)
        Press(Form, "ButtonShowReport")
        Assert.That(Messages, [Is].Empty)
        Assert.That(Printed("", "Customer_Name", "Vouchertype", ThisMonth, "Total"),
                    [Is].EqualTo("PL Customer " & N & ",Sales,236.0000,236.0000;PL Customer " & N & ",Receipt,100.0000,100.0000"), "the bill and the receipt in this month")
        Assert.That(Printed("MonthWise_SalesRegister_Usp_Monthwise_SalesRegister_Receipt_Total", ThisMonth) & "," &
                    Printed("MonthWise_SalesRegister_Usp_MonthWise_SalesRegister_Sales_total", "Total"), [Is].EqualTo("100.0000,236.0000"), "the totals")
        CloseViewer()
        Dim Year = CType(Form.Controls.Find("CmbFiscalYear", True).First(), ComboBox)
        Year.SelectedIndex = 0
        Press(Form, "ButtonShowReport")
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "nothing ten fiscal years ago")
        Form.Controls.Find("TextBoxCompany", True).First().Text = ""
        Press(Form, "ButtonShowReport")
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"))
        Form.Dispose()

        Dim Without = Open(Of FormSalesRegisterMonthWise_WithoutReceipt)(frmLogin.FMain.MenuItemMonthWiseSalesRegisterWithoutReceipt, N)
        Press(Without, "ButtonShowReport")
        Assert.That(Printed("MonthWiseSalesRegisterWithoutReceipt_Usp_MonthWise_salesReg_WithoutReceipt", "Customer_Name", ThisMonth, "Total"),
                    [Is].EqualTo("PL Customer " & N & ",236.0000,236.0000"), "the sales alone")
        CloseViewer()
        Without.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
