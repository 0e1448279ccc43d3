' The main window's hidden Masters toolbar (ToolStripMenu): each of its items opens the screen that its
' Masters menu twin opens.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class HiddenToolbarTest

    <Test>
    Public Sub EachItemOpensItsMasterScreen()
        ClientSession.InMessageLoop(AddressOf OpenEach)
    End Sub

    Private Shared Sub OpenEach()
        Dim Main = LogIn()
        ' Each hidden toolbar item is paired with the form type that its Masters menu twin opens.
        Dim Items As New Dictionary(Of ToolStripMenuItem, Type) From {
            {Main.CategoryToolStripMenuItem, GetType(FormCategoryMaster)}, {Main.ProductToolStripMenuItem, GetType(FormProductDetails)},
            {Main.CustomerToolStripMenuItem, GetType(FormCustomerMaster)}, {Main.CustomerBranchToolStripMenuItem, GetType(FormBranchMaster)},
            {Main.VendorToolStripMenuItem, GetType(FormSupplierMaster)}, {Main.UOMToolStripMenuItem, GetType(FormUOMMaster)},
            {Main.CompanyToolStripMenuItem, GetType(FormCompanyMaster)}, {Main.BankToolStripMenuItem, GetType(FormBankMaster)},
            {Main.TaxToolStripMenuItem, GetType(FormTaxMaster)}}
        For Each Item In Items
            Answering(Sub() Item.Key.PerformClick())
            ' Matching the exact type means that a click opening no window, or two of that kind,
            ' fails the count check.
            Dim Opened = Main.MdiChildren.Where(Function(f) f.GetType() Is Item.Value).ToArray()
            Assert.That(Opened.Length, [Is].EqualTo(1), Item.Key.Name)
            ' Any message box raised while the window was opening shows up here and fails the item
            ' by name.
            Assert.That(Messages, [Is].Empty, Item.Key.Name & " opens without a message")
            ' Closing each screen before the next click keeps the count for the next item starting
            ' from zero.
            Opened(0).Dispose()
        Next
        Main.Dispose()
    End Sub

End Class
End Namespace
