' Fills the warehouse box on the proforma invoice form with the company's active default
' warehouse. The data comes from a web service query and is turned into a DataSet.
Imports ELMEVEX.ADO
Imports ELMEVEX.Utility
Imports ELMEVEX.Validation
Imports ELMEVEX.Cls
Imports ELMEVEX.Reports.StoreReports
Imports ELMEVEX.Reports
Namespace ELMEVEX
Partial Public Class FormProformaInvoice
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Displays the warehouse name, while its Tag holds the matching warehouse id.
    ''' </summary>
    Private WithEvents TxtWarehouse As System.Windows.Forms.TextBox

#Region "Initialize Function"

    Private Sub WarehouseInitial()

        Dim StrSql As String
        Dim RsSetup As DataSet
        Dim SOAP_msg As String

        Dim oService11 As New WovenServ.WovenService

        oService11 = New WovenServ.WovenService

        ' Only active warehouses flagged as the default for the current company qualify, and the
        ' first returned row is used.
        StrSql = "Select Warehouse_Id,Warehouse_Name from ELMEVEX_COMPANY_WAREHOUSE where Active='Y' and Defult='Y' and company_Id=" & gblCompId
        SOAP_msg = oService11.ExecuteQuery(StrSql).OuterXml
        RsSetup = GetDataSet(SOAP_msg, "")
        If Not RsSetup.Tables.Count < 1 Then
            TxtWarehouse.Text = Trim(CStr(RsSetup.Tables(0).Rows(0).Item("Warehouse_Name")))
            TxtWarehouse.Tag = Trim(CStr(RsSetup.Tables(0).Rows(0).Item("Warehouse_Id")))
        End If

        ' An empty result clears both the name and the Tag, so no earlier warehouse id is left
        ' behind.
        If RsSetup.Tables.Count = 0 Then
            TxtWarehouse.Text = ""
            TxtWarehouse.Tag = ""
        End If


    End Sub

#End Region
End Class
End Namespace
