Namespace My

    <Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

#Region "My.Settings 自動保存機能"
#If _MyType = "WindowsForms" Then
        Private Shared addedHandler As Boolean

        Private Shared addedHandlerLockObject As New Object

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Private Shared Sub AutoSaveSettings(sender As Global.System.Object, e As Global.System.EventArgs)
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
         Global.System.Configuration.DefaultSettingValueAttribute("480, 360")>  _
        Public Property mkdSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("mkdSize"),Global.System.Drawing.Size)
            End Get
            Set
                Me("mkdSize") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property ff連番名化() As Boolean
            Get
                Return CType(Me("ff連番名化"),Boolean)
            End Get
            Set
                Me("ff連番名化") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property ff開始番号() As Integer
            Get
                Return CType(Me("ff開始番号"),Integer)
            End Get
            Set
                Me("ff開始番号") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("000")>  _
        Public Property ff書式() As String
            Get
                Return CType(Me("ff書式"),String)
            End Get
            Set
                Me("ff書式") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ff接頭() As String
            Get
                Return CType(Me("ff接頭"),String)
            End Get
            Set
                Me("ff接頭") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property ff接尾() As String
            Get
                Return CType(Me("ff接尾"),String)
            End Get
            Set
                Me("ff接尾") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("0" & vbCrLf & "00" & vbCrLf & "000" & vbCrLf & "0000" & vbCrLf & "yyyyMMdd_000")>  _
        Public Property ff書式list() As String
            Get
                Return CType(Me("ff書式list"),String)
            End Get
            Set
                Me("ff書式list") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1")>  _
        Public Property fd開始番号() As Integer
            Get
                Return CType(Me("fd開始番号"),Integer)
            End Get
            Set
                Me("fd開始番号") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("000")>  _
        Public Property fd書式() As String
            Get
                Return CType(Me("fd書式"),String)
            End Get
            Set
                Me("fd書式") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property fd接頭() As String
            Get
                Return CType(Me("fd接頭"),String)
            End Get
            Set
                Me("fd接頭") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property fd接尾() As String
            Get
                Return CType(Me("fd接尾"),String)
            End Get
            Set
                Me("fd接尾") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property 設定名() As String
            Get
                Return CType(Me("設定名"),String)
            End Get
            Set
                Me("設定名") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property mrkFileName() As String
            Get
                Return CType(Me("mrkFileName"),String)
            End Get
            Set
                Me("mrkFileName") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("20")>  _
        Public Property mrkサイズ率() As Integer
            Get
                Return CType(Me("mrkサイズ率"),Integer)
            End Get
            Set
                Me("mrkサイズ率") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("50")>  _
        Public Property mrk表示率() As Integer
            Get
                Return CType(Me("mrk表示率"),Integer)
            End Get
            Set
                Me("mrk表示率") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property mrk位置率横() As Integer
            Get
                Return CType(Me("mrk位置率横"),Integer)
            End Get
            Set
                Me("mrk位置率横") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("100")>  _
        Public Property mrk位置率縦() As Integer
            Get
                Return CType(Me("mrk位置率縦"),Integer)
            End Get
            Set
                Me("mrk位置率縦") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("↘")>  _
        Public Property mrk位置() As String
            Get
                Return CType(Me("mrk位置"),String)
            End Get
            Set
                Me("mrk位置") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property bat_b() As Boolean
            Get
                Return CType(Me("bat_b"),Boolean)
            End Get
            Set
                Me("bat_b") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property bat_t() As Boolean
            Get
                Return CType(Me("bat_t"),Boolean)
            End Get
            Set
                Me("bat_t") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property bat_j() As Boolean
            Get
                Return CType(Me("bat_j"),Boolean)
            End Get
            Set
                Me("bat_j") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property bat_x() As Boolean
            Get
                Return CType(Me("bat_x"),Boolean)
            End Get
            Set
                Me("bat_x") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property 対象folder() As String
            Get
                Return CType(Me("対象folder"),String)
            End Get
            Set
                Me("対象folder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property 保存folder() As String
            Get
                Return CType(Me("保存folder"),String)
            End Get
            Set
                Me("保存folder") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property 対象folderList() As String
            Get
                Return CType(Me("対象folderList"),String)
            End Get
            Set
                Me("対象folderList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property 保存folderList() As String
            Get
                Return CType(Me("保存folderList"),String)
            End Get
            Set
                Me("保存folderList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("800")>  _
        Public Property ピクセル() As String
            Get
                Return CType(Me("ピクセル"),String)
            End Get
            Set
                Me("ピクセル") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("320" & vbCrLf & "640" & vbCrLf & "800" & vbCrLf & "1024" & vbCrLf & "1280" & vbCrLf & "1920")>  _
        Public Property ピクセルList() As String
            Get
                Return CType(Me("ピクセルList"),String)
            End Get
            Set
                Me("ピクセルList") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property 拡大() As Boolean
            Get
                Return CType(Me("拡大"),Boolean)
            End Get
            Set
                Me("拡大") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property mrk有効() As Boolean
            Get
                Return CType(Me("mrk有効"),Boolean)
            End Get
            Set
                Me("mrk有効") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("False")>  _
        Public Property fd連番名化() As Boolean
            Get
                Return CType(Me("fd連番名化"),Boolean)
            End Get
            Set
                Me("fd連番名化") = value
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
        Friend ReadOnly Property Settings() As Global.画像一括縮小.My.MySettings
            Get
                Return Global.画像一括縮小.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
