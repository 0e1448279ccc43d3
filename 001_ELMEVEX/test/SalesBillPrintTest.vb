' Sales Bill Print (Reports > Sales, MnuItemSalesPrint) opens FormSalesBillPrint: Print sends each bill from the From
' bill to the To bill through its Crystal print (UspSalesBillPrintNewPELLELIA; the layout's data in SalesBillPrint.xml)
' to the printer (here none: the print folder of the report stand-in); bills and copies are required.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesBillPrintTest

    <Test>
    Public Sub BillsOfTheRangePrinted()
        ClientSession.InMessageLoop(
            Sub()
                ' Ticks make every name of this run unique, so the printed text can be searched
                ' for "PO" & N without matching bills of earlier runs.
                Dim N = CStr(Now.Ticks)
                Dim Id = DCReportBillWiseTest.Bill(N, 0)
                ' Adds an active base currency only when none exists: the select has an aggregate
                ' and no group by, so it gives one row, or none when the having clause fails.
                Rows("insert into CurrencyMaster (CurrencyId,CurrencyCode,Currency,Active,BaseCurrency,EXCHANGE_RATE,CURRENCY_DECIMAL) select isnull(max(CurrencyId),0)+1,'INR','Rupee',1,'Y',1,'Paise' from CurrencyMaster" &
                     " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
                LogIn()
                Answering(AddressOf frmLogin.FMain.MnuItemSalesPrint.PerformClick)
                Assert.That(Messages, [Is].Empty, "opens without an error")
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBillPrint).Single()
                Dim Copies = Form.Controls.Find("TextBoxNoOfCopies", True).First()
                ' Copies is emptied so both checks can be seen in turn; the From bill is checked
                ' before the copies, so the first press reports only the missing bill.
                Copies.Text = ""
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(Messages, Does.EndWith("Please Select the From Bill No ;"), "no bill picked")
                For Each Box In {"TextBoxFromBillNo", "TextBoxToBillNo"}
                    ' The form takes the range from the boxes' Tag, not their Text, so the bill's
                    ' id goes there; with the same id in both, the range is this one bill.
                    Form.Controls.Find(Box, True).First().Tag = Id
                Next
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(Messages, Does.EndWith("Please Enter the No of Copies ;"), "no copies")
                Copies.Text = "1"
                ' Removed first, so the file read after the press can only be the one this print
                ' wrote.
                IO.File.Delete(CryXmlPath & "\SalesBillPrint.xml")
                Dim Folder = IO.Path.Combine(IO.Path.GetTempPath(), "elmevex-print")
                ' The files already in the folder are remembered so that Except leaves only this
                ' press's output; a missing folder counts as empty.
                Dim Before = If(IO.Directory.Exists(Folder), IO.Directory.GetFiles(Folder), New String() {})
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Assert.That(Messages, [Is].EqualTo(Global_StrPrintMessage & ";"), "printed")
                Assert.That(IO.File.ReadAllText(CryXmlPath & "\SalesBillPrint.xml"), Does.Contain("OB Item " & N).And.Contain("<taxableamt>200.0000<"), "the bill's data")
                ' This machine has no printer: the printed copy is in the print folder.
                Dim Printed = IO.Directory.GetFiles(Folder).Except(Before).Select(Function(f) IO.File.ReadAllText(f)).ToArray()
                ' The file count is put in front, so StartWith "1%PDF" checks that there is
                ' exactly one new file and that it is a PDF; 236 net on 200 taxable is 18% added.
                Assert.That(Printed.Length & String.Join("", Printed), Does.StartWith("1%PDF").And.Contain("pono = PO" & N & " /").And.Contain("taxableamt = 200.00)").And.Contain("RsInWords = Two Hundred Thirty Six "), "one copy of the bill: 200 taxable, 236 net")
                Assert.That(String.Join("", Printed), Does.Contain("  ISEWAY = "), "the parameters set after the pictures too")
                IO.File.Delete(CryXmlPath & "\SalesBillPrint.xml")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

    ''' <summary>Three bills stored one after another; the second, cancelled on the Sales Bill Cancel screen, is not printed
    ''' from the first bill to the last.</summary>
    <Test>
    Public Sub CancelledBillBetweenNotPrinted()
        ClientSession.InMessageLoop(
            Sub()
                Dim N = CStr(Now.Ticks)
                ' Three bills in a row, with the cancelled one between First and Last, so the
                ' range From First To Last covers it.
                Dim First = DCReportBillWiseTest.Bill(N, 0), Cancelled = DCReportBillWiseTest.Bill(N & "C", 0)
                Dim Last = DCReportBillWiseTest.Bill(N & "L", 0)
                Rows("insert into CurrencyMaster (CurrencyId,CurrencyCode,Currency,Active,BaseCurrency,EXCHANGE_RATE,CURRENCY_DECIMAL) select isnull(max(CurrencyId),0)+1,'INR','Rupee',1,'Y',1,'Paise' from CurrencyMaster" &
                     " having not exists (select 1 from CurrencyMaster where BaseCurrency='Y' and Active=1) returning CurrencyId")
                LogIn()
                Dim Cancel = SalesBillCancelTest.Listed(Of FormSalesBillCancellation)(frmLogin.FMain.MenuItemInvoiceCancellation, Today)
                ClickToolbar(Cancel, "Help")
                SalesBillCancelTest.BillRow(Cancel, Cancelled).Cells("Select").Value = True
                ClickToolbar(Cancel, "Save")
                Assert.That(Messages, [Is].EqualTo("Do you want to cancel the selected Invoice(s) ?;Record Cancelled;"))
                Cancel.Dispose()
                Answering(AddressOf frmLogin.FMain.MnuItemSalesPrint.PerformClick)
                Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormSalesBillPrint).Single()
                Form.Controls.Find("TextBoxFromBillNo", True).First().Tag = First
                Form.Controls.Find("TextBoxToBillNo", True).First().Tag = Last
                Form.Controls.Find("TextBoxNoOfCopies", True).First().Text = "1"
                Dim Folder = IO.Path.Combine(IO.Path.GetTempPath(), "elmevex-print")
                Dim Before = If(IO.Directory.Exists(Folder), IO.Directory.GetFiles(Folder), New String() {})
                DCReportBillWiseTest.Press(Form, "ButtonShowReport")
                Dim Printed = IO.Directory.GetFiles(Folder).Except(Before).Select(Function(f) IO.File.ReadAllText(f)).ToArray()
                ' A 2 straight after the print message means two new files: the range spans three
                ' bills, but the cancelled one is left out.
                Assert.That(Messages & Printed.Length & String.Join("", Printed), Does.StartWith(Global_StrPrintMessage & ";2%PDF").And.Contain("pono = PO" & N & " /").And.Contain("pono = PO" & N & "L /"), "the first and the last bill alone")
                IO.File.Delete(CryXmlPath & "\SalesBillPrint.xml")
                Form.Dispose()
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
