' Lists log-in and log-out rows for a date range, optionally narrowed to one user. The user help
' puts the chosen name in TextBoxUser.Text and its id in TextBoxUser.Tag. ButtonLoad_Click checks
' the dates and sends both dates and that id to the USP_Login_History procedure through
' WovenService. It turns the XML that comes back into a DataSet and copies five named columns into
' GridDtls. ClearText resets the form on load and on Cancel.
Namespace ELMEVEX
''' <summary>
''' Log in and log out history: the rows of TblLoginOut (written by the login and by closing or logging off) between
''' two dates, for one user picked with the user help or for all users.
''' </summary>
Public Class LoginHistory

    Private Sub LoginHistory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearText()
    End Sub

    ''' <summary>
    ''' Blanking Tag as well as Text makes the next load send user id 0.
    ''' </summary>
    Private Sub ClearText()
        TextBoxUser.Text = "" : TextBoxUser.Tag = ""
        DateTimePickerFromDate.Value = Today
        DateTimePickerToDate.Value = Today
        GridDtls.MaxRows = 0
    End Sub

    Private Sub User_Help()
        ' The typed text seeds the search. Name and id change only when the help returns Ret true,
        ' so a cancelled help keeps the earlier choice.
        Dim Help As clsGblSearch.ELMEVEX_UserType = New clsGblSearch().ELMEVEX_UserHelp(Trim(TextBoxUser.Text), "")
        If Help.Ret Then
            TextBoxUser.Text = Help.User_Name
            TextBoxUser.Tag = Help.User_Id
        End If
    End Sub

    ''' <summary>Load: one grid row per log in, under its headings; no rows, or dates the wrong way round, are told.</summary>
    Private Sub ButtonLoad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        Try
            GridDtls.MaxRows = 0
            ' Comparing .Date ignores the time part the pickers carry.
            If DateTimePickerFromDate.Value.Date > DateTimePickerToDate.Value.Date Then
                MsgBox("From Date Should not be Greater than To Date", MsgBoxStyle.Information, Text)
                DateTimePickerFromDate.Focus()
                Exit Sub
            End If
            ' Without this, a name erased by hand would leave its id in Tag and still narrow the
            ' query.
            If Trim(TextBoxUser.Text) = "" Then TextBoxUser.Tag = ""
            Dim Parms() As WovenServ.SqlParameter = {
                New WovenServ.SqlParameter With {.ParameterName = "@FromDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerFromDate.Value, "yyyy-MM-dd")},
                New WovenServ.SqlParameter With {.ParameterName = "@ToDate", .DbType = WovenServ.DbType.String, .Value = Format(DateTimePickerToDate.Value, "yyyy-MM-dd")},
                New WovenServ.SqlParameter With {.ParameterName = "@UserId", .DbType = WovenServ.DbType.Int64, .Value = Val(TextBoxUser.Tag)}}
            ' The procedure's result comes back as XML, and its OuterXml text is parsed into the
            ' DataSet.
            Dim Ds As DataSet = GetDataSet(New WovenServ.WovenService().FillDatasetFromProcedure("USP_Login_History", Parms).OuterXml, "")
            If Ds Is Nothing OrElse Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Text)
                Exit Sub
            End If
            Dim Table As DataTable = Ds.Tables(0)
            ' Each pair is a result column and its grid heading. Grid column c+1 shows pair c,
            ' since grid columns start at 1 and row 0 holds the headings.
            Dim Cols As String()() = {({"User_Name", "User"}), ({"Company_Name", "Company"}), ({"Branch_Name", "Branch"}), ({"LoginTime", "Log In"}), ({"LogOutTime", "Log Out"})}
            GridDtls.MaxCols = Cols.Length
            GridDtls.MaxRows = Table.Rows.Count
            For c As Integer = 0 To Cols.Length - 1
                GridDtls.SetText(c + 1, 0, Cols(c)(1))
            Next
            For i As Integer = 0 To Table.Rows.Count - 1
                For c As Integer = 0 To Cols.Length - 1
                    ' Result row i goes to grid row i+1. A column missing from the result throws
                    ' and lands in the Catch.
                    GridDtls.SetText(c + 1, i + 1, Trim(Table.Rows(i)(Cols(c)(0)).ToString))
                Next
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ClearText()
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

    Private Sub TextBoxUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxUser.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then User_Help()
    End Sub
End Class
End Namespace
