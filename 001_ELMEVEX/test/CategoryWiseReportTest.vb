' The category sales reports: Category Monthly Wise Sales (FormCategoryWiseReport, its print and its chart of the
' months) and Category Wise Sales (FrmCategoryChartRept, the categories' sales of a date range in its grid and chart),
' from a sales bill of 2 x 100 made today for the test's own category (ItemDetailsTest.Documents).
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class CategoryWiseReportTest

    ''' <summary>The series' points, "label=value" joined by ";".</summary>
    Private Shared Function Points(ByVal S As Series) As String
        ' The points' labels and values are read from private Labels and Values lists of the
        ' Points collection. The i-th label is paired with the i-th value, for as many points as
        ' there are labels.
        Dim Get_ = Function(Name As String) CType(S.Points.GetType().GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(S.Points), IList)
        Dim Labels = Get_("Labels"), Values = Get_("Values")
        Return String.Join(";", Enumerable.Range(0, Labels.Count).Select(Function(i) Labels(i) & "=" & Values(i)))
    End Function

    <Test>
    Public Sub MonthlyPrintedAndCharted()
        ClientSession.InMessageLoop(AddressOf MonthlyJob)
    End Sub

    Private Shared Sub MonthlyJob()
        Dim N = CStr(Now.Ticks)
        ItemDetailsTest.Documents(N)
        LogIn()
        Answering(AddressOf frmLogin.FMain.MnuCategorywiseReport.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FormCategoryWiseReport).Single()
        ItemDetailsTest.Pick(Form.txtCategory, "CW Cat " & N)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        ' The month names are spelled as the report's column headings are, indexed by
        ' Today.Month-1. In August, for example, the columns checked are AugestS and AugestP.
        Dim Mon = {"Jan", "Feb", "March", "April", "May", "June", "July", "Augest", "Sept", "Oct", "Nov", "Dec"}(Today.Month - 1)
        Assert.That(ItemDetailsTest.Printed("Category_Description", Mon & "S", Mon & "P", "STotal", "PTotal"), [Is].EqualTo("CW Cat " & N & ",200.00,2.00,200.00,2.00"), "printed")
        Answering(Sub() Form.BtnChart.PerformClick())
        Assert.That(Messages, [Is].Empty)
        Dim Chart = Application.OpenForms.OfType(Of FormBarChart_Category).Single()
        ' The chart spells the months differently from the report ("August"), and its last point
        ' is expected to be the current month at 200.
        Assert.That(Points(Chart.BChart.Series("Value")).Split(";"c).Last(), [Is].EqualTo({"Jan", "Feb", "March", "April", "May", "June", "July", "August", "Sept", "Oct", "Nov", "Dec"}(Today.Month - 1) & "=200"), "this month's value")
        Chart.Dispose()
        ' No category: the overall chart of a year without sales has nothing to show.
        Form.txtCategory.Text = "" : Form.txtCategory.Tag = ""
        Form.ComboBoxYear.Text = "2011"
        Answering(Sub() Form.BtnChart.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"))
        ' Month index 0 is refused for the report.
        Form.ComboBoxMonth.SelectedIndex = 0
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please select the month ;"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

    <Test>
    Public Sub CategoriesOfARangeCharted()
        ClientSession.InMessageLoop(AddressOf RangeJob)
    End Sub

    Private Shared Sub RangeJob()
        Dim N = CStr(Now.Ticks)
        ItemDetailsTest.Documents(N)
        LogIn()
        Answering(AddressOf frmLogin.FMain.MenuChartReport.PerformClick)
        Assert.That(Messages, [Is].Empty, "opens without an error")
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmCategoryChartRept).Single()
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].Empty)
        ' Single throws unless the grid has exactly one row for this run's category.
        Dim Row = Form.GrdCategory.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value) = "CW Cat " & N)
        Assert.That(Row.Cells(1).Value & "," & Row.Cells(2).Value, [Is].EqualTo("2.00,200.00"), "quantity and value")
        Assert.That(Points(Form.BChart.Series("Value")), Does.Contain("CW Cat " & N & "=200"), "charted")
        ' A range wholly in the future holds no sales, so the report is refused.
        Form.DateTimePickerFromDate.Value = Today.AddDays(1)
        Form.DateTimePickerToDate.Value = Today.AddDays(2)
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Records Not Found;"), "no sales then")
        ' With both the company's Text and Tag cleared, the report is refused.
        Form.txtCompany.Text = "" : Form.txtCompany.Tag = ""
        Answering(Sub() Form.ButtonShowReport.PerformClick())
        Assert.That(Messages, [Is].EqualTo("Please Enter the Company Name;"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
