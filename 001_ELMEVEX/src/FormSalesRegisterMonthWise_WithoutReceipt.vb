Namespace ELMEVEX
''' <summary>
''' Month Wise Sales Register-Without Receipt: the screen of FormSalesRegisterMonthWise, printing per customer only the
''' sales of each month of the fiscal year (Usp_MonthWise_salesReg_WithoutReceipt).
''' </summary>
Public Class FormSalesRegisterMonthWise_WithoutReceipt
    Inherits FormSalesRegisterMonthWise

    Public Sub New()
        MyBase.New()
        ProcedureName = "Usp_MonthWise_salesReg_WithoutReceipt"
        DataSetName = "MonthWiseSalesRegisterWithoutReceipt"
        ReportFile = "MonthWiseSalesRegisterWithoutReceipt.rdlc"
        Tables = {"Usp_MonthWise_salesReg_WithoutReceipt"}
        Text = "Month Wise Sales Register-Without Receipt"
        LabelCaption.Text = Text
    End Sub
End Class
End Namespace
