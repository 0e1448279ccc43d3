' The report items of the right-click menu and of the toolbar's Report button: each opens the screen, in the mode,
' that its main-menu item opens.
Imports System.Threading

Namespace ELMEVEX
''' <summary>
''' The fixture runs in a single-threaded apartment because the test drives Windows Forms screens
''' and menus.
''' </summary>
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ReportTwinsTest

    <Test>
    Public Sub ReportTwinsOpenWhatTheirMenuItemsOpen()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                Dim Main = frmLogin.FMain
                ' The screen that a click opens: its class and Tag; it is closed again.
                Dim Opened = Function(Click As Action) As String
                                 Answering(Click)
                                 Dim Screen = Main.MdiChildren.Last()
                                 Dim Said = Screen.GetType().Name & "[" & CStr(Screen.Tag) & "]" & Messages
                                 Screen.Dispose()
                                 Return Said
                             End Function
                ' Each pair holds a right-click or Report-button item and the main-menu item it
                ' must match. A main-menu item appears twice when both its twins exist. The casts
                ' give every tuple the same MenuItem type.
                Dim Pairs As New List(Of Tuple(Of ToolStripMenuItem, MenuItem)) From {
                    Tuple.Create(Main.AllToolStripMenuItem, CType(Main.MenuItemDOAll, MenuItem)), Tuple.Create(Main.ToolStripMenuItemDCAll, CType(Main.MenuItemDOAll, MenuItem)),
                    Tuple.Create(Main.PendingDcToolStripMenuItem1, CType(Main.MenuItemPendingDO, MenuItem)), Tuple.Create(Main.PendingDCToolStripMenuItem, CType(Main.MenuItemPendingDO, MenuItem)),
                    Tuple.Create(Main.SalesRegisterToolStripMenuItem1, CType(Main.MenuItemSalesRegister, MenuItem)), Tuple.Create(Main.SalesRegisterToolStripMenuItem, CType(Main.MenuItemSalesRegister, MenuItem)),
                    Tuple.Create(Main.OutstandingReceiptsToolStripMenuItem1, CType(Main.MenuItemOutstandingReceipts, MenuItem)), Tuple.Create(Main.OutstandingReceiptsToolStripMenuItem, CType(Main.MenuItemOutstandingReceipts, MenuItem)),
                    Tuple.Create(Main.OutstandingSummaryToolStripMenuItem1, CType(Main.MenuItemOutCustomer, MenuItem)), Tuple.Create(Main.CustomerSummaryToolStripMenuItem, CType(Main.MenuItemOutCustomer, MenuItem)),
                    Tuple.Create(Main.SupplierSummaryToolStripMenuItem, CType(Main.MenuItemOutSupplier, MenuItem)),
                    Tuple.Create(Main.StatementOfAccountForCustomerToolStripMenuItem1, CType(Main.MenuItemAccCustomer, MenuItem)), Tuple.Create(Main.CustomerToolStripMenuItem1, CType(Main.MenuItemAccCustomer, MenuItem)),
                    Tuple.Create(Main.S, CType(Main.MenuItemAccSupplier, MenuItem)), Tuple.Create(Main.PurchaseToolStripMenuItem, CType(Main.MnuPurchaseRegister, MenuItem)),
                    Tuple.Create(Main.OutstandingPaymentsToolStripMenuItem, CType(Main.MenuItemOutstandingPayments, MenuItem)),
                    Tuple.Create(Main.SalesItemDetialToolStripMenuItem, CType(Main.MenuItemFastMovingItem, MenuItem)),
                    Tuple.Create(Main.CustomerItemDetialToolStripMenuItem, CType(Main.MenuItemCustomerItemDetail, MenuItem)),
                    Tuple.Create(Main.StockDetailToolStripMenuItem, CType(Main.MenuItemStockDetail, MenuItem)), Tuple.Create(Main.BankStatementToolStripMenuItem, CType(Main.MenuItemAccLedgerReport, MenuItem)),
                    Tuple.Create(Main.SORToolStripMenuItem, CType(Main.MenuItemSalesOrderReport, MenuItem))}
                For Each Pair In Pairs
                    ' The main-menu item is clicked first, and what it opens becomes the expected
                    ' text for its twin.
                    Dim Expected = Opened(AddressOf Pair.Item2.PerformClick)
                    ' The twin's name is the failure message, so a mismatch names the item that
                    ' opened the wrong screen or mode.
                    Assert.That(Opened(AddressOf Pair.Item1.PerformClick), [Is].EqualTo(Expected), Pair.Item1.Name)
                Next
                ' Disposed only after every pair has been clicked, since each click needs the main
                ' form.
                Main.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
