''' <summary>
''' ハンディへ送信するファイルの種類
''' </summary>
Public Enum SendFileInfo
    ''' <summary>伝票番号</summary>
    DenpyoNo
    ''' <summary>課税区分</summary>
    ZeiKbn
    ''' <summary>売上伝票種別</summary>
    UriDensyu
    ''' <summary>仕入伝票種別</summary>
    ShiDenSyu
End Enum
