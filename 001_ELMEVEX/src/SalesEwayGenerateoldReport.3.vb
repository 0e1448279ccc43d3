' Supports a screen that lists sales bills with their e-invoice and e-way bill data. It resets the
' screen's filters and grid, and shows or hides the grid's e-invoice columns. It writes one log
' row per portal request to a remote web service. It also checks that e-way bill distance details
' exist before a bill goes further. The code shares global state (gDate, gblCompId, gblUserId,
' StrCond, Eid, ReportType) with other forms, so each of these must be set before it is read here.
Imports ELMEVEX.Resources
Imports ELMEVEX.Validation
Imports ELMEVEX.Crystal
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Web.Mail
Imports System.Web

Namespace ELMEVEX
Partial Public Class SalesEwayGenerateoldReport
    Inherits System.Windows.Forms.Form

    Friend WithEvents AxfpSpread4 As AxFPSpreadADO.AxfpSpread

    'Related Eway bill

    Private Sub PanelBody_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub AxfpSpread4_ClickEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_ClickEvent)

    End Sub

    Private Sub AxfpSpread4_Advance(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_AdvanceEvent)

    End Sub

    Private Sub CheckEwb_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Puts the screen back to its start: filters cleared, both dates on gDate, the bills grid
    ''' emptied.
    ''' </summary>
    Private Sub Init()
        ' StrCond is cleared along with the visible filters so that the next search does not reuse
        ' an old condition.
        StrCond = ""
        DateTimePickerFromDate.Value = gDate
        DateTimePickerToDate.Value = gDate
        TextBoxCompany.Text = ""
        ' Each filter box's Tag is cleared together with its Text so that no hidden selection
        ' outlives the visible one.
        TextBoxCompany.Tag = ""
        TextBoxCustomerPORef.Text = ""
        TextBoxCustomerPORef.Tag = ""
        TextboxBillNo.Text = ""
        TextboxBillNo.Tag = ""
        chkboxselectall.Checked = False
        ' Setting MaxRows to 0 drops every grid row at once.
        AxfpSpread4.MaxRows = 0
        TextBoxCompany.Focus()
    End Sub

    'Save Log
    Private Sub Log_Save(ByVal ReqId As Long, ByVal RequestUrl As String, ByVal JsonReq As String, ByVal JsonRes As String, ByVal Etype As String, ByVal status_code As String, ByVal ErrorMessage As String, ByVal SuccessMessage As String, ByVal eOptype As String, ByVal TRType As String, ByVal TransId As String)
        Dim ds As New DataSet
        Dim dt As DataTable
        Dim dr As DataRow
        Dim ws As New WovenServ.WovenService
        dt = New DataTable("tbl_Log_EInv_Eway")
        Dim result As String
        ' A one-row table is built here and sent to EInvoiceLogSave as XML through GetXMLDoc.
        With dt
            .Columns.Add("ReqId", System.Type.GetType("System.Int32"))
            .Columns.Add("RequestUrl", System.Type.GetType("System.String"))
            .Columns.Add("JsonReq", System.Type.GetType("System.String"))
            .Columns.Add("JsonRes", System.Type.GetType("System.String"))
            .Columns.Add("Etype", System.Type.GetType("System.String"))
            .Columns.Add("status_code", System.Type.GetType("System.String"))
            .Columns.Add("ErrorMessage", System.Type.GetType("System.String"))
            .Columns.Add("SuccessMessage", System.Type.GetType("System.String"))
            .Columns.Add("Company_Id", System.Type.GetType("System.Int32"))
            .Columns.Add("RequestBy", System.Type.GetType("System.Int32"))
            .Columns.Add("RequestDate", System.Type.GetType("System.String"))
            .Columns.Add("TR_Type", System.Type.GetType("System.String"))
            .Columns.Add("Trans_Id", System.Type.GetType("System.Int32"))
            .Columns.Add("Optype", System.Type.GetType("System.String"))
        End With
        dr = dt.NewRow()
        ' The request is logged under the bill it was made for (the callers' ReqId only tells
        ' whether the portal answered).
        dr("ReqId") = Val(TransId)
        dr("RequestUrl") = Trim(RequestUrl)
        dr("JsonReq") = Trim(JsonReq)
        dr("JsonRes") = Trim(JsonRes)
        dr("Etype") = Trim(Etype)
        dr("status_code") = Trim(status_code)
        dr("ErrorMessage") = Trim(ErrorMessage)
        dr("SuccessMessage") = Trim(SuccessMessage)
        ' Val returns 0 for text that is not numeric, so a missing company or user id is logged as
        ' 0 rather than raising an error.
        dr("Company_Id") = Val(gblCompId)
        dr("RequestBy") = Val(gblUserId)
        ' The log date comes from the global working date gDate, not the system clock, and DtToYMD
        ' formats it.
        dr("RequestDate") = DtToYMD(CDate(gDate))
        dr("TR_Type") = Trim(TRType)
        dr("Trans_Id") = Val(TransId)
        dr("Optype") = eOptype
        dt.Rows.Add(dr)
        ds.Tables.Add(dt)
        ws = New WovenServ.WovenService
        Try
            result = ws.EInvoiceLogSave(GetXMLDoc(ds))
        Catch ex As Exception
            ' A failed save only shows a message and is not rethrown, so the caller goes on as if
            ' the log had been written.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub ChkboxEinvoice_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkboxEinvoice.CheckedChanged
        ' ColHidden acts on the column chosen by Col, so each pair sets Col first. When the box is
        ' ticked, the cancel columns are reused: their header row (row 0) is renamed to show who
        ' generated the e-invoice and when, and CheckIrn is locked.
        If ChkboxEinvoice.Checked Then
            AxfpSpread4.Col = ColEinv
            AxfpSpread4.ColHidden = False
            AxfpSpread4.Col = ColEwayNo
            AxfpSpread4.ColHidden = False
            AxfpSpread4.Col = ColCancelDate
            AxfpSpread4.ColHidden = False
            AxfpSpread4.Col = ColCancelBy
            AxfpSpread4.ColHidden = False
            AxfpSpread4.SetText(ColCancelBy, 0, "Generated By")
            AxfpSpread4.SetText(ColCancelDate, 0, "Generated Date")
            CheckIrn.Enabled = False
        Else
            AxfpSpread4.Col = ColEinv
            AxfpSpread4.ColHidden = True
            AxfpSpread4.Col = ColEwayNo
            AxfpSpread4.ColHidden = True
            AxfpSpread4.Col = ColCancelDate
            AxfpSpread4.ColHidden = True
            AxfpSpread4.Col = ColCancelBy
            AxfpSpread4.ColHidden = True
            ' When the box is unticked, CheckIrn is cleared before it is enabled again, so no IRN
            ' filter stays on while the e-invoice columns are hidden.
            CheckIrn.Checked = False
            CheckIrn.Enabled = True
        End If
    End Sub

    'check Eway Bill created 
    Private Function EwaybillDetails(ByVal Quotation_Id As String) As Boolean
        Dim ws As New WovenServ.WovenService
        Dim xmldoc As String = ""
        Dim ds As DataSet
        Dim strSql As String
        ' Each single quote in the id is doubled so that the value stays inside the SQL string
        ' literal.
        strSql = "select Distance from EwbDtls  WHERE Sales_Bill_Id='" & Replace(Quotation_Id, "'", "''") & "'" & "order by Sales_Bill_Id desc"
        Try
            ' The query runs through the web service, which returns XML that GetDataSet turns back
            ' into tables.
            xmldoc = ws.ExecuteQuery(strSql.ToString).OuterXml
            ds = GetDataSet(xmldoc, "")

            ' Only the first row is checked. A blank or zero distance counts as not entered, and
            ' so does having no row at all.
            If ds.Tables.Count = 0 OrElse ds.Tables(0).Rows.Count = 0 OrElse Val(ds.Tables(0).Rows(0).Item("Distance")) = 0 Then
                MsgBox("Please Fill the Ewaybill Details", MsgBoxStyle.Information, Me.Text)
                Dim frm As New FormEwayBillDetails
                frm.Tag = "FormEwayBillDetails"
                ' FormEwayBillDetails is given its bill through the shared Eid and ReportType
                ' values, so these are set before Show. CLng raises an error for an id that is not
                ' numeric, and the Catch below handles it.
                Eid = CLng(Quotation_Id)
                ReportType = "R"
                ' Show does not wait for the form to close, so this returns False at once and the
                ' caller must check again later. For example, a Distance of "" or "0" opens the
                ' form, while "125" returns True.
                frm.Show()
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' After an exception the function ends without Return, so VB gives its default value
            ' of False.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Function

End Class
End Namespace
