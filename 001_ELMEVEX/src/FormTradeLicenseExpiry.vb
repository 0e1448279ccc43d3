' Loads the licence status rows for the chosen as-on date, day window and status into a bound
' grid. Init sets the defaults both on load and on Cancel.
Namespace ELMEVEX
''' <summary>
''' Trade License Expiry Status (Tag "R"): the companies' trade licences (TR No, Issue / Expiry Date of the company
''' master) as on a date, each Expired, Expiring (within the days given) or Active, through USP_TradeLicenseExpiry_Report.
''' </summary>
Partial Public Class FormTradeLicenseExpiry
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub FormTradeLicenseExpiry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Init()
    End Sub

    Private Sub Init()
        DateTimePickerAsOn.Value = gDate
        TextBoxDays.Text = "30"
        ComboBoxStatus.SelectedIndex = 0
        GridDtls.DataSource = Nothing
    End Sub

    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            ' Unbinding first means that a rejected input, an empty answer or an error all leave
            ' the grid empty.
            GridDtls.DataSource = Nothing
            ' IsNumeric accepts decimals, which CInt later rounds to even: "2.5" goes out as 2.
            If Not IsNumeric(TextBoxDays.Text) OrElse Val(TextBoxDays.Text) < 0 Then
                MsgBox("Please enter the days", MsgBoxStyle.Information, Me.Text)
                TextBoxDays.Focus()
                Exit Sub
            End If
            ' The date goes as a yyyy-MM-dd string, not a date value. Status index 0 sends an
            ' empty status instead of the combo text; every other entry sends its displayed text.
            Dim Params() As WovenServ.SqlParameter = {
                New WovenServ.SqlParameter With {.ParameterName = "@AsOn", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerAsOn.Value, "yyyy-MM-dd")},
                New WovenServ.SqlParameter With {.ParameterName = "@Days", .DbType = WovenServ.DbType.Int32, .Value = CInt(Val(TextBoxDays.Text))},
                New WovenServ.SqlParameter With {.ParameterName = "@Status", .DbType = WovenServ.DbType.String, .Value = IIf(ComboBoxStatus.SelectedIndex = 0, "", ComboBoxStatus.Text)}}
            Dim ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_TradeLicenseExpiry_Report", Params).OuterXml, "")
            If ds Is Nothing OrElse ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' The grid shows the first table's columns as the procedure names them.
            GridDtls.DataSource = ds.Tables(0)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Init()
    End Sub

End Class
End Namespace
