Imports System

Namespace My.Resources
    
    '''<summary>
    '''  ローカライズされた文字列などを検索するための、厳密に型指定されたリソース クラスです。
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  このクラスで使用されているキャッシュされた ResourceManager インスタンスを返します。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("画像一括縮小.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  すべてについて、現在のスレッドの CurrentUICulture プロパティをオーバーライドします
        '''  現在のスレッドの CurrentUICulture プロパティをオーバーライドします。
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  System.Drawing.Bitmap 型のローカライズされたリソースを検索します。
        '''</summary>
        Friend ReadOnly Property Help_24x24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help_24x24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property watermarkフォルダに透過画像がありません() As String
            Get
                Return ResourceManager.GetString("watermarkフォルダに透過画像がありません", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property エクスプローラで保存フォルダを開きます() As String
            Get
                Return ResourceManager.GetString("エクスプローラで保存フォルダを開きます", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property エクスプローラで対象フォルダを開きます() As String
            Get
                Return ResourceManager.GetString("エクスプローラで対象フォルダを開きます", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property リスト登録確認() As String
            Get
                Return ResourceManager.GetString("リスト登録確認", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property をリストに登録しますか() As String
            Get
                Return ResourceManager.GetString("をリストに登録しますか", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 中断する() As String
            Get
                Return ResourceManager.GetString("中断する", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 中止メッセージ() As String
            Get
                Return ResourceManager.GetString("中止メッセージ", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 作成() As String
            Get
                Return ResourceManager.GetString("作成", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 保存フォルダが存在しません() As String
            Get
                Return ResourceManager.GetString("保存フォルダが存在しません", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 保存フォルダリスト() As String
            Get
                Return ResourceManager.GetString("保存フォルダリスト", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 処理対象フォルダ指定() As String
            Get
                Return ResourceManager.GetString("処理対象フォルダ指定", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 同名の画像ファイルが既にあります上書きしますか() As String
            Get
                Return ResourceManager.GetString("同名の画像ファイルが既にあります上書きしますか", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 実行中です処理を中断しますか() As String
            Get
                Return ResourceManager.GetString("実行中です処理を中断しますか", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 対象フォルダが存在しません() As String
            Get
                Return ResourceManager.GetString("対象フォルダが存在しません", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 対象フォルダと保存フォルダは別にして下さい() As String
            Get
                Return ResourceManager.GetString("対象フォルダと保存フォルダは別にして下さい", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 対象フォルダリスト() As String
            Get
                Return ResourceManager.GetString("対象フォルダリスト", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 更新() As String
            Get
                Return ResourceManager.GetString("更新", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 画像保存フォルダ指定() As String
            Get
                Return ResourceManager.GetString("画像保存フォルダ指定", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 終了確認() As String
            Get
                Return ResourceManager.GetString("終了確認", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 縮小() As String
            Get
                Return ResourceManager.GetString("縮小", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 縮小ピクセルリスト() As String
            Get
                Return ResourceManager.GetString("縮小ピクセルリスト", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 縮小拡大() As String
            Get
                Return ResourceManager.GetString("縮小拡大", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 設定が既にあります上書きしますか() As String
            Get
                Return ResourceManager.GetString("設定が既にあります上書きしますか", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 設定保存確認() As String
            Get
                Return ResourceManager.GetString("設定保存確認", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property 設定削除() As String
            Get
                Return ResourceManager.GetString("設定削除", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
