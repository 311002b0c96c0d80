Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "12.0.0.0"),  _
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
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property TESTSETTING() As String
            Get
                Return CType(Me("TESTSETTING"),String)
            End Get
            Set
                Me("TESTSETTING") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA310Alert() As Boolean
            Get
                Return CType(Me("VALNOTRA310Alert"),Boolean)
            End Get
            Set
                Me("VALNOTRA310Alert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property groundloopwarningproductcode() As String
            Get
                Return CType(Me("groundloopwarningproductcode"),String)
            End Get
            Set
                Me("groundloopwarningproductcode") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA210Alert() As Boolean
            Get
                Return CType(Me("VALNOTRA210Alert"),Boolean)
            End Get
            Set
                Me("VALNOTRA210Alert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property CalSettings() As Boolean
            Get
                Return CType(Me("CalSettings"),Boolean)
            End Get
            Set
                Me("CalSettings") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA310XAlert() As Boolean
            Get
                Return CType(Me("VALNOTRA310XAlert"),Boolean)
            End Get
            Set
                Me("VALNOTRA310XAlert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA210XAlert() As Boolean
            Get
                Return CType(Me("VALNOTRA210XAlert"),Boolean)
            End Get
            Set
                Me("VALNOTRA210XAlert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property FirstLoad() As Boolean
            Get
                Return CType(Me("FirstLoad"),Boolean)
            End Get
            Set
                Me("FirstLoad") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property OmegaAdFea() As Boolean
            Get
                Return CType(Me("OmegaAdFea"),Boolean)
            End Get
            Set
                Me("OmegaAdFea") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA1605PAlert() As Boolean
            Get
                Return CType(Me("VALNOTRA1605PAlert"),Boolean)
            End Get
            Set
                Me("VALNOTRA1605PAlert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA1605TCAlert() As Boolean
            Get
                Return CType(Me("VALNOTRA1605TCAlert"),Boolean)
            End Get
            Set
                Me("VALNOTRA1605TCAlert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA1605THAlert() As Boolean
            Get
                Return CType(Me("VALNOTRA1605THAlert"),Boolean)
            End Get
            Set
                Me("VALNOTRA1605THAlert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA315Alert() As Boolean
            Get
                Return CType(Me("VALNOTRA315Alert"),Boolean)
            End Get
            Set
                Me("VALNOTRA315Alert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA1615Alert() As Boolean
            Get
                Return CType(Me("VALNOTRA1615Alert"),Boolean)
            End Get
            Set
                Me("VALNOTRA1615Alert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DM670TMConnectionDiagramSelection() As Boolean
            Get
                Return CType(Me("DM670TMConnectionDiagramSelection"),Boolean)
            End Get
            Set
                Me("DM670TMConnectionDiagramSelection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DM670PMConnectionDiagramSelection() As Boolean
            Get
                Return CType(Me("DM670PMConnectionDiagramSelection"),Boolean)
            End Get
            Set
                Me("DM670PMConnectionDiagramSelection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DM650VIConnectionDiagramSelection() As Boolean
            Get
                Return CType(Me("DM650VIConnectionDiagramSelection"),Boolean)
            End Get
            Set
                Me("DM650VIConnectionDiagramSelection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DM650TMConnectionDiagramSelection() As Boolean
            Get
                Return CType(Me("DM650TMConnectionDiagramSelection"),Boolean)
            End Get
            Set
                Me("DM650TMConnectionDiagramSelection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DM650PMConnectionDiagramSelection() As Boolean
            Get
                Return CType(Me("DM650PMConnectionDiagramSelection"),Boolean)
            End Get
            Set
                Me("DM650PMConnectionDiagramSelection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DM650LPConnectionDiagramSelection() As Boolean
            Get
                Return CType(Me("DM650LPConnectionDiagramSelection"),Boolean)
            End Get
            Set
                Me("DM650LPConnectionDiagramSelection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DM650HMConnectionDiagramSelection() As Boolean
            Get
                Return CType(Me("DM650HMConnectionDiagramSelection"),Boolean)
            End Get
            Set
                Me("DM650HMConnectionDiagramSelection") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DM670TMAlert() As Boolean
            Get
                Return CType(Me("DM670TMAlert"),Boolean)
            End Get
            Set
                Me("DM670TMAlert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property DM650LPAlert() As Boolean
            Get
                Return CType(Me("DM650LPAlert"),Boolean)
            End Get
            Set
                Me("DM650LPAlert") = value
            End Set
        End Property
        
        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property VALNOTRA320Alert() As String
            Get
                Return CType(Me("VALNOTRA320Alert"),String)
            End Get
            Set
                Me("VALNOTRA320Alert") = value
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
        Friend ReadOnly Property Settings() As My.MySettings
            Get
                Return My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
