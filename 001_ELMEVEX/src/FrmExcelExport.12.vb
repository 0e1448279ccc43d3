' Exports a company's sales data for tax filing, either as an Excel workbook or as a B2B JSON
' file, both built from result sets that the ExportToB2B stored procedure returns through
' WovenService. The company lookup fills TextBoxCompany and stores the chosen id in its Tag, which
' jSON_B2B reads to filter the query. In this form, Export_To_Excel is called only from
' Timer1_Tick, once ProgressBar1 reaches 100. It creates one sheet per section and points the
' form-level ws worksheet at it, and each section writer then fills that sheet. The nested
' GSTData, B2BData, InvoiceData, ItemData and ItemDetailsData classes form the object tree that
' Json.NET serializes, and their property names become the JSON keys.
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Xml
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports ELMEVEX.WovenServ
Imports Newtonsoft.Json

Namespace ELMEVEX
Partial Public Class FrmExcelExport
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnExcel As System.Windows.Forms.Button
    ''' <summary>
    ''' Besides the company name, its Tag carries the numeric company id set by Company_Help and
    ''' cleared by the KeyUp handler.
    ''' </summary>
    Friend WithEvents TextBoxCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Calls the company help lookup with the trimmed typed text and a filter that adds Active =
    ''' 'Y'. Only when the result's Ret is True are the name and id written back; otherwise the box
    ''' keeps its text and Tag.
    ''' </summary>
    Private Sub Company_Help()
        Dim StrCond As String = ""
        Dim hlp As New clsGblSearch
        Dim desc As New clsGblSearch.ELMEVEX_CompanyType
        Try
            StrCond += " and Active = 'Y'"
            desc = hlp.ELMEVEX_CompanyHelp(Trim(TextBoxCompany.Text), StrCond)
            If desc.Ret = True Then
                TextBoxCompany.Text = Trim(desc.Company_Name)
                ' Val turns the id into a Double. jSON_B2B treats 0, including an empty Tag, which
                ' Val also reads as 0, as no company filter.
                TextBoxCompany.Tag = Val(desc.Company_Id)
            End If
        Catch ex As Exception
            ' Lookup failures are shown as a warning box instead of escaping the key handler.
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the document-summary header on the form-level ws worksheet from the ExportToB2B result
    ''' for the global company id. Row 0 of table 0 supplies the cess amount, and the rows of table
    ''' 1 are then iterated. ws must already refer to a live worksheet before this runs.
    ''' </summary>
    Private Sub ExportToDocs()
        Try
            Dim StrCond As String
            Dim claimdays As Long = 0
            Dim strData As String
            Dim xmlDoc As New XmlDocument()
            Dim wsServ As New WovenService
            StrCond = ""
            Dim ds As New DataSet
            Dim SqlParam As New WovenServ.SqlParameter
            ' The condition text begins with "and", as in jSON_B2B, and goes whole into the single
            ' @Strcond parameter.
            StrCond += "and SBH.COMPANY_ID = " & Val(gblCompId)
            SqlParam.ParameterName = "@Strcond"
            SqlParam.DbType = WovenServ.DbType.String
            SqlParam.Value = StrCond
            Dim param(0) As WovenServ.SqlParameter
            param(0) = SqlParam
            strData = wsServ.FillDatasetFromProcedure("ExportToB2B", param).OuterXml()
            ds = GetDataSet(strData)
            ' Only a result with no tables stops here. If table 0 has no row or table 1 is absent,
            ' the reads below throw, and the Catch shows the message.
            If ds.Tables.Count = 0 Then
                MsgBox("Record Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If

            ' Columns A to K all get 28 first, then columns 1 to 8 are set individually, so only
            ' I, J and K keep 28.
            ws.Columns("A:K").columnWidth = 28
            With ws
                .Columns(1).ColumnWidth = 15
                .Columns(2).ColumnWidth = 20
                .Columns(3).ColumnWidth = 20
                .Columns(4).ColumnWidth = 24
                .Columns(5).ColumnWidth = 24
                .Columns(6).ColumnWidth = 20
                .Columns(7).ColumnWidth = 24
                .Columns(8).ColumnWidth = 24

                .UsedRange.Font.Name = "Times New Roman"
                .UsedRange.Interior.Color = ColorTranslator.ToWin32(Color.White)


                .Cells(1, 1) = "Summary of documents issued during the tax period (13)"
                .Cells(1, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Range("A2:D2").Font.Size = 10
                .Range("A2:D2").Font.Bold = True
                .Range("A2:D2").Font.Name = "Times New Roman"
                .Range("A3:D3").Font.Size = 11
                .Range("A3:D3").Font.Bold = False
                .Range("A3:D3").Font.Name = "Times New Roman"
                .Range("A4:D4").Font.Size = 10
                .Range("A4:D4").Font.Bold = True
                .Range("A4:D4").Font.Name = "Times New Roman"
                .Cells(2, 4) = "Total Number"
                .Cells(2, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(2, 5) = "Total Cancelled"
                .Cells(2, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                ' The amount is formatted to a two-decimal string, so 12.5 becomes "12.50", and
                ' NumberFormat keeps two decimals in the cell's display.
                .Cells(3, 5).Value = Format(Val(ds.Tables(0).Rows(0).Item("CessAmount")), "#0.00")
                .Cells(3, 5).NumberFormat = "0.00"
                .Cells(3, 5).HorizontalAlignment = Excel.XlHAlign.xlHAlignRight
                .Cells(4, 1) = "Nature  of Document"
                .Cells(4, 1).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 2) = "Sr. No. From"
                .Cells(4, 2).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 3) = "Sr. No. To"
                .Cells(4, 3).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 4) = "Total Number"
                .Cells(4, 4).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                .Cells(4, 5) = "Cancelled"
                .Cells(4, 5).BorderAround(, Excel.XlBorderWeight.xlThin, 48, RGB(156, 156, 156))
                Dim i As Integer = 4

                For Each dr As DataRow In ds.Tables(1).Rows

                Next
            End With
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Root of the JSON written by jSON_B2B. gstin comes from the company details, fp from the
    ''' to-date, and b2b holds one entry per distinct GSTNo. version and hash are never set in this
    ''' form, so Json.NET writes them as null under its default settings.
    ''' </summary>
    Public Class GSTData
        Public Property gstin() As String
            Get
                Return m_gstin
            End Get
            Set(value As String)
                m_gstin = value
            End Set
        End Property
        Private m_gstin As String
        Public Property fp() As String
            Get
                Return m_fp
            End Get
            Set(value As String)
                m_fp = value
            End Set
        End Property
        Private m_fp As String
        Public Property version() As String
            Get
                Return m_version
            End Get
            Set(value As String)
                m_version = value
            End Set
        End Property
        Private m_version As String
        Public Property hash() As String
            Get
                Return m_hash
            End Get
            Set(value As String)
                m_hash = value
            End Set
        End Property
        Private m_hash As String
        Public Property b2b() As List(Of B2BData)
            Get
                Return m_b2b
            End Get
            Set(value As List(Of B2BData))
                m_b2b = value
            End Set
        End Property
        Private m_b2b As List(Of B2BData)
    End Class
    ''' <summary>
    ''' One recipient, keyed by the trimmed GSTNo in ctin, with that recipient's bills in inv.
    ''' </summary>
    Public Class B2BData
        Public Property ctin() As String
            Get
                Return m_ctin
            End Get
            Set(value As String)
                m_ctin = value
            End Set
        End Property
        Private m_ctin As String
        Public Property inv() As List(Of InvoiceData)
            Get
                Return m_inv
            End Get
            Set(value As List(Of InvoiceData))
                m_inv = value
            End Set
        End Property
        Private m_inv As List(Of InvoiceData)
    End Class
    ''' <summary>
    ''' One bill, keyed by Invoice_No within its recipient. Every header field is taken from the
    ''' first row seen for that bill; later rows only add items.
    ''' </summary>
    Public Class InvoiceData
        Public Property inum() As String
            Get
                Return m_inum
            End Get
            Set(value As String)
                m_inum = value
            End Set
        End Property
        Private m_inum As String
        Public Property idt() As String
            Get
                Return m_idt
            End Get
            Set(value As String)
                m_idt = value
            End Set
        End Property
        Private m_idt As String
        ''' <summary>
        ''' Holds Net_Amount from the bill's first row, not a sum over the bill's rows.
        ''' </summary>
        Public Property val() As Double
            Get
                Return m_val
            End Get
            Set(value As Double)
                m_val = value
            End Set
        End Property
        Private m_val As Double
        ''' <summary>
        ''' The first two characters of PlaceofSupply. jSON_B2B compares this with the company
        ''' StateCode to choose between the CGST/SGST split and IGST.
        ''' </summary>
        Public Property pos() As String
            Get
                Return m_pos
            End Get
            Set(value As String)
                m_pos = value
            End Set
        End Property
        Private m_pos As String
        Public Property rchrg() As String
            Get
                Return m_rchrg
            End Get
            Set(value As String)
                m_rchrg = value
            End Set
        End Property
        Private m_rchrg As String
        Public Property inv_typ() As String
            Get
                Return m_inv_typ
            End Get
            Set(value As String)
                m_inv_typ = value
            End Set
        End Property
        Private m_inv_typ As String

        ' Define the Items as a list of ItemData objects
        Public Property itms() As List(Of ItemData)
            Get
                Return m_itms
            End Get
            Set(value As List(Of ItemData))
                m_itms = value
            End Set
        End Property
        Private m_itms As List(Of ItemData)
    End Class
    ''' <summary>
    ''' num is the 1-based position of the item within its invoice, in the order the rows arrive.
    ''' </summary>
    Public Class ItemData
        Public Property num() As Integer
            Get
                Return m_num
            End Get
            Set(value As Integer)
                m_num = value
            End Set
        End Property
        Private m_num As Integer
        Public Property itm_det() As ItemDetailsData
            Get
                Return m_itm_det
            End Get
            Set(value As ItemDetailsData)
                m_itm_det = value
            End Set
        End Property
        Private m_itm_det As ItemDetailsData
    End Class
    ''' <summary>
    ''' Only one tax group is filled per item: either camt and samt, or iamt. The other stays 0, and
    ''' csamt comes from the ExciseAmt column.
    ''' </summary>
    Public Class ItemDetailsData
        Public Property txval() As Double
            Get
                Return m_txval
            End Get
            Set(value As Double)
                m_txval = value
            End Set
        End Property
        Private m_txval As Double
        ''' <summary>
        ''' Declared as Integer, so a fractional GSTPer is rounded when stored here, while jSON_B2B
        ''' still computes the tax from the unrounded rate.
        ''' </summary>
        Public Property rt() As Integer
            Get
                Return m_rt
            End Get
            Set(value As Integer)
                m_rt = value
            End Set
        End Property
        Private m_rt As Integer
        Public Property iamt() As Double
            Get
                Return m_iamt
            End Get
            Set(value As Double)
                m_iamt = value
            End Set
        End Property
        Private m_iamt As Double
        Public Property camt() As Double
            Get
                Return m_camt
            End Get
            Set(value As Double)
                m_camt = value
            End Set
        End Property
        Private m_camt As Double
        Public Property samt() As Double
            Get
                Return m_samt
            End Get
            Set(value As Double)
                m_samt = value
            End Set
        End Property
        Private m_samt As Double
        Public Property csamt() As Double
            Get
                Return m_csamt
            End Get
            Set(value As Double)
                m_csamt = value
            End Set
        End Property
        Private m_csamt As Double
    End Class

    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the company box, so it runs the same lookup.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        Dim obj As KeyEventArgs
        obj = New System.Windows.Forms.KeyEventArgs(System.Windows.Forms.Keys.F2)
        Call Me.TextBoxCompany_KeyDown(sender, obj)
    End Sub

    Private Sub TextBoxCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Return Then Company_Help()
    End Sub
    Private Sub TextBoxCompany_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxCompany.KeyPress

    End Sub

    ''' <summary>
    ''' Text that is empty or only spaces clears both Text and Tag, so an id from an earlier pick is
    ''' not reused as the jSON_B2B company filter.
    ''' </summary>
    Private Sub TextBoxCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxCompany.KeyUp
        If Trim(TextBoxCompany.Text) = "" Then
            TextBoxCompany.Text = ""
            TextBoxCompany.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' The message and the bar are hidden on load; Timer1_Tick hides the bar again and sets the
    ''' message text when the export finishes.
    ''' </summary>
    Private Sub FrmExcelExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblMessage.Visible = False
        ProgressBar1.Visible = False
    End Sub
    ''' <summary>
    ''' Each tick adds 4 to the bar, so starting from 0 it takes 25 ticks to reach 100. On that tick
    ''' the timer stops, Export_To_Excel runs synchronously, the bar is hidden, "Completed..!" is
    ''' shown and BtnExcel is re-enabled.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If ProgressBar1.Value < 100 Then
            ProgressBar1.Value += 4
        Else
            Timer1.Enabled = False
        End If
        ' A separate check is needed because the increment above can reach 100 within this same
        ' tick.
        If ProgressBar1.Value = 100 Then
            Timer1.Enabled = False
            Export_To_Excel()
            ProgressBar1.Visible = False
            lblMessage.Text = "Completed..!"
            BtnExcel.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds and saves the B2B JSON for the selected company and date range.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        jSON_B2B()

    End Sub

    ''' <summary>
    ''' Writes the B2B, B2CL, B2CS, CDNR, CDNUR, HSN and exempted sections each on its own sheet of
    ''' a new workbook, drops the workbook's blank "Sheet" sheets and leaves Excel open on it.
    ''' </summary>
    Private Sub Export_To_Excel()
        Try
            ' A new Excel instance is started on every call.
            Dim excelApplication As New Excel.Application()
            Dim excelWorkBook As Excel.Workbook = excelApplication.Workbooks.Add(System.Reflection.Missing.Value)
            For i As Integer = 1 To 7
                ' Each sheet is appended after the current last one, so the sheet order follows
                ' the Case order.
                ws = CType(excelWorkBook.Sheets.Add(After:=excelWorkBook.Sheets(excelWorkBook.Sheets.Count)), Excel.Worksheet)
                Select Case i
                    Case 1
                        ws.Name = "b2b,sez,de"
                        Exportb2b(ws)
                    Case 2
                        ws.Name = "b2cl"
                        Exportb2cl(ws)
                    Case 3
                        ws.Name = "b2cs"
                        Exportb2cs(ws)
                    Case 4
                        ws.Name = "cdnr"
                        Exportcdnr(ws)
                    Case 5
                        ws.Name = "cdnur"
                        ExportCDNUR(ws)
                    Case 6
                        ws.Name = "hsn"
                        ExporttoHSN(ws)
                    Case 7
                        ws.Name = "Exempted"
                        ' Unlike the other writers, ExportToexamp takes no argument; it works
                        ' through the form-level ws, which was just set to this sheet.
                        ExportToexamp()
                End Select
            Next
            ' Counting down keeps the remaining indexes valid while deletions shift later sheets
            ' down. Any name starting with "Sheet" matches, and none of the seven section names
            ' do.
            For count1 As Integer = excelWorkBook.Sheets.Count To 1 Step -1
                If excelWorkBook.Sheets(count1).Name Like "Sheet*" Then excelWorkBook.Sheets(count1).Delete()
            Next
            ' The workbook is left open in a visible Excel for the user; the application is not
            ' quit here.
            excelApplication.Visible = True
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the B2B part of the GSTR-1 JSON from the ExportToB2B invoice rows of the chosen
    ''' company and dates: one entry per recipient GSTIN, one invoice per bill, one item per row
    ''' (tax rate). The tax is split into CGST and SGST when the place of supply is the company's
    ''' state, else it is IGST. The JSON is saved where the user chooses.
    ''' </summary>
    Private Sub jSON_B2B()
        Dim Strcond As String = ""
        Try
            Dim wsServ As New WovenService
            Dim prm1 As New WovenServ.SqlParameter
            ' A Tag of 0 or empty leaves out the company condition, so bills of all companies are
            ' returned.
            If Not Val(TextBoxCompany.Tag) = 0 Then Strcond = Strcond + " and  Sbh.Company_Id=" + Val(TextBoxCompany.Tag).ToString
            ' SQL Server style 112 renders the bill date as yyyymmdd text, so BETWEEN compares it
            ' as a string against the two DtToYMD values, with both ends inclusive.
            Strcond += " and  convert(varchar(10),sbh.Sales_Bill_Date,112) between '" & DtToYMD(DateTimePickerFromDate.Value) & "' and '" & DtToYMD(DateTimePickerToDate.Value) & "'"
            prm1.ParameterName = "@Strcond"
            prm1.DbType = WovenServ.DbType.String
            prm1.Value = Strcond
            Dim Ds As DataSet = GetDataSet(wsServ.FillDatasetFromProcedure("ExportToB2B", New WovenServ.SqlParameter() {prm1}).OuterXml, "")
            ' Invoice rows are read from table 1, so a result with fewer than two tables has
            ' nothing to export.
            If Ds.Tables.Count < 2 Then
                MessageBox.Show("Record Not Found")
                Exit Sub
            End If
            Dim Data As New GSTData
            Data.gstin = Trim(gblCompDet.tngst)
            ' For a to-date in month 3, fp is "03" followed by the four-digit year. The same value
            ' names the default file.
            Data.fp = Format(DateTimePickerToDate.Value, "MMyyyy")
            Data.b2b = New List(Of B2BData)
            For Each row As DataRow In Ds.Tables(1).Rows
                Dim ctin As String = Trim(row("GSTNo").ToString)
                Dim inum As String = Trim(row("Invoice_No").ToString)
                ' Find searches the list linearly with exact, case-sensitive matching after Trim,
                ' so rows for one GSTNo need not be adjacent to end up under one entry.
                Dim Party As B2BData = Data.b2b.Find(Function(x) x.ctin = ctin)
                If Party Is Nothing Then
                    Party = New B2BData With {.ctin = ctin, .inv = New List(Of InvoiceData)}
                    Data.b2b.Add(Party)
                End If
                Dim invoice As InvoiceData = Party.inv.Find(Function(x) x.inum = inum)
                If invoice Is Nothing Then
                    ' A Sales_Bill_Date that CDate cannot convert raises an exception that lands
                    ' in the Catch, and no file is saved.
                    invoice = New InvoiceData With {.inum = inum, .idt = Format(CDate(row("Sales_Bill_Date")), "dd-MM-yyyy"), .val = Val(row("Net_Amount")),
                        .pos = Strings.Left(Trim(row("PlaceofSupply").ToString), 2), .rchrg = Trim(row("ReverseCharge").ToString), .inv_typ = Trim(row("Invoice_Type").ToString), .itms = New List(Of ItemData)}
                    Party.inv.Add(invoice)
                End If
                Dim det As New ItemDetailsData With {.txval = Val(row("TaxableValue")), .rt = Val(row("GSTPer")), .csamt = Val(row("ExciseAmt"))}
                ' For example, a taxable value of 1000 at 18 gives 180.00. In the company's own
                ' state that becomes camt 90 and samt 90; otherwise iamt is 180. Math.Round rounds
                ' halves to even, so a Tax of 0.05 gives 0.02 for each half.
                Dim Tax As Double = Math.Round(det.txval * Val(row("GSTPer")) / 100, 2)
                If invoice.pos = Trim(gblCompDet.StateCode) Then
                    det.camt = Math.Round(Tax / 2, 2)
                    det.samt = Math.Round(Tax / 2, 2)
                Else
                    det.iamt = Tax
                End If
                ' Uses the current item count, so the items of each invoice are numbered 1, 2, 3
                ' and so on.
                invoice.itms.Add(New ItemData With {.num = invoice.itms.Count + 1, .itm_det = det})
            Next
            Dim save As New SaveFileDialog()
            save.Filter = "JSON|*.json"
            save.FileName = "B2B_" & Data.fp & ".json"
            ' If the dialog is cancelled, nothing is written and no message appears.
            If save.ShowDialog() = DialogResult.OK Then
                ' WriteAllText replaces any existing file at the chosen path.
                System.IO.File.WriteAllText(save.FileName, JsonConvert.SerializeObject(Data))
                MessageBox.Show("JSON Exported Successfully", Me.Text, MessageBoxButtons.OK)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

    End Sub
End Class
End Namespace
