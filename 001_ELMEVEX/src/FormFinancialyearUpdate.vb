' Reads the stored fiscal year for the current company and branch into the combo box on load, and
' writes a numeric selection back on save. Both paths build SQL from gblCompDet.CompanyId and
' gblBranchDet.Branch_Id, run it through WovenService.ExecuteQuery, and turn the XML into a
' DataSet with GetDataSet. Save goes ahead only when Validate_ToSave accepts the combo text.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports ELMEVEX.WovenServ
Namespace ELMEVEX
Public Class FormFinancialyearUpdate
    Dim OpType As String
    Dim Talt As Integer
    Private Sub Init()
        ClearText()
        OpType = ""
        Enable_Disable_Controls(True)

    End Sub

    Private Sub ClearText()
        OpType = ""

    End Sub

    Private Sub Enable_Disable_Controls(ByVal Enable As Boolean)

    End Sub

    Private Function Validate_ToSave() As Boolean

        ' IsNumeric rejects empty or non-numeric text such as "abc", so no update is sent and
        ' focus returns to the combo.
        If Not IsNumeric(cboFinyear.Text) Then
            MsgBox("Select a valid fiscal year", MsgBoxStyle.Information, Me.Text)
            cboFinyear.Focus()
            Return False
        End If
        Return True
    End Function

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click

        Dim StrSql As String
        Dim StrXml As String
        Dim ws As New WovenService
        Dim ds As DataSet

        If Not Validate_ToSave() Then Exit Sub
        ws = New WovenService
        Try
            ' Val reads the checked selection as the number written as FinYear.
            StrSql = "update ELMEVEX_PARAMETERS_MST set FinYear='" & Val(cboFinyear.Text) & "' where Company_Id=" & gblCompDet.CompanyId & " and Branch_ID= " & gblBranchDet.Branch_Id
            StrXml = ws.ExecuteQuery(StrSql).OuterXml
            ds = GetDataSet(StrXml, "")
            ' Success means the update returned no tables; if any table comes back, no message
            ' shows and the form stays open.
            If ds.Tables.Count < 1 Then
                ' MsgBox returns MsgBoxResult.OK (1), which converts to True under Option Strict
                ' Off, so this runs once the box is dismissed.
                If MsgBox("Record  Saved", MsgBoxStyle.Information, Me.Text) Then
                    cboFinyear.Text = ""
                    MsgBox("Log off to effect in Transaction", MsgBoxStyle.Information, Me.Text)
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub


    Private Sub FormGstLimitationForEwayBill_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim StrSql As String
        Dim StrXml As String
        Dim ws As New WovenService
        Dim ds As DataSet

        ws = New WovenService
        Try
            StrSql = "select FinYear from ELMEVEX_PARAMETERS_MST  where Company_Id=" & gblCompDet.CompanyId & " and Branch_ID= " & gblBranchDet.Branch_Id
            StrXml = ws.ExecuteQuery(StrSql).OuterXml
            ds = GetDataSet(StrXml, "")
            ' Rows(0) assumes the single table has a row; an empty table raises an exception that
            ' the Catch below shows.
            If ds.Tables.Count = 1 Then
                ' Val keeps the leading number, so "12abc" gives 12, converted back to text for
                ' the combo.
                cboFinyear.Text = Val(ds.Tables(0).Rows(0).Item("FinYear"))
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    Private Sub TextBoxGstValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub


    Private Sub TextBoxIgstValue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub Label34_Click(sender As Object, e As EventArgs)

    End Sub

End Class
End Namespace
