' Imports master rows from a comma-separated file. ButtonImport keeps the file's non-blank lines
' and uses the first one as column names. It builds a DataTable named after the master's table and
' adds a row for each later line. The table goes in a DataSet to the service call that matches the
' chosen master, and the reply decides whether a row count or the server's text is shown.
Namespace ELMEVEX
''' <summary>
''' Import Masters: customers or product categories from a comma-separated file whose first line names the master's
''' columns, sent as a DataSet to Import_Customer_From_Access (ELMEVEX_CUSTOMER_MST) or Import_Category_From_Access
''' (ELMEVEX_PRODUCT_CATEGORY_MST); the server gives each row its id and code and refuses a name that already exists.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBoxMaster.Items.AddRange({"Customer", "Category"})
        ComboBoxMaster.SelectedIndex = 0
    End Sub

    Private Sub ButtonBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBrowse.Click
        Using Dlg As New OpenFileDialog With {.Filter = "CSV files (*.csv)|*.csv|All files (*.*)|*.*"}
            If Dlg.ShowDialog() = DialogResult.OK Then TextBoxFile.Text = Dlg.FileName
        End Using
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ButtonImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonImport.Click
        If Trim(TextBoxFile.Text) = "" OrElse Not IO.File.Exists(TextBoxFile.Text) Then
            MsgBox("Select the file to import", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        ' The master is chosen by the combo's text, so anything other than "Customer" imports
        ' categories.
        Dim Customer As Boolean = (ComboBoxMaster.Text = "Customer")
        Dim dt As New DataTable(IIf(Customer, "ELMEVEX_CUSTOMER_MST", "ELMEVEX_PRODUCT_CATEGORY_MST"))
        ' Blank lines are dropped first, so Lines(0) is the first non-blank line, the header;
        ' fewer than two lines means a header with no data.
        Dim Lines() As String = IO.File.ReadAllLines(TextBoxFile.Text).Where(Function(l) Trim(l) <> "").ToArray()
        If Lines.Length < 2 Then
            MsgBox("No records to import", MsgBoxStyle.Information, Me.Text) : Exit Sub
        End If
        For Each Col As String In Lines(0).Split(","c)
            dt.Columns.Add(Trim(Col))
        Next
        ' Active and Company_Id are added after the file's columns, and their defaults fill any
        ' row whose line has no cell at their position.
        If Not dt.Columns.Contains("Active") Then dt.Columns.Add("Active").DefaultValue = "Y"
        If Customer AndAlso Not dt.Columns.Contains("Company_Id") Then dt.Columns.Add("Company_Id").DefaultValue = gblCompId
        For i As Integer = 1 To Lines.Length - 1
            Dim dr As DataRow = dt.NewRow
            Dim Cells() As String = Lines(i).Split(","c)
            ' Cells are copied by position up to the smaller of the cell count and the column
            ' count. With header "A,B" the columns are A, B, Active, Company_Id; a line of one
            ' cell fills A, leaves B empty and keeps the defaults.
            For c As Integer = 0 To Math.Min(Cells.Length, dt.Columns.Count) - 1
                dr(c) = Trim(Cells(c))
            Next
            dt.Rows.Add(dr)
        Next
        Dim ds As New DataSet("ImportMasters")
        ds.Tables.Add(dt)
        Dim StrRes As String
        Cursor = Cursors.WaitCursor
        Try
            If Customer Then
                StrRes = New WovenServ.WovenService().Import_Customer_From_Access(ds, gblCompId)
            Else
                StrRes = New WovenServ.WovenService().Import_Category_From_Access(ds)
            End If
        Catch ex As Exception
            ' The cursor is reset inside the Catch because Exit Sub there skips the reset after
            ' the Try.
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text) : Exit Sub
        End Try
        Cursor = Cursors.Default
        ' A blank reply or one that reads as a nonzero number counts as success and reports the
        ' number of rows sent; any other text, "0" included, is shown as it is.
        If Trim(StrRes) = "" OrElse Val(StrRes) <> 0 Then
            MsgBox(dt.Rows.Count & " Records Imported", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(StrRes, MsgBoxStyle.Information, Me.Text)
        End If
    End Sub
End Class
End Namespace
