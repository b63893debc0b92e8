Namespace My.Resources

    'このモジュールは Resources.resx の画像を厳密に型指定して返します。
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("右クリックメニュー改.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property ユーザーフォルダー() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ユーザーフォルダー", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ごみ箱() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ごみ箱", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 休止状態() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("休止状態", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ロック() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ロック", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ログオフ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ログオフ", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 再起動() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("再起動", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property シャットダウン() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("シャットダウン", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 圧縮フォルダー() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("圧縮フォルダー", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ビットマップ1() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ビットマップ1", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property テキスト() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("テキスト", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ジャーナルファイル() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ジャーナルファイル", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ブリーフケース() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ブリーフケース", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property 連絡先() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("連絡先", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ショートカット() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ショートカット", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property フォルダー() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("フォルダー", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ライブラリ() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ライブラリ", resourceCulture), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
