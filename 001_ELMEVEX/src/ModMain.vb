' Sends SQL text and stored procedure calls to a WovenServ.WovenService instance and turns each
' XML reply into a DataSet. The reply's OuterXml is loaded into an XmlDocument and passed to
' cnvtToDs, and the result is both stored in the shared DS field and returned, so DS always holds
' the latest result. ServObj is created on first use by any call, so InitServerObj need not run
' first. WriteTaxLedgers builds on FillDatasetFromQuery, and IsExists_Query reduces a query result
' to a yes or no.
Imports System.Xml
Imports System.Data.SqlClient

Namespace ELMEVEX
Module ModMain
    Public DS As DataSet
    ''' <summary>
    ''' The two formats differ only in the order of day and month, so day 5 of month 3 shows as
    ''' 05/03/yyyy under OSDateFormat and as 03/05/yyyy under SQLDateFormat.
    ''' </summary>
    Public OSDateFormat As String = "dd/MM/yyyy"
    Public SQLDateFormat As String = "MM/dd/yyyy"
    Public ServObj As WovenServ.WovenService
    Public RefQuery As String


    Public Sub InitServerObj()
        '8/08/2008
        ServObj = New WovenServ.WovenService()
    End Sub

    Public Function ExecuteQuery(ByVal Query As String) As DataSet
        'changed to Woven service...
        Dim MyDoc As New XmlDocument

        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService()
        ' OuterXml turns the returned node back into text so that it can be parsed into MyDoc.
        Dim Str As String = ServObj.ExecuteQuery(Query).OuterXml
        MyDoc.LoadXml(Str)
        DS = cnvtToDs(MyDoc)
        Return DS
    End Function

    ''' <summary>
    ''' Returns the service's string as it comes and leaves DS unchanged.
    ''' </summary>
    Public Function ExecuteProcedure(ByVal ProcName As String, ByVal Param() As WovenServ.SqlParameter) As String
        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService()
        Return ServObj.ExecuteProcedure(ProcName, Param)
    End Function

    Public Function FillDatasetFromProcedure(ByVal ProcName As String, ByVal Param() As WovenServ.SqlParameter) As DataSet
        Dim MyDoc As New XmlDocument
        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService()
        Dim Str As String = ServObj.FillDatasetFromProcedure(ProcName, Param).OuterXml
        MyDoc.LoadXml(Str)
        DS = cnvtToDs(MyDoc)
        Return DS
    End Function


    Public Function FillDatasetFromQuery(ByVal Query As String, ByVal Param() As WovenServ.SqlParameter) As DataSet
        Dim MyDoc As New XmlDocument
        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService()
        Dim Str As String = ServObj.FillDatasetFromQuery(Query, Param).OuterXml
        MyDoc.LoadXml(Str)
        DS = cnvtToDs(MyDoc)
        Return DS
    End Function
    ''' <summary>
    ''' Writes the company's tax ledgers (CGST, SGST, IGST, cess ...) with their rates to Taxledgetdetails.Xml in
    ''' the startup folder, where the transaction screens' product helps and Retrive_Edit look them up by TaxPer
    ''' and TaxCat. Each of those screens writes it on Load, so a ledger added in the ledger master counts at once.
    ''' </summary>
    Public Sub WriteTaxLedgers()
        ' Rows with a null or blank TaxCat are skipped, and rows with Common='1' are included for
        ' every company. Val gives 0 when CompanyId is not numeric.
        Dim ds As DataSet = FillDatasetFromQuery("select Customer_Id,Customer_Name,TaxCat,convert(float,TaxPer) as TaxPer from ELMEVEX_CUSTOMER_MST" &
            " where isnull(TaxCat,'')<>'' and (Company_Id=@Company_Id or Common='1')", {
            New WovenServ.SqlParameter With {.ParameterName = "@Company_Id", .DbType = WovenServ.DbType.Int64, .Value = Val(gblCompDet.CompanyId)}})
        ' With no result, an empty table with the same four columns is built so that the file
        ' still carries those columns.
        If ds Is Nothing OrElse ds.Tables.Count = 0 Then
            ds = New DataSet
            ds.Tables.Add("Table").Columns.AddRange({New DataColumn("Customer_Id"), New DataColumn("Customer_Name"), New DataColumn("TaxCat"), New DataColumn("TaxPer")})
        End If
        ' WriteSchema stores the column definitions with the rows, so the file reads back with its
        ' columns even when it has no rows.
        ds.WriteXml(System.Windows.Forms.Application.StartupPath & "\Taxledgetdetails.Xml", XmlWriteMode.WriteSchema)
    End Sub
    Public Function IsExists_Query(ByVal Query As String) As Boolean

        Dim ReturnVal As String
        Dim MyDoc As New XmlDocument
        If ServObj Is Nothing Then ServObj = New WovenServ.WovenService()
        ReturnVal = ServObj.ExecuteQuery(Query).OuterXml
        MyDoc.LoadXml(ReturnVal)
        DS = cnvtToDs(MyDoc)
        ' Only the table count is checked, so a query that returns a table with zero rows still
        ' gives True.
        If DS Is Nothing Then
            Return False
        Else
            If DS.Tables.Count = 0 Then
                Return False
            Else
                Return True
            End If
        End If

    End Function

End Module
End Namespace
