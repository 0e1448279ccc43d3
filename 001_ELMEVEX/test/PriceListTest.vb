' Report > Price List opens FrmPriceList (Tag PriceList): a category picked through its help, Show lists its active
' products with their unit, tax and rates (USP_Price_List); Print hands them to the viewer; a category with no active
' product shows "Records Not Found".
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PriceListTest

    <Test>
    Public Sub CategoryProductsListedAndPrinted()
        ClientSession.InMessageLoop(AddressOf PriceListJob)
    End Sub

    ''' <summary>A category of this name and, in it, a product per (description, sales rate, active) given.</summary>
    Private Shared Sub Category(ByVal Name As String, ByVal ParamArray Items() As String)
        ' Category_Code takes the same value as the new id.
        Rows("insert into ELMEVEX_PRODUCT_CATEGORY_MST (Category_Id,Category_Code,Category_Description,CHSNCode,Active,Tax_Id,VAT_Percentage,ApplicableForAll)" &
             " select isnull(max(Category_Id),0)+1,isnull(max(Category_Id),0)+1,'" & Name & "','',  'Y',0,0,'N' from ELMEVEX_PRODUCT_CATEGORY_MST returning Category_Id")
        For Each Item In Items
            ' Each item is "description,sales rate,active". The description also serves as the
            ' item code. The purchase rate is fixed at 80 and the MRP at 120.
            Dim p = Item.Split(","c)
            ' The category is found by its description, so the names made unique by Ticks keep the
            ' product from landing in another category.
            Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,ItemCode,Product_Details_Description,Category_Id,Purchase_Rate,Sales_Rate,MRP_Rate,Active)" &
                 " select (select isnull(max(Product_Details_Id),0)+1 from ELMEVEX_Product_Details_MST),'" & p(0) & "','" & p(0) & "',Category_Id,80," & p(1) & ",120,'" & p(2) &
                 "' from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Description='" & Name & "' returning Product_Details_Id")
        Next
    End Sub

    Private Shared Sub PriceListJob()
        LogIn()
        Dim N = CStr(Now.Ticks)
        ' PLX is inactive and must not be listed. PLA is added after PLB, yet it must come first,
        ' because the list is in description order.
        Category("PL Cat " & N, "PLB " & N & ",150,Y", "PLA " & N & ",99.5,Y", "PLX " & N & ",70,N")
        Category("PL Empty " & N, "PLZ " & N & ",10,N")
        frmLogin.FMain.MenuPriceList.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmPriceList).Single()
        Assert.That(Form.Tag, [Is].EqualTo("PriceList"))
        ReceiptTest.EnterLedger(Form.TextBoxCategory, "PL Cat " & N)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        ' Each row gives code, description, category, two blank cells, then purchase, sales and
        ' MRP rates, for example 80.00, 99.50 and 120.00 for PLA.
        Assert.That(LedgerReportTest.Shown(Form.GrdDtls), [Is].EqualTo("PLA " & N & ",PLA " & N & ",PL Cat " & N & ",,,80.00,99.50,120.00;" &
                                                                       "PLB " & N & ",PLB " & N & ",PL Cat " & N & ",,,80.00,150.00,120.00"), "the active products, by description")
        Form.ButtonPrint.PerformClick()
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Assert.That(Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Count, [Is].EqualTo(2), "printed")
        Viewer.Dispose()
        ReceiptTest.EnterLedger(Form.TextBoxCategory, "PL Empty " & N)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "only an inactive product")
        ' When nothing is found, the grid is left with no data source.
        Assert.That(Form.GrdDtls.DataSource, [Is].Null)
        Form.Dispose()
        ' "_" matches one character, so this removes PLA, PLB, PLX and PLZ of this run.
        Rows("delete from ELMEVEX_Product_Details_MST where ItemCode like 'PL_ " & N & "' returning Product_Details_Id")
        ' "%" matches both "Cat" and "Empty", so both categories of this run go.
        Rows("delete from ELMEVEX_PRODUCT_CATEGORY_MST where Category_Description like 'PL % " & N & "' returning Category_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
