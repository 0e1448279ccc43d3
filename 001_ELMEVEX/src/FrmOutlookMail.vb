' Composes and sends one email through Outlook automation from a Windows Forms dialog. The
' constructor takes a full path and a display name for a starting file, and Load puts them into
' the attachment staging box: TxtAtt.Tag holds the path and TxtAtt.Text holds the name. Address
' fields are typed by hand or filled from the frmMailHelp lookup, which opens on F2 or a label
' click. Staged files are added to two parallel lists: Lstview shows the names and lstitemattach
' holds the paths at the same index. Sending checks the required fields, builds a MailItem from
' the text boxes and attaches every path in lstitemattach.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic
Imports System
Imports Outlook = Microsoft.Office.Interop.Outlook

Namespace ELMEVEX
Public Class FrmOutlookMail
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Full path of the starting file, kept from construction until Load copies it into TxtAtt.Tag.
    ''' </summary>
    Dim fullpath1 As String
    ''' <summary>
    ''' Display name of the starting file, copied into TxtAtt.Text on Load.
    ''' </summary>
    Dim Filenam21 As String

    ''' <summary>
    ''' The two values are only stored here; they reach the controls when the Load event runs.
    ''' </summary>
    Public Sub New(ByVal Fullpath As String, ByVal Filenam2 As String)
        MyBase.New()
        '
        'This call is required by the Windows Form Designer.
        '
        InitializeComponent()
        fullpath1 = Fullpath
        Filenam21 = Filenam2
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Declaration Part
        Dim oApp As Outlook.Application
        Dim oMailItem As Outlook.MailItem
        Dim ns As Outlook.NameSpace
        Dim stToName, stToAdd As String
        Dim i As Integer


        ' Only To and Subject are required, and the test does not trim, so a value of spaces
        ' passes. CC, BCC and body may be empty.
        If TxtTo.Text = "" Then
            MsgBox("Select the To Address", MsgBoxStyle.Information, Me.Text)
            TxtTo.Focus()
            Exit Sub
        End If
        If TxtSub.Text = "" Then
            MsgBox("Type the Subject ", MsgBoxStyle.Information, Me.Text)
            TxtSub.Focus()
            Exit Sub
        End If

        ' Any failure is caught and its message shown: starting Outlook, an attachment path that
        ' cannot be added, or the send itself. Nothing is retried, and the form stays open either
        ' way.
        Try
            'Create Outlook Application
            oApp = New Outlook.Application

            'Create a MailItem
            oMailItem = oApp.CreateItem(Outlook.OlItemType.olMailItem)


            'Add the To information

            oMailItem.To = TxtTo.Text
            'Add cc
            oMailItem.CC = TxtCC.Text
            oMailItem.BCC = TxtBCC.Text
            'Add Subject
            oMailItem.Subject = TxtSub.Text

            'Add Attachments
            If lstitemattach.Items.Count <> 0 Then
                ' The loop reads lstitemattach, which holds full paths, not the short names listed
                ' in Lstview.
                For i = 0 To lstitemattach.Items.Count - 1
                    oMailItem.Attachments.Add(lstitemattach.Items.Item(i), Type.Missing, Type.Missing, Type.Missing)

                Next
            End If

            'Add the body
            oMailItem.Body = TxtBody.Text

            oMailItem.Send()


            'Messagebox and exit
            MsgBox("Mail Successfully Send", MsgBoxStyle.Information, Me.Text)
            Exit Sub

        Catch excp As Exception
            MsgBox(excp.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Picks a file, keeps its full path in Tag and shows only the part after the last backslash.
    ''' Cancelling leaves the current staged values as they were.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If ofl.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        TxtAtt.Tag = ofl.FileName
        Dim s1, s2 As String
        ' Reverses the path, collects characters up to the first backslash, then reverses them
        ' back. For "C:\Docs\a.txt" the reversed text is "txt.a\scoD\:C", the loop collects
        ' "txt.a", and "a.txt" is shown.
        s1 = StrReverse(Trim(TxtAtt.Tag))
        Dim i1 As Integer
        Dim ch As String
        i1 = Len(s1)
        For i As Integer = 1 To i1
            ch = Mid(s1, i, 1)
            If ch = "\" Then
                TxtAtt.Text = StrReverse(s2)
                Exit Sub
            End If
            s2 = s2 + Mid(s1, i, 1)
        Next
        ' Reached only when the path has no backslash, so the whole value is shown.
        TxtAtt.Text = StrReverse(s2)
        Button2.Focus()
    End Sub

    Private Sub lstclear_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lstclear.LinkClicked
        Dim strto As String
        Dim inti As Integer

        Try


            ' With exactly one attachment, both lists are cleared whether or not anything is
            ' selected.
            If lstitemattach.Items.Count = 1 Then
                lstitemattach.Items.Clear()
                Lstview.Items.Clear()
            Else
                ' lstitemattach is removed first, using Lstview's selection, because removing from
                ' Lstview first would move SelectedIndex. With no selection the index is -1 and
                ' RemoveAt throws, which leads to the prompt below.
                lstitemattach.Items.RemoveAt(Lstview.SelectedIndex)
                Lstview.Items.RemoveAt(Lstview.SelectedIndex)
            End If
        Catch ex As Exception
            MsgBox("Select an Item from Attachment List For Clear")
        End Try

    End Sub

    ''' <summary>
    ''' Both lists are cleared together so the names and paths stay aligned.
    ''' </summary>
    Private Sub LstClearall_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LstClearall.LinkClicked
        lstitemattach.Items.Clear()
        Lstview.Items.Clear()
    End Sub

    ''' <summary>
    ''' Moves the staged file into both lists at the same index, name to Lstview and path to
    ''' lstitemattach. It then empties the staging box so the same file is not added twice by a
    ''' second click.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        If Len(TxtAtt.Text) <> 0 Then
            Lstview.Items.Add(TxtAtt.Text)
            lstitemattach.Items.Add(TxtAtt.Tag)
            TxtAtt.Text = ""
            TxtAtt.Tag = ""
        Else
            MsgBox("Select a File to Upload", MsgBoxStyle.Information, Me.Text)
            Button2.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' The starting file is only staged here; it is not attached until the add link is clicked.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtAtt.Tag = fullpath1
        TxtAtt.Text = Filenam21
    End Sub

    ''' <summary>
    ''' Runs on every activation, including a return from the lookup dialog.
    ''' </summary>
    Private Sub Form1_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        TxtTo.Focus()
    End Sub

    Private Sub TxtTo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtTo.KeyDown
        ' Enter moves on to the next field, and F2 opens the address lookup.
        If e.KeyCode = Keys.Return Then
            TxtCC.Focus()
        ElseIf e.KeyCode = Keys.F2 Then
            callto()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from CC to BCC; F2 opens the lookup for CC.
    ''' </summary>
    Private Sub TxtCC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCC.KeyDown
        If e.KeyCode = Keys.Return Then
            TxtBCC.Focus()
        ElseIf e.KeyCode = Keys.F2 Then
            callcc()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from BCC to Subject; F2 opens the lookup for BCC.
    ''' </summary>
    Private Sub TxtBCC_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtBCC.KeyDown
        If e.KeyCode = Keys.Return Then
            TxtSub.Focus()
        ElseIf e.KeyCode = Keys.F2 Then
            callBCC()
        End If
    End Sub

    ''' <summary>
    ''' Enter moves from Subject to the file picker button.
    ''' </summary>
    Private Sub TxtSub_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtSub.KeyDown
        If e.KeyCode = Keys.Return Then
            Button2.Focus()
        End If
    End Sub

    Private Sub Button2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button2.KeyDown
        If e.KeyCode = Keys.Return And e.Modifiers = e.Control Then
            TxtBody.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the lookup modally with "%" for all three arguments, then reads its Val after it
    ''' closes. A field with text gets the pick appended after a semicolon, so "a@x" plus "b@y"
    ''' gives "a@x;b@y". A field that is blank after trimming is replaced.
    ''' </summary>
    Public Function callto()
        Dim frmA As New frmMailHelp
        frmA.PopulateControls("%", "%", "%")
        frmA.ShowDialog()
        Dim bhelp As Boolean = True
        If Len(Trim(TxtTo.Text)) = 0 Then
            TxtTo.Text = frmA.Val
        Else
            TxtTo.Text = TxtTo.Text & ";" & frmA.Val
        End If
        frmA.Dispose()
        TxtTo.Focus()
    End Function

    ''' <summary>
    ''' Same lookup and semicolon joining as callto, applied to the CC field.
    ''' </summary>
    Public Function callcc()
        Dim frmA As New frmMailHelp
        frmA.PopulateControls("%", "%", "%")
        frmA.ShowDialog()
        Dim bhelp As Boolean = True
        If Len(Trim(TxtCC.Text)) = 0 Then
            TxtCC.Text = frmA.Val
        Else
            TxtCC.Text = TxtCC.Text & ";" & frmA.Val
        End If
        frmA.Dispose()
        TxtCC.Focus()
        TxtCC.Focus()
    End Function
    ''' <summary>
    ''' Same lookup and joining for BCC; unlike the other two, it does not move focus back to the
    ''' field.
    ''' </summary>
    Public Function callBCC()
        Dim frmA As New frmMailHelp
        frmA.PopulateControls("%", "%", "%")
        frmA.ShowDialog()
        Dim bhelp As Boolean = True
        If Len(Trim(TxtBCC.Text)) = 0 Then
            TxtBCC.Text = frmA.Val
        Else
            TxtBCC.Text = TxtBCC.Text & ";" & frmA.Val
        End If
        frmA.Dispose()
    End Function

    Private Sub TxtCC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtCC.TextChanged

    End Sub

    Private Sub TxtBCC_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtBCC.TextChanged

    End Sub

    Private Sub TxtTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtTo.TextChanged

    End Sub


    ''' <summary>
    ''' Clicking a field's label opens the same lookup as pressing F2 in that field.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        callto()
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click
        callcc()
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        callBCC()
    End Sub

    Private Sub lstattdet_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles lstattdet.Paint

    End Sub
    ''' <summary>
    ''' Hovering inverts the label's colours to show it can be clicked; MouseLeave restores Linen on
    ''' Black.
    ''' </summary>
    Private Sub Label2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseHover
        Label2.BackColor = Color.Black
        Label2.ForeColor = Color.Linen
    End Sub

    Private Sub Label2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.MouseLeave
        Label2.BackColor = Color.Linen
        Label2.ForeColor = Color.Black
    End Sub


    ''' <summary>
    ''' Same hover highlight for the CC label.
    ''' </summary>
    Private Sub Label3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseHover
        Label3.BackColor = Color.Black
        Label3.ForeColor = Color.Linen
    End Sub

    Private Sub Label3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.MouseLeave
        Label3.BackColor = Color.Linen
        Label3.ForeColor = Color.Black
    End Sub

    Private Sub Label6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.MouseLeave
        Label6.BackColor = Color.Linen
        Label6.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same hover highlight for the BCC label.
    ''' </summary>
    Private Sub Label6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label6.MouseHover
        Label6.BackColor = Color.Black
        Label6.ForeColor = Color.Linen
    End Sub

End Class
End Namespace
