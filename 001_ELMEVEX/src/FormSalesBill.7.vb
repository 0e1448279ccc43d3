' Fills sales bill fields from an SO or DC reference: each method runs a stored procedure through
' WovenService, turns the XML reply into a DataSet with modCommon.GetDataSet, and copies first-row
' columns into the form's text boxes.
Imports System.Data.SqlClient
Imports ELMEVEX.Validation
Imports ELMEVEX.Utility
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Imports ELMEVEX.clsCrystalReportFormat
Imports Newtonsoft.Json

Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    Private Sub GetSORefDetails(ByVal getlastSOId As Long)

        Dim strXML As String
        Dim objDS As DataSet
        Dim strSQLQuery As String
        Dim objxmldoc As New Xml.XmlDocument
        Dim objWoven As New WovenServ.WovenService

        Try

            ' For an id of 42 this builds USP_SO_REFRENCE_DTL '42', passing the id quoted as the
            ' procedure's single argument.
            strSQLQuery = "USP_SO_REFRENCE_DTL " + Trim("'" & getlastSOId & "'")
            strXML = objWoven.ExecuteQuery(strSQLQuery).OuterXml
            objDS = modCommon.GetDataSet(strXML, "")
            If objDS Is Nothing Then Exit Sub

            If objDS.Tables.Count <> 0 Then
                ' Only row 0 of table 0 is read; an empty table makes Rows(0) throw, and the Catch
                ' then leaves the remaining fields as they were.
                txtSalesMan.Text = CStr(objDS.Tables(0).Rows(0)("SalesMan"))
                ' Tag keeps the salesman id beside the displayed name.
                txtSalesMan.Tag = objDS.Tables(0).Rows(0)("SalesMan_Id")
                TextBoxRemarks.Text = CStr(objDS.Tables(0).Rows(0)("Remarks"))
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub GetDCRefDetails(ByVal GetlastDCId As Long)

        Dim strXML As String
        Dim objDS As DataSet
        Dim strSQLQuery As String
        Dim objxmldoc As New Xml.XmlDocument
        Dim objWoven As New WovenServ.WovenService

        Try
            ' For an id of 7 this builds USP_DC_REFRENCE_DTL_For_INV '7'.
            strSQLQuery = "USP_DC_REFRENCE_DTL_For_INV " + Trim("'" & GetlastDCId & "'")
            strXML = objWoven.ExecuteQuery(strSQLQuery).OuterXml
            objDS = modCommon.GetDataSet(strXML, "")
            If objDS Is Nothing Then Exit Sub

            If objDS.Tables.Count <> 0 Then
                ' As in GetSORefDetails, only row 0 is read.
                txtOrderedBy.Text = CStr(objDS.Tables(0).Rows(0)("OrderedBy"))
                txtDispatchedBy.Text = CStr(objDS.Tables(0).Rows(0)("DispatchedBy"))
            End If

        Catch ex As Exception

        End Try

    End Sub

End Class
End Namespace
