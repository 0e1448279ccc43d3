' Builds a multi-sheet Excel workbook through Office interop for a chosen company and date range,
' with one sheet per section, each named and filled by its own export routine in a fixed order. On
' load, the company box's text and Tag are set from the globals. The Tag holds the company id that
' jSON_B2B reads through Val to filter its query, and clearing the box also clears the Tag.
' jSON_B2B sends a filter string to a web-service procedure, maps the second returned table to
' invoice objects and serializes them to JSON. JArrayToDataTable turns a JSON array into a table
' of string columns.
Imports System.Data.Sql
Imports System.Web.Mail
Imports System.Web
Imports Microsoft.VisualBasic.ControlChars
Imports System.Collections.Generic
Imports System.Data
Imports System.Math
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Security.Cryptography
Imports Newtonsoft
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports Microsoft
Imports Microsoft.Office.Interop
Imports System.Runtime.InteropServices.Marshal
Imports System.Reflection

Namespace ELMEVEX
Partial Public Class FrmExcelExportGSTR2A
    Inherits System.Windows.Forms.Form

    Friend WithEvents AxfpSpread7 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread8 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread9 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread10 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread11 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread12 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread13 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread14 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents AxfpSpread15 As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridInvDtl As AxFPUSpreadADO.AxfpSpread
    Public WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents GridExmpInvDtl As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridInvRCMavail As AxFPUSpreadADO.AxfpSpread
    Friend WithEvents GridDebitRCMavail As AxFPUSpreadADO.AxfpSpread

    ''' <summary>
    ''' ReleaseComObject lowers the COM wrapper's reference count, and any exception from it is
    ''' swallowed so cleanup never aborts the caller. Setting obj to Nothing clears only this ByVal
    ''' copy, not the caller's variable. The Finally block forces a collection whether or not the
    ''' release succeeded.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

    Public Function GetItemsForInvoice(invid As Integer)
    End Function

    Private Sub jSON_B2B()
        Dim Strcond As String
        Try
            Strcond = ""
            Dim xmlDoc As New XmlDocument
            Dim ws As New WovenServ.WovenService
            Dim Ds As New DataSet
            Dim Prm() As WovenServ.SqlParameter
            Dim Result As String
            Dim prm1 As New WovenServ.SqlParameter
            Dim Dt As DataTable
            Dim Invoices As List(Of Inv)
            ' An empty Tag, which KeyUp sets when the box is cleared, gives Val 0, so no company
            ' filter is added.
            If Not Val(TextBoxCompany.Tag) = 0 Then
                Strcond = Strcond + " and  Sbh.Company_Id=" + Val(TextBoxCompany.Tag).ToString
            End If
            ' Style 112 turns the bill date into yyyymmdd text, so this BETWEEN compares strings
            ' and includes both end days, provided DtToYMD gives the same shape.
            Strcond += " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            ' The whole condition, including its leading " and ", is sent as the single string
            ' parameter @Strcond.
            prm1.ParameterName = "@Strcond"
            prm1.DbType = WovenServ.DbType.String
            prm1.Value = Strcond
            Prm = New WovenServ.SqlParameter(0) {prm1}
            ' The returned node's XML is parsed back into a DataSet by GetDataSet.
            Result = ws.FillDatasetFromProcedure("ExportToB2B", Prm).OuterXml
            Ds = GetDataSet(Result, "")
            ' Fewer than two tables is treated as no data, because the invoice rows are read from
            ' the second table, Tables(1).
            If Ds.Tables.Count < 2 Then
                MessageBox.Show("Record Not Found")
                Exit Sub
            End If
            Dt = Ds.Tables(1)
            ' Convert the data rows to a list of invoices
            Invoices = New List(Of Inv)
            For Each row As DataRow In Dt.Rows
                Dim invoice As New Inv
                invoice.inum = row("inum").ToString()
                invoice.idt = row("idt").ToString()
                ' A blank or non-numeric val makes Double.Parse throw, and the Catch below then
                ' abandons the whole build with a message box.
                invoice.val = Double.Parse(row("val").ToString())
                ' Every invoice gets the same place of supply, reverse-charge flag and type,
                ' whatever the row holds.
                invoice.pos = "33"
                invoice.rchrg = "N"
                invoice.inv_typ = "R"
                invoice.itms = GetItemsForInvoice(invoice.inum)
                Invoices.Add(invoice)
            Next
            ' Define the B2B object
            Dim b2bObject As New B2b()
            ' All invoices are grouped under one B2b entry, and the root holds a one-item list of
            ' it.
            b2bObject.ctin = "your_ctin_value_here"
            b2bObject.inv = Invoices
            Dim rootObject As New RootObject()
            rootObject.gstin = "your_gstin_value_here"
            rootObject.fp = "your_fp_value_here"
            rootObject.version = "your_version_value_here"
            rootObject.hash = "your_hash_value_here"
            rootObject.b2b = New List(Of B2b) From {b2bObject}
            ' Serialize the object to JSON
            Dim json As String = JsonConvert.SerializeObject(rootObject)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Columns come only from the first element's property names, and every value is stored as text
    ''' through ToString. An empty array gives a table with no columns. A later object with a
    ''' property the first lacks fails on row(prop.Name), and a non-object element fails the JObject
    ''' cast.
    ''' </summary>
    Private Function JArrayToDataTable(jArray As JArray) As DataTable
        Dim dt As New DataTable
        ' Create columns in DataTable based on JSON properties
        If jArray.Count > 0 Then
            For Each prop As JProperty In jArray(0).Children(Of JProperty)()
                dt.Columns.Add(prop.Name)
            Next
            ' Add rows to DataTable
            For Each obj As JObject In jArray
                Dim row As DataRow = dt.NewRow()
                For Each prop As JProperty In obj.Children(Of JProperty)()
                    row(prop.Name) = prop.Value.ToString()
                Next
                dt.Rows.Add(row)
            Next
        End If
        Return dt
    End Function

    ' The export is for the company logged in to (the API calls send gblCompId).
    Private Sub FrmExcelExportGSTR2A_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The Tag set here is the company id that jSON_B2B reads for its filter.
        TextBoxCompany.Text = Trim(gblCompDet.Company)
        TextBoxCompany.Tag = gblCompId
    End Sub

    Private Sub BtnExcel_Click(sender As Object, e As EventArgs) Handles BtnExcel.Click
        Export_To_Excel()
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        ' A click on the label is forwarded as an F2 key, so it opens the same company help.
        TextBoxCompany_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    ' The company help as on GSTR 1.
    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCompany.KeyDown
        ' Both F2 and Return open the help routine of the GSTR-1 form, which is given this text
        ' box.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then FrmExcelExportGSTR1.Company_Help(TextBoxCompany)
    End Sub

    Private Sub TextBoxCompany_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles TextBoxCompany.KeyPress

    End Sub

    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxCompany.KeyUp
        ' Clearing the text also blanks the Tag, so a stale company id is not used later.
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    Private Sub DateTimePicker_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles DateTimePickerFromDate.KeyPress, DateTimePickerToDate.KeyPress

    End Sub

    Private Sub FrmExcelExportGSTR2A_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which runs the FormClosing handler below.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmExcelExportGSTR2A_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Esc_FormClosing(e, Me, Me.Text)
    End Sub

    Private Sub Export_To_Excel()
        Try
            Dim excelApplication As Excel.Application
            Dim excelWorkBook As Excel.Workbook
            Dim excelWorkSheet As Excel.Worksheet
            Dim misValue As Object = System.Reflection.Missing.Value
            ' This starts a new Excel instance that stays hidden until every sheet is filled.
            excelApplication = New Excel.Application()
            ' add a workbook
            excelWorkBook = excelApplication.Workbooks.Add(misValue)
            Dim i As Int16
            For i = 1 To 7
                ' Each sheet is appended after the current last one, so the sheet order follows
                ' the case numbers 1 to 7.
                excelWorkSheet = CType(excelWorkBook.Sheets.Add( _
                After:=excelWorkBook.Sheets(excelWorkBook.Sheets.Count)), Excel.Worksheet)
                Select Case i
                    Case 1
                        excelWorkSheet.Name = "b2b,sez,de"
                        Exportb2b(excelWorkSheet)
                    Case 2
                        excelWorkSheet.Name = "b2cl"
                        ' Sheets 2 to 5 and 7 widen columns A to K, hsn widens A to N, and the b2b
                        ' sheet's widths are left to Exportb2b.
                        excelWorkSheet.Columns("A:K").ColumnWidth = 28
                        Exportb2cl(excelWorkSheet)
                    Case 3
                        excelWorkSheet.Name = "b2cs"
                        excelWorkSheet.Columns("A:K").ColumnWidth = 28
                        Exportb2cs(excelWorkSheet)
                    Case 4
                        excelWorkSheet.Name = "dnr"
                        excelWorkSheet.Columns("A:K").ColumnWidth = 28
                        ExportDnr(excelWorkSheet)
                    Case 5
                        excelWorkSheet.Name = "dnur"
                        excelWorkSheet.Columns("A:K").ColumnWidth = 28
                        ExportDnur(excelWorkSheet)
                    Case 6
                        excelWorkSheet.Name = "hsn"
                        excelWorkSheet.Columns("A:N").ColumnWidth = 28
                        ExporttoHSN(excelWorkSheet)
                    Case 7
                        excelWorkSheet.Name = "Exempted"
                        excelWorkSheet.Columns("A:K").ColumnWidth = 28
                        ExportToexamp(excelWorkSheet)
                End Select
            Next
            Dim Dcount As Integer = excelWorkBook.Sheets.Count
            ' Sheets are deleted from the highest index down, because deleting one shifts the
            ' indices of those after it.
            For count1 As Integer = Dcount To 1 Step -1
                'if someone name worksheets like "Sheet1" or "Sheet12" delete it.

                If excelWorkBook.Sheets(count1).Name Like "Sheet*" Then excelWorkBook.Sheets(count1).Delete
            Next
            ' Excel is shown with the finished workbook, and the user saves or closes it there.
            excelApplication.Visible = True
            ' The worksheet, then the workbook, then the application are released, child objects
            ' before their parents.
            releaseObject(excelWorkSheet)
            releaseObject(excelWorkBook)
            releaseObject(excelApplication)
        Catch ex As Exception
            ' Any failure while building or filling the sheets ends the export with a message box.
            MsgBox(ex.Message)
        End Try

    End Sub
End Class
End Namespace
