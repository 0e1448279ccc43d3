' The ledger group jobs: Accounts > Ledger Group Report and Ledger Group Wise Report open LedgerGroupReport (Tag
' LedgerGroupReport); Proceed hands the ledgers of the group picked with their balances (USP_LedgerGroup_Report, the
' postings of View_Acc_Ledger) to the report viewer; a group without ledgers gives "Records Not Found".
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Checks both menu entries that open the ledger group screen: one with a populated group and one
''' with an empty group.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class LedgerGroupReportTest

    <Test>
    Public Sub GroupLedgersWithBalances()
        ClientSession.InMessageLoop(AddressOf GroupJob)
    End Sub

    ''' <summary>Opens the screen from the menu item, picks the group through its help and presses Proceed.</summary>
    Friend Shared Function Report(ByVal Item As MenuItem, ByVal Group As String) As LedgerGroupReport
        Item.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of LedgerGroupReport).Last()
        Assert.That(Form.Tag, [Is].EqualTo("LedgerGroupReport"))
        Form.TextBoxGroup.Text = Group
        ' F2 on the group box runs the help lookup with the typed name, as a user picking the
        ' group would.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.TextBoxGroup, {New KeyEventArgs(Keys.F2)}))
        Assert.That(Messages, [Is].Empty, "group picked")
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Return Form
    End Function

    Private Shared Sub GroupJob()
        LogIn()
        Dim Name = "LG " & Now.Ticks
        Dim Groups = Rows("insert into ELMEVEX_ACCGROUP_MST (Group_Id,GroupName,Active) select max(Group_Id)+1,'" & Name & "','Y' from ELMEVEX_ACCGROUP_MST returning Group_Id")
        ' The "LE" group never gets ledgers, which gives the empty case.
        Groups &= "," & Rows("insert into ELMEVEX_ACCGROUP_MST (Group_Id,GroupName,Active) select max(Group_Id)+1,'LE" & Name & "','Y' from ELMEVEX_ACCGROUP_MST returning Group_Id")
        Dim A = ReceiptTest.NewLedger(Name & " A"), B = ReceiptTest.NewLedger(Name & " B")
        Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=" & Groups.Split(","c)(0) & " where Customer_Id in (" & A & "," & B & ") returning Customer_Id")
        ' One balanced TST voucher: A debited 300, B credited 300. VoucherId is A so the cleanup
        ' can find both rows.
        Rows("insert into ELMEVEX_Acc_Posting (VoucherType,VoucherId,VoucherDate,LedgerId,Debit,Credit,Company_Id,Branch_Id) values ('TST'," & A & ",current_date," & A & ",300,0," & gblCompId & ",1),('TST'," & A & ",current_date," & B & ",0,300," & gblCompId & ",1) returning Posting_Id")

        Dim Form = Report(frmLogin.FMain.MenuItemLedgerGrp, Name)
        Assert.That(Messages, [Is].Empty)
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Shown = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", r.ItemArray))
        ' Each row holds the group, the ledger name twice, debit, credit, signed balance and
        ' balance with side. A gives 300-0=300, "300.00 Dr"; B gives 0-300=-300, "300.00 Cr".
        Assert.That(String.Join(";", Shown), [Is].EqualTo(Name & "," & Name & " A," & Name & " A,300.00,0.00,300.00,300.00 Dr;" & Name & "," & Name & " B," & Name & " B,0.00,300.00,-300.00,300.00 Cr"))
        Viewer.Dispose()

        Report(frmLogin.FMain.MnuLedgerGroupwiseReport, "LE" & Name)
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "a group without ledgers")
        Assert.That(Application.OpenForms.OfType(Of frmRDLCReportViewer).Count, [Is].EqualTo(0))

        Rows("delete from ELMEVEX_Acc_Posting where VoucherType='TST' and VoucherId=" & A & " returning Posting_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & A & "," & B & ") returning Customer_Id")
        Rows("delete from ELMEVEX_ACCGROUP_MST where Group_Id in (" & Groups & ") returning Group_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
