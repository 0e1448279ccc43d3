Namespace ELMEVEX
''' <summary>
''' Main Dashboard (Dashboard > Main Dashboard, MenuName MnuTest): the dashboard screen, FrmDashboard, with the
''' company's month-to-date sales orders, invoices, purchase orders, receipts and payments and its open receivable and
''' payable.
''' </summary>
Public Class MainDashboard
    Inherits FrmDashboard
End Class
End Namespace
