' Produces a PDF of one quotation with its product images. It runs a stored procedure through the
' web service and, only if that returns rows, loads a Crystal Reports layout. It points each of
' the layout's tables at the database named in the service's connection string and shows the
' report in a viewer form. It then exports the report to a fixed PDF path and returns that path.
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Web
Imports System.Math
Imports System.IO
Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Namespace ELMEVEX
Partial Public Class FormQuotation
    Inherits System.Windows.Forms.Form

    Private Function Get_Image_Path(ByVal QuoteId As Int64) As String
        Dim XmlDoc As XmlDocument = New XmlDocument
        Dim obj As New WovenServ.WovenService
        Dim Params() As WovenServ.SqlParameter
        Dim param As New WovenServ.SqlParameter
        Dim param1 As New WovenServ.SqlParameter

        Dim qry As String
        Dim DS As DataSet
        Dim imgfrmcap As New frmCryReport

        Dim cryRpt As New ReportDocument
        Dim tableLogonInfos As New TableLogOnInfos()
        Dim tableLogonInfo As New TableLogOnInfo
        Dim connectionInfo As New ConnectionInfo
        Dim myTables As Tables

        Dim pdfFiles1 As String = ""

        imgfrmcap.CRMQuote_Img_Path = ""

        param.ParameterName = "@Quote_Id"
        param.DbType = WovenServ.DbType.Int64
        param.Value = QuoteId

        Params = {param, param1}

        ' The quote id goes into the command text as a number. The result is stored in the shared
        ' ModMain.DS before being copied to the local DS.
        ModMain.DS = obj.ExecuteQuery_DS("Exec USP_Quotation_Print_Img " & Val(QuoteId).ToString)

        DS = ModMain.DS
        ' If there is no table, or the first table has no rows, nothing is assigned to the
        ' function's result, so it returns Nothing.
        If DS.Tables.Count <> 0 Then
            If DS.Tables(0).Rows.Count <> 0 Then

                cryRpt.Load(CryFilePath & "\" & "Q_Print_Fmt3_with_ProductImg.rpt")

                Dim objBuilder As New System.Data.Common.DbConnectionStringBuilder()
                Dim constr As String
                constr = obj.Get_Con_Uname_Pwd("")
                ' Server, database, user and password are read from the service's connection
                ' string by these exact key names.
                objBuilder.ConnectionString = obj.Get_Con_Uname_Pwd("")
                Dim server As String = TryCast(objBuilder("Data Source"), String)
                Dim database As String = TryCast(objBuilder("Initial Catalog"), String)
                Dim userid As String = TryCast(objBuilder("User ID"), String)
                Dim password As String = TryCast(objBuilder("Password"), String)
                connectionInfo.ServerName = server
                connectionInfo.DatabaseName = database
                connectionInfo.UserID = userid

                connectionInfo.Password = password
                myTables = cryRpt.Database.Tables
                ' Every table's logon is replaced, so the report queries the database the service
                ' uses rather than the one saved in the .rpt file.
                For Each myTable As CrystalDecisions.CrystalReports.Engine.Table In myTables
                    tableLogonInfo = myTable.LogOnInfo
                    tableLogonInfo.ConnectionInfo = connectionInfo
                    myTable.ApplyLogOnInfo(tableLogonInfo)
                Next

                imgfrmcap.crv.ReportSource = cryRpt
                imgfrmcap.Show()

                ' A PDF left at the fixed name is removed first, so each call overwrites the
                ' previous export.
                If File.Exists(pdf_Directory & "\" & "CRMQuotation_Img.pdf") Then
                    File.Delete(pdf_Directory & "\" & "CRMQuotation_Img.pdf")
                End If

                Try
                    ' CheckFolder_Pdf runs inside the Try, so a failure there is reported the same
                    ' way as an export failure.
                    CheckFolder_Pdf()
                    Dim exportOpts As ExportOptions
                    Dim DiskOpts As New DiskFileDestinationOptions()
                    Dim formatOpts As New PdfRtfWordFormatOptions()

                    DiskOpts.DiskFileName = pdf_Directory + "\CRMQuotation_Img.pdf"

                    exportOpts = cryRpt.ExportOptions
                    With exportOpts
                        .ExportDestinationType = CrystalDecisions.Shared.ExportDestinationType.DiskFile
                        .ExportFormatType = CrystalDecisions.Shared.ExportFormatType.PortableDocFormat
                        .DestinationOptions = DiskOpts
                        .FormatOptions = formatOpts

                    End With
                    cryRpt.Export()

                    pdfFiles1 = pdf_Directory & "\CRMQuotation_Img.pdf"

                Catch ex As Exception
                    ' On failure the empty string is returned. Callers can tell this apart from
                    ' Nothing, which means the quote had no rows.
                    MsgBox(ex.ToString)
                    pdfFiles1 = ""
                End Try

                Get_Image_Path = pdfFiles1
            Else

            End If
        Else

        End If

    End Function



End Class
End Namespace
