' The expense job: Accounts > Expense Report opens FormExpenseReport (Tag FormExpenseReport); Proceed hands the
' month-wise totals of the expense ledgers' postings (USP_MonthWise_Expense_Report) to the report viewer; Chart shows a
' picked ledger's (same procedure) or all expense ledgers' (USP_MonthWise_Expense_Report_Overall) totals in FormBarChart.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ExpenseReportTest

    <Test>
    Public Sub ExpenseTotalsByMonth()
        ClientSession.InMessageLoop(AddressOf ExpenseJob)
    End Sub

    Private Shared Sub ExpenseJob()
        LogIn()
        Dim Name = "EX " & Now.Ticks, Month = CDate(gDate).Month
        ' HAVING with no GROUP BY filters the single aggregate row, so nothing is inserted when
        ' the group already exists. Created is then "", and cleanup leaves the group alone.
        Dim Created = Rows("insert into ELMEVEX_ACCGROUP_MST (Group_Id,GroupName,Active) select max(Group_Id)+1,'Indirect Expenses','Y' from ELMEVEX_ACCGROUP_MST having not exists (select 1 from ELMEVEX_ACCGROUP_MST where GroupName='Indirect Expenses') returning Group_Id")
        Dim Ledger = ReceiptTest.NewLedger(Name), Bank = ReceiptTest.NewLedger(Name & " bank")
        ' min(Group_Id) picks one group even if several share the name.
        Rows("update ELMEVEX_CUSTOMER_MST set Group_Id=(select min(Group_Id) from ELMEVEX_ACCGROUP_MST where GroupName='Indirect Expenses') where Customer_Id=" & Ledger & " returning Customer_Id")
        ' A balanced voucher on gDate: 500 Dr to the expense ledger and 500 Cr to the bank ledger.
        ' The 'TST' type lets cleanup find it.
        Rows("insert into ELMEVEX_Acc_Posting (VoucherType,VoucherId,VoucherDate,LedgerId,Debit,Credit,Company_Id,Branch_Id) values ('TST'," & Ledger & ",'" & Format(CDate(gDate), "yyyy-MM-dd") & "'," & Ledger & ",500,0," & gblCompId & "," & gblBranchDet.Branch_Id & "),('TST'," & Ledger & ",'" & Format(CDate(gDate), "yyyy-MM-dd") & "'," & Bank & ",0,500," & gblCompId & "," & gblBranchDet.Branch_Id & ") returning Posting_Id")

        frmLogin.FMain.MnuExpenseReport.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormExpenseReport).Single()
        Assert.That(Form.Tag, [Is].EqualTo("FormExpenseReport"))
        ' Index 0 stands for no month chosen, hence the message.
        Form.ComboBoxMonth.SelectedIndex = 0
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please select the month ;"), "a month is needed")

        Form.ButtonCancel.PerformClick()
        Form.TextBoxCustomer.Text = Name
        ' OnKeyDown is protected, so it is invoked through reflection; F2 opens the ledger help,
        ' which picks the ledger by its name.
        Answering(Sub() GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form.TextBoxCustomer, {New KeyEventArgs(Keys.F2)}))
        Assert.That(Form.TextBoxCustomer.Tag, [Is].EqualTo(Val(Ledger)), "the expense ledger picked by its help")
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Dim Row = Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Cast(Of DataRow).Single()
        ' Each month has two columns after the name, at 2m − 1 and 2m for month m (May gives 9 and
        ' 10). They hold 500.00 and 0.00, and STotal is 500.00.
        Assert.That(String.Join(",", Row(0), Row(Month * 2 - 1), Row(Month * 2), Row("STotal")), [Is].EqualTo(Name & ",500.00,0.00,500.00"), "the ledger's month")
        Viewer.Dispose()

        Answering(Sub() Form.BtnChart.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Application.OpenForms.OfType(Of FormBarChart).Single().Dispose()
        ' With no ledger picked, Chart totals all expense ledgers.
        Form.TextBoxCustomer.Text = "" : Form.TextBoxCustomer.Tag = ""
        Form.ComboBoxYear.Text = "2011"
        Answering(Sub() Form.BtnChart.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "no expense in that year: the overall row's STotal is 0.00")

        Form.Dispose()
        ' Postings go before the ledgers they point to, and the group goes last, only if this test
        ' created it.
        Rows("delete from ELMEVEX_Acc_Posting where VoucherType='TST' and VoucherId=" & Ledger & " returning Posting_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & Ledger & "," & Bank & ") returning Customer_Id")
        If Created <> "" Then Rows("delete from ELMEVEX_ACCGROUP_MST where Group_Id=" & Created & " returning Group_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
