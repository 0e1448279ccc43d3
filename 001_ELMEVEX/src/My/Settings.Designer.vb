Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
#Region "My.Settings Auto-Save Functionality"
#If _MyType = "WindowsForms" Then
    Private Shared addedHandler As Boolean

    Private Shared addedHandlerLockObject As New Object

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Shared Sub AutoSaveSettings(ByVal sender As Global.System.Object, ByVal e As Global.System.EventArgs)
        If My.Application.SaveMySettingsOnExit Then
            My.Settings.Save()
        End If
    End Sub
#End If
#End Region
        
        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                
#If _MyType = "WindowsForms" Then
               If Not addedHandler Then
                    SyncLock addedHandlerLockObject
                        If Not addedHandler Then
                            AddHandler My.Application.Shutdown, AddressOf AutoSaveSettings
                            addedHandler = True
                        End If
                    End SyncLock
                End If
#End If
                Return defaultInstance
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-a.example;Initial Catalog=Quasanix_Mst;User ID=sa")>  _
        Public ReadOnly Property Quasanix_MstConnectionString() As String
            Get
                Return CType(Me("Quasanix_MstConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SYS;Initial Catalog=QUASANIX_OM;User ID=sa")>  _
        Public ReadOnly Property QUASANIX_OMConnectionString() As String
            Get
                Return CType(Me("QUASANIX_OMConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SYS;Initial Catalog=QUASANIX_OM;Integrated Security=True")>  _
        Public ReadOnly Property QUASANIX_OMConnectionString1() As String
            Get
                Return CType(Me("QUASANIX_OMConnectionString1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SYS;Initial Catalog=Quasanix_TFact;User ID=sa")>  _
        Public ReadOnly Property Quasanix_TFactConnectionString() As String
            Get
                Return CType(Me("Quasanix_TFactConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SYS;Initial Catalog=Quasanix_TFact;Integrated Security=True")>  _
        Public ReadOnly Property Quasanix_TFactConnectionString1() As String
            Get
                Return CType(Me("Quasanix_TFactConnectionString1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SYS;Initial Catalog=MiroVel_TFact;User ID=sa")>  _
        Public ReadOnly Property MiroVel_TFactConnectionString() As String
            Get
                Return CType(Me("MiroVel_TFactConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SYS;Initial Catalog=Tknit3;User ID=sa")>  _
        Public ReadOnly Property Tknit3ConnectionString() As String
            Get
                Return CType(Me("Tknit3ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SYS;Initial Catalog=TKnit2.5;User ID=sa")>  _
        Public ReadOnly Property TKnit2_5ConnectionString() As String
            Get
                Return CType(Me("TKnit2_5ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-b.example;Initial Catalog=Target_Billing_Solution;User ID=sa")>  _
        Public ReadOnly Property Target_Billing_SolutionConnectionString() As String
            Get
                Return CType(Me("Target_Billing_SolutionConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-c.example;Initial Catalog=TARGET_BILLING_SOLUTION;User ID=sa")>  _
        Public ReadOnly Property TARGET_BILLING_SOLUTIONConnectionString1() As String
            Get
                Return CType(Me("TARGET_BILLING_SOLUTIONConnectionString1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SYS;Initial Catalog=ELMEVEX_Mst;Integrated Security=True")>  _
        Public ReadOnly Property ELMEVEX_MstConnectionString() As String
            Get
                Return CType(Me("ELMEVEX_MstConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-c.example;Initial Catalog=ELMEVEX_Mst;User ID=sa")>  _
        Public ReadOnly Property ELMEVEX_MstConn() As String
            Get
                Return CType(Me("ELMEVEX_MstConn"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-d.example;Initial Catalog=ELMEVEX_MST;User ID=sa")>  _
        Public ReadOnly Property ELMEVEX_MSTConnectionStringIsst35() As String
            Get
                Return CType(Me("ELMEVEX_MSTConnectionStringIsst35"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SERVER;Initial Catalog=ELMEVEX_BC;User ID=sa")>  _
        Public ReadOnly Property ELMEVEX_BCConnectionString() As String
            Get
                Return CType(Me("ELMEVEX_BCConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SERVER;Initial Catalog=elmevex_bc_client;User ID=sa")>  _
        Public ReadOnly Property elmevex_bc_clientConnectionString() As String
            Get
                Return CType(Me("elmevex_bc_clientConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SERVER\SYS;Initial Catalog=TOMS_ACCOUNTS;User ID=sa;Password=YOUR_PASSWORD")>  _
        Public ReadOnly Property TOMS_ACCOUNTSConnectionString() As String
            Get
                Return CType(Me("TOMS_ACCOUNTSConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public ReadOnly Property SalesOrder_NoOfCopies() As String
            Get
                Return CType(Me("SalesOrder_NoOfCopies"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SERVER\SYS;Initial Catalog=TOMS_ACCOUNTS_TEST;Persist Security Info=Tr"& _ 
            "ue;User ID=sa;Password=YOUR_PASSWORD")>  _
        Public ReadOnly Property TOMS_ACCOUNTS_TESTConnectionString() As String
            Get
                Return CType(Me("TOMS_ACCOUNTS_TESTConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:1133/WovenService.asmx")>  _
        Public ReadOnly Property TKnit2_5_WovenServ_WovenService() As String
            Get
                Return CType(Me("TKnit2_5_WovenServ_WovenService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-e.example\SQL2005;Initial Catalog=TOMS_ENTERPRISES_MST;Persist Secu"& _ 
            "rity Info=True;User ID=sa;Password=YOUR_PASSWORD")>  _
        Public ReadOnly Property TOMS_ENTERPRISES_MSTConnectionString() As String
            Get
                Return CType(Me("TOMS_ENTERPRISES_MSTConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Provider=SQLOLEDB;Data Source=db-e.example\SQL2005;Password=YOUR_PASSWORD;User ID=sa"& _ 
            ";Initial Catalog=TOMS_ENTERPRISES_MST")>  _
        Public ReadOnly Property ConnectionString() As String
            Get
                Return CType(Me("ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=SERVER\SYS;Initial Catalog=NORRIFEN0604;User ID=sa;Password=YOUR_PASSWORD")>  _
        Public ReadOnly Property NORRIFEN0604ConnectionString() As String
            Get
                Return CType(Me("NORRIFEN0604ConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-e.example\SQL2005;Initial Catalog=TOMS_ACC_GST_MST;Persist Security "& _ 
            "Info=True;User ID=sa")>  _
        Public ReadOnly Property TOMS_ACC_GST_MSTConnectionString() As String
            Get
                Return CType(Me("TOMS_ACC_GST_MSTConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.WebServiceUrl),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:1133/WovenService.asmx")>  _
        Public ReadOnly Property TARGET_WovenServ_WovenService() As String
            Get
                Return CType(Me("TARGET_WovenServ_WovenService"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("E:\PAYROLL\GALDERA.PAYROLL.exe")>  _
        Public Property exe() As String
            Get
                Return CType(Me("exe"),String)
            End Get
            Set
                Me("exe") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-e.example;Initial Catalog=TOMS_PRINOLIO_ACC_MST;User ID=sa;Password=YOUR_PASSWORD")>  _
        Public ReadOnly Property TOMS_PRINOLIO_ACC_MSTConnectionString() As String
            Get
                Return CType(Me("TOMS_PRINOLIO_ACC_MSTConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:1133/Public/")>  _
        Public Property producturl() As String
            Get
                Return CType(Me("producturl"),String)
            End Get
            Set
                Me("producturl") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("N")>  _
        Public Property lic() As String
            Get
                Return CType(Me("lic"),String)
            End Get
            Set
                Me("lic") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:1133/FileUpload/Files/")>  _
        Public Property FILE_UPLOAD_URL() As String
            Get
                Return CType(Me("FILE_UPLOAD_URL"),String)
            End Get
            Set
                Me("FILE_UPLOAD_URL") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-f.example;Initial Catalog=TOMS_PRINOLIO_ACC_MST;User ID=sa;Password=YOUR_PASSWORD")>  _
        Public ReadOnly Property TOMS_PRINOLIO_ACC_MSTConnectionString1() As String
            Get
                Return CType(Me("TOMS_PRINOLIO_ACC_MSTConnectionString1"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://localhost:1133/FileUpload/Files/")>  _
        Public Property FILE_DOWNLOAD_URL() As String
            Get
                Return CType(Me("FILE_DOWNLOAD_URL"),String)
            End Get
            Set
                Me("FILE_DOWNLOAD_URL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10/TOMSGSTAPI/api/HSN/getHSNVAL?FromDate=")>  _
        Public Property hsnurl1() As String
            Get
                Return CType(Me("hsnurl1"),String)
            End Get
            Set
                Me("hsnurl1") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://203.0.113.10/TOMSGSTAPI/api/HSN/GetHSNdata?FromDate=")>  _
        Public Property hsnurl2() As String
            Get
                Return CType(Me("hsnurl2"),String)
            End Get
            Set
                Me("hsnurl2") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Y")>  _
        Public Property IsNeedHSN() As String
            Get
                Return CType(Me("IsNeedHSN"),String)
            End Get
            Set
                Me("IsNeedHSN") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("http://192.168.1.10:6136/api/demo")>  _
        Public Property Host() As String
            Get
                Return CType(Me("Host"),String)
            End Get
            Set
                Me("Host") = value
            End Set
        End Property
        
        <Global.System.Configuration.ApplicationScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.SpecialSettingAttribute(Global.System.Configuration.SpecialSetting.ConnectionString),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=db-g.example;Initial Catalog=TOMS_LIVE_GST_01042024;User ID=sa;P"& _ 
            "assword=YOUR_PASSWORD")>  _
        Public ReadOnly Property TOMS_LIVE_GST_01042024ConnectionString() As String
            Get
                Return CType(Me("TOMS_LIVE_GST_01042024ConnectionString"),String)
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.My.MySettings
            Get
                Return Global.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
