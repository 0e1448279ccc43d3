' The CRM quotation job: CRM > Quotation opens FormEnquiryQuotation, which is made from an enquiry (its customer and
' product rows, ELMEVEX_Enquiry_Help), computes discount, GST and net, saves through EnqQuotationSave into
' ELMEVEX_CRM_QUOTATION_HEADER and _DETAIL, finds the quotation again (ELMEVEX_CRMQuotationHelp), edits and deletes it;
' one that a sales quotation was made from stays.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class EnquiryQuotationTest

    <Test>
    Public Sub QuotationFromEnquirySaveFindEditDelete()
        ClientSession.InMessageLoop(AddressOf QuotationJob)
    End Sub

    ''' <summary>A key pressed in a control, as it raises it, with its message boxes answered; a help list shown meanwhile
    ''' (several numbers start alike) gets the row of exactly Pick chosen.</summary>
    Friend Shared Sub Press(ByVal Ctl As Control, ByVal Key As Keys, Optional ByVal Pick As String = "")
        Dim Chooser As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Chooser.Tick, Sub()
                                     For Each Help In Application.OpenForms.OfType(Of frmHelp).Where(Function(h) h.Visible).ToArray()
                                         Help.OptExactWith.Checked = True
                                         Help.txtSrch.Text = "" : Help.txtSrch.Text = Pick
                                         GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Help.txtSrch, {New KeyEventArgs(Keys.Enter)})
                                     Next
                                 End Sub
        Chooser.Start()
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Ctl, {New KeyEventArgs(Key)}))
        Chooser.Stop()
    End Sub

    ''' <summary>A row as the screens leave it: every text column at least "", numbers 0, then the values given.</summary>
    Private Shared Function Insert(ByVal Table As String, ByVal Values As String) As String
        Return Rows("insert into " & Table & " select (jsonb_populate_record(null::" & Table & ", (select jsonb_object_agg(column_name, case when data_type like 'timestamp%'" &
                    " then to_jsonb(now()) when data_type in ('USER-DEFINED','text') then '""""'::jsonb else '0'::jsonb end) from information_schema.columns where table_name=lower('" &
                    Table & "')) || jsonb_build_object(" & Values & "))).* returning 1")
    End Function

    ''' <summary>An enquiry of Name for 3 x 250 of a new product (as the enquiry screen saves it), quoted on CRM > Quotation
    ''' at 10% off with 18% GST and saved; the screen is left open. Returns the quotation's id and number, the enquiry's
    ''' id and number and the product's id.</summary>
    Friend Shared Function SavedQuotation(ByVal Name As String) As String()
        Dim Prod = Rows("insert into ELMEVEX_Product_Details_MST (Product_Details_Id,Product_Details_Description,ItemCode,PHSNCode,Sales_Rate,Active) select coalesce(max(Product_Details_Id),0)+1,'" &
                        Name & " item','Q" & Now.Ticks Mod 100000 & "','8471',250,'Y' from ELMEVEX_Product_Details_MST returning Product_Details_Id")
        Dim EnqId = Rows("select coalesce(max(ENQUIRY_ID),0)+1 from ELMEVEX_CRM_ENQUIRY_HEADER")
        ' The enquiry as the enquiry screen saves it (EnquirySave): the columns it sends, its empty boxes as "".
        Rows("insert into ELMEVEX_CRM_ENQUIRY_HEADER (ENQUIRY_ID,ENQUIRY_NO,COMPANY_ID,BRANCH_ID,STATE_ID,CustomerId,Created_By,ENQUIRY_DATE,TOTAL_AMOUNT,CUSTOMER_NAME,CONTACT_PERSON," &
             "ADDRESS1,ADDRESS2,PINCODE,CITY,STATE_CODE,STATE_NAME,COUNTRY,EMAIL_ID,REMARKS,FISCAL_YEAR,PHONE,MOBILE,ENQUIRY_STATUS,CustomerType,REPEAT_ENQUIRY_NO) values (" & EnqId & ",0," &
             gblCompDet.CompanyId & "," & gblBranchId & ",0,0," & gblUserId & ",current_date,750,'" & Name & "','Arun','','','','','','','','','','" & gblFiscalYear & "','','9000000002','Open','New','') returning 1")
        Dim EnqNo = Rows("select ENQUIRY_NO from ELMEVEX_CRM_ENQUIRY_HEADER where ENQUIRY_ID=" & EnqId)
        Insert("ELMEVEX_CRM_ENQUIRY_DETAIL", "'enquiry_detail_id',(select coalesce(max(ENQUIRY_DETAIL_ID),0)+1 from ELMEVEX_CRM_ENQUIRY_DETAIL),'enquiry_id'," & EnqId &
               ",'slno',1,'product_id'," & Prod & ",'product_name','" & Name & " item','quantity',3,'rate',250")

        Dim State = Rows("insert into StateMst (StateId,StateName,StateCode) select coalesce(max(StateId),0)+1,'State " & Name & "','29' from StateMst returning StateId")

        frmLogin.FMain.MenuItemEnquiryQuotation.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormEnquiryQuotation).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Enquiry = CType(Find("TextEnqNo"), TextBox), Number = CType(Find("TextQuotationNo"), TextBox)
        Dim Grid As Object = Find("griddetails")

        ClickToolbar(Form, "Add")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Please Select the Enquiry No;"))
        Enquiry.Text = EnqNo
        Press(Enquiry, Keys.Return, EnqNo)
        Grid.Row = 1 : Grid.Col = 3
        Assert.That(Messages & Find("txtCustomerName").Text & "," & Find("TextConectPerson").Text & "," & Grid.Text & "," & Find("TextGrossAmt").Text,
                    [Is].EqualTo(Name & ",Arun," & Name & " item,750.00"), "the enquiry's customer and rows")
        ' The place of supply (the quotation help reads its state code as a number).
        CType(Find("CmbState"), ComboBox).SelectedValue = State
        Grid.SetText(8, 1, "10") : Grid.SetText(9, 1, "18")
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Dim Row = Stored(EnqId).Split(","c)
        Assert.That(String.Join(",", Row.Skip(2)), [Is].EqualTo("P,750.0000,75.0000,121.5000,796.5000," & Prod & ",675.0000"), "750 less 10%, 18% GST on 675")
        Return {Row(0), Row(1), EnqId, EnqNo}
    End Function

    ''' <summary>The saved CRM quotation of the enquiry with its line: id, number, status, gross, discount, GST, net, product, amount.</summary>
    Private Shared Function Stored(ByVal EnqId As String) As String
        Return Rows("select H.QUOTATION_ID,H.QUOTATION_NO,H.QUOTATION_STATUS,H.GROSS_AMOUNT,H.DISC_AMOUNT,H.GST_AMOUNT,H.NET_AMOUNT,D.PRODUCT_ID,D.AMOUNT" &
                    " from ELMEVEX_CRM_QUOTATION_HEADER H join ELMEVEX_CRM_QUOTATION_DETAIL D on D.QUOTATION_ID=H.QUOTATION_ID where H.ENQUIRY_ID=" & EnqId)
    End Function

    Private Shared Sub QuotationJob()
        LogIn()
        Dim Saved = SavedQuotation("Quoted party " & Now.Ticks)
        Dim EnqId = Saved(2), EnqNo = Saved(3)
        Dim Row = Stored(EnqId).Split(","c)
        frmLogin.FMain.MdiChildren.OfType(Of FormEnquiryQuotation).Single().Dispose()
        frmLogin.FMain.MenuItemEnquiryQuotation.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormEnquiryQuotation).Single()
        Dim Find = Function(Named As String) Form.Controls.Find(Named, True).First()
        Dim Number = CType(Find("TextQuotationNo"), TextBox)
        Number.Text = Row(1)
        Press(Number, Keys.Return, Row(1))
        Assert.That(Messages & Number.Tag & "," & Find("TextEnqNo").Text & "," & Find("TextNetAmt").Text, [Is].EqualTo(Row(0) & "," & EnqNo & ",796.50"), "found again with its rows, without an error")
        ClickToolbar(Form, "Edit")
        CType(Find("RadioButtonConfirm"), RadioButton).Checked = True
        ClickToolbar(Form, "Save")
        Assert.That(Messages, [Is].EqualTo("Record Saved;"))
        Assert.That(Stored(EnqId), [Is].EqualTo(String.Join(",", Row).Replace(",P,", ",C,")), "confirmed")

        Rows("insert into ELMEVEX_Quotation_Header (Quotation_Id,CRMquoId) select coalesce(max(Quotation_Id),0)+1," & Row(0) & " from ELMEVEX_Quotation_Header")
        Number.Text = Row(1)
        Press(Number, Keys.Return, Row(1))
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";A sales quotation was made from this quotation; it can't be changed.;"))
        Rows("delete from ELMEVEX_Quotation_Header where CRMquoId=" & Row(0))
        ClickToolbar(Form, "Delete")
        Assert.That(Messages, [Is].EqualTo(Global_StrDeleteMessage & ";Record Deleted;"))
        Assert.That(Rows("select count(*) from ELMEVEX_CRM_QUOTATION_DETAIL where QUOTATION_ID=" & Row(0)) & Stored(EnqId), [Is].EqualTo("0"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
