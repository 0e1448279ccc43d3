' The terms and conditions of a company (Admin > Terms and Condition): FormOpeningStock holds this screen (its grid of
' ticked lines, TermsandConditionSave, TermsAndConditionDelete, ELMEVEX_TermsAndConditionHelp); here under its own title.
Namespace ELMEVEX
Public Class FormTermsAndConditionMaster
    Inherits FormOpeningStock

    Public Sub New()
        MyBase.New()
        Me.Text = "Terms And Conditions"
    End Sub
End Class
End Namespace
