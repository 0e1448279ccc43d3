' Fetches, for the customer whose id sits in the customer code box's Tag, the latest quotation
' line for each requested product, with its rate, units of measure, conversion quantity, tax,
' excise and discount. ToIdList first re-parses the comma-separated product ids as integers before
' they go into the SQL. The query then runs through the web service, and its XML result becomes
' the returned DataSet.
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing 'To access the printer device 
Imports System.Windows.Forms
Imports System.Math
Imports IsstControls
Imports zxing
Imports zxing.qrcode
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.Compatibility
Namespace ELMEVEX
Partial Public Class FormQuotation
    Inherits System.Windows.Forms.Form

    Private Function Get_Quotation_Rate_UOM(ByVal ProductId As String) As DataSet
        Dim XMLstring As String
        Dim Sql As String


        Dim ELMEVEXService As New WovenServ.WovenService
        Dim ds As New DataSet


        Try
            Sql = " select distinct V.Product_Details_Id,QD.UOM_Id as PriUOM_Id,UOM_Description as PriUOM_Description,Snd_UOM as UOM_Id,SUOM_Description as UOM_Description,ConQty,Tax_Percentage,QD.Rate,QD.OtherDesc," &
                   "qd.Quantity,QD.ExcisePer ,QD.DisPer,QD.ExciseId,V.MRP_Rate,isnull(OtherDesc,'') as OtherDesc " &
                   "from ELMEVEX_Quotation_Detail as QD,ELMEVEX_View_Product_Details_ForAllTrans as V " &
                   " where  QD.Product_Details_Id=V.Product_Details_Id and QD.Quotation_Detail_Id in " &
                   " (Select MAx(Quotation_Detail_Id) From ELMEVEX_Quotation_Header as QH,ELMEVEX_Quotation_Detail as QD where QH.Quotation_Id=QD.Quotation_Id  And  " &
                   " QH.Customer_Id=" & Val(TextBoxCustomerCode.Tag) & " And Product_Details_Id in "
            Sql = Sql + " ( " & ToIdList(ProductId.ToString) & ")" + " group by Product_Details_Id)"


            XMLstring = ELMEVEXService.ExecuteQuery(Trim(Sql)).OuterXml
            ds = modCommon.GetDataSet(XMLstring, "")
            Get_Quotation_Rate_UOM = ds
        Catch ex As Exception
            ' After any exception the return value is never assigned, so callers get Nothing
            ' instead of a DataSet.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Function

    Private Function ToIdList(ByVal ids As String) As String
        Dim parts As New System.Collections.Generic.List(Of String)
        ' For example, "12, 7" becomes "12,7". A blank part, such as from an empty input or a
        ' trailing comma, fails TryParse and throws.
        For Each part As String In ids.Split(","c)
            Dim value As Long
            If Not Long.TryParse(part.Trim(), value) Then
                Throw New ArgumentException("Invalid product id list.", "ProductId")
            End If
            parts.Add(value.ToString(System.Globalization.CultureInfo.InvariantCulture))
        Next
        Return String.Join(",", parts)
    End Function

End Class
End Namespace
