' A dialog that collects an output mode (DOS or Windows) and a copy count for one named report,
' keeps those choices per report in xmldata\PrintSetting.xml under the startup folder, and then
' prints or previews. The caller sets ReportName, ReportFormat, TypeOfWindows and optionally
' Copies before showing the form. Load enables the allowed radio buttons and then calls ReadXml to
' restore the saved choice. A button click sets RepResult and the copy count and closes the form,
' and Closing turns RepResult into a DialogResult. The caller then calls one of the Process
' overloads, and only the parameterless one saves the settings.
Imports System.IO

Namespace ELMEVEX
Public Class frmPrintSetting
    Inherits System.Windows.Forms.Form
    Private RepFormat As Format
    Private RepType As ReportType
    Private WinType As WindowsType
    Private NoOfCopies As Integer
    ''' <summary>
    ''' Defaults to Cancel, the first enum member, so closing without a button click reports a
    ''' cancel.
    ''' </summary>
    Public RepResult As Result
    Private RepName As String
    ''' <summary>
    ''' Holds one table per report name, each with a single row of Type ("D" or "W") and Copies,
    ''' both stored as strings.
    ''' </summary>
    Private XmlDs As New DataSet
    Public Enum WindowsType
        HTML
        Crystal
    End Enum
  
    Public Enum Format
        DOS
        Windows
        Both
    End Enum

    Public Enum ReportType
        DOS
        HTML
        Crystal
    End Enum

    Public Enum Result
        Cancel
        Print
        Preview
    End Enum

    Public Property ReportName() As String
        Get
            Return RepName
        End Get
        Set(ByVal Value As String)
            RepName = Value
        End Set
    End Property
    Public Property ReportFormat() As Format
        Get
            Return RepFormat
        End Get
        Set(ByVal Value As Format)
            RepFormat = Value
        End Set
    End Property
    Public Property TypeOfReport() As ReportType
        Get
            Return RepType
        End Get
        Set(ByVal Value As ReportType)
            RepType = Value
        End Set
    End Property

    Public Property TypeOfWindows() As WindowsType
        Get
            Return WinType
        End Get
        Set(ByVal Value As WindowsType)
            WinType = Value
        End Set
    End Property

    Public Property Copies() As Integer
        Get
            Return NoOfCopies
        End Get
        Set(ByVal Value As Integer)
            NoOfCopies = Value
        End Set
    End Property
    ''' <summary>
    ''' Builds the default settings table for a report that has none saved yet. Both maps to "D", so
    ''' DOS is preferred when either mode is allowed. RepName must already be set, because it
    ''' becomes the table name that later lookups use.
    ''' </summary>
    Private Function CreateTable() As DataTable
        Dim dt As DataTable = New DataTable(RepName)
        dt.Columns.Add("Type", Type.GetType("System.String"))
        dt.Columns.Add("Copies", Type.GetType("System.String"))
        Dim dr As DataRow = dt.NewRow()
        Select Case RepFormat
            Case Format.Both
                dr("Type") = "D"
            Case Format.DOS
                dr("Type") = "D"
            Case Format.Windows
                dr("Type") = "W"
        End Select
        dr("Copies") = "1"
        dt.Rows.Add(dr)
        Return dt
    End Function
    ''' <summary>
    ''' Loads the file when it exists, and adds and writes a default table when this report has
    ''' none, so the lookups below always find a row.
    ''' </summary>
    Private Function ReadXml()
        
        If Not Directory.Exists(System.Windows.Forms.Application.StartupPath & "\xmldata") Then
            Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\xmldata")
        End If
        If File.Exists(System.Windows.Forms.Application.StartupPath & "\xmldata\PrintSetting.xml") Then
            XmlDs = New DataSet
            XmlDs.ReadXml(System.Windows.Forms.Application.StartupPath & "\xmldata\PrintSetting.xml")
            If XmlDs.Tables.Contains(RepName) Then
            Else
                XmlDs.Tables.Add(CreateTable().Copy())
                Me.WriteXml()
            End If
        Else
            XmlDs.Tables.Add(CreateTable().Copy())
            Me.WriteXml()
        End If
       
        ' A stored choice only checks its radio button if Load enabled it; otherwise no button is
        ' checked and RepType keeps whatever TypeOfReport set.
        Select Case Trim(XmlDs.Tables(RepName).Rows(0).Item("Type"))
            Case "D"
                If rbtnDos.Enabled Then rbtnDos.Checked = True
            Case "W"
                If rbtnWindows.Enabled Then rbtnWindows.Checked = True
        End Select
        ' Val turns unreadable text into 0, so a stored "abc" shows as "0".
        txtNoOfCopies.Text = Val(XmlDs.Tables(RepName).Rows(0).Item("Copies")).ToString
    End Function
    Private Function WriteXml()
        If Not Directory.Exists(System.Windows.Forms.Application.StartupPath & "\xmldata") Then
            Directory.CreateDirectory(System.Windows.Forms.Application.StartupPath & "\xmldata")
        End If
        XmlDs.WriteXml(System.Windows.Forms.Application.StartupPath & "\xmldata\PrintSetting.xml")
    End Function
    ''' <summary>
    ''' HTML and Crystal both persist as "W". The count goes through Val, so a box holding "3
    ''' copies" saves as "3".
    ''' </summary>
    Private Function Save()
        Select Case RepType
            Case ReportType.DOS
               XmlDs.Tables(RepName).Rows(0).Item("Type") = "D"
            Case Else
                XmlDs.Tables(RepName).Rows(0).Item("Type") = "W"
        End Select
        XmlDs.Tables(RepName).Rows(0).Item("Copies") = Val(txtNoOfCopies.Text).ToString()
        Me.WriteXml()
    End Function

    ''' <summary>
    ''' The HTML output is expected at CommonAppDataPath\Report.html. A print sets that path only as
    ''' the document's name, and a preview opens it in a frmReports browser control. DOS and Crystal
    ''' do nothing here, and Cancel only saves.
    ''' </summary>
    Public Function Process()
        Save()
        Select Case RepResult
            Case Result.Print
                Select Case RepType
                    Case RepType.DOS
            
                    Case RepType.HTML
                        Dim prtdoc As New System.Drawing.Printing.PrintDocument
                        prtdoc.DocumentName = System.Windows.Forms.Application.CommonAppDataPath & "\Report.html"
                        prtdoc.PrinterSettings.Copies = NoOfCopies
                        prtdoc.Print()
                    Case RepType.Crystal

                End Select
            Case Result.Preview
                Select Case RepType
                    Case RepType.DOS
                       
                    Case RepType.HTML
                        Dim frmRep As New frmReports
                        frmRep.WebControl.Navigate2(System.Windows.Forms.Application.CommonAppDataPath & "\Report.html")
                        frmRep.Show()
                    Case RepType.Crystal
               
                End Select

        End Select
    End Function
    ''' <summary>
    ''' Handles only Crystal reports and does not call Save, so settings changed in the dialog are
    ''' not persisted on this path.
    ''' </summary>
    Public Function Process(ByRef Obj As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Select Case RepResult
            Case Result.Print
                Select Case RepType
                    Case RepType.DOS

                    Case RepType.HTML

                    Case RepType.Crystal
                        Try
                            Obj.PrintToPrinter(NoOfCopies, False, 0, 0)
                        Catch ex As Exception
                            ' A print failure is shown with the dialog's title and is not
                            ' rethrown, so the caller cannot tell that printing failed.
                            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                        End Try
                End Select
            Case Result.Preview
                Select Case RepType
                    Case RepType.DOS

                    Case RepType.HTML

                    Case RepType.Crystal
                        Dim frmPreview As New frmCryReport
                        frmPreview.crv.ReportSource = Obj
                        frmPreview.Show()
                End Select

        End Select
    End Function

   
    ''' <summary>
    ''' Any value below 2, including empty or negative text, becomes 1. Val yields a Double that is
    ''' converted to Integer, so "4" gives 4 and "2.5" rounds to even, giving 2.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        RepResult = Result.Print
        If Val(txtNoOfCopies.Text) > 1 Then
            NoOfCopies = Val(txtNoOfCopies.Text)
        Else
            NoOfCopies = 1
        End If
        Me.Close()

    End Sub

    Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
        RepResult = Result.Preview
        If Val(txtNoOfCopies.Text) > 1 Then
            NoOfCopies = Val(txtNoOfCopies.Text)
        Else
            NoOfCopies = 1
        End If
        Me.Close()


    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RepResult = Result.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Print and Preview both yield OK, so callers must read RepResult to tell them apart.
    ''' </summary>
    Private Sub frmPrintSetting_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Select Case RepResult
            Case Result.Cancel
                Me.DialogResult = DialogResult.Cancel
            Case Else
                Me.DialogResult = DialogResult.OK
        End Select
    End Sub

    ''' <summary>
    ''' The buttons must be enabled before ReadXml, because ReadXml checks a saved choice only on an
    ''' enabled button. A preset Copies above 0 then overrides the saved count in the text box.
    ''' </summary>
    Private Sub frmPrintSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case ReportFormat
            Case Format.DOS
                rbtnDos.Enabled = True
                rbtnWindows.Enabled = False
            Case Format.Windows
                rbtnDos.Enabled = False
                rbtnWindows.Enabled = True
            Case Format.Both
                rbtnDos.Enabled = True
                rbtnWindows.Enabled = True
        End Select
        ReadXml()


        If Val(NoOfCopies) > 0 Then
            txtNoOfCopies.Text = NoOfCopies.ToString
        End If
    End Sub

    ''' <summary>
    ''' Both radio handlers fire when the selection switches, and both reach the same RepType. A
    ''' Windows choice becomes HTML or Crystal according to WinType.
    ''' </summary>
    Private Sub rbtnWindows_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnWindows.CheckedChanged
        If rbtnWindows.Checked Then
            If WinType = WindowsType.HTML Then
                RepType = ReportType.HTML
            Else
                RepType = ReportType.Crystal
            End If
        Else
            RepType = ReportType.DOS

        End If
        txtNoOfCopies.Focus()

    End Sub

    Private Sub rbtnDos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnDos.CheckedChanged
       

        If rbtnDos.Checked Then
            RepType = ReportType.DOS
        Else
            If WinType = WindowsType.HTML Then
                RepType = ReportType.HTML
            Else
                RepType = ReportType.Crystal
            End If

        End If
        txtNoOfCopies.Focus()


    End Sub

    ''' <summary>
    ''' Enter only moves focus to Print; the user still has to press it.
    ''' </summary>
    Private Sub txtNoOfCopies_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtNoOfCopies.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnPrint.Focus()
        End If
    End Sub

End Class
End Namespace
