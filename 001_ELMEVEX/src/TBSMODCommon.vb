Imports System.Xml

Namespace ELMEVEX
Public Module TBSMODCommon

    ' Confirmations and prompts shown by the forms (callers Trim the close text before showing it).
    Public Global_StrCloseMessage As String = " Do You Want to Close ? "
    Public Global_StrDeleteMessage As String = " Do You Want to Delete ? "
    Public Global_StrCancelMessage As String = " Do You Want to Cancel ? "
    Public Global_StrPrintMessage As String = " Do You Want to Print ? "
    Public Global_eXPORT_Message As String = " Do You Want to Export ? "
    Public Global_Delete_Transaction_Found_Message As String = " Transactions Found, Record Cannot be Deleted "
    Public Global_SelectCustomer_Message As String = " Please Select the Customer "
    Public Global_SelectSupplier_Message As String = " Please Select the Supplier "
    Public Global_SelectWarehouse_Message As String = " Please Select the Warehouse "

    ''' <summary>
    ''' Special_User flag ("Y"/"N") of the logged-in user; RetUser sets it at login.
    ''' </summary>
    Public Get_Special_User As String = "N"

    ''' <summary>
    ''' Value of the column StrName in the ELMEVEX_PARAMETERS_MST row of the company and branch;
    ''' without a row for the branch, the company's row with Branch_ID 0. "" when no row or no value.
    ''' </summary>
    Public Function gblParameterValue(ByVal StrName As String, ByVal lngCompanyId As Long, ByVal lngBranchId As Long) As String
        Dim Obj As New WovenServ.WovenService
        Dim xDoc As New XmlDocument
        Dim Ds As DataSet
        Dim ArrParam(1) As WovenServ.SqlParameter
        ArrParam(0) = New WovenServ.SqlParameter
        ArrParam(0).DbType = WovenServ.DbType.Int64
        ArrParam(0).ParameterName = "@Company_Id"
        ArrParam(0).Value = lngCompanyId
        ArrParam(1) = New WovenServ.SqlParameter
        ArrParam(1).DbType = WovenServ.DbType.Int64
        ArrParam(1).ParameterName = "@Branch_ID"
        ArrParam(1).Value = lngBranchId
        xDoc.LoadXml(Obj.FillDatasetFromQuery("Select * From ELMEVEX_PARAMETERS_MST Where Company_Id=@Company_Id And Branch_ID In (@Branch_ID,0) Order By Branch_ID Desc", ArrParam).OuterXml)
        Ds = cnvtToDs(xDoc)
        If Ds.Tables.Contains("Error") Then Throw New Exception(Ds.Tables("Error").Rows(0).Item("Message").ToString)
        gblParameterValue = ""
        If Ds.Tables.Count = 0 Then Exit Function
        If Not Ds.Tables(0).Columns.Contains(StrName) Then Exit Function
        gblParameterValue = Trim(Ds.Tables(0).Rows(0).Item(StrName).ToString)
    End Function

End Module
End Namespace
