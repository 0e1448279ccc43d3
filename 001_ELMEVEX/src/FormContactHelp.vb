Namespace ELMEVEX
''' <summary>
''' Help: Contact Us (Tag "ContactHelp") shows the program's name, version and maker as its build states them;
''' User Guide (Tag "UserGuide") lists the main window's menus and the items under each, as a guide to where each job is.
''' </summary>
Public Class FormContactHelp

    Private Sub FormContactHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Lines As New List(Of String)
        If CStr(Me.Tag) = "UserGuide" Then
            Me.Text = "User Guide"
            If TypeOf Me.MdiParent Is MdiMain Then GuideLines(Me.MdiParent.Menu.MenuItems, "", Lines)
        Else
            Me.Text = "Contact Us"
            With My.Application.Info
                Lines.AddRange({.Title, "Version " & .Version.ToString(), .CompanyName, .Copyright})
            End With
        End If
        TextBoxHelp.Lines = Lines.ToArray()
    End Sub

    Private Sub GuideLines(ByVal Items As Menu.MenuItemCollection, ByVal Indent As String, ByVal Lines As List(Of String))
        For Each Item As MenuItem In Items
            If Item.Visible AndAlso Item.Text <> "-" Then
                Lines.Add(Indent & Item.Text.Replace("&", ""))
                GuideLines(Item.MenuItems, Indent & "    ", Lines)
            End If
        Next
    End Sub

    Private Sub FormContactHelp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
End Namespace
