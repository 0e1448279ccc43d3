Namespace ELMEVEX
''' <summary>
''' The mail-address lookup of the mail window (FrmOutlookMail: F2 in To, CC and BCC), written from its calls there:
''' PopulateControls lists the ledgers' mail ids whose name, contact person and mail id are like the three patterns ("%"
''' for all); Enter or a double click takes the picked row's mail id into Val and closes, Escape closes with none.
''' </summary>
Public Class frmMailHelp
    Inherits System.Windows.Forms.Form

    Public Val As String = ""
    Private ReadOnly List As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False}

    Public Sub New()
        Text = "Mail Address"
        KeyPreview = True
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(560, 360)
        For Each Caption In {"Name", "Contact Person", "Mail Id"}
            List.Columns.Add(Caption, 170)
        Next
        Controls.Add(List)
        AddHandler List.DoubleClick, Sub() Take()
    End Sub

    Public Sub PopulateControls(ByVal Name As String, ByVal Contact As String, ByVal Mail As String)
        Dim Ds As DataSet = ModMain.FillDatasetFromQuery("select Customer_Name, isnull(Contact_Person,'') as Contact_Person, EmailId from ELMEVEX_CUSTOMER_MST" &
            " where isnull(EmailId,'') <> '' and Customer_Name like @Name and isnull(Contact_Person,'') like @Contact and EmailId like @Mail order by Customer_Name", {
            New WovenServ.SqlParameter With {.ParameterName = "@Name", .DbType = WovenServ.DbType.String, .Value = Name},
            New WovenServ.SqlParameter With {.ParameterName = "@Contact", .DbType = WovenServ.DbType.String, .Value = Contact},
            New WovenServ.SqlParameter With {.ParameterName = "@Mail", .DbType = WovenServ.DbType.String, .Value = Mail}})
        List.Items.Clear()
        If Ds Is Nothing OrElse Ds.Tables.Count = 0 Then Exit Sub
        For Each Row As DataRow In Ds.Tables(0).Rows
            List.Items.Add(New ListViewItem({Trim(Row(0).ToString), Trim(Row(1).ToString), Trim(Row(2).ToString)}))
        Next
        If List.Items.Count > 0 Then List.Items(0).Selected = True
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If e.KeyCode = Keys.Enter Then
            Take()
        ElseIf e.KeyCode = Keys.Escape Then
            Close()
        End If
    End Sub

    Private Sub Take()
        If List.SelectedItems.Count > 0 Then Val = List.SelectedItems(0).SubItems(2).Text
        Close()
    End Sub

End Class
End Namespace
