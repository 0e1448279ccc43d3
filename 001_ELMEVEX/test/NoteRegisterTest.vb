' Accounts > Credit Note Register and Debit Note Register open FormPurSalesRtnReport (Tag
' "FormPurSalesRtnReport" / "PurchaseRR"), which lists the notes of the company dated in the chosen range.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class NoteRegisterTest

    <Test>
    Public Sub RegistersListTheNotesOfTheRange()
        ClientSession.InMessageLoop(AddressOf RegisterJob)
    End Sub

    Private Shared Sub RegisterJob()
        LogIn()
        ' Day is the date the two notes are stored with ('20010203'), so the range passed to
        ' Listed contains them; the grid shows it as 03/02/2001.
        Dim Day = New Date(2001, 2, 3)
        Dim Name = "NR " & Now.Ticks, Party = SalesOrderTest.NewCustomer(Name)
        ' Return_no is returned instead of the id because column 2 of the register shows the note
        ' number; 7007 and 118 reappear in columns 4 and 5.
        Dim CN = Rows("insert into tbl_Item_return_customer_header (Return_id,Return_no,Return_date,CNType,OSalesBillNo,company_id,Customer_id,Net_Amount) select coalesce(max(Return_id),0)+1,0,'20010203','NewRef',7007," &
                      gblCompId & "," & Party & ",118 from tbl_Item_return_customer_header returning Return_no")
        Dim DN = Rows("insert into ELMEVEX_MaterialReturn_Header (Return_Id,Mr_No,Mr_Date,DNType,OPurNo,Company_Id,Supp_Id,Net_Amount) select coalesce(max(Return_Id),0)+1,0,'20010203','NewRef','PB9'," &
                      gblCompId & "," & Party & ",236 from ELMEVEX_MaterialReturn_Header returning Mr_No")
        ' Both items open the same form type, so each pass picks its expected line by which item
        ' it clicks.
        For Each Item In {frmLogin.FMain.MnuSRR, frmLogin.FMain.MnuPRR}
            Dim Expected = If(Item Is frmLogin.FMain.MnuSRR, "Credit Note Register 1:" & CN & ",03/02/2001," & Name & ",7007,118.00,",
                              "Debit Note Register 1:" & DN & ",03/02/2001," & Name & ",PB9,236.00,")
            Dim Form = SalesBillCancelTest.Listed(Of FormPurSalesRtnReport)(Item, Day)
            ' Setting the supplier box's Tag to the party id limits the list to this party's
            ' notes.
            Form.Controls.Find("TextBoxSupplier", True).First().Tag = Party
            Answering(Sub() CType(Form.Controls.Find("ButtonShowReport", True).First(), Button).PerformClick())
            Dim Grid As Object = Form.Controls.Find("GridDtls", True).First()
            ' Got starts with the row count, so the "1:" in Expected asserts a single listed note;
            ' columns 1 to 5 of row 1 follow, each ending in a comma. Form.Text is put before it,
            ' which tells the two registers apart.
            Dim Got = Grid.MaxRows & ":"
            For Col = 1 To 5
                Grid.Row = 1 : Grid.Col = Col : Got &= Grid.Text & ","
            Next
            Assert.That(Form.Text & " " & Got, [Is].EqualTo(Expected), "the party's note of the day listed")
            Form.Dispose()
        Next
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
