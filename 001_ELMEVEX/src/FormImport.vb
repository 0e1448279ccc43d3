Namespace ELMEVEX
''' <summary>
''' HSN import: MdiMain opens it at start-up (Tag FormImport) when the HSN service (setting hsnurl1) has codes newer than
''' the last one imported and the user answers OK. It fetches them through the service's data call (setting hsnurl2, from
''' the same date, MdiMain.CreatedDate), stores them in HSN_validate with the service's createdDate (ImportHSNDetails), so
''' that the next start asks from the newest of them, and lists them.
''' </summary>
Public Class FormImport

    Const COLHSNCode = 1
    Const COLDescription = 2
    Const COLCreatedDate = 3

    Private Sub FormImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GrdDetails.MaxCols = COLCreatedDate
        Dim Captions() As String = {"HSN Code", "Description", "Created Date"}
        For i As Integer = 1 To Captions.Length
            GrdDetails.SetText(i, 0, Captions(i - 1))
        Next
        GrdDetails.MaxRows = 0
        ImportHSN()
    End Sub

    ''' <summary>The service's rows newer than the last import, stored in HSN_validate and listed.</summary>
    Private Sub ImportHSN()
        Dim Data As Newtonsoft.Json.Linq.JToken
        Try
            Dim Request As System.Net.HttpWebRequest = System.Net.WebRequest.Create(My.Settings.hsnurl2 & CType(Me.MdiParent, MdiMain).CreatedDate)
            Request.Method = "GET"
            Using Response As System.Net.WebResponse = Request.GetResponse(), Reader As New IO.StreamReader(Response.GetResponseStream())
                Data = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Newtonsoft.Json.Linq.JToken)(Reader.ReadToEnd()).SelectToken("Data")
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        If Data Is Nothing OrElse Not Data.HasValues Then
            MsgBox("No HSN update", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        Dim Dt As New DataTable("HSN_validate")
        For Each C As String In New String() {"Id", "HSNCode", "Description", "createdDate", "OpType"} : Dt.Columns.Add(C) : Next
        For Each R As Newtonsoft.Json.Linq.JToken In Data
            Dt.Rows.Add(0, R.Value(Of String)("HSNCode"), R.Value(Of String)("Description"), Format(R.Value(Of Date)("createdDate"), "yyyy-MM-dd HH:mm:ss"), "New")
        Next
        Dim Ds As New DataSet("HSN_validate")
        Ds.Tables.Add(Dt)
        Dim StrRes As String
        Try
            StrRes = New WovenServ.WovenService().ImportHSNDetails(GetXMLDoc(Ds))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        If Val(StrRes) = 0 Then
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        GrdDetails.MaxRows = Dt.Rows.Count
        For i As Integer = 0 To Dt.Rows.Count - 1
            GrdDetails.SetText(COLHSNCode, i + 1, Dt.Rows(i)("HSNCode"))
            GrdDetails.SetText(COLDescription, i + 1, Dt.Rows(i)("Description"))
            GrdDetails.SetText(COLCreatedDate, i + 1, Format(CDate(Dt.Rows(i)("createdDate")), "dd/MM/yyyy"))
        Next
        MsgBox("HSN Imported", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub ButtonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExit.Click
        Me.Close()
    End Sub

End Class
End Namespace
