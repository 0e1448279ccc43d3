' Admin > Execute Query opens FrmExecuteQry: statements the test types run on the database (create, insert, select,
' drop of its own table; ExecuteNonQuery and ExecuteQuery_DS), with their answers; an empty box and a statement the
' tool does not accept are refused.
Imports System.Threading

Namespace ELMEVEX
<TestFixture, Apartment(ApartmentState.STA)>
Public Class ExecuteQryTest

    <Test>
    Public Sub StatementsRunAndAnswered()
        ClientSession.InMessageLoop(AddressOf QueryJob)
    End Sub

    Private Shared Sub QueryJob()
        LogIn()
        ' A lower-case name unique to the run. PostgreSQL folds unquoted names to lower case, so
        ' the information_schema check below can find it.
        Dim Table = "tmp_query_" & Now.Ticks Mod 100000000
        frmLogin.FMain.MnuExecuteQry.PerformClick()
        Dim Form = frmLogin.FMain.MdiChildren.OfType(Of FrmExecuteQry).Single()
        ' Puts the statement in the command box, clicks Execute, and returns any messages followed
        ' by the output box text.
        Dim Run = Function(Sql As String) As String
                      Form.txtCmdWindow.Text = Sql
                      Answering(Sub() Form.BtnExecute.PerformClick())
                      Return Messages & Form.txtOutput.Text
                  End Function
        Assert.That(Run(""), [Is].EqualTo("Please Select The text you Want to Execute .....;"))
        ' TRUNCATE is refused with a message, not run.
        Assert.That(Run("TRUNCATE TABLE " & Table), [Is].EqualTo(" Not an Accetable Command, By This Tool;"))
        Assert.That(Run("CREATE TABLE " & Table & " (Id int, Name varchar(20))"), [Is].EqualTo(" Table Created "))
        Assert.That(Run("INSERT INTO " & Table & " values (1,'one'),(2,'two')"), [Is].EqualTo("INSERT - 2 row(s) "))
        Assert.That(Run("UPDATE " & Table & " set Name='three' where Id=2"), [Is].EqualTo("UPDATE - 1 row(s) "))
        Assert.That(Run("SELECT Id,Name FROM " & Table & " order by Id"), [Is].EqualTo("2 records fetched "))
        ' The result list holds the row changed by the UPDATE.
        Assert.That(String.Join(";", Form.LstQuery.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(0).Text & "," & i.SubItems(1).Text)), [Is].EqualTo("1,one;2,three"))
        ' The statement is still recognised as a SELECT when a line break, not a space, follows
        ' the keyword.
        Assert.That(Run("SELECT" & vbCrLf & "Id FROM " & Table), [Is].EqualTo("2 records fetched "), "the keyword on a line of its own")
        Assert.That(Run("DROP TABLE " & Table), [Is].EqualTo(" Table Droped "))
        Assert.That(Rows("select count(*) from information_schema.tables where table_name='" & Table & "'"), [Is].EqualTo("0"))
        Form.Dispose()
        frmLogin.FMain.Dispose()
    End Sub

End Class
End Namespace
