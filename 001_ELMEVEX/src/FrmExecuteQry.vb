' Runs a SQL command typed into txtCmdWindow through a WovenServ.WovenService instance and shows
' the result on the form. Both buttons call Execute, which trims the text and picks a path from
' its first word. SELECT fills LstQuery from the first returned table, while CREATE, DROP, ALTER,
' INSERT, UPDATE and DELETE run as non-queries and write a status line to txtOutput. Any exception
' is caught and shown in a message box.
Namespace ELMEVEX
Public Class FrmExecuteQry
    ''' <summary>
    ''' dr is the loop variable of the SELECT row loop, so after a SELECT it keeps the last row
    ''' read; other commands leave it unchanged.
    ''' </summary>
    Public dr As DataRow
    Public lsCmdSql As String
    Public ds As DataSet

    Private Sub BtnExecute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExecute.Click
        Execute()
    End Sub
    Private Sub Execute()
        Dim strSQL As String
        Dim lintCtr As Integer
        Dim llngRows As Double
        Dim llngCols As Integer
        Dim lstrColumnName As String
        Dim llngColLength As Integer
        Dim lobjListItem As ListViewItem
        Dim lstrNewLine() As String

        strSQL = Trim(txtCmdWindow.Text)
        Dim wovenService As WovenServ.WovenService
        wovenService = New WovenServ.WovenService
        ' ds is replaced before the empty-text check, so even an empty run drops the previous
        ' result set.
        ds = New DataSet

        If Trim(txtCmdWindow.Text).Length = 0 Then
            MsgBox("Please Select The text you Want to Execute .....", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        lsCmdSql = Trim(txtCmdWindow.Text)
        ' If the command has no space, tab or line break, this is 0, so the Mid calls below get
        ' length -1 and throw; the Catch then shows the error. A keyword may be followed by a
        ' space, tab or line break.
        Dim lngFirstSpace As Integer = lsCmdSql.IndexOfAny(New Char() {" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}) + 1

        Try
            ' Only the first word decides the path, compared case-insensitively through UCase. For
            ' example "select * from t" gives lngFirstSpace 7, and Mid(..., 1, 6) yields "select",
            ' which becomes "SELECT". Text starting with any other word is rejected.
            If Not UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "INSERT" _
               And Not UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "SELECT" _
               And Not UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "DELETE" _
               And Not UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "UPDATE" _
               And Not UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "CREATE" _
               And Not UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "DROP" _
               And Not UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "ALTER" Then
                MsgBox(" Not an Accetable Command, By This Tool", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            Else
                If UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "SELECT" Then

                    ' strSQL and lsCmdSql hold the same trimmed text.
                    ds = wovenService.ExecuteQuery_DS(strSQL)
                    llngRows = ds.Tables(0).Rows.Count()
                    ReDim lstrNewLine(ds.Tables(0).Columns.Count - 1)
                    ' ListView.Clear removes both the items and the columns, so headers from an
                    ' earlier query do not remain.
                    LstQuery.Clear()

                    For lintCtr = 0 To ds.Tables(0).Columns.Count - 1 'Loop to load column headers
                        lstrColumnName = ds.Tables(0).Columns(lintCtr).ColumnName()
                        ' Each header gets 10 pixels per character; for example "CustomerName" (12
                        ' characters) gets a width of 120.
                        llngColLength = (Len(ds.Tables(0).Columns(lintCtr).ColumnName) * 10)
                        LstQuery.Columns.Add(lstrColumnName, llngColLength, HorizontalAlignment.Left)
                        LstQuery.HeaderStyle = ColumnHeaderStyle.Clickable
                    Next

                    For Each dr In ds.Tables(0).Rows
                        For llngCols = 0 To ds.Tables(0).Columns.Count - 1
                            ' DBNull cells show as an empty string. The same array is reused for
                            ' every row and sized to the column count.
                            lstrNewLine(llngCols) = IIf(IsDBNull(dr(llngCols)), "", dr(llngCols))
                        Next
                        lobjListItem = New ListViewItem(lstrNewLine)
                        LstQuery.Items.Add(lobjListItem)
                    Next

                    txtOutput.Text = ds.Tables(0).Rows.Count & " records fetched "
                ElseIf (UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "CREATE" Or UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "DROP" Or UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "ALTER") Then
                    ' The non-query paths switch to the second tab page (index 1), while SELECT
                    ' leaves the selected tab as it is.
                    TabResult.SelectedTab = TabResult.TabPages(1)
                    Dim lintResult As Integer
                    lintResult = wovenService.ExecuteNonQuery(lsCmdSql)
                    If UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "CREATE" Then
                        txtOutput.Text = " Table Created "
                    ElseIf UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "ALTER" Then
                        txtOutput.Text = " Table Altered "
                    ElseIf UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) = "DROP" Then
                        txtOutput.Text = " Table Droped "
                    End If
                Else
                    TabResult.SelectedTab = TabResult.TabPages(1)
                    Dim lintResult As Integer
                    lintResult = wovenService.ExecuteNonQuery(lsCmdSql)
                    ' For example, an UPDATE that affects 3 rows shows "UPDATE - 3 row(s) ".
                    txtOutput.Text = "" & UCase(Mid(lsCmdSql, 1, lngFirstSpace - 1)) & " - " & lintResult & " row(s) "
                End If
            End If
        Catch ex As Exception
            ' The button the user presses is not read, and Execute ends either way.
            MsgBox(ex.ToString, MsgBoxStyle.RetryCancel, "My Sql Tool")
            Exit Sub
        Finally
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Execute()
    End Sub
End Class
End Namespace
