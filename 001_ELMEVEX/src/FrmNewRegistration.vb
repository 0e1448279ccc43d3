' Registers a product licence key through a web service and records the result with two stored
' procedures. On load the form collects the machine's MAC address, computer name and Windows user,
' fills the product list from ProjectMst, and in update mode pre-fills the current key. Saving
' looks up the key in TblRegDtls and caches the returned row in AWSDs. It then sends this
' machine's details with the row ID, re-reads the row, and passes the refreshed row to a second
' procedure before the application exits. Both save methods read AWSDs, so the lookup must run
' before either of them.
Imports System.Security.Cryptography
Imports System.Security.Principal
Imports System.Runtime.InteropServices
Namespace ELMEVEX
Public Class FrmNewRegistration
    Public CurrDate As Date
    Public ValidDays As Integer
    Dim _NowPlaying As String = "Licence Period For the Product Expired.."
    Dim licensetype As String
    Dim Noofmachines As Integer
    ''' <summary>
    ''' Holds the TblRegDtls row last read by Validate_Key_AWS; both save methods read Rows(0) of
    ''' its first table, so it must be filled first.
    ''' </summary>
    Dim AWSDs As DataSet
    ''' <summary>
    ''' Filled by GetSys_Dtls on load and sent by SaveLicense_AWS as the machine that uses the key.
    ''' </summary>
    Public MACAddr As String
    Public SystName As String
    Public UserName As String
    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub
    Public Sub clearall()
        txtCompanyName.Text = ""
        txtKey.Text = ""
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Application.Exit()
    End Sub
    ''' <summary>
    ''' Looks up the typed key for the selected product and caches the result in AWSDs. It returns
    ''' True when a row exists and either the form is not in "Reg" mode or the row is not yet marked
    ''' Registered = "Y". Reg = "N" reports an already used key to the user. Reg = "Y" is the
    ''' re-read after a save: that branch sets no result, so the function returns False without a
    ''' message, and callers in that mode use only the refreshed AWSDs.
    ''' </summary>
    Private Function Validate_Key_AWS(ByVal Reg As String) As Boolean
        AWSDs = New DataSet
        Dim Sqlstr$
        Dim db As ELMEVEX.WovenServ.WovenService = New ELMEVEX.WovenServ.WovenService()
        Dim ds As DataSet
        Dim xmlstr As String
        Dim Str As String = ""
        ' Single quotes in the key are doubled, so AB'C is sent as 'AB''C'. The product ID goes
        ' through Val, so the query gets a number even when nothing is selected. Dates come back
        ' as yyyymmdd text through style 112 and are later passed on unchanged as strings.
        Str = "Select ID,ClientId,ProjectId,TotalKeys,[Key],Period,SystName,MAC,convert(varchar(10),RegDate,112) as RegDate,convert(varchar(10),ExpDate,112) as ExpDate,Convert(varchar(10),Createdon,112) as Createdon,Registered,UserLimit,TotalUsers from TblRegDtls where [Key]='" & Replace(txtKey.Text.ToString, "'", "''") & "' and ProjectId=" & Val(CmbProduct.SelectedValue).ToString


        xmlstr = db.ExecuteQuery_AWS(Str.ToString).OuterXml

        ' An empty reply returns False with no message, unlike the empty-table and no-row cases
        ' below.
        If xmlstr = "" Then
            lblStatus.Visible = False

            Validate_Key_AWS = False

        Else
            AWSDs = GetDataSet(xmlstr, "")
            If AWSDs.Tables.Count <> 0 Then
                If AWSDs.Tables(0).Rows.Count <> 0 Then


                    If gblRegType = "Reg" Then         'Registration

                        If AWSDs.Tables(0).Rows(0).Item("Registered") = "Y" Then

                            If Reg <> "Y" Then

                                MessageBox.Show("License Key Already Used...!!!", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                lblStatus.Visible = False

                                Validate_Key_AWS = False

                            Else

                            End If
                        Else
                            Validate_Key_AWS = True
                        End If


                    Else
                        Validate_Key_AWS = True
                    End If


                Else
                    MessageBox.Show("Please Enter the Valid Key", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    lblStatus.Visible = False

                    Validate_Key_AWS = False
                End If
            Else
                MessageBox.Show("Please Enter the Valid Key", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                lblStatus.Visible = False

                Validate_Key_AWS = False
            End If

        End If

    End Function
    ''' <summary>
    ''' Runs the whole registration in a fixed order: input checks, key lookup, server-side update,
    ''' then the second procedure, and finally the application exits. Any failing step restores the
    ''' cursor, hides the status label and stops before the later steps.
    ''' </summary>
    Private Sub BTNSAVE_Click(sender As Object, e As EventArgs) Handles BTNSAVE.Click
        Dim dr() As DataRow

        If CmbProduct.SelectedItem Is Nothing OrElse CmbProduct.SelectedItem.ToString = "" Then
            MessageBox.Show("Please Select Product", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            lblStatus.Visible = False
            Me.Cursor = Cursors.Default
            CmbProduct.Focus()
            Exit Sub
        End If
        If txtKey.Text.Length = 0 Then
            MessageBox.Show("Please Enter License Key", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            lblStatus.Visible = False
            Me.Cursor = Cursors.Default
            txtKey.Focus()
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        lblStatus.Text = "Validating Key..... Please Wait !!!"
        lblStatus.Visible = True
        ' Lets the form repaint the status text before the blocking web service calls.
        Application.DoEvents()

        If Not Validate_Key_AWS("N") Then
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        lblStatus.Text = "Key Verified..... Please Wait !!!"
        Application.DoEvents()
        If AWSDs.Tables.Count <> 0 Then
            If AWSDs.Tables(0).Rows.Count <> 0 Then
                'Registration

                Dim Result As Boolean = SaveLicense_AWS("New")
                If Result = True Then
                    lblStatus.Text = "Key Verified..... Please Wait !!!"
                    Application.DoEvents()
                Else

                    MessageBox.Show("Error Occured while Updating Key...Please try Again", Me.Text, MessageBoxButtons.OK)
                    lblStatus.Visible = False
                    Me.Cursor = Cursors.Default
                    Exit Sub

                End If
                ' "Reg" mode sends "New" to the second procedure. Any other mode sends "Edit" for
                ' an existing licence.
                If gblRegType = "Reg" Then
                    Result = SaveLicense_MST("New")

                Else
                    Result = SaveLicense_MST("Edit")
                End If
                If Result = True Then
                    lblStatus.Text = "Registered Successfully....."
                    Application.DoEvents()
                Else

                    MessageBox.Show("Error Occured while Updating Local...Please Try Again", Me.Text, MessageBoxButtons.OK)
                    lblStatus.Visible = False
                    Me.Cursor = Cursors.Default
                    Exit Sub

                End If
                MessageBox.Show("Product Registered Sucessfully...!!!. Thank You ", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                lblStatus.Visible = False
                Me.Cursor = Cursors.Default
                ' Successful registration ends the application instead of returning to the form.
                Application.Exit()
            End If
        End If
        Me.Cursor = Cursors.Default
        lblStatus.Visible = False
    End Sub
    Private Sub NowPlayingTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) _
     Handles NowPlayingTimer.Tick
        ' Rotates the text one character to the right by moving the last character to the front,
        ' so "abc" becomes "cab".
        _NowPlaying = _NowPlaying.Substring(_NowPlaying.Length - 1, 1) + _NowPlaying.Substring(0, _NowPlaying.Length - 1)
    End Sub
    ''' <summary>
    ''' Sends every column of the cached row, plus Optype, to USP_LicenceRegistration_MST. It
    ''' returns True only when the service replies "Completed". Any other reply is shown to the
    ''' user, and any exception is caught, and in both cases the function returns its default False.
    ''' </summary>
    Public Function SaveLicense_MST(ByVal Optype As String) As Boolean
        Dim db As ELMEVEX.WovenServ.WovenService = New ELMEVEX.WovenServ.WovenService()
        Dim StrMessage As String = "Completed", blnStatus As Boolean = True
        Try
            Dim ClientId As New WovenServ.SqlParameter
            ClientId.ParameterName = "@ClientId"
            ClientId.DbType = WovenServ.DbType.Int64
            ClientId.Value = Val(AWSDs.Tables(0).Rows(0).Item("ClientId"))


            Dim ProjectId As New WovenServ.SqlParameter
            ProjectId.ParameterName = "@ProjectId"
            ProjectId.DbType = WovenServ.DbType.Int64
            ProjectId.Value = Val(AWSDs.Tables(0).Rows(0).Item("ProjectId"))

            Dim TotalKeys As New WovenServ.SqlParameter
            TotalKeys.ParameterName = "@TotalKeys"
            TotalKeys.DbType = WovenServ.DbType.Int64
            TotalKeys.Value = Val(AWSDs.Tables(0).Rows(0).Item("TotalKeys"))

            Dim KeyCode As New WovenServ.SqlParameter
            KeyCode.ParameterName = "@Key"
            KeyCode.DbType = WovenServ.DbType.String
            KeyCode.Value = Trim(AWSDs.Tables(0).Rows(0).Item("Key"))

            Dim Period As New WovenServ.SqlParameter
            Period.ParameterName = "@Period"
            Period.DbType = WovenServ.DbType.String
            Period.Value = Trim(AWSDs.Tables(0).Rows(0).Item("Period"))

            Dim Optype1 As New WovenServ.SqlParameter
            Optype1.ParameterName = "@Optype"
            Optype1.DbType = WovenServ.DbType.String
            Optype1.Value = Trim(Optype)

            Dim SystName1 As New WovenServ.SqlParameter
            SystName1.ParameterName = "@SystName"
            SystName1.DbType = WovenServ.DbType.String
            SystName1.Value = Trim(AWSDs.Tables(0).Rows(0).Item("SystName"))

            Dim MAC As New WovenServ.SqlParameter
            MAC.ParameterName = "@MAC"
            MAC.DbType = WovenServ.DbType.String
            MAC.Value = Trim(AWSDs.Tables(0).Rows(0).Item("MAC"))

            Dim RegDate As New WovenServ.SqlParameter
            RegDate.ParameterName = "@RegDate"
            RegDate.DbType = WovenServ.DbType.String
            RegDate.Value = Trim(AWSDs.Tables(0).Rows(0).Item("RegDate"))

            Dim ExpDate As New WovenServ.SqlParameter
            ExpDate.ParameterName = "@ExpDate"
            ExpDate.DbType = WovenServ.DbType.String
            ExpDate.Value = Trim(AWSDs.Tables(0).Rows(0).Item("ExpDate"))

            Dim Createdon As New WovenServ.SqlParameter
            Createdon.ParameterName = "@Createdon"
            Createdon.DbType = WovenServ.DbType.String
            Createdon.Value = Trim(AWSDs.Tables(0).Rows(0).Item("Createdon"))

            Dim Registered As New WovenServ.SqlParameter
            Registered.ParameterName = "@Registered"
            Registered.DbType = WovenServ.DbType.String
            Registered.Value = Trim(AWSDs.Tables(0).Rows(0).Item("Registered"))


            Dim UserLimit As New WovenServ.SqlParameter
            UserLimit.ParameterName = "@UserLimit"
            UserLimit.DbType = WovenServ.DbType.String
            UserLimit.Value = Trim(AWSDs.Tables(0).Rows(0).Item("UserLimit"))

            Dim TblUsers As New WovenServ.SqlParameter
            TblUsers.ParameterName = "@TotalUsers"
            TblUsers.DbType = WovenServ.DbType.Int64
            TblUsers.Value = Val(AWSDs.Tables(0).Rows(0).Item("TotalUsers"))

            Dim MySqlParameter As WovenServ.SqlParameter() = {ClientId, ProjectId, TotalKeys, KeyCode, Period, Optype1, SystName1, MAC, RegDate, ExpDate, Createdon, Registered, UserLimit, TblUsers}


            Try
                If db Is Nothing Then
                    db = New ELMEVEX.WovenServ.WovenService()
                End If
                blnStatus = True
                Dim MyStr As String = ""
                Dim SqlStr As String = ""
                ' The arguments are positional and follow the column order of the lookup query,
                ' with Optype inserted after Period. Numeric columns pass through Val, and text
                ' columns are trimmed and quoted by QuoteSqlText.
                SqlStr = "Exec USP_LicenceRegistration_MST  " & Val(AWSDs.Tables(0).Rows(0).Item("ClientId")).ToString & ","
                SqlStr = SqlStr & Val(AWSDs.Tables(0).Rows(0).Item("ProjectId")).ToString & ","
                SqlStr = SqlStr & Val(AWSDs.Tables(0).Rows(0).Item("TotalKeys")).ToString & ","
                SqlStr = SqlStr & QuoteSqlText(Trim(AWSDs.Tables(0).Rows(0).Item("Key"))) & ","
                SqlStr = SqlStr & QuoteSqlText(Trim(AWSDs.Tables(0).Rows(0).Item("Period"))) & ","
                SqlStr = SqlStr & QuoteSqlText(Optype) & ","
                SqlStr = SqlStr & QuoteSqlText(Trim(AWSDs.Tables(0).Rows(0).Item("SystName"))) & ","
                SqlStr = SqlStr & QuoteSqlText(Trim(AWSDs.Tables(0).Rows(0).Item("MAC"))) & ","
                SqlStr = SqlStr & QuoteSqlText(Trim(AWSDs.Tables(0).Rows(0).Item("RegDate"))) & ","
                SqlStr = SqlStr & QuoteSqlText(Trim(AWSDs.Tables(0).Rows(0).Item("ExpDate"))) & ","
                SqlStr = SqlStr & QuoteSqlText(Trim(AWSDs.Tables(0).Rows(0).Item("Createdon"))) & ","
                SqlStr = SqlStr & QuoteSqlText(Trim(AWSDs.Tables(0).Rows(0).Item("Registered"))) & ","
                SqlStr = SqlStr & QuoteSqlText(Trim(AWSDs.Tables(0).Rows(0).Item("UserLimit"))) & ","
                SqlStr = SqlStr & Val(AWSDs.Tables(0).Rows(0).Item("TotalUsers")).ToString
                MyStr = db.ExecuteQuery_AWS_MST(SqlStr, "M")
                If MyStr = "Completed" Then
                    blnStatus = True
                Else
                    MsgBox(MyStr, MsgBoxStyle.Critical)
                    Exit Function
                End If
                SaveLicense_MST = blnStatus
                Exit Function

            Catch ex As Exception
                Dim ErrMessage As String = ex.Message
            End Try


        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Calls USP_LicenceRegistration_AWS with the cached row ID, the operation type and this
    ''' machine's name and MAC address. It returns True only on a "Completed" reply, and False after
    ''' showing any other reply or after an exception.
    ''' </summary>
    Public Function SaveLicense_AWS(ByVal Optype As String) As Boolean


        Dim db As ELMEVEX.WovenServ.WovenService = New ELMEVEX.WovenServ.WovenService()
        Dim StrMessage As String = "Completed", blnStatus As Boolean = True
        Try
            Dim ID As New WovenServ.SqlParameter
            ID.ParameterName = "@ID"
            ID.DbType = WovenServ.DbType.Int64
            ID.Value = Val(AWSDs.Tables(0).Rows(0).Item("ID"))

            Dim SystName1 As New WovenServ.SqlParameter
            SystName1.ParameterName = "@SystName"
            SystName1.DbType = WovenServ.DbType.String
            SystName1.Value = SystName

            Dim MACADD As New WovenServ.SqlParameter
            MACADD.ParameterName = "@MAC"
            MACADD.DbType = WovenServ.DbType.String
            MACADD.Value = MACAddr

            Dim Optype1 As New WovenServ.SqlParameter
            Optype1.ParameterName = "@OpType"
            Optype1.DbType = WovenServ.DbType.String
            Optype1.Value = Optype


            Dim MySqlParameter As WovenServ.SqlParameter() = {ID, SystName1, MACADD, Optype1}


            Try
                blnStatus = True
                Dim MyStr As String = ""
                Dim SqlStr As String = ""
                ' SystName and MACAddr are the values GetSys_Dtls stored on load. If the form was
                ' not loaded, they are Nothing, which QuoteSqlText turns into ''.
                SqlStr = "Exec USP_LicenceRegistration_AWS  " & Val(AWSDs.Tables(0).Rows(0).Item("ID")).ToString & "," & QuoteSqlText(Optype) & "," & QuoteSqlText(SystName) & "," & QuoteSqlText(MACAddr)

                MyStr = db.ExecuteQuery_AWS_MST(SqlStr, "A")
                If MyStr = "Completed" Then
                    blnStatus = True
                Else
                    MsgBox(MyStr, MsgBoxStyle.Critical)
                    Exit Function
                End If
                If blnStatus Then
                    ' Re-reads the key row so AWSDs reflects the server state after this update.
                    ' "Y" suppresses the already-used message, because the row may now be marked
                    ' Registered, and the return value is ignored.
                    Validate_Key_AWS("Y")
                End If
                SaveLicense_AWS = blnStatus
                Exit Function

            Catch ex As Exception
                Dim ErrMessage As String = ex.Message
            End Try


        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Wraps text in single quotes and doubles any quote inside it, so It's becomes 'It''s'.
    ''' </summary>
    Private Function QuoteSqlText(ByVal value As String) As String
        Return "'" & Replace(value, "'", "''") & "'"
    End Function
    ''' <summary>
    ''' Must run before a save, since SaveLicense_AWS sends MACAddr and SystName.
    ''' </summary>
    Private Sub GetSys_Dtls()
        Dim StrSql As String = ""
        Dim db As ELMEVEX.WovenServ.WovenService = New ELMEVEX.WovenServ.WovenService()
        MACAddr = FindMACAddress_Node()
        SystName = Environment.GetEnvironmentVariable("COMPUTERNAME")
        UserName = WindowsIdentity.GetCurrent().Name
    End Sub
    ''' <summary>
    ''' Flips each character across code 128: codes below 128 gain 128 and codes above lose 128. For
    ''' example "A" (65) becomes code 193, and 193 becomes 65 again, so running the function twice
    ''' restores the input. Mid assignment replaces characters in the local copy of Text, and any
    ''' exception is shown in a message box.
    ''' </summary>
    Public Function SimpleEnryptandDecrypt(ByVal Text As String) As String
        Try
            Dim intcount As Integer
            Dim IntVal As String
            Dim LenText As Integer

            Dim strTemp As String
            LenText = Len(Text)
            For intcount = 1 To LenText
                If Asc(Mid(Text, intcount, 1)) < 128 Then
                    IntVal = Asc(Mid(Text, intcount, 1)) + 128
                Else
                    If Asc(Mid(Text, intcount, 1)) > 128 Then
                        IntVal = Asc(Mid(Text, intcount, 1)) - 128
                    End If
                End If
                Mid(Text, intcount, 1) = Chr(IntVal)
            Next
            SimpleEnryptandDecrypt = Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Function

    Private Sub FrmNewRegistration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GetSys_Dtls()
        ' The gblRegType check below runs afterwards and sets the caption in every case, so it
        ' decides the final button text.
        If Me.Tag = "Upgrade" Then
            BTNSAVE.Text = "Update"
        Else
            BTNSAVE.Text = "Register"
        End If
        If gblRegType = "Reg" Then
            BTNSAVE.Text = "Register"

        Else
            BTNSAVE.Text = "Update"
            ' Update mode starts with the key currently in use, taken from gblCurLic.
            txtKey.Text = gblCurLic

        End If
        ' Runs last, after GetSys_Dtls has filled the machine details.
        LoadProduct()
    End Sub
    ''' <summary>
    ''' Binds CmbProduct to the ProjectId and ProjectName rows from ProjectMst. A missing dataset,
    ''' an empty table list or zero rows leave the combo unbound, and exceptions are swallowed.
    ''' BTNSAVE_Click then stops at its "Please Select Product" check.
    ''' </summary>
    Private Sub LoadProduct()
        Dim Ds As New DataSet, xmlstr As String, SqlStr As String
        Dim db As ELMEVEX.WovenServ.WovenService = New ELMEVEX.WovenServ.WovenService()
        Try
            SqlStr = " SELECT ProjectId,ProjectName from ProjectMst "
            xmlstr = db.ExecuteQuery_AWS(SqlStr).OuterXml
            Ds = GetDataSet(xmlstr, "")
            If Ds Is Nothing Then Exit Sub
            If Ds.Tables.Count = 0 Then Exit Sub
            If Ds.Tables(0).Rows.Count = 0 Then Exit Sub

            CmbProduct.DataSource = Ds.Tables(0)

        Catch ex As Exception

        End Try

    End Sub
End Class
End Namespace
