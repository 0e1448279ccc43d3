' Reports > Outstanding Summary > Credit & Debit Report opens FormDebitCreditReport (Tag "Debit/CreditReport"): the
' credit notes (amounts against sales bills, goods returned) and debit notes (amounts against purchase bills, goods
' returned) of the company dated in the range, of one party or all and of one kind or both, in its grid (Load) or in
' the report viewer (Print).
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs on a single-threaded apartment because the job drives WinForms forms and a
''' report viewer.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class DebitCreditReportTest

    ''' <summary>The grid's visible cells: a row's joined by ",", rows by ";".</summary>
    Friend Shared Function GridText(ByVal Grid As DataGridView) As String
        ' Only cells of visible columns count, and Convert.ToString turns Nothing or DBNull into
        ' "". For example, rows (a,b) and (c,d) with b's column hidden give "a;c".
        Return String.Join(";", Grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Where(Function(c) c.OwningColumn.Visible).Select(Function(c) Convert.ToString(c.Value)))))
    End Function

    <Test>
    Public Sub NotesOfThePartyInTheRange()
        ClientSession.InMessageLoop(AddressOf ReportJob)
    End Sub

    Private Shared Sub ReportJob()
        LogIn()
        ' One new party serves as the customer of the sales bill and credit notes and as the
        ' supplier of the purchase bill and debit notes.
        Dim Name = "DCR " & Now.Ticks, Party = SalesOrderTest.NewCustomer(Name)
        ' The sales bill id and number come back as "id,number". The report is expected to show
        ' the returned number after the SB prefix.
        Dim Bill = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Prefix,Sales_Bill_Date,Company_Id,Customer_Id) select coalesce(max(Sales_Bill_Id),0)+1,0,'SB','20010203'," &
                        gblCompId & "," & Party & " from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id,Sales_Bill_No").Split(","c)
        ' The purchase bill number is 'PB' followed by the new id. Its returned text is what the
        ' debit-note lines show as the bill reference.
        Dim Pur = Rows("insert into Elmevex_PurchaseBill_Hdr (PurId,PurNo,PurDate,Company_Id,Supplier_Id) select coalesce(max(PurId),0)+1,'PB'||(coalesce(max(PurId),0)+1),'20010203'," &
                       gblCompId & "," & Party & " from Elmevex_PurchaseBill_Hdr returning PurId,PurNo").Split(","c)
        ' The number is inserted as 0; the expected lines use whatever number the insert returns.
        Dim CN = Rows("insert into ELMEVEX_CREDIT_NOTE_HEADER (Credit_Note_Id,Credit_Note_No,Credit_Note_Date,Customer_Id,Company_Id) select coalesce(max(Credit_Note_Id),0)+1,0,'20010203'," &
                      Party & "," & gblCompId & " from ELMEVEX_CREDIT_NOTE_HEADER returning Credit_Note_Id,Credit_Note_No").Split(","c)
        ' The credit note's one detail ties it to the sales bill for 118.
        Rows("insert into ELMEVEX_CREDIT_NOTE_DETAIL (Credit_Note_Detail_Id,Credit_Note_Id,Sales_Bill_Id,Narration,Credit_Note_Amount) select coalesce(max(Credit_Note_Detail_Id),0)+1," &
             CN(0) & "," & Bill(0) & ",'short supply',118 from ELMEVEX_CREDIT_NOTE_DETAIL returning Credit_Note_Id")
        Dim DN = Rows("insert into ELMEVEX_DEBIT_NOTE_HEADER (Debit_Note_Id,Debit_Note_No,Debit_Note_Date,Supplier_Id,Company_Id) select coalesce(max(Debit_Note_Id),0)+1,0,'20010203'," &
                      Party & "," & gblCompId & " from ELMEVEX_DEBIT_NOTE_HEADER returning Debit_Note_Id,Debit_Note_No").Split(","c)
        Rows("insert into ELMEVEX_DEBIT_NOTE_DETAIL (Debit_Note_Detail_Id,Debit_Note_Id,PurId,Narration,Debit_Note_Amount) select coalesce(max(Debit_Note_Detail_Id),0)+1," &
             DN(0) & "," & Pur(0) & ",'rate difference',236 from ELMEVEX_DEBIT_NOTE_DETAIL returning Debit_Note_Id")

        ' A goods-return credit note of type NewRef, naming original bill 7007. It is expected to
        ' show 7007 where the amount note shows the sales bill.
        Dim CNG = Rows("insert into tbl_Item_return_customer_header (Return_id,Return_no,Return_date,CNType,OSalesBillNo,company_id,Customer_id,Net_Amount,Remarks) select coalesce(max(Return_id),0)+1,0,'20010203','NewRef',7007," &
                       gblCompId & "," & Party & ",59,'damaged' from tbl_Item_return_customer_header returning Return_id,Return_no").Split(","c)
        ' A goods-return debit note of type Against the purchase bill for 77, dated the same day
        ' as the other notes.
        Dim DNG = Rows("insert into ELMEVEX_MaterialReturn_Header (Return_Id,Mr_No,Mr_Date,DNType,PurId,Company_Id,Supp_Id,Net_Amount,Remarks) select coalesce(max(Return_Id),0)+1,0,'20010203','Against'," & Pur(0) & "," &
                       gblCompId & "," & Party & ",77,'broken' from ELMEVEX_MaterialReturn_Header returning Return_Id,Mr_No").Split(","c)

        frmLogin.FMain.MenuItemCreditDebitReport.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormDebitCreditReport).Single()
        Assert.That(Form.Tag, [Is].EqualTo("Debit/CreditReport"))
        ' The VB literal #2/3/2001# is month-first, i.e. 3 Feb 2001, matching '20010203'; the grid
        ' shows it day-first as 03/02/2001.
        Form.DateTimePickerFromDate.Value = #2/3/2001# : Form.DateTimePickerToDate.Value = #2/3/2001#
        ' The Tag carries the party id for the query, and the Text only the name.
        Form.TextBoxParty.Text = Name : Form.TextBoxParty.Tag = Party
        Answering(Sub() Form.ButtonLoad.PerformClick())
        ' The expected credit lines are the amount note (118.00), then the goods note (59.00). The
        ' debit lines follow in the same pattern with 236.00 and 77.00.
        Dim CNLine = "Credit Note," & CN(1) & ",03/02/2001," & Name & ",SB" & Bill(1) & ",short supply,118.00;Credit Note (Goods)," & CNG(1) & ",03/02/2001," & Name & ",7007,damaged,59.00"
        Dim DNLine = "Debit Note," & DN(1) & ",03/02/2001," & Name & "," & Pur(1) & ",rate difference,236.00;Debit Note (Goods)," & DNG(1) & ",03/02/2001," & Name & "," & Pur(1) & ",broken,77.00"
        ' Messages is put in front, so any message shown by Load makes the match fail.
        Assert.That(Messages & GridText(Form.GridDtls), [Is].EqualTo(CNLine & ";" & DNLine), "the party's notes of the day, amount and goods")
        ' Index 2 limits the grid to debit notes; index 0, set below, brings both kinds back.
        Form.ComboBoxType.SelectedIndex = 2
        Answering(Sub() Form.ButtonLoad.PerformClick())
        Assert.That(GridText(Form.GridDtls), [Is].EqualTo(DNLine), "debit notes only")

        Form.ComboBoxType.SelectedIndex = 0
        ' Show Report runs with both kinds selected, so the viewer should receive all four notes.
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Table = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value
        ' The viewer's table rows, joined the same way, must equal the grid's visible cells in the
        ' same order.
        Assert.That(String.Join(";", Table.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray))), [Is].EqualTo(CNLine & ";" & DNLine), "the viewer's rows")
        Viewer.Dispose()

        ' Each case pairs a setup key with its expected message: a From date after the To date, an
        ' empty company, and 2 Feb 2001, a day without notes.
        For Each Wrong In {({"20010204", "From date should not be greater than To date;"}), ({"20010203", "Please select the company;"}), ({"", "Records Not Found;"})}
            ' Cancel clears the form between cases, so the party's Tag and the To date are set
            ' again each time.
            Form.ButtonCancel.PerformClick()
            Form.TextBoxParty.Tag = Party
            Form.DateTimePickerToDate.Value = #2/3/2001#
            Select Case Wrong(0)
                Case "20010204" : Form.DateTimePickerFromDate.Value = #2/4/2001#
                ' Emptying the company Tag makes Load refuse for want of a company.
                Case "20010203" : Form.DateTimePickerFromDate.Value = #2/3/2001# : Form.TextBoxCompany.Tag = ""
                Case Else : Form.DateTimePickerFromDate.Value = #2/2/2001# : Form.DateTimePickerToDate.Value = #2/2/2001#
            End Select
            Answering(Sub() Form.ButtonLoad.PerformClick())
            Assert.That(Messages, [Is].EqualTo(Wrong(1)))
            ' After each refusal the grid must be empty, not left over from the earlier load.
            Assert.That(Form.GridDtls.Rows.Count, [Is].EqualTo(0), "no rows shown")
        Next

        Form.Dispose()
        ' Details are deleted before their headers, the notes before the bills they name, and the
        ' party last.
        Rows("delete from ELMEVEX_CREDIT_NOTE_DETAIL where Credit_Note_Id=" & CN(0) & " returning Credit_Note_Id")
        Rows("delete from ELMEVEX_CREDIT_NOTE_HEADER where Credit_Note_Id=" & CN(0) & " returning Credit_Note_Id")
        Rows("delete from ELMEVEX_DEBIT_NOTE_DETAIL where Debit_Note_Id=" & DN(0) & " returning Debit_Note_Id")
        Rows("delete from ELMEVEX_DEBIT_NOTE_HEADER where Debit_Note_Id=" & DN(0) & " returning Debit_Note_Id")
        Rows("delete from tbl_Item_return_customer_header where Return_id=" & CNG(0) & " returning Return_id")
        Rows("delete from ELMEVEX_MaterialReturn_Header where Return_Id=" & DNG(0) & " returning Return_Id")
        Rows("delete from ELMEVEX_Sales_Bill_Header where Sales_Bill_Id=" & Bill(0) & " returning Sales_Bill_Id")
        Rows("delete from Elmevex_PurchaseBill_Hdr where PurId=" & Pur(0) & " returning PurId")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Party & " returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
