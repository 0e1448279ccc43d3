' Accounts > Balance Sheet opens BalanceSheetReport: View lists USP_BalanceSheet_Report's account groups (balances up
' to the To date of the postings, here one journal: a cash group's ledger debited, an income ledger credited) on the
' Liabilities / Assets sides with equal totals.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class BalanceSheetTest

    <Test>
    Public Sub GroupsBalanceAndPrint()
        ClientSession.InMessageLoop(AddressOf BalanceSheetJob)
    End Sub

    Private Shared Sub BalanceSheetJob()
        LogIn()
        Dim CashGroup = "Cash T" & Now.Ticks
        Dim Cash = TrialBalanceTest.LedgerIn("BSC " & Now.Ticks, CashGroup), Income = TrialBalanceTest.LedgerIn("BSI " & Now.Ticks, "Indirect Incomes " & Now.Ticks)
        Dim Jv = TrialBalanceTest.Post("2002-06-10", Cash, Income, 500)
        Try
            frmLogin.FMain.MnuBalanceSheet.PerformClick()
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of BalanceSheetReport).Single()
            Form.DTPFrom.Value = #6/1/2002#
            Form.DTPTo.Value = #6/30/2002#
            Answering(Sub() Form.BtnView.PerformClick())
            Assert.That(Messages, [Is].Empty)
            Dim Grid = Form.GridDetails, Sides As New List(Of String)
            For r = 1 To Grid.MaxRows
                For Each c In {1, 3}
                    Grid.Row = r : Grid.Col = c
                    Dim Name = Grid.Text
                    Grid.Col = c + 1
                    If Name <> "" Then Sides.Add(c & ":" & Name & "=" & Grid.Text)
                Next
            Next
            Assert.That(Sides, Has.Member("3:" & CashGroup & "=500.00"), "the cash group on the assets side")
            Assert.That(Sides.Where(Function(s) s.StartsWith("1:Profit and Loss A/c=")).Count, [Is].EqualTo(1), "the income as profit")
            Assert.That(Form.TxtLiaAmt.Text, [Is].EqualTo(Form.txtAssetAmt.Text), "both sides total the same")
            Form.Dispose()
        Finally
            TrialBalanceTest.CleanUp(Jv, Cash & "," & Income)
        End Try
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub PrintedBalanceSheetMovedAndMailed()
        ClientSession.InMessageLoop(AddressOf ViewerJob)
    End Sub

    ''' <summary>The balance sheet's print shows it in the report viewer (frmReports); its Move To copies the report into the folder
    ''' that Change Path keeps, also after a Change Path cancelled in the folder browser, and its Mail opens the mail window with that copy to attach: sent, the mail holds it.</summary>
    Private Shared Sub ViewerJob()
        LogIn()
        CRMMailTest.UseTheClientMailSettings()
        Dim N = CStr(Now.Ticks), CashGroup = "Cash V" & N, Folder = IO.Path.Combine(IO.Path.GetTempPath(), "moved" & N)
        Dim Cash = TrialBalanceTest.LedgerIn("BSC " & N, CashGroup), Income = TrialBalanceTest.LedgerIn("BSI " & N, "Indirect Incomes " & N)
        Dim Jv = TrialBalanceTest.Post("2002-06-10", Cash, Income, 500)
        IO.Directory.CreateDirectory(Folder)
        SaveSetting("Mail", "Path", "CopyFolder", Folder) ' the folder as Change Path keeps it
        Dim Click = Sub(Target As Control) Answering(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Target, {EventArgs.Empty}))
        Try
            frmLogin.FMain.MnuBalanceSheet.PerformClick()
            Dim Form = frmLogin.FMain.MdiChildren.OfType(Of BalanceSheetReport).Single()
            Form.DTPFrom.Value = #6/1/2002#
            Form.DTPTo.Value = #6/30/2002#
            Answering(Sub() Form.Print()) ' what its Print button runs; the designer keeps the button hidden
            Assert.That(Messages, [Is].Empty, "printed")
            Dim Viewer = Application.OpenForms.OfType(Of frmReports).Single()
            Dim Browser As New System.Windows.Forms.Timer With {.Interval = 50} ' presses Cancel in the folder browser
            AddHandler Browser.Tick, Sub()
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                             Dim Cancel = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Cancel")
                                             If f.GetType().Name <> "MessageBoxForm" AndAlso Cancel IsNot Nothing Then Cancel.PerformClick()
                                         Next
                                     End Sub
            Browser.Start()
            Click(Viewer.Txt_ChPath)
            Browser.Stop()
            Assert.That(Messages, [Is].EqualTo("Do You want to Change to Folder;"), "Change Path cancelled: no folder set")
            Click(Viewer.Txt_Mtf)
            Assert.That(Messages, [Is].EqualTo("Report Moved to " & Folder & ";"))
            Assert.That(IO.File.ReadAllText(IO.Path.Combine(Folder, "Report.html")), Does.Contain(CashGroup).And.Contain("500.00"), "the balance sheet moved")
            Click(Viewer.Txt_Mail)
            Dim Mail = Application.OpenForms.OfType(Of FrmOutlookMail).Single()
            Assert.That(Mail.TxtAtt.Text, [Is].EqualTo("Report.html"))
            Answering(Sub() GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Mail.LinkLabel1, {New LinkLabelLinkClickedEventArgs(Nothing)}))
            Mail.TxtTo.Text = "bs" & N & "@example.com"
            Mail.TxtSub.Text = "Balance Sheet " & N
            Answering(AddressOf Mail.Button1.PerformClick)
            Assert.That(Messages, [Is].EqualTo("Mail Successfully Send;"))
            Dim Sent = CRMMailTest.Mails("bs" & N & "@example.com")
            Assert.That(Sent.Length, [Is].EqualTo(1))
            Assert.That(CRMMailTest.Attached(Sent(0), "Report.html"), Does.Contain(CashGroup), "the moved balance sheet attached")
            Mail.Dispose()
            Viewer.Dispose()
            Form.Dispose()
        Finally
            TrialBalanceTest.CleanUp(Jv, Cash & "," & Income)
            DeleteSetting("Mail", "Path")
        End Try
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
