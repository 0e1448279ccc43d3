' The right-click twins of the sales menu items: each opens the screen its main-menu item opens; and Approval >
' Customer PO Acceptance opens the sales order approval screen (customer orders by their PO reference) in its mode "O",
' as a click on the main window's blinking "New Purchase Order" does.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class SalesTwinsTest

    <Test>
    Public Sub TwinsOpenTheirScreens()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                Dim Main = frmLogin.FMain
                Answering(Sub() Main.Other_SalesOrder_ToolStripMenuItem.PerformClick())
                Answering(Sub() Main.Other_SalesBill_ToolStripMenuItem.PerformClick())
                Answering(Sub() Main.Other_SalesBillPrint_ToolStripMenuItem.PerformClick())
                Assert.That(Main.MdiChildren.OfType(Of FormPurchaseOrder1).Count, [Is].EqualTo(1), "Sales Order")
                Assert.That(Main.MdiChildren.OfType(Of FormSalesBill).Count, [Is].EqualTo(1), "Sales Bill")
                Assert.That(Main.MdiChildren.OfType(Of FormSalesBillPrint).Count, [Is].EqualTo(1), "Sales Bill Print")
                Main.Dispose()
            End Sub)
    End Sub

    <Test>
    Public Sub CustomerPOAcceptanceOpensTheOrderApproval()
        ClientSession.InMessageLoop(
            Sub()
                LogIn()
                Answering(Sub() frmLogin.FMain.MnuCusAprv.PerformClick())
                Assert.That(Messages, [Is].Empty)
                Assert.That(frmLogin.FMain.MdiChildren.OfType(Of FormSalesOrderApproval).Single().Tag, [Is].EqualTo("O"))
                frmLogin.FMain.MdiChildren.OfType(Of FormSalesOrderApproval).Single().Dispose()
                ' The main window's blinking "New Purchase Order" (approved customer orders not yet confirmed) opens it too.
                Answering(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmLogin.FMain.LblBlink, {EventArgs.Empty}))
                Assert.That(Messages & frmLogin.FMain.MdiChildren.OfType(Of FormSalesOrderApproval).Single().Tag, [Is].EqualTo("O"), "the blink's click")
                frmLogin.FMain.Dispose()
            End Sub)
    End Sub

End Class
End Namespace
