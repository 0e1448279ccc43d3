' Report > Contract Details Report opens FormContractDetailsreport: a customer picked through the ledger help, Show
' lists the active contracts of the company that run within the dates, with the days left to their end
' (USP_Contract_Details_Report); Print hands them to the viewer; dates the wrong way round are refused; dates that no
' contract runs in show "Records Not Found".
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ContractDetailsReportTest

    <Test>
    Public Sub ContractsWithinTheDatesListedAndPrinted()
        ClientSession.InMessageLoop(AddressOf ContractJob)
    End Sub

    ''' <summary>A contract No of the customer, running From..To days from today, of Value, Active Y/N.</summary>
    Private Shared Sub Contract(ByVal Customer As String, ByVal No As Integer, ByVal From As Integer, ByVal [To] As Integer, ByVal Value As Integer, ByVal Active As String)
        Rows("insert into ELMEVEX_ContractDetails (contract_ID,Customer_id,Contract_No,Contract_date,Contract_Detail_No,Contract_from_date,Contract_To_date,Contract_Value,Active,company_id)" &
             " select isnull(max(contract_ID),0)+1," & Customer & "," & No & ",current_date-40,'CD" & No & "',current_date+" & From & ",current_date+" & [To] & "," & Value & ",'" & Active & "'," & gblCompId &
             " from ELMEVEX_ContractDetails returning contract_ID")
    End Sub

    Private Shared Sub ContractJob()
        LogIn()
        Dim Name = "CDR " & Now.Ticks
        Dim A = ReceiptTest.NewLedger(Name), B = ReceiptTest.NewLedger("O" & Name)
        Contract(A, 1, -30, 20, 5000, "Y")
        Contract(A, 2, -60, -10, 700, "Y")
        Contract(A, 3, -30, 20, 900, "N")
        Contract(A, 4, 30, 90, 800, "Y")
        Contract(B, 5, -30, 20, 600, "Y")
        frmLogin.FMain.Mnuitemcontractdetailsrpt.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormContractDetailsreport).Single()
        Assert.That(Form.Tag, [Is].EqualTo("R"))
        Form.DateTimePickerFromDate.Value = Today.AddDays(-15)
        Form.DateTimePickerToDate.Value = Today
        ReceiptTest.EnterLedger(Form.TextBoxCustomer, Name)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Assert.That(LedgerReportTest.Shown(Form.GrdDtls), [Is].EqualTo("2," & LedgerReportTest.Day(40) & "," & Name & ",CD2," & LedgerReportTest.Day(60) & "," & LedgerReportTest.Day(10) & ",700.00,-10;" &
                                                                       "1," & LedgerReportTest.Day(40) & "," & Name & ",CD1," & LedgerReportTest.Day(30) & "," & LedgerReportTest.Day(-20) & ",5000.00,20"))
        Form.ButtonPrint.PerformClick()
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        Assert.That(Viewer.ReportViewer1.LocalReport.DataSources.Single().Value.Rows.Count, [Is].EqualTo(2), "printed")
        Viewer.Dispose()
        Form.DateTimePickerFromDate.Value = Today.AddDays(100)
        Form.DateTimePickerToDate.Value = Today.AddDays(110)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "no contract runs then")
        Form.DateTimePickerFromDate.Value = Today.AddDays(1)
        Form.DateTimePickerToDate.Value = Today
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("From date should be less than to Todate;"))
        Form.Dispose()
        Rows("delete from ELMEVEX_ContractDetails where Customer_id in (" & A & "," & B & ") returning contract_ID")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id in (" & A & "," & B & ") returning Customer_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
