' Code-behind for the customer master form. It checks a GSTIN typed by the user in stages: local
' blank and length checks, a connectivity probe, a WovenService lookup, and then an HTTPS form
' POST. It also moves the cursor across GridDetails cells on Enter, and adds or removes grid rows.
' Several handlers change control state only while OpType is "Edit" or "New". CustomerHo_Name_Help
' fills the head-office combo from a web-service query.
Imports System.Web.Services.Protocols
Imports System.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.IO
Imports AxFPSpreadADO
Imports System.Text
Imports System.Net
Namespace ELMEVEX
Partial Public Class FormCustomerMaster
    Inherits System.Windows.Forms.Form

#Region "Form Variables"
#End Region

    Private WithEvents txtTransTax As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each stage exits early on failure, so a 14-character entry stops at the length check and
    ''' makes no network call.
    ''' </summary>
    Private Sub BtnValidate_Click(sender As Object, e As EventArgs) Handles BtnValidate.Click
        If Trim(txtGSTNo.Text) = "" Then
            MessageBox.Show("Please Enter GSTIN")
            Exit Sub
        End If

        ' Length is measured after Trim, so surrounding spaces don't count: " 27ABCDE1234F1Z5 "
        ' trims to 15 characters and passes.
        If Trim(txtGSTNo.Text).Length <> 15 Then
            MessageBox.Show("Please Enter 15 digit GSTIN")
            Exit Sub
        End If

        ' Opening a stream to a public site serves as a connectivity probe. Any exception,
        ' whatever its cause, is reported as a connection problem and ends the handler.
        Try
            Using client = New WebClient
                Using stream = client.OpenRead("http://www.google.com")
                    BtnValidate.Enabled = True
                End Using
            End Using
        Catch
            MessageBox.Show("Please Check your Internet Connection...!!!")
            Exit Sub
        End Try

        ' The service's reply string is shown as is, before the second check runs, so the user can
        ' see two messages for one click.
        Dim vobjWS As New WovenServ.WovenService
        Dim vResult1 = ""
        vResult1 = vobjWS.ValidateGST(Trim(txtGSTNo.Text))
        MessageBox.Show(vResult1, Me.Text, MessageBoxButtons.OK)

        Try
            ' SystemDefault lets the operating system choose the TLS version for the HTTPS request
            ' below.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.SystemDefault
            Dim wReq As HttpWebRequest = DirectCast(System.Net.WebRequest.Create("https://appyflow.in/api/verifyGST/"), HttpWebRequest)
            Dim encoding As New UTF8Encoding()
            ' The GSTIN goes into the body as typed, without the Trim applied in the checks above.
            Dim postData As String = "gstNo=" + txtGSTNo.Text + "&key_secret=YOUR_KEY_SECRET"
            Dim data As Byte() = encoding.GetBytes(postData)
            wReq.Method = "POST"
            wReq.ContentType = "application/x-www-form-urlencoded"
            ' ContentLength must match the number of bytes written to the request stream below.
            ' For ASCII input, the UTF-8 byte count equals the character count.
            wReq.ContentLength = data.Length
            Using stream = wReq.GetRequestStream()
                stream.Write(data, 0, data.Length)
            End Using
            ' Any response received without an exception is reported as valid, and the body is
            ' never read. An HTTP error status raises a WebException, which the Catch below
            ' reports.
            Using response = wReq.GetResponse()
                MessageBox.Show("Valid GSTIN")
            End Using
        Catch ex As Exception
            MessageBox.Show("Unable to verify GSTIN: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Enter steps through columns 2→3→4→5, then wraps from column 5 to column 2 of the next row.
    ''' Enter in any other column leaves the active cell where it is.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(sender As Object, e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        With GridDetails
            If e.keyCode = Keys.Enter Then
                Dim vCurrentColumn As Long
                Dim vCurrentRow As Long
                vCurrentColumn = .ActiveCol
                vCurrentRow = .ActiveRow
                .Row = vCurrentRow
                If vCurrentColumn = .MaxCols Then
                Else
                    .Col = vCurrentColumn
                End If
                .Focus()
                .Action = 0
                Select Case vCurrentColumn
                    Case 2
                        GridDetails.SetActiveCell(3, .ActiveRow)
                        GridDetails.Focus()
                    Case 3
                        GridDetails.SetActiveCell(4, .ActiveRow)
                        GridDetails.Focus()
                    Case 4
                        GridDetails.SetActiveCell(5, .ActiveRow)
                        GridDetails.Focus()
                    Case 5
                        GridDetails.SetActiveCell(2, .ActiveRow + 1)
                        GridDetails.Focus()

                End Select
            End If
        End With
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxCity.CheckedChanged, CheckBoxState.CheckedChanged

    End Sub

    ''' <summary>
    ''' Both buttons hide the panel only when SetValueToOpenBal(0) returns True. Otherwise the panel
    ''' stays open.
    ''' </summary>
    Private Sub btnSubclose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubclose.Click, Button1.Click
        Dim pResult As Boolean
        pResult = SetValueToOpenBal(0)
        If pResult = True Then
            Me.pnlRef.Visible = False
        End If
    End Sub
    Private Sub ButtonRowDelete_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRowDelete.Click
        Dim vRecordType As String
        ' A disabled or empty grid makes the button do nothing.
        If Not (GridDetails.Enabled) Then Exit Sub
        If GridDetails.MaxRows = 0 Then Exit Sub
        GridDetails.Row = GridDetails.ActiveRow
        GridDetails.Col = 1
        vRecordType = Trim(GridDetails.Text)
        ' Rows whose first column reads "R" cannot be deleted here.
        If vRecordType = "R" Then Exit Sub
        GridDetails.Row = GridDetails.ActiveRow
        GridDetails.Col = 1
        Call Delete_Row(GridDetails.ActiveRow, GridDetails, 1)
        ' MaxRows is reduced after Delete_Row, so GridCalculation then runs on the shortened grid.
        GridDetails.MaxRows = GridDetails.MaxRows - 1
        GridDetails.Row = GridDetails.ActiveRow
        Call GridCalculation()
        GridDetails.Focus()
    End Sub
    Private Sub ButtonRowAdd_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRowAdd.Click
        If Not (GridDetails.Enabled) Then Exit Sub
        GridDetails.Row = GridDetails.ActiveRow
        GridDetails.Col = 1
        ' The new row is always appended at the end, whatever row is active. With 3 rows, MaxRows
        ' becomes 4, and row 4 is inserted and made current.
        GridDetails.MaxRows = GridDetails.MaxRows + 1
        GridDetails.InsertRows(GridDetails.MaxRows, 1)
        GridDetails.Row = Val(GridDetails.MaxRows)
        GridDetails.Focus()
    End Sub


    Private Sub txtTransTax_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim GblSearch1 As New clsGblSearch
        ' The "0.00" text is cleared before the keystroke is checked, so the first typed digit
        ' replaces it.
        If txtTransTax.Text = "0.00" Then
            txtTransTax.Text = ""
        End If
        e.Handled = GblSearch1.CheckNumber(txtTransTax.Text, 2, e)
    End Sub

    Private Sub CmbNatureofTrans_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Index 0 always disables the box and sets it to 0. Any other index enables it only in
        ' Edit or New mode.
        If Me.CmbNatureofTrans.SelectedIndex <> 0 Then
            If OpType = "Edit" Or OpType = "New" Then
                txtTransTax.Enabled = True
                txtTransTax.Text = ""
                txtTransTax.Focus()
            Else
                txtTransTax.Enabled = False
            End If
        Else
            txtTransTax.Enabled = False
            txtTransTax.Text = 0
            txtTransTax.Focus()
        End If
    End Sub

    Private Sub CheckBoxCustomerHO_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If OpType = "Edit" Or OpType = "New" Then
            ' Trim turns the Boolean into "True" or "False", and the If converts it back. Checking
            ' the box disables the head-office combo, so the two are used one at a time.
            If Trim(CheckBoxCustomerHO.Checked) Then
                Me.ComboBoxCustomerHo_id.Enabled = False
            Else
                Me.ComboBoxCustomerHo_id.Enabled = True
            End If
        End If
    End Sub

    Private Sub ComboBoxCustomerHo_id_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If OpType = "Edit" Or OpType = "New" Then
            ' Returning the combo to its "---select---" entry re-enables the checkbox.
            If Trim(ComboBoxCustomerHo_id.Text) = "---select---" Then
                Me.CheckBoxCustomerHO.Enabled = True
            Else
                Me.CheckBoxCustomerHO.Enabled = False
            End If
        End If
    End Sub

    Private Sub TextboxName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    Private Sub TextboxName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    ''' <summary>
    ''' An id of 0 skips the lookup entirely. Any exception from the query or the parsing is shown
    ''' in a message box instead of propagating.
    ''' </summary>
    Private Sub CustomerHo_Name_Help(ByVal CustomerId As Integer)
        Dim vobjWS As New WovenServ.WovenService
        Dim vSQL As String
        Dim wSql As String
        Dim ds As New DataSet
        If (CustomerId <> 0) Then
            Try
                wSql = " select Customer_Name from ELMEVEX_CUSTOMER_MST where Customer_Id=" & Val(CustomerId) & "order by Customer_Id asc"
                vSQL = vobjWS.ExecuteQuery(Trim(wSql)).OuterXml
                ds = GetDataSet(vSQL, "")
                If ds Is Nothing Then
                    Exit Sub
                End If

                ' An empty result leaves the combo text unchanged. Otherwise the first row's
                ' Customer_Name is shown.
                If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 Then
                    Exit Sub
                End If
                If ds.Tables.Count > 0 Then
                    Me.ComboBoxCustomerHo_id.Text = ds.Tables(0).Rows(0).Item("Customer_Name")
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            End Try
        End If
    End Sub
End Class
End Namespace
