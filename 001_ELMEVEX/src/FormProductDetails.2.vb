Imports System.Data.SqlClient
Namespace ELMEVEX
Partial Public Class FormProductDetails
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBoxHsnCode As TextBox
    Public WithEvents Textmrp As TextBox


#Region "The Code to Get the Photo"
#Region "Object Level Variables"

#End Region

#Region "Use a Dialog to Open Any File"
    Private Sub OpenFile()
        Dim t As String
        Try
            With OFDImage
                If IO.Directory.Exists(InitialDir) Then
                    .InitialDirectory = InitialDir
                Else
                    .InitialDirectory = "C:\"
                End If

                .Filter = "JPEGs|*.jpg|PNGs|*.png"
                .FilterIndex = 3
            End With

            If OFDImage.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim info As New IO.FileInfo(OFDImage.FileName)
                ' Bitmaps are re-saved as JPEG under the common app data folder and loaded back
                ' from there, so TempImg holds the JPEG copy rather than the original bitmap.
                If LCase(Trim(info.Extension)) = ".bmp" Then
                    t = "Unable to read the file from the specified location"
                    TempImg = Bitmap.FromFile(OFDImage.FileName)
                    t = "Please make sure that " & Application.CommonAppDataPath & "is accessible"
                    If IO.File.Exists(Application.CommonAppDataPath & "\TempIMG.jpg") Then
                        ' Removes any earlier converted copy before the new one is written.
                        IO.File.Delete(Application.CommonAppDataPath & "\TempIMG.jpg")
                    End If
                    TempImg.Save(Application.CommonAppDataPath & "\TempIMG.jpg", System.Drawing.Imaging.ImageFormat.Jpeg)
                    TempImg = Bitmap.FromFile(Application.CommonAppDataPath & "\TempIMG.jpg")
                Else
                    t = "Unable to read the file from the specified location"
                    TempImg = Bitmap.FromFile(OFDImage.FileName)
                End If
                ' Cleared once the image is loaded, so errors from scaling onward fall through to
                ' ex.Message.
                t = ""
                Compress(TempImg)
                With PictureBoxlogo
                    ' The thumbnail is already sized to the box, so it is only centred, not
                    ' stretched.
                    .SizeMode = PictureBoxSizeMode.CenterImage
                    .BorderStyle = BorderStyle.Fixed3D
                End With

                ButtonClearImage.Enabled = True
                LabelFileName.Text = info.Name
                LabelFilePath.Text = info.FullName
                LinkLabelNotFound.Visible = False
                ' The next dialog opens in this folder.
                InitialDir = info.DirectoryName
            End If
        Catch ex As Exception
            ' t holds the message for the step in progress, so a failure while reading or
            ' converting shows that text, and any later failure shows the exception's own message.
            If Trim(t).Length > 0 Then
                MsgBox(t, vbCritical, Me.Text)
            Else
                MsgBox(ex.Message, vbCritical, Me.Text)
            End If
        End Try
    End Sub
#End Region

#End Region


#Region "To Compress the photo"
    Private Sub Compress(ByVal img As Image)

        Dim ratio As Double
        Dim NewWidth As Integer
        Dim Newheight As Integer
        ' Scales the longer side to the preview box and keeps the aspect ratio. For example,
        ' 800x600 in a 200-wide box gives ratio 1.333 and a height of 150; 600x800 in a 200-high
        ' box gives a width of 150. Square images take the else branch.
        If (img.Width > img.Height) Then
            NewWidth = PictureBoxlogo.Width
            ratio = img.Width / img.Height
            Newheight = CInt(NewWidth / ratio)
        Else
            Newheight = PictureBoxlogo.Height
            ratio = img.Width / img.Height
            NewWidth = CInt(Newheight * ratio)
        End If
        PictureBoxlogo.Image = img.GetThumbnailImage(NewWidth, Newheight, Nothing, IntPtr.Zero)

        PictureBoxlogo.Image.Save("C:\jnew.jpg")
    End Sub
#End Region

    Private Sub ButtonClearImage_Click(sender As Object, e As EventArgs)
        Try
            ClearPhoto()
        Catch ex As Exception
            MsgBox("Unable to clear image", vbCritical, Me.Text)
        End Try
    End Sub

