Namespace ELMEVEX
''' <summary>
''' CRM > Event Master: the event titles (tblTrackMst) that the CRM screens pick, kept by the same screen as
''' Masters > Event Master (FormSalesEventTitleMaster: EventSave, TrackMaster help); its own name lets each
''' menu find its own open window.
''' </summary>
Public Class FormEventTitleMaster
    Inherits FormSalesEventTitleMaster

    Public Sub New()
        MyBase.New()
        Me.Name = "FormEventTitleMaster"
    End Sub
End Class
End Namespace
