' Loads state and city lookup rows by running SQL through WovenService.ExecuteQuery, converting
' the returned XML with GetDataSet, and binding the first table to a combo box. LoadState2 keeps
' its rows in the StateDS field and preselects the company's state from gblCompDet. Any exception
' is caught and ignored.
Namespace ELMEVEX
Partial Public Class FormSalesBill
    Inherits System.Windows.Forms.Form

    Private WithEvents txtEbPincode As System.Windows.Forms.TextBox
    Private WithEvents txtStateCode2 As System.Windows.Forms.TextBox

#Region "Form Events"
    Private Sub LoadState2()
        Dim objGetData As New ELMEVEX.WovenServ.WovenService
        Dim sb As String
        Dim Msg As String

        ' StateDS is replaced before the query, so if the call throws, it is left as an empty
        ' DataSet.
        StateDS = New DataSet

        Try
            sb = "Select StateId,StateName,StateCode from StateMst order by StateName asc"

            Msg = objGetData.ExecuteQuery(Trim(sb)).OuterXml

            StateDS = GetDataSet(Msg, "")

            If StateDS Is Nothing Then Exit Sub
            ' An empty result exits before binding, so CmbState2 keeps its earlier items and
            ' selection.
            If StateDS.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If

            If StateDS.Tables.Count > 0 Then
                Me.CmbState2.DataSource = StateDS.Tables(0)
                Me.CmbState2.ValueMember = "StateId"
                Me.CmbState2.DisplayMember = "StateName"
            End If
            ' StateCode is used as a list position, so which row is selected depends on the name
            ' sort above.
            Me.CmbState2.SelectedIndex = gblCompDet.StateCode

            Me.CmbState2.Text = gblCompDet.State

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Fills the city dropdown from Elmevex_City_mst, sorted by name, with no preselection. Errors
    ''' are swallowed and leave the dropdown unchanged.
    ''' </summary>
    Private Sub RetriveCity()
        Dim objGetData As New ELMEVEX.WovenServ.WovenService
        Dim Ds As New DataSet
        Dim sb As String
        Dim Msg As String

        Try
            sb = "Select City_Id,City_Name from Elmevex_City_mst order by City_Name asc"

            Msg = objGetData.ExecuteQuery(Trim(sb)).OuterXml

            Ds = GetDataSet(Msg, "")

            If Ds Is Nothing Then Exit Sub
            If Ds.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If

            If Ds.Tables.Count > 0 Then
                Me.CmbCity.DataSource = Ds.Tables(0)
                Me.CmbCity.ValueMember = "City_Id"
                Me.CmbCity.DisplayMember = "City_Name"
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

End Class
End Namespace
