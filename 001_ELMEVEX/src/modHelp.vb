' Holds the shared state of the lookup screens and rebuilds their queries. QueryValidator
' lowercases a SQL text and splits it into its select, where, group by and order by parts. It adds
' a LIKE condition on DefcolName for the typed text, then joins the parts again. The matching
' style comes from the helptype value that gblParameterValue returns for the current company and
' branch. Each call stores the select part in StrSelect. A call with IntFirsttime = 1 also stores
' the base where, group by and order by parts in StrWhere, StrGroupBy and StrOrderBy.
Option Strict Off
Option Explicit On 
Imports System.Data.SqlClient
Imports System.Data.DataTable
Namespace ELMEVEX
Public Module modHelp
    Public HelpDS As New DataSet
    Public HelpDT As New DataTable
    Public HelpQry As String
    Public StrColName() As Object
    Public StrColCap() As Object
    Public StrColWidth() As Object
    Public SearchHeader As String
    Public Cancelled As Boolean
    Public FirstTimeQuery As String
    Public StrSelect As String
    Public StrWhere As String
    Public StrGroupBy As String
    Public StrOrderBy As String
    Public FDefText As String
    Public DefText As String
    Public StrQuery As String
    Public FDefTextIndx As Long
    Public First As Integer

    Public RetImd As Boolean

    '* InCase Return Immediate If One Reocrd Why Dont you get into Help
    'syntax for Retimd HelpOb.ReturnImmediate
    '* InCase Default Text is given for No record if u want to process any thing with Default text then
    'syntax for DefText  DefText = ""

    Public Function QueryValidator(ByVal StrSql As String, ByVal PassDefText As String, ByVal DefcolName As String, Optional ByVal IntFirsttime As Integer = 0) As String
        ' The returned SQL is built from this lowercased copy, so quoted literals in the original
        ' query also come back lowercased. PassDefText keeps its case.
        StrSql = LCase(StrSql)
        ' Doubling quotes keeps typed text inside the quoted pattern, so it's becomes it''s.
        PassDefText = Replace(PassDefText, "'", "''")
        Dim arrstrsplit As Object
        Dim strGroupClause, strOrder, StrFilter As String
        ' Split breaks the text at every occurrence of the keyword and only the first two pieces
        ' are used. The text therefore needs "where", "group by" and "order by" once each for the
        ' parts to come out whole.
        If InStr(1, StrSql, "where", CompareMethod.Text) > 0 Then
            arrstrsplit = Split(StrSql, "where", , CompareMethod.Text)
            StrSelect = arrstrsplit(0)

            If InStr(1, arrstrsplit(1), "group by", CompareMethod.Text) > 0 Then
                arrstrsplit = Split(arrstrsplit(1), "group by", , CompareMethod.Text)
                ' The condition gets its own leading " where " so that the typed filter can follow
                ' it with " and ".
                StrFilter = " where " & arrstrsplit(0)
                If InStr(1, arrstrsplit(1), "order by", CompareMethod.Text) > 0 Then
                    arrstrsplit = Split(arrstrsplit(1), "order by", , CompareMethod.Text)
                    strGroupClause = " group by " & arrstrsplit(0)
                    strOrder = " order by " & arrstrsplit(1)
                    ' Any "asc" or "desc" inside the order text counts. So "order by name" gains "
                    ' asc", while an order on a column whose name contains "desc" gains nothing.
                    If InStr(1, arrstrsplit(1), "asc", CompareMethod.Text) <= 0 And InStr(1, arrstrsplit(1), "desc", CompareMethod.Text) <= 0 Then
                        strOrder = strOrder & " asc"
                    End If
                Else
                    strGroupClause = " group by " & arrstrsplit(1)
                End If

                ' Stored before the typed filter is added, so StrWhere holds only the query's own
                ' condition. When the query has no where clause, StrWhere keeps its earlier value.
                If IntFirsttime = 1 Then StrWhere = StrFilter
                If Trim(PassDefText) <> "" Then
                    Dim HelpID As String
                    ' helptype "C" matches anywhere, "E" matches the typed text as the whole
                    ' pattern, and any other value matches from the start. For typed "ab" this
                    ' gives Like '%ab%', Like 'ab' and Like 'ab%'. The value is read again on each
                    ' call that has text.
                    HelpID = UCase(gblParameterValue("helptype", CStr(gblCompDet.CompanyId), gblBranchId))
                    If HelpID = "C" Then
                        StrFilter = StrFilter + " and " + Trim(DefcolName) + "   Like '%" + Trim(PassDefText) + "%'" + ""
                    ElseIf HelpID = "E" Then
                        StrFilter = StrFilter + " and " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "'" + ""
                    Else
                        StrFilter = StrFilter + " and " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "%'" + ""
                    End If
                End If
            ElseIf InStr(1, arrstrsplit(1), "order by", CompareMethod.Text) > 0 Then
                arrstrsplit = Split(arrstrsplit(1), "order by", , CompareMethod.Text)
                StrFilter = " where " & arrstrsplit(0)
                strOrder = " order by " & arrstrsplit(1)
                If InStr(1, arrstrsplit(1), "asc", CompareMethod.Text) <= 0 And InStr(1, arrstrsplit(1), "desc", CompareMethod.Text) <= 0 Then
                    strOrder = strOrder & " asc"
                End If

                If IntFirsttime = 1 Then StrWhere = StrFilter
                If Trim(PassDefText) <> "" Then
                    Dim HelpID As String
                    HelpID = UCase(gblParameterValue("helptype", CStr(gblCompDet.CompanyId), gblBranchId))
                    If HelpID = "C" Then
                        StrFilter = StrFilter + " and " + Trim(DefcolName) + "   Like '%" + Trim(PassDefText) + "%'" + ""
                    ElseIf HelpID = "E" Then
                        StrFilter = StrFilter + " and " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "'" + ""
                    Else
                        StrFilter = StrFilter + " and " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "%'" + ""
                    End If
                End If
            Else
                ' Where clause alone: everything after "where" becomes the filter.
                StrFilter = " where " & arrstrsplit(1)
                If IntFirsttime = 1 Then StrWhere = StrFilter
                If Trim(PassDefText) <> "" Then
                    Dim HelpID As String
                    HelpID = UCase(gblParameterValue("helptype", CStr(gblCompDet.CompanyId), gblBranchId))
                    If HelpID = "C" Then
                        StrFilter = StrFilter + " and " + Trim(DefcolName) + "   Like '%" + Trim(PassDefText) + "%'" + ""
                    ElseIf HelpID = "E" Then
                        StrFilter = StrFilter + " and " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "'" + ""
                    Else
                        StrFilter = StrFilter + " and " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "%'" + ""
                    End If
                End If
            End If
        Else

            ' Without a where clause, the typed filter opens its own " Where " and comes before
            ' any group by or order by.
            If InStr(1, StrSql, "group by", CompareMethod.Text) > 0 Then
                arrstrsplit = Split(StrSql, "group by", , CompareMethod.Text)
                StrSelect = arrstrsplit(0)
                If InStr(1, arrstrsplit(1), "order by", CompareMethod.Text) > 0 Then
                    arrstrsplit = Split(arrstrsplit(1), "order by", , CompareMethod.Text)
                    strGroupClause = " group by " & arrstrsplit(0)
                    ' Unlike the other order-by paths, no " asc" is added here.
                    strOrder = " order by " & arrstrsplit(1)
                Else
                    strGroupClause = " group by " & arrstrsplit(1)
                End If
                ' With blank typed text StrFilter stays Nothing, which joins as an empty string,
                ' so the query returns without a filter.
                If Trim(PassDefText) <> "" Then
                    Dim HelpID As String
                    HelpID = UCase(gblParameterValue("helptype", CStr(gblCompDet.CompanyId), gblBranchId))
                    If HelpID = "C" Then
                        StrFilter = " Where " + Trim(DefcolName) + "   Like '%" + Trim(PassDefText) + "%'" + ""
                    ElseIf HelpID = "E" Then
                        StrFilter = " Where " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "'" + ""
                    Else
                        StrFilter = " Where " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "%'" + ""
                    End If
                End If
            ElseIf InStr(1, StrSql, "order by", CompareMethod.Text) > 0 Then
                arrstrsplit = Split(StrSql, "order by", , CompareMethod.Text)
                StrSelect = arrstrsplit(0)
                strOrder = " order by " & arrstrsplit(1)
                If InStr(1, arrstrsplit(1), "asc", CompareMethod.Text) <= 0 And InStr(1, arrstrsplit(1), "desc", CompareMethod.Text) <= 0 Then
                    strOrder = strOrder & " asc"
                End If

                If Trim(PassDefText) <> "" Then
                    Dim HelpID As String
                    HelpID = UCase(gblParameterValue("helptype", CStr(gblCompDet.CompanyId), gblBranchId))
                    If HelpID = "C" Then
                        StrFilter = " Where " + Trim(DefcolName) + "   Like '%" + Trim(PassDefText) + "%'" + ""
                    ElseIf HelpID = "E" Then
                        StrFilter = " Where " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "'" + ""
                    Else
                        StrFilter = " Where " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "%'" + ""
                    End If
                End If
            Else
                ' No clauses at all: the whole text is the select part.
                StrSelect = StrSql
                If Trim(PassDefText) <> "" Then
                    Dim HelpID As String
                    HelpID = UCase(gblParameterValue("helptype", CStr(gblCompDet.CompanyId), gblBranchId))
                    If HelpID = "C" Then
                        StrFilter = " Where " + Trim(DefcolName) + "   Like '%" + Trim(PassDefText) + "%'" + ""
                    ElseIf HelpID = "E" Then
                        StrFilter = " Where " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "'" + ""
                    Else
                        StrFilter = " Where " + Trim(DefcolName) + " Like '" + Trim(PassDefText) + "%'" + ""
                    End If
                End If
            End If
        End If

        ' Group and order parts are saved only on a first call. A first call on a query without
        ' them clears the saved values.
        If IntFirsttime = 1 Then
            StrGroupBy = strGroupClause
            StrOrderBy = strOrder
        End If

        ' For example, "select code,name from item where active=1 order by name" with typed "ab",
        ' DefcolName "name" and a helptype other than C or E gives "select code,name from item
        ' where active=1 and name Like 'ab%' order by name asc", apart from extra spaces.
        Return StrSelect & StrFilter & strGroupClause & strOrder
    End Function

End Module
End Namespace
