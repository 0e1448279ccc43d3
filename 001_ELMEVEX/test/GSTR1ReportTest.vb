' GST > GSTR 1 (Sales) opens FormGSTR1 (Tag GSTR1 Report): for the company, a customer and the bill dates, OK shows the
' sales bills' summary (USP_GSTR1_Report_Summary: one row per bill) or, with Detail, one row per bill and tax rate
' (USP_GSTR1_Report), with the number of invoices, their value (each bill once) and the number of recipients; the
' cancelled bills only with "Cancelled Bill" ticked; with Excel ticked the same rows go to a workbook saved where the
' save dialog says; an empty company, or nothing in the filter, is refused.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Windows Forms controls and the save dialog need a single-threaded apartment, so the fixture runs
''' its tests under STA.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class GSTR1ReportTest

    ''' <summary>A ledger of the company under Group, with a GSTIN, in Tamil Nadu (StateMst 5); returns its id.</summary>
    Friend Shared Function NewParty(ByVal Name As String, Optional ByVal Group As Integer = 27) As String
        ' The ledger comes from ReceiptTest.NewLedger, and its id string is used below, unquoted,
        ' in SQL.
        Dim Id = ReceiptTest.NewLedger(Name)
        ' Every party made here gets the same GSTIN and state code '33', which the report shows as
        ' "33-Tamil Nadu". The default group 27 is for a customer; the GSTR2 tests pass 23 so that
        ' the supplier help lists the party.
        Rows("update ELMEVEX_CUSTOMER_MST set GSTNo='33AAAAA0000A1Z5',StateId=5,StateCode='33',Group_Id=" & Group & " where Customer_Id=" & Id & " returning Customer_Id")
        Return Id
    End Function

    ''' <summary>A sales bill of Day to Customer with lines "amount/CGST%/SGST%/IGST%" and their tax; returns its id.</summary>
    Friend Shared Function NewBill(ByVal Customer As String, ByVal No As Long, ByVal Day As Date, ByVal Cancelled As String, ByVal ParamArray Lines() As String) As String
        ' Each line such as "1000/9/9/0" becomes {1000, 9, 9, 0}: its amount, then its CGST, SGST
        ' and IGST rates. Val reads a decimal point, so "2.5" gives 2.5.
        Dim L = Lines.Select(Function(s) s.Split("/"c).Select(Function(v) Val(v)).ToArray()).ToArray()
        ' Tax(i) adds amount × rate i / 100 over the lines. For "1000/9/9/0" and "500/2.5/2.5/0",
        ' Tax(1) = 90 + 12.5 = 102.5, Tax(2) = 102.5 and Tax(3) = 0.
        Dim Tax = Function(i As Integer) L.Sum(Function(x) x(0) * x(i) / 100)
        ' Total is the sum of the amounts, 1500 in that example. Net_Amount below then comes to
        ' 1500 + 205 = 1705, the TotalAmt the summary asserts.
        Dim Total = L.Sum(Function(x) x(0))
        ' The new id is max + 1, worked out inside the insert. CGST goes to VAT_Amount, SGST to
        ' SGSTAmt and IGST to IGSTAmt. Company and fiscal year come from the logged-in session so
        ' that the report's company filter sees the bill. Cancelled is the 'Y'/'N' flag the tests
        ' pass.
        Dim Id = Rows("insert into ELMEVEX_Sales_Bill_Header (Sales_Bill_Id,Sales_Bill_No,Sales_Bill_Date,Type,Fiscal_Year,Company_Id,Customer_Id,Total_Amount,VAT_Amount,SGSTAmt,IGSTAmt,SalesExciseAmt,Net_Amount,Cancellation)" &
                      " select coalesce(max(Sales_Bill_Id),0)+1," & No & ",'" & Format(Day, "yyyy-MM-dd") & "','R','" & gblFiscalYear & "'," & gblCompId & "," & Customer & "," & Total & "," &
                      Tax(1) & "," & Tax(2) & "," & Tax(3) & ",0," & (Total + Tax(1) + Tax(2) + Tax(3)) & ",'" & Cancelled & "' from ELMEVEX_Sales_Bill_Header returning Sales_Bill_Id")
        ' Each line becomes one detail row with quantity 1, rate and amount equal to the line
        ' amount, and its three percentages. The detail report turns these into rates: 9 + 9 shows
        ' as 18, and 2.5 + 2.5 as 5.
        For Each x In L
            Rows("insert into ELMEVEX_Sales_Bill_Detail (Sales_Bill_Detail_Id,Sales_Bill_Id,Quantity,Rate,Amount,SalesDiscAmt,VAT_Percentage,SGSTPer,IGSTPer) select coalesce(max(Sales_Bill_Detail_Id),0)+1," &
                 Id & ",1," & x(0) & "," & x(0) & ",0," & x(1) & "," & x(2) & "," & x(3) & " from ELMEVEX_Sales_Bill_Detail returning Sales_Bill_Detail_Id")
        Next
        Return Id
    End Function

    ''' <summary>The report shown: its parameter lines, then each row of its data source (cells joined by ",", rows by ";").</summary>
    Friend Shared Function Shown(ParamArray Columns() As String) As String
        ' Single throws unless exactly one viewer is open, so each call disposes its viewer before
        ' returning.
        Dim Viewer = Application.OpenForms.OfType(Of frmRDLCReportViewer).Single()
        ' The parameter text comes from the first control on the first tab page of the viewer's
        ' TabControl, so it depends on the viewer's control layout.
        Dim Params = Viewer.ReportViewer1.Controls.OfType(Of TabControl).Single().TabPages(0).Controls(0).Text
        Dim Data = Viewer.ReportViewer1.LocalReport.DataSources.Single()
        ' Only parameter lines indented by two spaces are kept, trimmed and joined by spaces, for
        ' example "NoofInv = 1 TotalAmt = 1705 NoofCus = 1". After a "|" comes the data source's
        ' name, then the requested columns of each row.
        Dim Result = String.Join(" ", Params.Split({vbCrLf}, StringSplitOptions.None).Where(Function(s) s.StartsWith("  ")).Select(Function(s) s.Trim())) & "|" & Data.Name & "|" &
                     String.Join(";", Data.Value.Rows.Cast(Of DataRow).Select(Function(r) String.Join(",", Columns.Select(Function(c) Convert.ToString(r(c))))))
        Viewer.Dispose()
        Return Result
    End Function

    ''' <summary>Runs Act while a timer answers the save dialog it opens (its name box and Save button) with Path.</summary>
    Friend Shared Sub SavingAs(ByVal Path As String, ByVal Act As Action)
        ' The forms timer ticks on the UI thread while the modal dialog opened by Act runs its own
        ' message loop, so the handler can fill in the dialog while Act is blocked.
        Dim Saver As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler Saver.Tick, Sub()
                                   ' The handler loops over a copy of the open forms, because
                                   ' pressing Save closes a form while the loop is still running.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       ' A form is treated as a file dialog's window only when its
                                       ' private "owner" field holds a FileDialog; every other
                                       ' form is skipped.
                                       Dim Owner = f.GetType().GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       Dim Dialog = If(Owner Is Nothing, Nothing, TryCast(Owner.GetValue(f), FileDialog))
                                       If Dialog Is Nothing Then Continue For
                                       ' Part reads a private field of the FileDialog, and Inner
                                       ' reads a private field of any object. Both depend on those
                                       ' field names existing.
                                       Dim Part = Function(Name As String) GetType(FileDialog).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Dialog)
                                       Dim Inner = Function(Holder As Object, Name As String) Holder.GetType().GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Holder)
                                       ' Mono's file view makes the thumbnails of the images it lists on a thread that, holding a lock, waits
                                       ' for this loop, and the dialog's close takes that lock: the button is pressed only while the lock is free,
                                       ' and it is held through the press.
                                       Dim Thumbs = Inner(Part("mwfFileView"), "thumbCreator")
                                       ' When there is no thumbnail maker, a new object is locked
                                       ' instead, and TryEnter on it succeeds.
                                       Dim Lock = If(Thumbs Is Nothing, New Object, Inner(Thumbs, "lockobject"))
                                       ' If the lock is busy, this tick is skipped and the next
                                       ' one tries again 50 ms later.
                                       If Not Threading.Monitor.TryEnter(Lock) Then Continue For
                                       Try
                                           ' The path is typed without an extension; Sheet and the
                                           ' tests open Path & ".xlsx".
                                           CType(Part("fileNameComboBox"), ComboBox).Text = Path
                                           CType(Part("openSaveButton"), Button).PerformClick()
                                       Finally
                                           Threading.Monitor.Exit(Lock)
                                       End Try
                                   Next
                               End Sub
        ' The timer is started before Act so that it is already running when the dialog opens, and
        ' it is stopped once Act returns.
        Saver.Start()
        Act()
        Saver.Stop()
    End Sub

    ''' <summary>The sheet of Book (Path & ".xlsx") whose A5 is Head: rows 4 and 6 on (cells 1 to Cols joined by ",", rows by ";").</summary>
    Friend Shared Function Sheet(ByVal Path As String, ByVal Head As String, ByVal Cols As Integer) As String
        ' Using releases the workbook so that the tests can delete the file afterwards.
        Using Book As New ClosedXML.Excel.XLWorkbook(Path & ".xlsx")
            ' Single throws unless exactly one sheet has Head in A5.
            Dim Ws = Book.Worksheets.Single(Function(w) w.Cell(5, 1).GetString() = Head)
            ' Numbers are written with the invariant culture, so 102.5 keeps its point. Blank
            ' cells give "".
            Dim Text = Function(v As ClosedXML.Excel.XLCellValue) If(v.IsText, v.GetText(), If(v.IsBlank, "", v.GetUnifiedNumber().ToString(Globalization.CultureInfo.InvariantCulture)))
            Dim Line = Function(r As Integer) String.Join(",", Enumerable.Range(1, Cols).Select(Function(c) Text(Ws.Cell(r, c).Value)))
            ' The result is row 4 (the totals) followed by rows 6 to the last used row; header row
            ' 5 is skipped. With a last row of 8, Range(6, 3) yields 6, 7 and 8.
            Return String.Join(";", {4}.Concat(Enumerable.Range(6, Ws.LastRowUsed().RowNumber() - 5)).Select(Line))
        End Using
    End Function

    <Test>
    Public Sub SummaryDetailAndCancelledBills()
        ClientSession.InMessageLoop(AddressOf ShowJob)
    End Sub

    Private Shared Sub ShowJob()
        LogIn()
        ' The bill number is 800000000 plus Ticks mod 100000000, so each run gets a new number and
        ' party name.
        Dim No = 800000000 + Now.Ticks Mod 100000000, Name = "G1 " & No
        Dim Party = NewParty(Name)
        ' The live bill has 1000 at CGST 9 + SGST 9 and 500 at 2.5 + 2.5, for a net of 1705.
        Dim Bill = NewBill(Party, No, Today, "N", "1000/9/9/0", "500/2.5/2.5/0")
        ' The cancelled bill, on the same day, has 200 at IGST 18: 200 + 36 = 236.
        NewBill(Party, No + 1, Today, "Y", "200/0/0/18")
        frmLogin.FMain.MnuGSTR1Report.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormGSTR1).Single()
        ' The screen opens with the logged-in company's name, trimmed.
        Assert.That(Form.Tag & "," & Form.txtCompany.Text, [Is].EqualTo("GSTR1 Report," & Trim(gblCompDet.Company)))
        Form.DateTimePickerFromDate.Value = Today : Form.DateTimePickerToDate.Value = Today
        ReceiptTest.EnterLedger(Form.txtCustomer, Name)
        ' Picking the customer through its help puts the customer's id in the Tag.
        Assert.That(Form.txtCustomer.Tag, [Is].EqualTo(Val(Party)), "the customer picked through its help")

        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        ' The summary leaves out the cancelled bill: 1 invoice worth 1705, with CGST and SGST of
        ' 102.5 each.
        Assert.That(Shown("Sales_Bill_No", "GSTNo", "Total_Amount", "VAT_Amount", "SGSTAmt", "IGSTAmt", "Net_Amount"),
                    [Is].EqualTo("NoofInv = 1 TotalAmt = 1705 NoofCus = 1|GSTR1_DS_USP_GSTR1_Report_Summary|" & No & ",33AAAAA0000A1Z5,1500.0000,102.5000,102.5000,0.0000,1705.0000"), "summary: the live bill")

        Form.rbDetail.Checked = True
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        ' The detail has two rows for the same bill, rate 5 on 500 and rate 18 on 1000, each
        ' carrying the bill's 1705. The totals still read 1 invoice and 1705, not 3410.
        Assert.That(Shown("Sales_Bill_No", "PlaceofSupply", "Rate", "TaxableValue", "Net_Amount"),
                    [Is].EqualTo("NoofInv = 1 TotalAmt = 1705 NoofCus = 1|GSTR1_DS_USP_GSTR1_Report|" & No & ",33-Tamil Nadu,5.0000,500.0000,1705.0000;" & No & ",33-Tamil Nadu,18.0000,1000.0000,1705.0000"),
                    "detail: a row per rate, the bill counted once")

        Form.CheckBox1.Checked = True
        Form.rbSummary.Checked = True
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        ' With the box ticked, only the cancelled bill is listed: IGST 36, total 236.
        Assert.That(Shown("Sales_Bill_No", "IGSTAmt", "Net_Amount"), [Is].EqualTo("NoofInv = 1 TotalAmt = 236 NoofCus = 1|GSTR1_DS_USP_GSTR1_Report_Summary|" & (No + 1) & ",36.0000,236.0000"), "cancelled bills")

        Form.CheckBox1.Checked = False
        ' No bill falls between three days ago and yesterday.
        Form.DateTimePickerFromDate.Value = Today.AddDays(-3) : Form.DateTimePickerToDate.Value = Today.AddDays(-1)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "no bill in the dates")
        ' The company check is asserted separately, after the no-rows case.
        Form.txtCompany.Text = ""
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"))

        ' Details are deleted before headers, and headers before the customer they name.
        Rows("delete from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id in (select Sales_Bill_Id from ELMEVEX_Sales_Bill_Header where Customer_Id=" & Party & ") returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Sales_Bill_Header where Customer_Id=" & Party & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Party & " returning Customer_Id")
        ' Both the report form and the main form are disposed so that the next test finds none
        ' open.
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub DetailAndSummaryExportedToExcel()
        ClientSession.InMessageLoop(AddressOf ExcelJob)
    End Sub

    Private Shared Sub ExcelJob()
        LogIn()
        ' This uses a different base, 810000000; both bills here are live.
        Dim No = 810000000 + Now.Ticks Mod 100000000, Name = "G1X " & No
        Dim Party = NewParty(Name)
        NewBill(Party, No, Today, "N", "1000/9/9/0", "500/2.5/2.5/0")
        NewBill(Party, No + 1, Today, "N", "200/0/0/18")
        frmLogin.FMain.MnuGSTR1Report.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormGSTR1).Single()
        Form.DateTimePickerFromDate.Value = Today : Form.DateTimePickerToDate.Value = Today
        ReceiptTest.EnterLedger(Form.txtCustomer, Name)
        Form.chkExcel.Checked = True
        ' The suffixes "d" and "s" give the detail and summary exports separate files.
        Dim Book = IO.Path.Combine(IO.Path.GetTempPath(), "gstr1" & No)

        Form.rbDetail.Checked = True
        ' SavingAs answers the save dialog that the export opens, with the detail file's path.
        SavingAs(Book & "d", Sub() Answering(AddressOf Form.ButtonShowReport.PerformClick))
        Assert.That(Messages, [Is].EqualTo("Report Exported Successfully;"))
        ' Row 4 holds the totals: 1 recipient, 2 invoices, value 1941 (1705 + 236) and taxable
        ' 1700 (1500 + 200). One row follows per bill and rate; the last column of the first
        ' bill's 18% row is blank.
        Assert.That(Sheet(Book & "d", "GSTIN/UIN of Recipient", 9), [Is].EqualTo("1,,2,,1941,,,1700,0;" &
                    "33AAAAA0000A1Z5," & Name & "," & No & "," & Format(Today, "yyyy-MM-dd") & "T00:00:00,1705,33-Tamil Nadu,5,500,0;" &
                    "33AAAAA0000A1Z5," & Name & "," & No & "," & Format(Today, "yyyy-MM-dd") & "T00:00:00,1705,33-Tamil Nadu,18,1000,;" &
                    "33AAAAA0000A1Z5," & Name & "," & (No + 1) & "," & Format(Today, "yyyy-MM-dd") & "T00:00:00,236,33-Tamil Nadu,18,200,0"), "the detail: totals, then a row per bill and rate")

        Form.rbSummary.Checked = True
        SavingAs(Book & "s", Sub() Answering(AddressOf Form.ButtonShowReport.PerformClick))
        Assert.That(Messages, [Is].EqualTo("Report Exported Successfully;"))
        ' The summary's totals read taxable 1700, IGST 36, CGST and SGST 102.5 each, and value
        ' 1941. The second bill's row reads 200, 36, 0, 0, 0, 236.
        Assert.That(Sheet(Book & "s", "Date", 10), Does.StartWith(",1,,2,1700,36,102.5,102.5,0,1941;").And.Contain("," & Name & ",33AAAAA0000A1Z5," & (No + 1) & ",200,36,0,0,0,236"), "the summary: totals, then a row per bill")
        Using Book2 As New ClosedXML.Excel.XLWorkbook(Book & "s.xlsx")
            ' D6 must read as the plain invoice number, with no date format applied to it.
            Assert.That(Book2.Worksheets.Single(Function(w) w.Cell(5, 1).GetString() = "Date").Cell(6, 4).GetFormattedString(), [Is].EqualTo(CStr(No)), "the invoice no shown as the number, not as a date")
        End Using

        ' The workbooks are deleted first, then the rows this test inserted.
        IO.File.Delete(Book & "d.xlsx") : IO.File.Delete(Book & "s.xlsx")
        Rows("delete from ELMEVEX_Sales_Bill_Detail where Sales_Bill_Id in (select Sales_Bill_Id from ELMEVEX_Sales_Bill_Header where Customer_Id=" & Party & ") returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_Sales_Bill_Header where Customer_Id=" & Party & " returning Sales_Bill_Id")
        Rows("delete from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Party & " returning Customer_Id")
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
