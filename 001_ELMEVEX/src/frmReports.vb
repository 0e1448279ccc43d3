Imports System.IO
Imports System.Drawing.Printing
Namespace ELMEVEX
''' <summary>
''' Report window. The Word and Excel export buttons show only for users with advanced options, and
''' the mail copy folder is kept under the "Mail" / "Path" / "CopyFolder" setting.
''' </summary>
Public Class frmReports
    Public FileName As String
    Public pdoc As New PrintDocument
    Dim Filename1 As String
    Dim Regval As String
    Dim Fb As New FolderBrowserDialog
    Dim Fullpath As String
    Dim Filenam2 As String

    Private Sub frmReports_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        rbattas.Checked = True
        ' An empty setting means no copy folder has been chosen yet, so the label shows a
        ' placeholder instead.
        If GetSetting("Mail", "Path", "CopyFolder", "") = "" Then
            Label1.Text = "Path Not Yet Set"
        Else
            Label1.Text = GetSetting("Mail", "Path", "CopyFolder", Regval)
        End If
        If gblUserDet.blnAdvOpts = True Then

            CmdExport.Visible = True
            Button1.Visible = True
        Else
            CmdExport.Visible = False
            Button1.Visible = False
        End If
    End Sub


    Private Sub butShow_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butShow.Click
        Me.Close()
    End Sub

    Private Sub butPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butPrint.Click
        ' Uses the browser's own print preview with default options. The page settings in pdoc are
        ' not passed to it.
        WebControl.ExecWB(SHDocVw.OLECMDID.OLECMDID_PRINTPREVIEW, SHDocVw.OLECMDEXECOPT.OLECMDEXECOPT_DODEFAULT)
    End Sub


    Private Sub ShowReport()

    End Sub
    Dim k As Integer

    ''' <summary>
    ''' Activated fires every time the form regains focus. k counts these events so that ShowReport
    ''' runs only on the first one.
    ''' </summary>
    Private Sub frmReports_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        k = k + 1
        If k > 1 Then
            Exit Sub
        End If
        ShowReport()
    End Sub
    Private Sub btnPrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim ppvw As New PrintPreviewDialog


        pdoc.DocumentName = Application.CommonAppDataPath & "\Report.html"

        ' Calculate the page dimensions using the default page settings of the
        ' To determine if landscape is true or false, use the PrintDocument.PrintPageEventArgs object's 
        ' PageSettings.Landscape property.Printer
        Dim pagePrintHeight As Integer
        Dim docMarginsHeight As Integer, docMarginsWidth As Integer
        Dim leftMargin As Integer, topMargin As Integer

        With pdoc.DefaultPageSettings
            ' PaperSize and Margins are in hundredths of an inch. For example, Letter paper (850 x
            ' 1100) with 100 margins on every side gives a print height of 900 and a width of 650.
            pagePrintHeight = .PaperSize.Height - .Margins.Top - .Margins.Bottom
            docMarginsWidth = .PaperSize.Width - .Margins.Left - .Margins.Right
            leftMargin = .Margins.Left
            topMargin = .Margins.Top
        End With

        ' Flip the page dimensions if the orientation is landscape.
        If pdoc.DefaultPageSettings.Landscape = True Or _
                pdoc.DefaultPageSettings.Landscape = False Then
            Dim tempVal As Integer
            tempVal = pagePrintHeight
            pagePrintHeight = docMarginsWidth
            docMarginsWidth = tempVal
        End If

        ' Print the page.
        Try
            ppvw.Document = pdoc
            ppvw.ShowDialog()
        Catch ex As Exception
            MessageBox.Show("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub btnPrintDialog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Displays the Print Dialog and allows the user to print a document.
        Dim prtdlg As New PrintDialog()

        ' To set properties in the PrintDialog, set the Document property
        ' before displaying the dialog.
        prtdlg.Document = pdoc
        If prtdlg.ShowDialog() = DialogResult.OK Then
            pdoc.Print()
        End If
    End Sub
    Private Sub btnPageSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' Creates a new PageSetupDialog object and allows for setting some of the
        ' common print page settings.
        Dim pgstp As New PageSetupDialog()

        ' Assigns the print document to the Print Dialog.
        With pgstp
            .Document = pdoc
            ' The dialog edits these page settings. They are copied back to pdoc only when the
            ' user clicks OK.
            .PageSettings = pdoc.DefaultPageSettings
        End With

        ' Applies the settings if the user clicks 'OK' in the dialog.
        If pgstp.ShowDialog = DialogResult.OK Then
            pdoc.DefaultPageSettings = pgstp.PageSettings
        End If

    End Sub

    Private Sub CmdExport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CmdExport.Click
        ' Errors are ignored, and each following statement still runs. If Word cannot be created,
        ' nothing is shown to the user.
        On Error Resume Next
        Dim Fileopen As Object
        Dim wdApp As Object
        Dim ds As Object
        ' Late-bound Word automation. It opens the same Report.html under CommonAppDataPath that
        ' the print preview names.
        wdApp = CreateObject("Word.Application")
        ds = wdApp.Documents
        Fileopen = ds.open(Application.CommonAppDataPath & "\Report.html")
        wdApp.Visible = True
        wdApp.AppActivate("MicroSoft Word")
    End Sub

    Private Sub Txt_ChPath_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Txt_ChPath.Click
        Try
            Dim result As MsgBoxResult
            result = MsgBox("Do You want to Change to Folder", MsgBoxStyle.YesNo, Me.Text)
            If result = MsgBoxResult.No Then
                Exit Sub
            End If
            If Fb.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            End If
            ' Removes the whole "Path" section before the new folder is saved.
            DeleteSetting("Mail", "Path")

            Regval = Fb.SelectedPath
            SaveSetting("Mail", "Path", "CopyFolder", Regval)
            MsgBox("Folder Successfully Set", MsgBoxStyle.Information, Me.Text)
            Label1.Text = GetSetting("Mail", "Path", "CopyFolder", Regval)


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>Export Excel, as Export Word opens the shown report in Word: Excel opens the same Report.html, as the report
    ''' screens start Excel.exe on their HTML exports.</summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            System.Diagnostics.Process.Start("Excel.exe", Application.CommonAppDataPath & "\Report.html")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>Move To: a copy of the shown report in the folder that Change Path keeps; its path and name (Fullpath,
    ''' Filenam2) are what Mail attaches.</summary>
    Private Sub Txt_Mtf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Mtf.Click
        Try
            Regval = GetSetting("Mail", "Path", "CopyFolder", "")
            If Regval = "" Then
                MsgBox("Path Not Yet Set", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            Filenam2 = "Report.html"
            Fullpath = Path.Combine(Regval, Filenam2)
            File.Copy(Application.CommonAppDataPath & "\Report.html", Fullpath, True)
            MsgBox("Report Moved to " & Regval, MsgBoxStyle.Information, Me.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>Mail: the mail window with the report to attach, the copy Move To made (the shown report when none was
    ''' made).</summary>
    Private Sub Txt_Mail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Mail.Click
        If Fullpath = "" Then Fullpath = Application.CommonAppDataPath & "\Report.html" : Filenam2 = "Report.html"
        Dim Mail As New FrmOutlookMail(Fullpath, Filenam2)
        Mail.Show()
    End Sub

    Private Sub WebControl_DocumentComplete(ByVal sender As Object, ByVal e As AxSHDocVw.DWebBrowserEvents2_DocumentCompleteEvent) Handles WebControl.DocumentComplete

    End Sub

    Private Sub WebControl_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebControl.Enter

    End Sub
End Class
End Namespace
