' Shared state and helpers for the forms. It holds an ADODB connection built from a registry path,
' server, company and supervisor IDs set through small setters, and History_* fields that feed the
' history rows. The helpers format dates, write an HTML report and show it, build transaction-log
' and history DataTables, run a "please wait" dialog on a background thread, shrink images and
' convert them to and from byte arrays, and run existence checks through count queries.
' ShowProcessingWindow must run before CloseProcessingWindow, and History_TypeId must be set
' before SaveHistory because the history row reads it.
Imports ADODb
Imports System.IO

Namespace ELMEVEX
Module Common

    Public con As New ADODB.Connection
    Public ServerIP As String
    Public ComID As String
    Public Supr1ID As String
    Public Supr2ID As String
    Public ProcessDs As DataSet


    Dim th As Threading.Thread

    Public History_Form_Id As Integer
    Public History_Transaction_Type As String
    Public History_Transaction_Comments As String
    Public History_TrackChanges As String
    Public History_TransactionId As Integer
    Public History_TypeId As Integer
    Public History_DeletedBy As Integer

    Public Sub Connect()
        Dim newCon As New Adodb.Connection
        Dim dbPath As String

        ' GetSetting reads the VB application-settings registry area under app "BalTarget_DBPath",
        ' section "DB", key "DbPath". It returns the supplied default when the key was never
        ' saved.
        dbPath = GetSetting("BalTarget_DBPath", "DB", "DbPath", "")

        newCon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath & ";Persist Security Info=False"
        ' The new connection only gets its connection string here and is not opened, so callers
        ' must open con before they use it.
        con = newCon
    End Sub

    Public Sub SetServerIP(ByVal sip As String)
        ServerIP = sip
    End Sub

    Public Sub SetComID(ByVal cid As String)
        ComID = cid
    End Sub

    Public Sub SetSupr1ID(ByVal s1id As String)
        Supr1ID = s1id
    End Sub

    Public Sub SetSupr2ID(ByVal s2id As String)
        Supr2ID = s2id
    End Sub

    ''' <summary>
    ''' Cutting the input to 10 characters drops any time part before the parts are read. The result
    ''' is built as a year/MM/dd string, so month 3 and day 7 become "/03/07". It is then converted
    ''' back to Date on return, so the padding only shapes that string.
    ''' </summary>
    Public Function ReturnDate(ByVal inputDate) As Date
        If Len(inputDate) > 10 Then
            inputDate = Left(inputDate, 10)
        End If
        ReturnDate = CStr(Year(inputDate)) & "/" & IIf(Month(inputDate) < 10, "0" & CStr(Month(inputDate)), Month(inputDate)) & "/" & IIf(DateAndTime.Day(inputDate) < 10, "0" & CStr(DateAndTime.Day(inputDate)), DateAndTime.Day(inputDate))

    End Function


    ''' <summary>
    ''' Opens frmReports' web control on Report.html in CommonAppDataPath. WriteFile produces that
    ''' same file, so it has to run first for fresh content.
    ''' </summary>
    Private Function ShowReport()
        Dim frm As New frmReports
        Dim WebBrowser As AxSHDocVw.AxWebBrowser = frm.WebControl
        WebBrowser.Navigate2(Application.CommonAppDataPath & "\Report.html")
        frm.Show()
    End Function

    ''' <summary>
    ''' Deletes any old Report.html first, then creates and writes it again. Errors appear in a
    ''' message box captioned with Source. The Finally closes the writer before the stream, and
    ''' closing the writer flushes the buffered text.
    ''' </summary>
    Private Function WriteFile(ByVal PrintData As String, ByVal Source As String)
        Dim fsFile As FileStream
        Dim swFile As StreamWriter

        Dim fileName As String = Application.CommonAppDataPath & "\Report.html"
        Try
            If File.Exists(fileName) Then
                File.Delete(fileName)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Source)
        End Try

        Try
            fsFile = New FileStream(fileName, FileMode.Create)
            swFile = New StreamWriter(fsFile)
            swFile.Write(PrintData)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Source)
        Finally
            If Not swFile Is Nothing Then swFile.Close()
            If Not fsFile Is Nothing Then fsFile.Close()
        End Try


    End Function

    ' This Function creates a Table to store the transaction,

    Public Function CreateHeaderTable() As DataTable
        ' Builds a table named tbldellog with eight string columns. LoadHeadervalues adds rows to
        ' it by these exact column names.
        CreateHeaderTable = New DataTable("tbldellog")
        With CreateHeaderTable
            .Columns.Add("UserName", Type.GetType("System.String"))
            .Columns.Add("FormName", Type.GetType("System.String"))
            .Columns.Add("TranDesc", Type.GetType("System.String"))
            .Columns.Add("Machine", Type.GetType("System.String"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("ReadFlag", Type.GetType("System.String"))
            .Columns.Add("ReadUser", Type.GetType("System.String"))
            .Columns.Add("Reason", Type.GetType("System.String"))

        End With
    End Function

    ''' <summary>
    ''' HeadDt must have the columns from CreateHeaderTable, or the name lookups fail. Each call
    ''' appends one row that starts unread: ReadFlag is "N" and ReadUser is empty. UserName comes
    ''' from gblUserDet.strUserName and Machine from the local machine name.
    ''' </summary>
    Public Function LoadHeadervalues(ByRef HeadDt As DataTable, ByVal FormName As String, ByVal TranDesc As String, ByVal Remarks As String, ByVal Reason As String)
        Dim HeadDr As DataRow
        HeadDr = HeadDt.NewRow
        HeadDr("UserName") = gblUserDet.strUserName
        HeadDr("FormName") = FormName
        HeadDr("TranDesc") = TranDesc
        HeadDr("Machine") = Environment.MachineName
        HeadDr("Remarks") = Remarks
        HeadDr("ReadFlag") = "N"
        HeadDr("ReadUser") = ""
        HeadDr("Reason") = Reason

        HeadDt.Rows.Add(HeadDr)
    End Function

    ' This Subroutine shows the Form Processing Window Progress
    ' Added  on 12/29/2007
    Public Sub ShowProcessingWindow()
        ' Each call replaces th. The dialog therefore runs modally on its own thread while the
        ' caller's thread keeps working.
        th = New Threading.Thread(AddressOf ShowForm)
        th.Start()
    End Sub

    ' This Subroutine closes the Form Processing Window Progress
    ' Added  on 12/29/2007
    Public Sub CloseProcessingWindow(ByVal sender As System.Windows.Forms.Form)
        ' If no thread was ever started, only the focus step below runs.
        If th Is Nothing Then
            'NOTHING TO DO
        Else
            If th.ThreadState = Threading.ThreadState.Running Then
                th.Abort()
            End If

        End If
        ' Returns focus to the calling form once the wait dialog has gone.
        sender.Focus()
    End Sub

    ' This Function is called by a thread created on ShowProcessingWindow
    Public Sub ShowForm()
        Dim frm As PleaseWait = New PleaseWait

        ' ShowDialog blocks this worker thread until the dialog closes or the thread is aborted.
        frm.ShowDialog()

    End Sub
#Region "Image Function "
    ' This Is For Compress Image
    Public Function SavePhoto(ByVal src As Image, ByVal dest As String, ByVal w As Integer, ByVal h As Integer, ByVal qty As Long) As Image
        ' Only the width is capped. An image wider than w is scaled down to exactly w with its
        ' height kept in proportion; an 800x600 image with w=200 gives ratio 4 and a 200x150
        ' result. Narrower images are returned as the same object. On any exception the message is
        ' shown and the function returns Nothing.
        Try
            ' Get Original Copy
            Dim im As Image = src
            ' Scale
            Dim ratio As Double

            ' Resize to target size
            Dim img As Image

            ' Do we need to scale?
            If (im.Width > w) Then
                ' Yes. get Ratio
                ratio = im.Width / w
                ' Math.Max keeps the height at least 1 pixel. For a 1000x3 image with w=200, the
                ' ratio is 5 and 3/5 = 0.6 is raised to 1.
                img = New Bitmap(w, CInt(Math.Max(1, im.Height / ratio))) 'Copy new imgae into memory
                ' Set Rectangle
                Dim b As Rectangle = New Rectangle(0, 0, w, img.Height)
                ' Redraw
                Dim g As Graphics = Graphics.FromImage(img)
                g.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
                g.InterpolationMode = Drawing2D.InterpolationMode.High
                ' Draws the whole source rectangle into b, so the stretch to the new size happens
                ' in this one call.
                g.DrawImage(im, b, 0, 0, im.Width, im.Height, GraphicsUnit.Pixel)
                g.Dispose()


            Else
                ' No. copy original
                img = im
            End If

            ' Add Encoder parameter for influence with Quality Level
            Dim codec As System.Drawing.Imaging.ImageCodecInfo
            ' Set Codecs
            Dim codecs() As System.Drawing.Imaging.ImageCodecInfo = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()
            ' Set Codeinfo
            codec = Nothing
            Dim i As Integer = 0
            For i = 0 To codecs.Length - 1
                ' Linear search for the encoder whose FormatDescription is "JPEG". codec stays
                ' Nothing if there is no match.
                If codecs(i).FormatDescription.Equals("JPEG") Then
                    codec = codecs(i) 'Acquire .jpg Codecinfo
                    Exit For
                End If
            Next
            'Create Parameter
            Dim EncParameter As System.Drawing.Imaging.EncoderParameter
            'Create EncoderParameters
            Dim EncParameters As System.Drawing.Imaging.EncoderParameters

            'Set Encoder(Jpeg) - Quality
            Dim Encoder_Renamed As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality

            'EncoderParameters
            EncParameters = New System.Drawing.Imaging.EncoderParameters(1)
            'Set Quality
            EncParameter = New System.Drawing.Imaging.EncoderParameter(Encoder_Renamed, qty)
            'Connect EncoderParameters
            EncParameters.Param(0) = EncParameter

            Return img
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function

    Public Function CompressImage(ByVal imgSrc As Image) As Byte()
        ' Caps the width at 200 px, then stores the result as BMP bytes. If SavePhoto returns
        ' Nothing, the Save call in ConvertImageToByteArray fails and the result is Nothing.
        Return Common.ConvertImageToByteArray(SavePhoto(imgSrc, "", 200, 200, 100))
    End Function
    Public Function ConvertByteArrayToImage(ByVal imgbytes As Byte()) As Image
        Dim ReturnImg As Image = Nothing
        Try
            Using ms As New MemoryStream(imgbytes, 0, imgbytes.Length)
                ms.Write(imgbytes, 0, imgbytes.Length)
                ' Rewinds to the start so FromStream reads the image from its first byte. A
                ' Nothing or undecodable array lands in the Catch and the function returns
                ' Nothing.
                ms.Position = 0
                ReturnImg = Image.FromStream(ms, True)
            End Using
        Catch ex As Exception

            ReturnImg = Nothing
        End Try
        Return ReturnImg
    End Function

    Public Function ConvertImageToByteArray(ByVal imageToConvert As Image) As Byte()
        Dim ReturnedBytes As Byte()
        Try
            Using ms As New MemoryStream
                ' Always saves as BMP, whatever the source format was. Any failure, including a
                ' Nothing image, yields Nothing.
                imageToConvert.Save(ms, System.Drawing.Imaging.ImageFormat.Bmp)
                ReturnedBytes = ms.ToArray

            End Using
        Catch ex As Exception

            ReturnedBytes = Nothing
        End Try

        Return ReturnedBytes

    End Function

    ''' <summary>
    ''' Writes the bytes exactly as given. FileMode.Create overwrites any existing file. Returns
    ''' False for Nothing data or any I/O error, and True once both writer and stream are closed.
    ''' </summary>
    Public Function ConvertBytesToImageFile(ByVal ImageData As Byte(), ByVal FilePath As String) As Boolean
        If IsNothing(ImageData) Then
            Return False
        Else
            Dim io_FileStream As FileStream = Nothing
            Try
                io_FileStream = New FileStream(FilePath, FileMode.Create, FileAccess.Write)
                Dim io_BinaryWriter As New BinaryWriter(io_FileStream)
                io_BinaryWriter.Write(ImageData)
                io_BinaryWriter.Flush()
                io_BinaryWriter.Close()
                io_FileStream.Close()
                io_BinaryWriter = Nothing
                io_FileStream.Dispose()
                Return True
            Catch ex As Exception
                If Not io_FileStream Is Nothing Then io_FileStream.Close()
                Return False
            End Try
        End If
    End Function
#End Region

    Public Function GetTransaction_Type(ByVal strOptype As String) As Integer
        ' The match is case-sensitive. "New" gives 1, "Edit" 2, "Delete" 3, and any other text,
        ' "new" included, gives 4.
        GetTransaction_Type = IIf(strOptype = "New", 1, IIf(strOptype = "Edit", 2, IIf(strOptype = "Delete", 3, 4)))
    End Function
#Region "Common Check Function"
    Public Function IsExist(ByVal TableName As String, ByVal ColumnName As String, ByVal StrVal As String) As Boolean

        Dim ds As New DataSet
        Dim Sql As String
        Dim occurnce As Integer

        ' Single quotes in StrVal are doubled, so O'Neil becomes O''Neil inside the literal. The
        ' table and column names go in as given. The count in the first cell of the first row
        ' decides the result, and the function returns the default False when no row matches.
        Sql = "select Count('X')as Occurence from " & TableName & "  where " & ColumnName & " = '" & Replace(StrVal, "'", "''") & "'"
        ds = ExecuateQuery(Sql)

        occurnce = Val(ds.Tables(0).Rows(0).Item(0))

        If occurnce > 0 Then
            IsExist = True
        Else
        End If

    End Function
    Public Function IsExistUpdate(ByVal TableName As String, ByVal ColumnName As String, ByVal StrVal As String, ByVal Id As String) As Boolean

        Dim ds As New DataSet
        Dim Sql As String
        Dim occurnce As Integer

        ' Id is added as a whole extra condition after And. A caller can therefore pass a clause
        ' such as one that leaves out the record being edited, so it does not count against
        ' itself.
        Sql = "select Count('X')as Occurence from " & TableName & "  where " & ColumnName & " = '" & Replace(StrVal, "'", "''") & "'  And " & Id & ""
        ds = ExecuateQuery(Sql)

        occurnce = Val(ds.Tables(0).Rows(0).Item(0))

        If occurnce > 0 Then
            IsExistUpdate = True
        Else
        End If

    End Function
#End Region

#Region "History Table"
    ' This Function Add Table  for History

    ' This Subroutine Loads Table with the Values 
    Public Function CreateAndLoad_DataTable(ByVal DeleteTransacIds As Integer) As DataTable
        Dim DR As DataRow

        ' Builds TblHistory with three Int64 columns and exactly one row. The row holds the given
        ' transaction id, the module's History_TypeId and gblUserId. If History_TypeId was never
        ' set, the integer default 0 is stored.
        CreateAndLoad_DataTable = New DataTable("TblHistory")
        With CreateAndLoad_DataTable
            .Columns.Add("Transaction_Id", Type.GetType("System.Int64"))
            .Columns.Add("Type_ID", Type.GetType("System.Int64"))
            .Columns.Add("Deleted_BY", Type.GetType("System.Int64"))


        End With

        DR = CreateAndLoad_DataTable.NewRow()
        DR.Item("Transaction_Id") = DeleteTransacIds
        DR.Item("Type_ID") = History_TypeId
        DR.Item("Deleted_BY") = gblUserId

        CreateAndLoad_DataTable.Rows.Add(DR)


    End Function

    ''' <summary>
    ''' Sends the one-row history DataSet to WovenSer.SaveHistory. A reply containing "Error:" is
    ''' shown, and the function exits returning Nothing. An empty reply also returns Nothing, and
    ''' any other reply is returned as it is. Exceptions are shown and their message text is
    ''' returned.
    ''' </summary>
    Public Function SaveHistory(ByVal DeleteTransacid As Integer)
        Dim Retvalue As String
        Dim WovenSer As New WovenServ.WovenService
        Dim ds As New DataSet
        Try
            ds.Tables.Add(CreateAndLoad_DataTable(DeleteTransacid))
            If WovenSer Is Nothing Then
                WovenSer = New WovenServ.WovenService
            End If
            If Not ds Is Nothing Then
                If ds.Tables.Count > 0 Then
                    If ds.Tables(0).Rows.Count > 0 Then
                        Retvalue = WovenSer.SaveHistory(ds)
                        ' A Nothing reply would throw here and go to the Catch, which returns the
                        ' exception message.
                        If Retvalue.IndexOf("Error:") >= 0 Then
                            MsgBox(Retvalue, MsgBoxStyle.Critical, "Error")
                            Exit Function
                        End If
                        If Retvalue = "" Then Exit Function
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
            Retvalue = ex.Message
            Return (Retvalue)
        End Try
        Return (Retvalue)
    End Function
#End Region

End Module
End Namespace