#Region "Clear the Photo"
    Private Sub ClearPhoto()
        PictureBoxlogo.Image = Nothing
        LabelFileName.Text = ""
        LabelFilePath.Text = ""
    End Sub
#End Region

    Private Sub LinkLabelNotFound_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        If ButtonLoadImage.Enabled Then
            Dim args As New System.EventArgs
            ' Only forwards the click while loading is allowed, so the link cannot get round a
            ' disabled button.
            ButtonLoadImage_Click(sender, args)
        End If
    End Sub

    Private Sub GroupBox1_Enter(sender As Object, e As EventArgs)

    End Sub

    Private Sub SRin_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub PanelBody_Paint(sender As Object, e As PaintEventArgs)

    End Sub

    Private Sub TextBoxHsnCode_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Sub Textmrp_KeyPress(sender As Object, e As KeyPressEventArgs)
        Dim ClsGblSerach As New clsGblSearch
        ' Clears the "0.00" default before the keystroke is checked, so typing replaces it instead
        ' of appending to it.
        If Textmrp.Text = "0.00" Then Textmrp.Text = ""
        ' The keystroke is dropped whenever CheckNumber returns True.
        e.Handled = ClsGblSerach.CheckNumber(Textmrp.Text, 2, e)
    End Sub

    Private Sub TextboxDescription_KeyPress(sender As Object, e As KeyPressEventArgs)

    End Sub

    Private Shadows Sub TextBoxHsnCode_TextChanged(sender As Object, e As EventArgs)
        If TextBoxHsnCode.TextLength = 0 Then
            ListBoxSuggestions.Visible = False
        Else
            read1()
        End If
    End Sub

    Private Sub ListBoxSuggestions_SelectedIndexChanged(sender As Object, e As EventArgs)

        GEtdataHSNLIST()

    End Sub

    Private Sub ListBoxSuggestions_KeyDown(sender As Object, e As KeyEventArgs)
        If ListBoxSuggestions.Visible = True Then
            Select Case e.KeyCode
                Case Keys.Enter
                    GEtdataHSNLIST()
                    e.Handled = True
                Case Keys.Down
                    ' Down stops at the last item. From no selection (-1) it moves to the first
                    ' item. Setting SelectedIndex raises SelectedIndexChanged.
                    If Not ListBoxSuggestions.SelectedIndex >= ListBoxSuggestions.Items.Count - 1 Then
                        ListBoxSuggestions.SelectedIndex += 1
                    End If
                    e.Handled = True
                Case Keys.Up
                    ' Up stops at the first item and does nothing when no item is selected.
                    If Not ListBoxSuggestions.SelectedIndex <= 0 Then
                        ListBoxSuggestions.SelectedIndex -= 1
                    End If
                    e.Handled = True
            End Select
        End If
    End Sub


    Private Sub ButtonLoadImage_Click(sender As Object, e As EventArgs) Handles ButtonLoadImage.Click
        OpenFile()
    End Sub

    ''' <summary>
    ''' Lists under the HSN box the HSN codes of the product master that start with the typed text.
    ''' The code list is read once and kept in dataSet.
    ''' </summary>
    Private Sub read1()
        Dim ws As New WovenServ.WovenService
        Try
            If dataSet.Tables.Count = 0 Then
                dataSet = GetDataSet(ws.ExecuteQuery("select Distinct PHSNCode from ELMEVEX_Product_Details_MST where isnull(PHSNCode,'') <> '' order by PHSNCode").OuterXml, "")
            End If
            ListBoxSuggestions.Items.Clear()
            For Each dr As DataRow In dataSet.Tables(0).Select("PHSNCode like '" & Replace(Trim(TextBoxHsnCode.Text), "'", "''") & "%'")
                ListBoxSuggestions.Items.Add(Trim(dr("PHSNCode")))
            Next
            ListBoxSuggestions.Visible = (ListBoxSuggestions.Items.Count > 0)
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the picked suggestion into the HSN box and closes the list.
    ''' </summary>
    Private Sub GEtdataHSNLIST()
        If ListBoxSuggestions.SelectedIndex < 0 Then Exit Sub
        TextBoxHsnCode.Text = ListBoxSuggestions.SelectedItem.ToString
        ListBoxSuggestions.Visible = False
    End Sub
End Class
End Namespace
