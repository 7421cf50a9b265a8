Option Strict On
Option Explicit On


Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator","8.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings), MySettings)
        
#Region "My.Settings 自動保存機能"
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
         Global.System.Configuration.DefaultSettingValueAttribute("Data Source=.\SQLEXPRESS;AttachDbFilename=|DataDirectory|\MyDB.mdf;Integrated Se"& _ 
            "curity=True;User Instance=True")>  _
        Public ReadOnly Property MyDBConnectionString() As String
            Get
                Return CType(Me("MyDBConnectionString"),String)
            End Get
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainForm_txtFrom_Text() As String
            Get
                Return CType(Me("MainForm_txtFrom_Text"),String)
            End Get
            Set
                Me("MainForm_txtFrom_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("smtp.gmail.com")>  _
        Public Property MainForm_txtSmtpServer_Text() As String
            Get
                Return CType(Me("MainForm_txtSmtpServer_Text"),String)
            End Get
            Set
                Me("MainForm_txtSmtpServer_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("465")>  _
        Public Property MainForm_txtSmtpPort_Text() As String
            Get
                Return CType(Me("MainForm_txtSmtpPort_Text"),String)
            End Get
            Set
                Me("MainForm_txtSmtpPort_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MainForm_chkSmtpSSL_Checked() As Boolean
            Get
                Return CType(Me("MainForm_chkSmtpSSL_Checked"),Boolean)
            End Get
            Set
                Me("MainForm_chkSmtpSSL_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MainForm_chkSmtpAuth_Checked() As Boolean
            Get
                Return CType(Me("MainForm_chkSmtpAuth_Checked"),Boolean)
            End Get
            Set
                Me("MainForm_chkSmtpAuth_Checked") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("example@gmail.com")>  _
        Public Property MainForm_txtSmtpAccount_Text() As String
            Get
                Return CType(Me("MainForm_txtSmtpAccount_Text"),String)
            End Get
            Set
                Me("MainForm_txtSmtpAccount_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainForm_txtReplyTo_Text() As String
            Get
                Return CType(Me("MainForm_txtReplyTo_Text"),String)
            End Get
            Set
                Me("MainForm_txtReplyTo_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainForm_txtExportPath_Text() As String
            Get
                Return CType(Me("MainForm_txtExportPath_Text"),String)
            End Get
            Set
                Me("MainForm_txtExportPath_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainForm_txtImportPath_Text() As String
            Get
                Return CType(Me("MainForm_txtImportPath_Text"),String)
            End Get
            Set
                Me("MainForm_txtImportPath_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("pop.gmail.com")>  _
        Public Property MainForm_txtPopServer_Text() As String
            Get
                Return CType(Me("MainForm_txtPopServer_Text"),String)
            End Get
            Set
                Me("MainForm_txtPopServer_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("995")>  _
        Public Property MainForm_txtPopPort_Text() As String
            Get
                Return CType(Me("MainForm_txtPopPort_Text"),String)
            End Get
            Set
                Me("MainForm_txtPopPort_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property MainForm_chkPopSSL() As Boolean
            Get
                Return CType(Me("MainForm_chkPopSSL"),Boolean)
            End Get
            Set
                Me("MainForm_chkPopSSL") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property MainForm_chkPopAuth() As Boolean
            Get
                Return CType(Me("MainForm_chkPopAuth"),Boolean)
            End Get
            Set
                Me("MainForm_chkPopAuth") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainForm_txtPopAccount_Text() As String
            Get
                Return CType(Me("MainForm_txtPopAccount_Text"),String)
            End Get
            Set
                Me("MainForm_txtPopAccount_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("PLAIN")>  _
        Public Property MainForm_cboSmtpAuth_Text() As String
            Get
                Return CType(Me("MainForm_cboSmtpAuth_Text"),String)
            End Get
            Set
                Me("MainForm_cboSmtpAuth_Text") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainForm_Width() As Integer
            Get
                Return CType(Me("MainForm_Width"),Integer)
            End Get
            Set
                Me("MainForm_Width") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainForm_Height() As Integer
            Get
                Return CType(Me("MainForm_Height"),Integer)
            End Get
            Set
                Me("MainForm_Height") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property UpgradeRequired() As Boolean
            Get
                Return CType(Me("UpgradeRequired"),Boolean)
            End Get
            Set
                Me("UpgradeRequired") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("Normal")>  _
        Public Property MainForm_WindowState() As Global.System.Windows.Forms.FormWindowState
            Get
                Return CType(Me("MainForm_WindowState"),Global.System.Windows.Forms.FormWindowState)
            End Get
            Set
                Me("MainForm_WindowState") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainForm_Location_X() As Integer
            Get
                Return CType(Me("MainForm_Location_X"),Integer)
            End Get
            Set
                Me("MainForm_Location_X") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainForm_Location_Y() As Integer
            Get
                Return CType(Me("MainForm_Location_Y"),Integer)
            End Get
            Set
                Me("MainForm_Location_Y") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property MainForm_txtSettingPath_Text() As String
            Get
                Return CType(Me("MainForm_txtSettingPath_Text"),String)
            End Get
            Set
                Me("MainForm_txtSettingPath_Text") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Module MySettingsProperty
        
        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>  _
        Friend ReadOnly Property Settings() As Global.MailAttachBooster.My.MySettings
            Get
                Return Global.MailAttachBooster.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
