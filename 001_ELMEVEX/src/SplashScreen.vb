' A splash form that loads start-up data on a background thread and then hands over to login or
' registration. The constructor starts tLoadUser, which runs init and then LoadUsers; these fetch
' the login XML from WovenService, turn it into a DataSet kept in ds and gblCompanyDS, and marshal
' DIS onto the UI thread. DIS may check the machine's MAC address against TblRegDtls, through
' ExecuteQuery_AWS when Check_InternetConn succeeds and through ExecuteQuery otherwise. On success
' it builds frmLogin from ds; on failure it opens FrmNewRegistration. The outcome is left in
' shared globals such as gblValidUser, gblCheckedServer, gblCurLic and gblRegType.
Imports ELMEVEX.modCommon
Imports ELMEVEX.WovenServ

Namespace ELMEVEX
Partial Public Class SplashScreen
    Dim ds As DataSet
    ''' <summary>
    ''' The thread is built when the field is set up but only started in the constructor, after
    ''' InitializeComponent, so the form's controls exist before LoadUsers runs.
    ''' </summary>
    Dim tLoadUser As New Threading.Thread(AddressOf init)
    Dim StrMACADD As String
    Public Shared Obj As New WovenServ.WovenService
    Public MACAddr As String
    Public SystName As String
    Public UserName As String
    Public Dss As DataSet

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' From here LoadUsers runs alongside the rest of form start-up, so it must not touch
        ' controls directly; it reaches them only through Invoke.
        tLoadUser.Start()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Delegate Sub DispMsg(ByVal Msg As String)
    Public Delegate Sub Display()
    Public Delegate Sub LoadUserDetails()
    ''' <summary>
    ''' Holds the delegate that init calls synchronously, so LoadUsers runs on tLoadUser and not on
    ''' the UI thread.
    ''' </summary>
    Dim c As LoadUserDetails
    Public Sub DisplayMessage(ByVal Msg As String)
        lblStatus.Text = Msg
    End Sub
    ''' <summary>
    ''' Shared, so the login form stays reachable through SplashScreen.log after the splash is
    ''' hidden.
    ''' </summary>
    Public Shared log As frmLogin

    Public Sub LoadUsers()
        'creating a delegate of type DispMsg, it enables the secondary thread to change the display in the primary thread.
        Dim D As New DispMsg(AddressOf DisplayMessage)
        Try
            'loading readonly data
            '''''' ********** Menus,Companies,Financial Years Are Loading ******************* ''''''
            ds = New DataSet
            obj = New WovenServ.WovenService
            Dim domDoc As New Xml.XmlDocument
            ' Reloads the service's XML node into a fresh XmlDocument so that cnvtToDs gets a
            ' standalone document.
            domDoc.LoadXml(obj.LoginRet.OuterXml)
            ds = cnvtToDs(domDoc)
            ' The same XML is converted twice, so ds and the global gblCompanyDS are separate
            ' DataSets filled from one response.
            gblCompanyDS = cnvtToDs(domDoc)
            Dim dispDel As New Display(AddressOf DIS)
            ' Under Mono the handle stands a moment before the form knows the thread that made it; Invoke would then run
            ' DIS on the loading thread.
            While Not IsHandleCreated OrElse (Threading.Thread.CurrentThread Is tLoadUser AndAlso Not InvokeRequired)
            End While
            ' Runs DIS synchronously on the UI thread, so any message boxes and forms it opens
            ' belong to that thread.
            Me.Invoke(dispDel)
        Catch Ex As Exception
            MsgBox(Ex.Message)
            End
            Me.Close()
        End Try
    End Sub
    Public Sub DIS()
        Dim Webservice As New ELMEVEX.WovenServ.WovenService

        Dim StrMacAddr As String = ""
        Dim lic As String
        Dim StrFr As String = ""
        Dim StrU As String = ""
        Dim StrP As String = ""
        ' The detected address is also kept in gblMACAddr, so later code can use it even when no
        ' license check happens.
        StrMacAddr = FindMACAddress_Node()
        gblMACAddr = StrMacAddr
        lic = My.Settings.lic.ToString()
        ' The check runs only when the setting is neither "N" nor anything else but "Y". Any other
        ' value skips straight to login, because Chk_License_Reqd then returns False.
        If Not lic = "N" Then
            If Chk_License_Reqd() Then
                If StrMacAddr = "" Then
                    MessageBox.Show("Please Check Your Ethernet Network Adapter Installed Properly or Not", Me.Text, MessageBoxButtons.OK)
                    Me.Hide()
                    Exit Sub
                End If

                ' The online result picks the data source. gblCheckedServer records "A" for the
                ' ExecuteQuery_AWS path and "L" for the ExecuteQuery path.
                If Webservice.Check_InternetConn Then
                    gblCheckedServer = "A"
                    If Not Validate_MAC_AWS(StrMacAddr) Then
                        gblValidUser = False
                        Me.Hide()
                        Dim objNew As New FrmNewRegistration
                        objNew.Tag = "New"
                        objNew.Show()
                        Exit Sub
                    End If
                Else
                    gblCheckedServer = "L"
                    gblValidUser = False
                    If Not Validate_MAC_MST(StrMacAddr) Then
                        gblValidUser = False
                        Me.Hide()
                        Dim objNew As New FrmNewRegistration
                        objNew.Tag = "New"
                        objNew.Show()
                        Exit Sub
                    End If
                End If


            End If
        End If

        ' Login receives the DataSet loaded in LoadUsers. The splash is hidden rather than closed.
        log = New frmLogin(ds)
        Me.Hide()
        log.Show()
    End Sub
    Public Sub init()
        c = New LoadUserDetails(AddressOf LoadUsers)
        c.Invoke()
    End Sub
    Private Function Authandications() As Boolean
        Dim Strerra As String
        Dim Lic As New userpasswlogin
        Dim auth As New userpasswlogin.Authenticate
        ' The detected address is compared case-insensitively with this fixed value. When they
        ' match, the ChkMACAddress check is skipped and the result is True.
        Dim strHlp As String = "00E04C194335"
        Authandications = False
        Try
            ' The license record supplies the registered MAC, which is kept in StrMACADD for the
            ' comparison below.
            auth = Lic.CheckForLicense()

            StrMACADD = auth.MAC

            Dim ObjW As New WovenServ.WovenService
            Strerra = ObjW.FindMACAddress
            Lic = New userpasswlogin
            If LCase(strHlp) <> LCase(Strerra) Then
                If Not Lic.ChkMACAddress(StrMACADD, Strerra) Then
                    Dim F4 As New FrmMACAddress
                    F4.Tag = Strerra
                    ' Shown modally with the detected address in Tag, so the function returns
                    ' False only after that dialog is closed.
                    F4.ShowDialog()
                    Authandications = False
                    Exit Function
                End If
            End If
            Authandications = True
        Catch ex As Exception
            Throw ex
        End Try

    End Function
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub
    Public Function Chk_License_Reqd() As Boolean
        Try
            ' Returns True only for "Y". If reading the setting throws, True is returned, so the
            ' check defaults to required.
            Dim lic As Object = My.Settings.lic.ToString()
            If lic = "Y" Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return True
        End Try

    End Function
    Friend Function Validate_MAC_MST(ByVal MAC As String) As Boolean
        Dss = New DataSet
        Dim ObjW As New WovenServ.WovenService
        Dim Auth As String
        Dim str As String = ""

        ' Doubling single quotes keeps the MAC value inside its SQL string literal. Only rows for
        ' ProjectId 4 that are flagged Registered='Y' match. CurrDt is the database server's own
        ' clock.
        str = "Select ID,ClientId,ProjectId,TotalKeys,[Key],Period,SystName,MAC,RegDate as RegDate,ExpDate as " & _
            "ExpDate,Convert(varchar(10),Createdon,112) as Createdon,Registered," & _
            "getdate() as CurrDt from TblRegDtls where MAC='" & Replace(MAC, "'", "''") & "' and ProjectId=4 " & _
            "and Registered='Y'"

        Auth = ObjW.ExecuteQuery(str.ToString()).OuterXml
        ' An empty OuterXml means no result came back, so the machine counts as unregistered
        ' without showing any message.
        If Auth = "" Then
            Return False
        Else
            Dss = GetDataSet(Auth, "")
            If Dss.Tables.Count <> 0 Then
                If Dss.Tables(0).Rows.Count <> 0 Then

                    ' Only the first matching row is read. Any further rows for the same MAC are
                    ' ignored.
                    Dim SystDate As DateTime = Dss.Tables(0).Rows(0)("CurrDt")
                    Dim Expdate As DateTime = Dss.Tables(0).Rows(0)("ExpDate")
                    Dim RegisteredDate As DateTime = Dss.Tables(0).Rows(0)("RegDate")


                    gblCurLic = CStr(Dss.Tables(0).Rows(0)("Key"))

                    ' The registration date is compared with the server date, not the local clock.
                    ' A registration dated later than the server's date is rejected as "Reg".
                    If RegisteredDate.Date > SystDate.Date Then
                        MessageBox.Show("Product not Registered with this Machine...!!!")
                        gblRegType = "Reg"
                        Return False

                    End If

                    ' Days left are measured against the local date. For example, an expiry two
                    ' days ahead gives 2, then 3 after the +1, which is at most 10, so the warning
                    ' shows. Expiry today gives 0, then 1, and also warns. Past dates give a
                    ' negative value and get no warning.
                    Dim days As Integer = CInt((Expdate - Date.Now.Date).TotalDays)
                    Dim dis1 As String = Expdate.ToString("dd-MM-yyyy")
                    If days = 0 Or days > 0 Then
                        days = days + 1
                        If days <= 10 Then
                            Dim msg As String = String.Format("Payment is Overdue. Nearing Expiry Date ({0}). Press Ok To Continue...", dis1)
                            MsgBox(msg, MsgBoxStyle.Information, Text)
                        End If
                    End If

                    ' Expiry is judged against the server date. Any date before it sets gblRegType
                    ' to "Upg", which marks the failure as expired rather than unregistered.
                    If Expdate.Date < SystDate.Date Then
                        MessageBox.Show("Product License was Expired.Please Register...!!!")
                        gblRegType = "Upg"
                        Return False
                    Else
                        Return True
                    End If

                Else
                    MessageBox.Show("Product not Registered with this Machine...!!!")
                    gblRegType = "Reg"
                    Return False
                End If
            Else
                MessageBox.Show("Product not Registered with this Machine...!!!")
                gblRegType = "Reg"
                Return False
            End If
        End If
    End Function
    Friend Function Validate_MAC_AWS(ByVal MAC As String) As Boolean
        Dss = New DataSet
        Dim ObjW As New WovenServ.WovenService
        Dim Auth As String
        Dim str As String = ""

        str = "Select ID,ClientId,ProjectId,TotalKeys,[Key],Period,SystName,MAC,RegDate as RegDate,ExpDate as " & _
            "ExpDate,Convert(varchar(10),Createdon,112) as Createdon,Registered," & _
            "getdate() as CurrDt from TblRegDtls where MAC='" & Replace(MAC, "'", "''") & "' and ProjectId=4 " & _
            "and Registered='Y'"

        ' Identical to Validate_MAC_MST except that the query goes through ExecuteQuery_AWS. Any
        ' change to the rules below has to be made in both functions.
        Auth = ObjW.ExecuteQuery_AWS(str.ToString()).OuterXml
        If Auth = "" Then
            Return False
        Else
            Dss = GetDataSet(Auth, "")
            If Dss.Tables.Count <> 0 Then
                If Dss.Tables(0).Rows.Count <> 0 Then

                    Dim SystDate As DateTime = Dss.Tables(0).Rows(0)("CurrDt")
                    Dim Expdate As DateTime = Dss.Tables(0).Rows(0)("ExpDate")
                    Dim RegisteredDate As DateTime = Dss.Tables(0).Rows(0)("RegDate")


                    gblCurLic = CStr(Dss.Tables(0).Rows(0)("Key"))

                    If RegisteredDate.Date > SystDate.Date Then
                        MessageBox.Show("Product not Registered with this Machine...!!!")
                        gblRegType = "Reg"
                        Return False

                    End If
                    Dim days As Integer = CInt((Expdate - Date.Now.Date).TotalDays)
                    Dim dis1 As String = Expdate.ToString("dd-MM-yyyy")
                    If days = 0 Or days > 0 Then
                        days = days + 1
                        If days <= 10 Then
                            Dim msg As String = String.Format("Payment is Overdue. Nearing Expiry Date ({0}). Press Ok To Continue...", dis1)
                            MsgBox(msg, MsgBoxStyle.Information, Text)
                        End If
                    End If

                    If Expdate.Date < SystDate.Date Then
                        MessageBox.Show("Product License was Expired.Please Register...!!!")
                        gblRegType = "Upg"
                        Return False
                    Else
                        Return True
                    End If

                Else
                    MessageBox.Show("Product not Registered with this Machine...!!!")
                    gblRegType = "Reg"
                    Return False
                End If
            Else
                MessageBox.Show("Product not Registered with this Machine...!!!")
                gblRegType = "Reg"
                Return False
            End If
        End If
    End Function

End Class
End Namespace
