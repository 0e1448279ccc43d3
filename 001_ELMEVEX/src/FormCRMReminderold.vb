' Loads the day's CRM reminders from the web service's USP_CRM_REMINDER_ALERT call, turns the
' returned XML into a DataSet and writes each record into the GrdProduct spread grid one cell at a
' time. Button1 exports that grid to an .xls workbook through the spread's own exporter, then
' reopens the file through Excel interop to write a heading block and column titles before opening
' it for the user. The grid is the state these steps share. The export briefly enlarges it and
' must restore it before ManipulateExcel reads MaxRows and MaxCols. Every close path asks for
' confirmation and then passes through Esc_FormClosing.
Imports System.Data.SqlClient
Imports ADODB
Imports System.Data
Imports System.Object

Namespace ELMEVEX
Public Class FormCRMReminderold
    Public DbParameter As SqlParameter

    Dim Optype As String

    Public CryXmlPath As String = "C:\xmldata"
    Dim DirectPrint As String = ""
    Dim Talt As Integer

    ''' <summary>
    ''' Spread column indexes are 1-based, and row 0 holds the headings. Each record field is
    ''' written to the column named here.
    ''' </summary>
    Private Const COLCustomer = 1
    Private Const COLContactPerson = 2
    Private Const COLPhone = 3
    Private Const COLMobile = 4
    Private Const COLRemarks = 5
    Private Const COLReminderDate = 6
    Private Const COLReminderTime = 7


    Private Sub Init()
        ClearText()
        Enable_Disable_Controls(False)
    End Sub


    Private Sub ClearText()


    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

    End Sub


    Private Sub CloseButton_Click(sender As System.Object, e As System.EventArgs)
        ' The form closes only on Yes. Me.Close still raises FormClosing, so Esc_FormClosing runs
        ' after this confirmation.
        If (MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information)) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' Each call replaces the grid contents. The grid gets one row per record from the first table
    ''' of the service result, with seven trimmed fields per row.
    ''' </summary>
    Private Sub ScheduleReminder()
        Dim Tid As Long
        Dim ID As Long
        Dim DiscPer As Double = 0
        Dim DiscAmt As Double = 0
        Dim strXML As String
        Dim xmldoc As New Xml.XmlDocument
        Dim ws As New WovenServ.WovenService
        Dim dsItemDet As New DataSet
        Dim dsPrice As New DataSet
        Dim dsMRP As New DataSet
        Dim dbparaFinYear As New WovenServ.SqlParameter
        Dim dbparaTranType As New WovenServ.SqlParameter


        Dim dsItemExc As New DataSet
        Dim dbParaOrderNoC As New WovenServ.SqlParameter
        Dim sQuery As String
        Dim dsItemcuttingDetails As New DataSet

        Try
            ' Emptying the grid first means an empty or failed fetch leaves no rows from an
            ' earlier load.
            GrdProduct.MaxRows = 0
            strXML = ws.ExecuteQuery("USP_CRM_REMINDER_ALERT").OuterXml
            dsItemDet = GetDataSet(strXML, "")
            ' There are three separate guards: a null DataSet, no tables, or no rows. Each shows
            ' the same message and leaves the grid at zero rows.
            If dsItemDet Is Nothing Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            If dsItemDet.Tables.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            If dsItemDet.Tables(0).Rows.Count = 0 Then
                MsgBox("Records Not Found")
                Exit Sub
            End If
            ' MaxRows is sized before the loop. Record i goes to grid row i + 1, so the third
            ' record (i = 2) lands in row 3.
            GrdProduct.MaxRows = dsItemDet.Tables(0).Rows.Count
            For i As Integer = 0 To dsItemDet.Tables(0).Rows.Count - 1

                With dsItemDet.Tables(0).Rows(i)

                    ' The spread writes Text to the current Row/Col position, so both are set
                    ' before every assignment.
                    GrdProduct.Row = i + 1
                    GrdProduct.Col = COLCustomer
                    GrdProduct.Text = Trim(.Item("CUSTOMER_NAME"))

                    GrdProduct.Row = i + 1
                    GrdProduct.Col = COLContactPerson
                    GrdProduct.Text = Trim(.Item("CONTACT_PERSON"))

                    GrdProduct.Row = i + 1
                    GrdProduct.Col = COLPhone
                    GrdProduct.Text = Trim(.Item("PHONE"))

                    GrdProduct.Row = i + 1
                    GrdProduct.Col = COLMobile
                    GrdProduct.Text = Trim(.Item("MOBILE"))

                    GrdProduct.Row = i + 1
                    GrdProduct.Col = COLRemarks
                    GrdProduct.Text = Trim(.Item("REMARKS"))

                    GrdProduct.Row = i + 1
                    GrdProduct.Col = COLReminderDate
                    GrdProduct.Text = Trim(.Item("REMINDER_DATE"))

                    GrdProduct.Row = i + 1
                    GrdProduct.Col = COLReminderTime
                    GrdProduct.Text = Trim(.Item("REMINDER_TIME"))


                End With

            Next i

        Catch ex As Exception
            ' Any error from the service, the XML parse or a cell write ends up here. Rows already
            ' written stay in the grid.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    Private Sub lblMinimize_Click(sender As System.Object, e As System.EventArgs)

        WindowState = FormWindowState.Minimized


    End Sub

    ''' <summary>
    ''' Clicking the label sends a synthetic F2 key press to the textbox handler, so the click acts
    ''' like pressing F2 there.
    ''' </summary>
    Private Sub LabelCategory_Click(sender As System.Object, e As System.EventArgs)
        Dim EKY As KeyEventArgs
        EKY = New KeyEventArgs(Keys.F2)
        TextBoxCategory_KeyDown(sender, EKY)
    End Sub

    Private Sub TextBoxCategory_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
        End If
    End Sub


    Private Sub Product_Help()
        Dim strSQLQuery As String = ""
        Dim Help As New clsGblSearch
        Dim ProductHelp As New clsGblSearch.ELMEVEX_ProductHel
    End Sub

    ''' <summary>
    ''' Converts a 1-based column number to a spreadsheet column name in bijective base 26. For 28,
    ''' index 27 mod 26 = 1 gives "B", then 27 \ 26 = 1 gives "A", so the result is "AB". For 26 the
    ''' result is "Z". Zero or a negative number returns an empty string.
    ''' </summary>
    Function GetColumnName(ByVal columnNumber As Integer) As String
        Dim columnName As String = ""

        While columnNumber > 0
            columnName = "ABCDEFGHIJKLMNOPQRSTUVWXYZ".Chars((columnNumber - 1) Mod 26) + columnName
            columnNumber = (columnNumber - 1) \ 26
        End While

        Return columnName
    End Function

    Private Sub TextBoxCustomerPORef_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
        End If

    End Sub

    Private Sub CloseButton_Load(sender As System.Object, e As System.EventArgs)


    End Sub

    Private Sub CloseButton1_Load(sender As System.Object, e As System.EventArgs)


    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ExportExcel()
    End Sub

    ''' <summary>
    ''' Writes the listed reminders to the workbook the user names, as the program's other grid exports do: the
    ''' grid goes out below six free rows, which ManipulateExcel fills with the title, the day and the column
    ''' headings; the file is then opened.
    ''' </summary>
    Private Sub ExportExcel()
        ' An empty grid is refused before any dialog opens.
        If GrdProduct.MaxRows = 0 Then
            MessageBox.Show("No Record Found To Print", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Exit Sub
        End If
        Dim fileSaveDialog1 As New SaveFileDialog
        fileSaveDialog1.Filter = "Excel|*.xls"
        fileSaveDialog1.Title = "Save an Excel File"
        fileSaveDialog1.FileName = "CRMReminder-" & DtToYMD(Today)
        fileSaveDialog1.ShowDialog()
        ' The chosen name must contain "xls" anywhere. A cancelled dialog keeps the preset name,
        ' and that name is exported only if it contains "xls".
        If fileSaveDialog1.FileName <> "" AndAlso fileSaveDialog1.FileName.Contains("xls") Then
            Try
                ' The grid gains seven rows and one column, and six blank rows are inserted at the
                ' top. After the export the same changes are undone in reverse order. With 10
                ' reminders, MaxRows goes to 17 and the data sits in rows 7 to 16 during the
                ' export, then returns to rows 1 to 10 with MaxRows 10. If the export throws, the
                ' Catch runs before the restore lines and the grid keeps its enlarged size.
                GrdProduct.PrintColHeaders = True
                GrdProduct.MaxRows = GrdProduct.MaxRows + 7
                GrdProduct.MaxCols = GrdProduct.MaxCols + 1
                GrdProduct.InsertRows(1, 6)
                GrdProduct.ExportExcelBook(fileSaveDialog1.FileName, "")
                GrdProduct.DeleteRows(1, 6)
                GrdProduct.MaxCols = GrdProduct.MaxCols - 1
                GrdProduct.MaxRows = GrdProduct.MaxRows - 7
                ' ManipulateExcel runs only after the restore, because it sizes its borders and
                ' headings from the grid's loaded MaxCols and MaxRows.
                ManipulateExcel(fileSaveDialog1.FileName)
                ' The saved book opens in whatever program the shell associates with the file
                ' type.
                System.Diagnostics.Process.Start(fileSaveDialog1.FileName)
            Catch ex As Exception
                MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the exported book and writes its head: the date in A1, the title in B1, the day in B4 and the
    ''' grid's column headings in row 6, with borders round the headings and the rows below them.
    ''' </summary>
    Private Sub ManipulateExcel(ByVal FileName As String)
        Dim oExcel As Excel.Application
        Dim oBook As Excel.Workbook
        Dim oSheet As Excel.Worksheet
        Dim oMissing As Object = System.Reflection.Missing.Value

        oExcel = New Excel.ApplicationClass
        ' Alerts are off so the later SaveAs can write over the same path without an overwrite
        ' prompt.
        oExcel.DisplayAlerts = False
        oBook = oExcel.Workbooks.Open(FileName, 0, False, 5, "", "", False, Excel.XlPlatform.xlWindows, "", True, False, 0, True)
        ' Assumes the exported book has a worksheet named Sheet1.
        oSheet = CType(oBook.Worksheets.Item("Sheet1"), Excel.Worksheet)

        oSheet.Range("B1", "G1").Merge(True)
        oSheet.Range("B1", "G1").Font.Size = "15"
        oSheet.Range("B1", "G1").Font.Bold = True
        oSheet.Cells(1, 1) = gDate
        oSheet.Cells(1, 2) = " CRM Schedule Reminder"
        oSheet.Cells(4, 2) = "Reminders On :" & Format(Today, "dd/MM/yyyy")
        ' The bold heading range runs from A6 to the last grid column. With 7 columns it is A6:G6.
        oSheet.Range("A6", GetColumnName(GrdProduct.MaxCols) & 6).Font.Bold = True
        For i As Integer = 1 To GrdProduct.MaxCols
            ' Reading Text at row 0 returns each column's heading cell.
            GrdProduct.Row = 0
            GrdProduct.Col = i
            oSheet.Cells(6, i) = GrdProduct.Text
        Next
        ' The bordered block starts at the heading row and runs down one row per record. With 10
        ' reminders and 7 columns it covers A6:G16.
        oSheet.Range("A6", GetColumnName(GrdProduct.MaxCols) & (6 + GrdProduct.MaxRows)).Borders.LineStyle = Excel.XlLineStyle.xlContinuous

        ' The book is saved back over the same file with shared access and closed, and then Excel
        ' is quit. An exception before Quit propagates to ExportExcel's Catch, so Process.Start is
        ' skipped.
        oBook.SaveAs(FileName, Excel.XlFileFormat.xlWorkbookNormal, _
                      "", "", False, False, Excel.XlSaveAsAccessMode.xlShared, _
                      5, False, 0, False)
        oBook.Close(oMissing, oMissing, oMissing)
        oSheet = Nothing
        oBook = Nothing
        oExcel.Quit()
    End Sub

    ''' <summary>
    ''' Type selects one of two fixed queries, for delivery challans or sales bills. Any other value
    ''' runs neither query. The order id is concatenated into the SQL as an integer.
    ''' </summary>
    Private Sub CallItemDetail(ByVal Id As Integer, ByVal Type As String)
        Dim sQuery As String
        Dim dsItemDet As DataSet
        Dim xmldoc As New Xml.XmlDocument
        Dim ws As New WovenServ.WovenService

        If Type = "DC_Status" Then
            sQuery = ws.ExecuteQuery("select Delivery_Chellan_Id,Delivery_Chellan_No,Convert(varchar(10),Delivery_Chellan_Date,103) as Delivery_Chellan_Date,CM.Customer_Name from ELMEVEX_Delivery_Chellan_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DC.Customer_Id  where Order_Id = " & Id.ToString & "  ").OuterXml
            dsItemDet = GetDataSet(sQuery, "")

            ' DoEvents processes pending window messages after the service round trip and before
            ' the empty-result message can appear.
            Application.DoEvents()
            ' An empty result shows a message and returns. A non-empty result reaches the end of
            ' the method with nothing further done.
            If dsItemDet.Tables.Count = 0 OrElse dsItemDet.Tables(0).Rows.Count = 0 Then
                MsgBox("No Record Found")
                Exit Sub
            Else

            End If
        ElseIf Type = "Invoice_Status" Then
            sQuery = ws.ExecuteQuery("select Sales_Bill_No,Convert(varchar(10),Sales_Bill_Date,103) as Sales_Bill_Date,CM.Customer_Name from ELMEVEX_Sales_Bill_Header as DC left outer join ELMEVEX_CUSTOMER_MST as CM on CM.Customer_Id = DC.Customer_Id  where Order_Id = " & Id.ToString & "  ").OuterXml
            dsItemDet = GetDataSet(sQuery, "")

            Application.DoEvents()
            If dsItemDet.Tables.Count = 0 OrElse dsItemDet.Tables(0).Rows.Count = 0 Then
                MsgBox("No Record Found")
                Exit Sub
            Else

            End If
        End If



    End Sub


    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub lblNo_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txtboxcustomer_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txtboxdate_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub lblDate_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txtboxNo_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub PictureBox2_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub PanelInvoiceStatus_DoubleClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub GrdProduct_KeyDownEvent(sender As Object, e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GrdProduct.KeyDownEvent

    End Sub

    Private Sub txtCategory_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub PanelBody_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles PanelBody.Paint

    End Sub


    ''' <summary>
    ''' Uses the same confirmation as CloseButton_Click. Only Yes closes the form.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs)
        If (MessageBox.Show(Trim(Global_StrCloseMessage), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information)) = Windows.Forms.DialogResult.Yes Then
            Me.Close()
        End If

    End Sub

    Private Sub Button2_Click_1(sender As System.Object, e As System.EventArgs)

        Me.WindowState = FormWindowState.Minimized

    End Sub

    ''' <summary>
    ''' Every close, including Me.Close from the confirmation handlers, passes its event args to
    ''' Esc_FormClosing.
    ''' </summary>
    Private Sub FormProductDetailUpdate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    ''' <summary>
    ''' A minimized form gets the tool-window border and a restored one gets the sizable border. A
    ''' maximized form keeps whichever border it had.
    ''' </summary>
    Private Sub FormProductDetailUpdate_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.SizableToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End If

    End Sub

    Private Sub LabelCaption_Click(sender As System.Object, e As System.EventArgs) Handles LabelCaption.Click

    End Sub

    Private Sub TextBox4_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then

        End If
    End Sub

    Private Sub AxfpSpread3_EditChange(sender As Object, e As AxFPUSpreadADO._DSpreadEvents_EditChangeEvent)

    End Sub

    Private Sub GrdProduct_Advance(sender As Object, e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent) Handles GrdProduct.Advance
    End Sub

    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Load fills the grid, or shows the not-found message, before the form is first shown.
    ''' </summary>
    Private Sub FormCRMReminder_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ScheduleReminder()

    End Sub

End Class

End Namespace
