' The e-way bill jobs: GST > Eway Bill Generate (MnuEway: sales bills) and Eway Bill Generate-DC (MnuEwayDC: delivery
' challans) open SalesEwayGenerateoldReport, which lists the documents of the dates (USP_Eway_Generate_List), sends the
' ticked ones to the e-way bill portal (TblApiConfig Ewaybill, body from SALES_EWAY_BILL_WITH_DC_API) and stores its
' answer through SalesEwaysavve, or cancels them (Ewaycancel); every call is logged through EInvoiceLogSave.
' Update Part-B / Vehicle (MenuUpdateEwayDetailsPortal) opens FormUdateBEwayBillDetails: a bill with a live e-way bill is found by its
' number, its new vehicle sent to the portal (UpEwaybill) and stored (EwbDtls; TBL_SALES_E_Invoice_E_WAY the validity it answers, as issued).
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class EwayBillTest

    ''' <summary>Act with its message boxes answered (OK where offered, else closed); their texts in Messages, each followed by ";".</summary>
    Private Shared Sub AnsweringOk(ByVal Act As Action)
        Messages = ""
        Dim Ok As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Ok.Tick, Sub()
                                For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "MessageBoxForm").ToArray()
                                    Dim Text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                    Messages &= If(Text Is Nothing, f.Text, CStr(Text.GetValue(f))) & ";"
                                    Dim b = f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text.Replace("&", "") = "OK")
                                    If b IsNot Nothing Then b.PerformClick() Else f.Close()
                                Next
                            End Sub
        Ok.Start()
        Act()
        Ok.Stop()
    End Sub

    ''' <summary>A customer in another state with its GSTIN and one item; returns "customer,item".</summary>
    Private Shared Function NewCustomerAndItem(ByVal Name As String) As String
        Dim Customer = UpdateCustomerMasterTest.NewLedger(Name, "Bengaluru")
        Rows("update ELMEVEX_CUSTOMER_MST set GSTNo='29ABCDE1234F1Z5',StateCode='29',Address1='4 Lake Road',Zip_Code='560001' where Customer_Id=" & Customer)
        Dim Item = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,PHSNCode,UOM_Id,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                        Name & " item','E" & Now.Ticks Mod 100000 & "','84713010',(select min(UOM_Id) from ELMEVEX_UOM_MST),'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        Return Customer & "," & Item
    End Function

    ''' <summary>A sales bill of Day worth 59000 with one line at IGST 18%, sent by road over Km (its e-way details, as the sales bill
    ''' screen saves them: mode 1 Road, vehicle type R Regular); returns "id,number".</summary>
    Private Shared Function NewBill(ByVal Day As Date, ByVal Km As Integer) As String
        Dim Ids = NewCustomerAndItem("Eway " & Now.Ticks).Split(","c)
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Prefix,Type,Fiscal_Year,Sales_Bill_Date,Company_Id,Customer_Id,Total_Amount,Discount_Amount,IGSTAmt,Net_Amount,Cancellation)" &
            " select coalesce(max(Sales_Bill_Id),0)+1,0,'EW','R','T7','" & Day.ToString("yyyyMMdd") & "'," & gblCompId & "," & Ids(0) & ",50000,0,9000,59000,'N'" &
            " from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id||',EW'||Sales_Bill_No").Split(","c)
        Rows("insert into EwbDtls (Sales_Bill_Id,TransMode,Distance,VehNo,VehType,TransDocDt) values (" & Bill(0) & ",'1'," & Km & ",'KA01AB1234','R','" & Day.ToString("yyyyMMdd") & "')" &
             " on conflict (Sales_Bill_Id) do update set TransMode=excluded.TransMode,Distance=excluded.Distance,VehNo=excluded.VehNo,VehType=excluded.VehType,TransDocDt=excluded.TransDocDt returning Sales_Bill_Id")
        Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Product_Details_Id,UOM_Id,Quantity,Rate,GSTPer,IGSTPer,Amount) select coalesce(max(Sales_Bill_Detail_Id),0)+1," &
             Bill(0) & "," & Ids(1) & ",(select min(UOM_Id) from ELMEVEX_UOM_MST),2,25000,18,18,50000 from ELMEVEX_Sales_Bill_Detail returning Sales_Bill_Detail_Id")
        Return String.Join(",", Bill)
    End Function

    ''' <summary>Opens the screen from its menu item and lists the documents of Day (Generated ones when Generated); returns it.</summary>
    Private Shared Function Listed(ByVal Item As MenuItem, ByVal Day As Date, ByVal Generated As Boolean) As SalesEwayGenerateoldReport
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.Desktop, Environment.SpecialFolderOption.DoNotVerify))
        If Not frmLogin.FMain.MdiChildren.OfType(Of SalesEwayGenerateoldReport).Any() Then Item.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of SalesEwayGenerateoldReport).Single()
        Form.DateTimePickerFromDate.Value = Day
        Form.DateTimePickerToDate.Value = Day
        Form.ChkboxEinvoice.Checked = Generated
        Form.Button4.PerformClick()
        Return Form
    End Function

    ''' <summary>The grid row of this document id (0 when not listed).</summary>
    Private Shared Function Listing(ByVal Form As SalesEwayGenerateoldReport, ByVal Id As String) As Integer
        With Form.AxfpSpread4
            For R = 1 To .MaxRows
                .Row = R : .Col = 2
                If .CellTag = Id Then Return R
            Next
        End With
        Return 0
    End Function

    ''' <summary>Ticks the listed row of this document id; returns the row's e-way bill number cell.</summary>
    Private Shared Function Tick(ByVal Form As SalesEwayGenerateoldReport, ByVal Id As String) As String
        Dim R = Listing(Form, Id)
        Assert.That(R, [Is].Not.EqualTo(0), "document " & Id & " listed")
        With Form.AxfpSpread4
            .Row = R : .Col = 13 : .Text = "1"
            .Col = 15 : Return .Text
        End With
    End Function

    ''' <summary>The e-way bill number the rule gives: 12 digits of the SHA-256 of GSTIN + document type + number + date.</summary>
    Private Shared Function EwbNo(ByVal DocType As String, ByVal DocNo As String, ByVal Day As Date) As String
        Dim Hash = Security.Cryptography.SHA256.Create().ComputeHash(Text.Encoding.UTF8.GetBytes("33AAAAA0000A1Z5" & DocType & DocNo & Day.ToString("dd/MM/yyyy")))
        Return (BitConverter.ToUInt64(Hash, 0) Mod 900000000000UL + 100000000000UL).ToString()
    End Function

    <Test>
    Public Sub InvoiceEwayBillGeneratedListedRefusedForNoDistance()
        ClientSession.InMessageLoop(AddressOf InvoiceJob)
    End Sub

    Private Shared Sub InvoiceJob()
        LogIn()
        Dim Day As New Date(2001, 4, 9)
        Dim Bill = NewBill(Day, 450).Split(","c), NoKm = NewBill(Day, 0).Split(","c)
        Dim Form = Listed(frmLogin.FMain.MnuEway, Day, False)
        Tick(Form, Bill(0))
        Tick(Form, NoKm(0))
        AnsweringOk(Sub() Form.Button5.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Do You Want to Generate E-Way Bill Generate ?;E-Way Bill Generated Successfully;Distance must be between 1 and 4000 km;"))
        ' 450 km: three days of 200 km, to the end of the day after.
        Assert.That(Rows("select EwbNo,E_WaybillStatus,EwbValidTill,Ewaybilltype from TBL_SALES_E_Invoice_E_WAY join ELMEVEX_Sales_Bill_Header on Sales_Bill_Id=SalesBillId where InvType='INV' and SalesBillId=" & Bill(0)),
                    [Is].EqualTo(EwbNo("INV", Bill(1), Day) & ",Y," & DtToYMD(Today.AddDays(3)) & ",Direct"))
        Assert.That(Rows("select coalesce(EwbNo,'') from TBL_SALES_E_Invoice_E_WAY where InvType='INV' and SalesBillId=" & NoKm(0)), [Is].EqualTo(""))
        Assert.That(Rows("select Optype||':'||coalesce(ErrorMessage,'')||coalesce(SuccessMessage,'') from tbl_Log_EInv_Eway where Etype='Ewaybill' and Trans_Id in (" & Bill(0) & "," & NoKm(0) & ") order by Trans_Id,LogId"),
                    [Is].EqualTo("New:;Edit:E-Way Bill Generated Successfully;New:;Edit:Distance must be between 1 and 4000 km"))
        Assert.That(IO.File.ReadAllText(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop), "jsobData.json")), Does.Contain("""docNo"":""" & Bill(1) & """"), "the request kept")
        Listed(Nothing, Day, True)
        Assert.That(Tick(Form, Bill(0)), [Is].EqualTo(EwbNo("INV", Bill(1), Day)), "listed as generated with its number")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ScreenBillAt12PercentSentByRoad()
        ClientSession.InMessageLoop(AddressOf ScreenBillJob)
    End Sub

    ''' <summary>A bill at 12% saved through the sales bill screen, road and 85 km typed on its Eway Bill Details tab: Eway Bill
    ''' Generate sends its mode, distance and the line's CGST 6 / SGST 6, and stores the e-way bill the portal gives.</summary>
    Private Shared Sub ScreenBillJob()
        Dim Bill = SalesBillTest.SavedBill("EW" & Now.Ticks, 12, "33ABCDE1234F1Z5").Split(","c)
        Dim Sent = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Desktop, Environment.SpecialFolderOption.DoNotVerify), "jsobData.json")
        If IO.File.Exists(Sent) Then IO.File.Delete(Sent)
        Dim Form = Listed(frmLogin.FMain.MnuEway, Today, False)
        Tick(Form, Bill(0))
        AnsweringOk(Sub() Form.Button5.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Do You Want to Generate E-Way Bill Generate ?;E-Way Bill Generated Successfully;"))
        Assert.That(Rows("select EwbNo,EwbValidTill,E_WaybillStatus from TBL_SALES_E_Invoice_E_WAY join ELMEVEX_Sales_Bill_Header on Sales_Bill_Id=SalesBillId where InvType='INV' and SalesBillId=" & Bill(0)),
                    [Is].EqualTo(EwbNo("INV", Bill(1), Today) & "," & DtToYMD(Today.AddDays(1)) & ",Y"), "85 km: valid to the end of tomorrow")
        Assert.That(IO.File.ReadAllText(Sent), Does.Contain("""TransMode"":""1""").And.Contain("""TransDistance"":""85""").And.Contain("""CgstRate"":6.0,").And.Contain("""SgstRate"":6.0,"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub ChallanEwayBillGeneratedCancelled()
        ClientSession.InMessageLoop(AddressOf ChallanJob)
    End Sub

    Private Shared Sub ChallanJob()
        LogIn()
        Dim Day As New Date(2001, 4, 10)
        Dim Ids = NewCustomerAndItem("Eway DC " & Now.Ticks).Split(","c)
        Dim Dc = Rows("insert into ELMEVEX_Delivery_Chellan_Header (Delivery_Chellan_Id,Delivery_Chellan_No,Prefix,Delivery_Chellan_Date,Type,Company_Id,CBranch_Id,Customer_Id,Total_Amount)" &
            " select coalesce(max(Delivery_Chellan_Id),0)+1,0,'DC','" & Day.ToString("yyyyMMdd") & "','R'," & gblCompId & "," & gblBranchId & "," & Ids(0) & ",80000" &
            " from ELMEVEX_Delivery_Chellan_Header returning Delivery_Chellan_Id||',DC'||Delivery_Chellan_No").Split(","c)
        Rows("insert into ELMEVEX_Delivery_Chellan_Detail (Delivery_Chellan_Detail_Id,Delivery_Chellan_Id,Product_Details_Id,UOM_Id,Quantity,Act_Qty,Rate,Amount)" &
             " select coalesce(max(Delivery_Chellan_Detail_Id),0)+1," & Dc(0) & "," & Ids(1) & ",(select min(UOM_Id) from ELMEVEX_UOM_MST),2,2,40000,80000 from ELMEVEX_Delivery_Chellan_Detail returning Delivery_Chellan_Detail_Id")
        Rows("insert into DCEwbDtls (Delivery_Chellan_Id,TransMode,Distance,VehNo,VehType) values (" & Dc(0) & ",'1',120,'TN09CD4321','R') returning Delivery_Chellan_Id")

        Dim Form = Listed(frmLogin.FMain.MnuEwayDC, Day, False)
        Tick(Form, Dc(0))
        AnsweringOk(Sub() Form.Button5.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Do You Want to Generate E-Way Bill Generate ?;E-Way Bill Generated Successfully;"))
        Dim No = EwbNo("CHL", Dc(1), Day)
        Assert.That(Rows("select SE.EwbNo,SE.EwbValidTill,DH.E_WaybillStatus from TBL_SALES_E_Invoice_E_WAY as SE join ELMEVEX_Delivery_Chellan_Header as DH on DH.Delivery_Chellan_Id=SE.SalesBillId where SE.InvType='DC' and SE.SalesBillId=" & Dc(0)),
                    [Is].EqualTo(No & "," & DtToYMD(Today.AddDays(1)) & ",Y"))

        Listed(Nothing, Day, True)
        Assert.That(Tick(Form, Dc(0)), [Is].EqualTo(No))
        AnsweringOk(Sub() Form.ButtonInvoiceCancel.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Do You Want to Cancel EwayBill  ?;Ewaybill  Cancelled Successfully;"))
        Assert.That(Rows("select SE.EwayCancelStatus,SE.EwbCancelBy,DH.E_WaybillStatus,DH.EwayCancelStatus from TBL_SALES_E_Invoice_E_WAY as SE join ELMEVEX_Delivery_Chellan_Header as DH on DH.Delivery_Chellan_Id=SE.SalesBillId where SE.InvType='DC' and SE.SalesBillId=" & Dc(0)),
                    [Is].EqualTo("Y," & gblUserId & ",N,Y"))
        Listed(Nothing, Day, True)
        Assert.That(Listing(Form, Dc(0)), [Is].EqualTo(0), "a cancelled e-way bill is listed no more")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub IrnEwayBillGeneratedRefusedWithoutDistance()
        ClientSession.InMessageLoop(AddressOf IrnJob)
    End Sub

    Private Shared Sub IrnJob()
        LogIn()
        Dim Day As New Date(2001, 4, 11)
        Dim Bill = NewBill(Day, 300).Split(","c), NoKm = NewBill(Day, 0).Split(","c)
        Dim Irn = BitConverter.ToString(Security.Cryptography.SHA256.Create().ComputeHash(Text.Encoding.UTF8.GetBytes("33AAAAA0000A1Z5INV" & Bill(1)))).Replace("-", "").ToLower()
        ' Both bills e-invoiced, as the e-invoice job stores its answer.
        For Each Id In {Bill(0), NoKm(0)}
            Rows("insert into TBL_SALES_E_Invoice_E_WAY (SalesBillId,InvType,Irn,AckNo) values (" & Id & ",'INV','" & Irn & "','1') returning SalesBillId")
        Next
        Dim Form = Listed(frmLogin.FMain.MnuEway, Day, False)
        Form.CheckIrn.Checked = True
        Tick(Form, NoKm(0))
        AnsweringOk(Sub() Form.Button5.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Do You Want to Generate E-Way Bill Generate ?;Please Fill the Ewaybill Details;"))
        For Each Details In Application.OpenForms.OfType(Of FormEwayBillDetails).ToArray()
            Details.Dispose()
        Next
        Listed(Nothing, Day, False)
        Tick(Form, Bill(0))
        AnsweringOk(Sub() Form.Button5.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Do You Want to Generate E-Way Bill Generate ?;EwayBillNo Generated Successfully ;"))
        Dim Hash = Security.Cryptography.SHA256.Create().ComputeHash(Text.Encoding.UTF8.GetBytes(Irn))
        Assert.That(Rows("select EwbNo,EwbValidTill,Ewaybilltype,E_WaybillStatus from TBL_SALES_E_Invoice_E_WAY join ELMEVEX_Sales_Bill_Header on Sales_Bill_Id=SalesBillId where InvType='INV' and SalesBillId=" & Bill(0)),
                    [Is].EqualTo((BitConverter.ToUInt64(Hash, 0) Mod 900000000000UL + 100000000000UL).ToString() & "," & DtToYMD(Today.AddDays(2)) & ",WithIRN,Y"))
        Assert.That(Rows("select coalesce(EwbNo,'') from TBL_SALES_E_Invoice_E_WAY where InvType='INV' and SalesBillId=" & NoKm(0)), [Is].EqualTo(""))
        Listed(Nothing, Day, True)
        Form.AxfpSpread4.Row = Listing(Form, Bill(0))
        Form.AxfpSpread4.Col = 1
        Assert.That(Form.AxfpSpread4.CellTag, [Is].EqualTo("IRN"), "listed as made from the IRN")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub IrnEwayBillOfABillNotEInvoicedToldAndLogged()
        ClientSession.InMessageLoop(AddressOf IrnNotEInvoicedJob)
    End Sub

    ''' <summary>Irn With E-Way on a bill never e-invoiced (its transport details saved): the failure is shown, and logged under
    ''' that bill.</summary>
    Private Shared Sub IrnNotEInvoicedJob()
        LogIn()
        Dim Day As New Date(2001, 4, 12)
        Dim Bill = NewBill(Day, 100).Split(","c)
        Dim Form = Listed(frmLogin.FMain.MnuEway, Day, False)
        Form.CheckIrn.Checked = True
        Tick(Form, Bill(0))
        AnsweringOk(Sub() Form.Button5.PerformClick())
        Assert.That(Messages, [Is].Not.EqualTo("Do You Want to Generate E-Way Bill Generate ?;"), "the failure told")
        Assert.That(Rows("select count(*) from tbl_Log_EInv_Eway where Etype='IRNEway' and Trans_Id=" & Bill(0)), [Is].EqualTo("1"), "logged under the bill")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub PartBVehicleUpdatedAtThePortalRefusedWithoutVehicle()
        ClientSession.InMessageLoop(AddressOf PartBJob)
    End Sub

    ''' <summary>A bill saved through the sales bill screen, road over 450 km, its e-way bill generated through Eway Bill Generate:
    ''' its new vehicle sent from Update Part-B / Vehicle leaves the e-way bill valid as it was issued.</summary>
    Private Shared Sub PartBJob()
        Dim Bill = SalesBillTest.SavedBill("PB" & Now.Ticks, 12, "33ABCDE1234F1Z5", "450").Split(","c)
        Dim Generate = Listed(frmLogin.FMain.MnuEway, Today, False)
        Tick(Generate, Bill(0))
        AnsweringOk(Sub() Generate.Button5.PerformClick())
        Generate.Dispose()
        ' 450 km: three days of 200 km (or part) from today, to the end of the day after.
        Dim Issued = EwbNo("INV", Bill(1), Today) & "," & DtToYMD(Today) & "," & DtToYMD(Today.AddDays(3))
        Dim Stored = "select EwbNo,EwbDt,EwbValidTill from TBL_SALES_E_Invoice_E_WAY where InvType='INV' and SalesBillId=" & Bill(0)
        Assert.That(Rows(Stored), [Is].EqualTo(Issued), "the e-way bill as issued")
        ' A delivery challan numbered as this bill, with an e-way bill of its own (as Eway Bill Generate-DC stores it).
        Dim Challan = "select EwbNo,EwbValidTill from TBL_SALES_E_Invoice_E_WAY where InvType='DC' and SalesBillId=" & Bill(0)
        Rows("insert into TBL_SALES_E_Invoice_E_WAY (SalesBillId,InvType,EwbNo,EwbDt,EwbValidTill) values (" & Bill(0) & ",'DC','111122223333','" & DtToYMD(Today.AddDays(-9)) & "','" & DtToYMD(Today.AddDays(-8)) & "') returning SalesBillId")
        PartB(Bill, Issued.Split(","c)(0))
        Assert.That(Rows(Stored), [Is].EqualTo(Issued), "the validity issued with the e-way bill, answered and stored")
        Assert.That(Rows(Challan), [Is].EqualTo("111122223333," & DtToYMD(Today.AddDays(-8))), "the challan's e-way bill left as it was")
    End Sub

    <Test>
    Public Sub PartBFindsTheEwayBillGivenWithTheEInvoice()
        ClientSession.InMessageLoop(AddressOf PartBEInvoiceJob)
    End Sub

    ''' <summary>A bill saved through the sales bill screen, road over 85 km, e-invoiced through E invoice Generate, whose answer
    ''' gives its e-way bill valid to the end of tomorrow (as yyyy-mm-dd hh:mi:ss): Update Part-B / Vehicle finds it and keeps
    ''' that validity.</summary>
    Private Shared Sub PartBEInvoiceJob()
        IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory, Environment.SpecialFolderOption.DoNotVerify))
        Dim Bill = SalesBillTest.SavedBill("PE" & Now.Ticks, 12, "33ABCDE1234F1Z5").Split(","c)
        Dim Generate = EInvoiceGenerateTest.Listed(frmLogin.FMain.Mnueinvoice, False, Nothing, Today)
        EInvoiceGenerateTest.TickAndClick(Generate, Bill(0), "Button5")
        Generate.Dispose()
        Dim Stored = "select EwbNo,EwbValidTill from TBL_SALES_E_Invoice_E_WAY where InvType='INV' and SalesBillId=" & Bill(0)
        Dim EwbNo = Rows(Stored).Split(","c)(0)
        PartB(Bill, EwbNo)
        Assert.That(Rows(Stored), [Is].EqualTo(EwbNo & "," & DtToYMD(Today.AddDays(1))), "the validity given with the e-invoice, answered and stored")
    End Sub

    <Test>
    Public Sub PartBWithoutItsSettingOrPortalToldLoggedAndSentAgain()
        ClientSession.InMessageLoop(AddressOf PartBFailingJob)
    End Sub

    ''' <summary>As PartBJob, the new vehicle sent first with no UpEwaybill setting for the environment, then with the portal unreachable
    ''' (its setting at a closed port): each failure told and logged under the bill, the entries kept for the try that goes through.</summary>
    Private Shared Sub PartBFailingJob()
        Dim Bill = SalesBillTest.SavedBill("PF" & Now.Ticks, 12, "33ABCDE1234F1Z5", "450").Split(","c)
        Dim Generate = Listed(frmLogin.FMain.MnuEway, Today, False)
        Tick(Generate, Bill(0))
        AnsweringOk(Sub() Generate.Button5.PerformClick())
        Generate.Dispose()
        PartB(Bill, EwbNo("INV", Bill(1), Today), True)
    End Sub

    ''' <summary>Update Part-B / Vehicle (from its menu item) on the bill Bill ("id,number"), found through the help by its live e-way
    ''' bill EwbNo: refused without a vehicle, then its new vehicle TN10XY9876 sent from a new city in Tamil Nadu and stored.</summary>
    Private Shared Sub PartB(ByVal Bill() As String, ByVal EwbNo As String, Optional ByVal Failing As Boolean = False)
        ' The bill (224.00) is under the e-way bill limits of the Part-B help: lowered through Masters > GST Limitation For Eway Bill, put back after.
        Dim Limit = Sub(Gst As String, Igst As String)
                        frmLogin.FMain.MenuItemGSTLimitationForEwayBill.PerformClick()
                        Dim Limits = frmLogin.FMain.MdiChildren.OfType(Of FormGstLimitationForEwayBill).Single()
                        EwayBillDetailsTest.Find(Of TextBox)(Limits, "TextBoxGstValue").Text = Gst
                        EwayBillDetailsTest.Find(Of TextBox)(Limits, "TextBoxIgstValue").Text = Igst
                        Answering(Sub() EwayBillDetailsTest.Find(Of Button)(Limits, "ButtonSave").PerformClick())
                    End Sub
        Dim Before = Rows("select EwayGSTAmount,EwayIGSTAmount from ELMEVEX_PARAMETERS_MST where Company_Id=" & gblCompDet.CompanyId & " and Branch_ID=" & gblBranchDet.Branch_Id).Split(","c)
        Limit("100", "100")
        Dim City = "PartB City " & Bill(0)
        Rows("insert into ELMEVEX_CITY_MST (City_Id,City_Name) select coalesce(max(City_Id),0)+1,'" & City & "' from ELMEVEX_CITY_MST returning City_Id")
        frmLogin.FMain.MenuUpdateEwayDetailsPortal.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormUdateBEwayBillDetails).Single()
        Dim Change = CType(Form.Controls.Find("cmdChange", True).First(), Button)
        AnsweringOk(Sub() Change.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Enter the Vehicle No;"))

        Dim Code = EwayBillDetailsTest.Find(Of TextBox)(Form, "txtCode")
        Code.Text = Rows("select Sales_Bill_No from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill(0))
        ' Other bills of this number may have live e-way bills too: the help list shown then is searched by the e-way bill number.
        Dim Picker As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Picker.Tick, Sub()
                                    For Each Help In Application.OpenForms.OfType(Of frmHelp).Where(Function(f) f.Visible).ToArray()
                                        Help.CmbColumns.SelectedItem = "EwbNo"
                                        Help.txtSrch.Text = EwbNo
                                        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Help.txtSrch, {New KeyEventArgs(Keys.Enter)})
                                    Next
                                End Sub
        Picker.Start()
        AnsweringOk(Sub() EwayBillDetailsTest.PressF2(Code))
        Picker.Stop()
        Assert.That(EwayBillDetailsTest.Find(Of TextBox)(Form, "TxtEwbno").Text, [Is].EqualTo(EwbNo), "the bill found by its live e-way bill")
        Assert.That(EwayBillDetailsTest.Find(Of TextBox)(Form, "txtboxvehicleno").Text, [Is].EqualTo("TN09AB1234"))
        EwayBillDetailsTest.Find(Of TextBox)(Form, "txtboxvehicleno").Text = "TN10XY9876"
        Dim Cities = EwayBillDetailsTest.Find(Of ComboBox)(Form, "CmbCity")
        Cities.SelectedIndex = Cities.FindStringExact(City)
        Dim States = EwayBillDetailsTest.Find(Of ComboBox)(Form, "CmbState")
        States.SelectedIndex = States.FindStringExact("Tamil Nadu")
        Assert.That(EwayBillDetailsTest.Find(Of TextBox)(Form, "txtStateCode").Text, [Is].EqualTo("33"), "the place of change's state code")
        EwayBillDetailsTest.Find(Of ComboBox)(Form, "ComboBoxReason").SelectedIndex = 1
        If Failing Then
            Dim Setting = Sub(Env As String, Url As String) Rows("update TblApiConfig set Productiontype='" & Env & "',URL='" & Url & "' where BillType='UpEwaybill' and CompanyID=" & gblCompId & " returning AId")
            Dim Logged = "select count(*) from tbl_Log_EInv_Eway where Etype='UpEwaybill' and ErrorMessage<>'' and Trans_Id=" & Bill(0)
            Setting("NONE", "http://localhost:1133/portal/ewaybill/vehicle")
            AnsweringOk(Sub() Change.PerformClick())
            Assert.That(Messages, Does.Match("^Do You Want to Update  E-Way Bill Vehicle No \?;[^;]+;$"), "no setting: told")
            Assert.That(Rows(Logged), [Is].EqualTo("1"), "logged under the bill")
            Setting("SANDBOX", "http://127.0.0.1:9/portal/ewaybill/vehicle")
            AnsweringOk(Sub() Change.PerformClick())
            Assert.That(Messages, Does.Match("^Do You Want to Update  E-Way Bill Vehicle No \?;[^;]+;$").And.Not.Contains("Successfully"), "portal unreachable: told")
            Assert.That(Rows(Logged), [Is].EqualTo("2"), "logged under the bill")
            Setting("SANDBOX", "http://localhost:1133/portal/ewaybill/vehicle")
        End If
        AnsweringOk(Sub() Change.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Do You Want to Update  E-Way Bill Vehicle No ?;Vehicle Details Successfully Updated  ;"))
        Assert.That(Rows("select VehNo,VehType,TransMode from EwbDtls where Sales_Bill_Id=" & Bill(0)), [Is].EqualTo("TN10XY9876,R,1"), "the bill's mode Road kept as its code")
        Limit(Before(0), Before(1))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
