' Reports > Trade License Expiry Status opens FormTradeLicenseExpiry (Tag "R"): each company's trade licence (TR No,
' issue and expiry date of the company master) as on a date: Expired before it, Expiring within the days given, else Active.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' Checks the trade licence expiry report against two companies inserted with known licence dates.
''' A load as on 3 Feb 2001 with the default days must mark A expired and B expiring. The days box
''' and the status filter then narrow the list, a days value that is not a number is refused, and an
''' as-on date before every expiry finds no expired licence.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class TradeLicenseExpiryTest

    <Test>
    Public Sub LicencesByStatusAsOnADay()
        ClientSession.InMessageLoop(AddressOf ExpiryJob)
    End Sub

    Private Shared Sub ExpiryJob()
        LogIn()
        Dim Name = "TL " & Now.Ticks
        ' Both rows take their ids from the same max, +1 and +2, in one statement. The later
        ' delete turns the ";" between the returned ids into ",".
        Dim Ids = Rows("insert into ELMEVEX_COMPANY_MST (Company_Id,Company_Name,Banner,IssueDate,ExpiryDate,Active) select coalesce(max(Company_Id),0)+1,'" & Name & " A','TR1','20000110'::timestamp,'20010110'::timestamp,'Y' from ELMEVEX_COMPANY_MST" &
                       " union all select coalesce(max(Company_Id),0)+2,'" & Name & " B','TR2','20000301'::timestamp,'20010301'::timestamp,'Y' from ELMEVEX_COMPANY_MST returning Company_Id")
        ' Mine keeps only the grid rows that start with this run's name, so other companies in the
        ' grid don't affect the checks.
        Dim Mine = Function(F As FormTradeLicenseExpiry) String.Join(";", DebitCreditReportTest.GridText(F.GridDtls).Split(";"c).Where(Function(r) r.StartsWith(Name)))

        Assert.That(frmLogin.FMain.mnuTLES.Visible And frmLogin.FMain.MenuItemExit.Visible, "the report and Exit each granted by its own rights row")
        frmLogin.FMain.mnuTLES.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormTradeLicenseExpiry).Single()
        Assert.That(Form.Tag, [Is].EqualTo("R"))
        Form.DateTimePickerAsOn.Value = #2/3/2001#
        Answering(Sub() Form.ButtonLoad.PerformClick())
        ' A expires 10 Jan 2001, 24 days before 3 Feb, giving -24 and Expired. B expires 1 Mar
        ' 2001, 26 days after, giving 26 and Expiring.
        Assert.That(Messages & Mine(Form), [Is].EqualTo(Name & " A,TR1,10/01/2000,10/01/2001,-24,Expired;" & Name & " B,TR2,01/03/2000,01/03/2001,26,Expiring"), "both, within 30 days")
        Form.TextBoxDays.Text = "20"
        Form.ComboBoxStatus.Text = "Active"
        Answering(Sub() Form.ButtonLoad.PerformClick())
        ' With 20 days, B's 26 days fall outside the window and it turns Active. The Active filter
        ' drops A, which has expired.
        Assert.That(Mine(Form), [Is].EqualTo(Name & " B,TR2,01/03/2000,01/03/2001,26,Active"), "not within 20 days")
        Assert.That(Form.GridDtls.Rows.Cast(Of DataGridViewRow).All(Function(r) CStr(r.Cells("Status").Value) = "Active"), "only the status asked")

        Form.TextBoxDays.Text = "x"
        Answering(Sub() Form.ButtonLoad.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please enter the days;"))
        Form.ButtonCancel.PerformClick()
        Form.DateTimePickerAsOn.Value = #1/1/1990#
        Form.ComboBoxStatus.Text = "Expired"
        Answering(Sub() Form.ButtonLoad.PerformClick())
        ' The box text and the row count are joined, so one check covers both the message and the
        ' empty grid.
        Assert.That(Messages & Form.GridDtls.Rows.Count, [Is].EqualTo("Records Not Found;0"), "nothing expired yet")

        Form.Dispose()
        Rows("delete from ELMEVEX_COMPANY_MST where Company_Id in (" & Ids.Replace(";", ",") & ") returning Company_Id")
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
