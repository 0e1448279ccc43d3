' The purchase invoice job: Purchase > Purchase Invoice opens FormPurchaseBillNew, which saves a bill through
' PurchaseBillSave into Elmevex_PurchaseBill_Hdr / _Dtl (its goods into the stock), finds it again through
' clsGblSearch.ELMEVEX_PurchaseBillNewHelp and prints it through USP_PurchaseBill_Retrive_Edit_GNL;
' Edit replaces its line, Delete removes it, with its stock.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class PurchaseBillTest

    ''' <summary>A key pressed on a control, as the user presses it (its KeyDown handlers run).</summary>
    Private Shared Sub Press(ByVal Target As Control, ByVal Key As Keys)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {New KeyEventArgs(Key)})
    End Sub

    ''' <summary>Text typed into a grid cell: the cell is made active, each character is keyed in, Enter ends it.</summary>
    Private Shared Sub TypeInto(ByVal Grid As Object, ByVal Col As Integer, ByVal Row As Integer, ByVal Text As String)
        Grid.SetActiveCell(Col, Row)
        For Each ch As Char In Text
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Grid, {New KeyPressEventArgs(ch)})
        Next
        Press(Grid, Keys.Enter)
    End Sub

    Private Shared Function Cell(ByVal Grid As Object, ByVal Col As Integer, ByVal Row As Integer) As String
        Grid.Col = Col : Grid.Row = Row
        Return Grid.Text
    End Function

    ''' <summary>The masters a bill needs, under names of this run: a supplier (Sundry Creditors) in the company's
    ''' state, CGST and SGST 9% and IGST 18% ledgers, a warehouse, a product bought at 80 with 18% tax; the base currency if none.</summary>
    Friend Shared Sub Masters(ByVal N As String)
        Dim Id = Function(Table As String, Key As String) Val(Rows("select isnull(max(" & Key & "),0)+1 from " & Table))
        ' The supplier (unless the supplier master made it) as the master leaves it: every text column at least "", in Sundry Creditors (group 23).
        Rows("insert into ELMEVEX_CUSTOMER_MST select (jsonb_populate_record(null::ELMEVEX_CUSTOMER_MST, (select jsonb_object_agg(column_name, case when data_type like 'timestamp%' then to_jsonb(now())" &
             " when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name='elmevex_customer_mst') || jsonb_build_object('customer_id'," &
             "(select coalesce(max(Customer_Id),0)+1 from ELMEVEX_CUSTOMER_MST),'customer_code','PBS" & N & "','customer_name','PB Supplier " & N & "','type','S','active','Y','common','0','company_id',1," &
             "'group_id',23,'statecode','33','stateid',5,'registertype','Regular','country','India'))).* where not exists (select 1 from ELMEVEX_CUSTOMER_MST where Customer_Name='PB Supplier " & N & "')")
        For Each Tax As String In {"CGST 9", "SGST 9", "IGST 18"}
            Rows("insert into ELMEVEX_CUSTOMER_MST (Customer_Id,Customer_Name,Company_Id,Active,Group_Id,TaxCat,TaxPer,Common) values (" &
                 Id("ELMEVEX_CUSTOMER_MST", "Customer_Id") & ",'" & Tax & "% " & N & "',1,'Y',23,'" & Tax.Split(" "c)(0) & "'," & Tax.Split(" "c)(1) & ",'0') returning Customer_Id")
        Next
        Rows("insert into ELMEVEX_COMPANY_WAREHOUSE (Warehouse_Id,Warehouse_Name,Company_Id,Active) values (" & Id("ELMEVEX_COMPANY_WAREHOUSE", "Warehouse_Id") & ",'PB Store " & N & "',1,'Y') returning Warehouse_Id")
        Dim Uom = Id("ELMEVEX_UOM_MST", "UOM_Id"), Tax18 = Id("ELMEVEX_TAX_MST", "Tax_Id")
        Rows("insert into ELMEVEX_UOM_MST (UOM_Id,UOM_Description) values (" & Uom & ",'Nos" & N & "') returning UOM_Id")
        Rows("insert into ELMEVEX_TAX_MST (Tax_Id,Tax_Description,Tax_Percentage) values (" & Tax18 & ",'GST 18 " & N & "',18) returning Tax_Id")
        Rows("insert into ELMEVEX_Product_Details_Mst (Product_Details_Id,Product_Details_Code,ItemCode,Product_Details_Description,UOM_Id,Snd_UOM,ConQty,Tax_Id,CGSTPer,SGSTPer,Sales_Rate,Purchase_Rate,MRP_Rate,Qty_On_Hand,Active,ServiceType,CheckBoxSerialNo) values (" &
             Id("ELMEVEX_Product_Details_Mst", "Product_Details_Id") & "," & Id("ELMEVEX_Product_Details_Mst", "Product_Details_Code") & ",'PBI" & N & "','PB Item " & N & "'," & Uom & "," & Uom & ",1," & Tax18 & ",9,9,100,80,120,0,'Y','N','N') returning Product_Details_Id")
        Rows("insert into CurrencyMaster (CurrencyId,CurrencyCode,Currency,Active,BaseCurrency,EXCHANGE_RATE) select isnull(max(CurrencyId),0)+1,'INR','Rupee',1,'Y',1 from CurrencyMaster" &
             " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
    End Sub

    ''' <summary>A bill of Qty x PB Item N (at 80, 18% tax) from PB Supplier N, the masters made first, saved through the
    ''' purchase invoice screen; returns its PurId.</summary>
    Friend Shared Function SavedBill(ByVal N As String, ByVal Qty As String) As String
        Masters(N)
        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        Find("txtLedgerName").Text = "PB Supplier " & N
        Answering(Sub() Press(Find("txtLedgerName"), Keys.Enter))
        Find("txtPINo").Text = "INV" & N
        Find("TxtWarehouse").Text = "PB Store " & N
        Answering(Sub() Press(Find("TxtWarehouse"), Keys.Enter))
        Grid.Col = 6 : Grid.Row = 1 : Grid.Text = "PB Item " & N
        Grid.SetActiveCell(6, 1)
        Answering(Sub() Press(Grid, Keys.Enter))
        Answering(Sub() TypeInto(Grid, 13, 1, Qty))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, Does.StartWith("Record Saved"))
        Form.Dispose()
        Return Rows("select H.PurId from Elmevex_PurchaseBill_Hdr H join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id where C.Customer_Name='PB Supplier " & N & "'")
    End Function

    <Test>
    Public Sub BillWithOneItemSavedFoundEditedPrintedAndDeleted()
        ClientSession.InMessageLoop(AddressOf BillJob)
    End Sub

    Private Shared Sub BillJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        LogIn()

        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")

        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo(Global_SelectSupplier_Message & ";"), "a bill without a supplier is refused")

        Find("txtLedgerName").Text = "PB Supplier " & N
        Answering(Sub() Press(Find("txtLedgerName"), Keys.Enter))
        Assert.That(Messages & Find("TextBoxSupplierCode").Text, [Is].EqualTo("PBS" & N), "the supplier help filled the supplier")
        Find("txtPINo").Text = "INV" & N
        Find("TxtWarehouse").Text = "PB Store " & N
        Answering(Sub() Press(Find("TxtWarehouse"), Keys.Enter))
        Grid.Col = 6 : Grid.Row = 1 : Grid.Text = "PB Item " & N
        Grid.SetActiveCell(6, 1)
        Answering(Sub() Press(Grid, Keys.Enter))
        Assert.That(Messages, [Is].Empty, "the product help found its tax ledgers")
        Assert.That(Cell(Grid, 5, 1) & "," & Val(Cell(Grid, 15, 1)), [Is].EqualTo("PBI" & N & ",80"), "the product help filled the line at its purchase rate")
        Answering(Sub() TypeInto(Grid, 13, 1, "2"))
        Assert.That(Find("txtNetAmt").Text, [Is].EqualTo("188.80"), "2 x 80, CGST 9% and SGST 9%")

        ClickToolbar(Form, "Save")
        Dim BillNo = Find("txtPurNo").Text
        Assert.That(Messages, [Is].EqualTo("Record Saved : Bill No " & BillNo & ";"))
        Assert.That(Rows("select H.PurInvNo,H.Total_Amount,H.VatAmt,H.SGSTAmt,H.NetAmt,D.Act_Qty,D.Act_Rate,I.Inward from Elmevex_PurchaseBill_Hdr H join Elmevex_PurchaseBill_Dtl D on D.PurId=H.PurId" &
                         " join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id left join ELMEVEX_Inventory I on I.TransType=11 and I.TransDetailId=D.PurDtlId" &
                         " where C.Customer_Name='PB Supplier " & N & "' and H.PurNo='" & BillNo & "'"),
                    [Is].EqualTo("INV" & N & ",160.0000,14.4000,14.4000,188.8000,2.0000,80.0000,2.0000"), "one bill with one line, numbered as shown, its goods in stock")
        Assert.That(Rows("select string_agg(coalesce(C.Customer_Name,'ledger 0')||' '||P.Debit||'/'||P.Credit, ';' order by P.Debit, P.Credit) from View_Acc_Ledger P join Elmevex_PurchaseBill_Hdr H on H.PurId=P.VoucherId" &
                         " left join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=P.LedgerId where P.VoucherType='PB' and H.PurNo='" & BillNo & "' and H.PurInvNo='INV" & N & "'"),
                    [Is].EqualTo("PB Supplier " & N & " 0/188.8000;Purchase Accounts 188.8000/0"), "posted: the supplier Cr 188.80, the first-start Purchase Accounts ledger Dr the rest (no tax ledger on the tax); balanced")

        Form.Dispose()
        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Grid = Find("GridDetails")
        Find("txtPurNo").Text = BillNo
        ClickToolbar(Form, "Help")
        Assert.That(Find("txtLedgerName").Text & "," & Find("txtPINo").Text, [Is].EqualTo("PB Supplier " & N & ",INV" & N), "found again")
        Assert.That(Cell(Grid, 6, 1) & "," & Val(Cell(Grid, 13, 1)) & "," & Cell(Grid, 40, 1), [Is].EqualTo("PB Item " & N & ",2,160.00"))
        Assert.That(Find("txtNetAmt").Text, [Is].EqualTo("188.80"))

        ClickToolbar(Form, "Edit")
        Answering(Sub() TypeInto(Grid, 13, 1, "3"))
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved : Bill No " & BillNo & ";"))
        Assert.That(Rows("select H.NetAmt,D.Act_Qty,I.Inward from Elmevex_PurchaseBill_Hdr H join Elmevex_PurchaseBill_Dtl D on D.PurId=H.PurId" &
                         " left join ELMEVEX_Inventory I on I.TransType=11 and I.TransDetailId=D.PurDtlId where H.PurId=" & Val(Find("txtPurNo").Tag)),
                    [Is].EqualTo("283.2000,3.0000,3.0000"), "the edited bill replaces its line and its stock")

        ClickToolbar(Form, "Print")
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Lines = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        Assert.That(String.Join(";", Lines.Rows.Cast(Of DataRow).Select(Function(r) r("Product_Details_Description") & "," & Val(r("Quantity")) & "," & Val(r("Amount")))),
                    [Is].EqualTo("PB Item " & N & ",3,240"), "the printed line")
        Viewer.Dispose()

        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows("select count(*) from Elmevex_PurchaseBill_Hdr H join ELMEVEX_CUSTOMER_MST C on C.Customer_Id=H.Supplier_Id where C.Customer_Name='PB Supplier " & N & "'") &
                    "," & Rows("select count(*) from ELMEVEX_Inventory I join ELMEVEX_Product_Details_Mst P on P.Product_Details_Id=I.Product_Details_Id where P.ItemCode='PBI" & N & "'"),
                    [Is].EqualTo("0,0"), "the bill and its stock gone")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    ''' <summary>A supplier in Tamil Nadu saved through Masters > Supplier Master, with this GSTIN.</summary>
    Friend Shared Sub SupplierFromMaster(ByVal Name As String, ByVal Gstin As String)
        frmLogin.FMain.MnuSuppMaster.PerformClick()
        Dim Master = frmLogin.FMain.MdiChildren.OfType(Of FormCustomerMaster).Single()
        ClickToolbar(Master, "Add")
        Master.Controls.Find("TextboxName", True).First().Text = Name
        Dim State = CType(Master.Controls.Find("CmbState", True).First(), ComboBox)
        State.SelectedIndex = State.FindStringExact("Tamil Nadu")
        Master.Controls.Find("txtGSTNo", True).First().Text = Gstin
        ClickToolbar(Master, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Master.Dispose()
    End Sub

    <Test>
    Public Sub PlaceOfSupplyIsTheSuppliersState()
        ClientSession.InMessageLoop(AddressOf PlaceJob)
    End Sub

    ''' <summary>A supplier in Tamil Nadu saved through Supplier Master and picked on a bill: its state is the bill's place of
    ''' supply, on the screen, saved (StateId, name and code) and shown again when the bill is found.</summary>
    Private Shared Sub PlaceJob()
        Dim N = CStr(Now.Ticks)
        Masters(N)
        LogIn()
        SupplierFromMaster("PB Tamil Nadu " & N, "")

        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Dim Find = Function(Name As String) Form.Controls.Find(Name, True).First()
        Dim Grid As Object = Find("GridDetails")
        ClickToolbar(Form, "Add")
        Find("txtLedgerName").Text = "PB Tamil Nadu " & N
        Answering(Sub() Press(Find("txtLedgerName"), Keys.Enter))
        Assert.That(Find("CmbState").Text & "," & Find("txtStateCode").Text, [Is].EqualTo("Tamil Nadu,33"), "the supplier's state is the place of supply")
        Find("txtPINo").Text = "INV" & N
        Find("TxtWarehouse").Text = "PB Store " & N
        Answering(Sub() Press(Find("TxtWarehouse"), Keys.Enter))
        Grid.Col = 6 : Grid.Row = 1 : Grid.Text = "PB Item " & N
        Grid.SetActiveCell(6, 1)
        Answering(Sub() Press(Grid, Keys.Enter))
        Answering(Sub() TypeInto(Grid, 13, 1, "2"))
        ClickToolbar(Form, "Save")
        Dim BillNo = Find("txtPurNo").Text
        Assert.That(Messages, [Is].EqualTo("Record Saved : Bill No " & BillNo & ";"))
        Assert.That(Rows("select S.StateName,H.PlaceofSupply,H.StateCode from Elmevex_PurchaseBill_Hdr H join StateMst S on S.StateId=H.StateId where H.PurNo='" & BillNo & "' and H.PurInvNo='INV" & N & "'"),
                    [Is].EqualTo("Tamil Nadu,Tamil Nadu,33"), "saved")
        Form.Dispose()
        frmLogin.FMain.MenuItemPurchaseBill.PerformClick()
        Form = frmLogin.FMain.MdiChildren.OfType(Of FormPurchaseBillNew).Single()
        Find("txtPurNo").Text = BillNo
        ClickToolbar(Form, "Help")
        Assert.That(Find("txtPINo").Text & "," & Find("CmbState").Text, [Is].EqualTo("INV" & N & ",Tamil Nadu"), "found again")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
