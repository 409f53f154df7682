''' <summary>
''' Stores per-installation display names for category, department, staff, delivery and warehouse
''' masters, along with slip entry options and three string dictionaries, all persisted as one XML
''' file through SettingsBase. Code reads the shared copy from Setting, Load swaps in the saved
''' copy, and Save writes the current copy.
''' </summary>
<Serializable()> _
Public Class SettingsHb
    Inherits SettingsBase(Of SettingsHb)

    '***基本情報データ************************************************************************************************************

    '***ユーザーデータファイル名*****************************************************
    Public DataPath As String = ""                      '  ユーザーデータファイル名

    '***ユーザー設定項目設定項目*****************************************************
    Public UseAdvanceUnit As Boolean = False           '　アドバンスバーコードユニット
    ''' <summary>
    ''' Starts empty, and a fresh instance created when no file exists keeps this empty string.
    ''' </summary>
    Public HbPriorityInstanceName As String = ""               '  データベースインスタンス名

    '***得意先名称設定****************************************************************
    Public TokuiBun1Nm As String = ""                  '  得意先分類名1
    ''' <summary>
    ''' All the name fields default to empty strings, so after loading a file that lacks one of
    ''' these elements, the field is empty rather than Nothing.
    ''' </summary>
    Public TokuiBun2Nm As String = ""                  '  得意先分類名2
    Public TokuiBun3Nm As String = ""                  '  得意先分類名3
    Public TokuiBun4Nm As String = ""                  '  得意先分類名4
    Public TokuiBun5Nm As String = ""                  '  得意先分類名5

    '***仕入先分類名称設定**********************************************************************
    Public ShiireBun1Nm As String = ""                 '  仕入先分類名1
    Public ShiireBun2Nm As String = ""                 '  仕入先分類名2
    Public ShiireBun3Nm As String = ""                 '  仕入先分類名3
    Public ShiireBun4Nm As String = ""                 '  仕入先分類名4
    Public ShiireBun5Nm As String = ""                 '  仕入先分類名5

    '***商品分類名称設定*************************************************************************
    Public SyohinBun1Nm As String = ""                 '  商品分類名1
    Public SyohinBun2Nm As String = ""                 '  商品分類名2
    Public SyohinBun3Nm As String = ""                 '  商品分類名3
    Public SyohinBun4Nm As String = ""                 '  商品分類名4
    Public SyohinBun5Nm As String = ""                 '  商品分類名5

    '***部門名称設定*****************************************************************************
    Public Bumon1Nm As String = ""                     '  部門1
    Public Bumon2Nm As String = ""                     '  部門2
    Public Bumon3Nm As String = ""                     '  部門3
    Public Bumon4Nm As String = ""                     '  部門4
    Public Bumon5Nm As String = ""                     '  部門5

    '***担当者名称設定***************************************************************************
    Public TantoNm As String = ""                      '  担当者名
    Public TantoBun1Nm As String = ""                  '  担当者分類1

    '***納入先・倉庫名称設定********************************************************************
    Public NounyuNm As String = ""                     '  納入先名称
    Public SoukoNm As String = ""                      '  倉庫名称

    '***売上伝票登録項目設定**************************************************************************
    Public UridenHakosu As String                '  箱数表示（"する","しない"）
    ''' <summary>
    ''' These option fields have no initializer, so they stay Nothing until assigned, and
    ''' XmlSerializer writes no element for a Nothing string. The trailing comments list the
    ''' expected values.
    ''' </summary>
    Public UridenIrisuu As String                '  入数（"する","固定","しない"）
    Public UridenSuryo As String                '  数量（"する","しない"）
    Public UridenSuuti1 As String                '  数値項目１（"する","固定","しない"）
    Public UridenSuuti2 As String                '  数値項目２（"する","固定","しない"）
    Public UridenSuuti3 As String                '  数値項目３（"する","固定","しない"）
    Public UridenSuuti4 As String                '  数値項目４（"する","固定","しない"）
    Public UridenSuuti5 As String                '  数値項目５（"する","固定","しない"）
    Public UridenSuuti6 As String                '  数値項目６（"する","固定","しない"）

    '***商品加工項目設定*************************************************************************
    Public HbSyoLimitKomoku As New SerializableDictionary(Of String, String)

    '***得意先加工項目設定***********************************************************************
    Public HbTokuiLimitKomoku As New SerializableDictionary(Of String, String)

    '***売上伝票与信額加工項目設定***************************************************************
    Public HbUridenCredit As New SerializableDictionary(Of String, String)

    ''' <summary>
    ''' The cached copy handed out by Setting. Because it is shared, it is not part of any
    ''' serialized object.
    ''' </summary>
    <NonSerialized()> _
    Private Shared instance As SettingsHb = Nothing

    Public Overloads Shared Function Setting() As SettingsHb

        If instance Is Nothing Then

            ' A default instance built here is not read from the file; Load must run to get saved
            ' values.
            instance = New SettingsHb

        End If

        Return instance

    End Function

    Public Shared Sub Load()

        ' Replaces the cached copy, so objects obtained from Setting before this call are no
        ' longer the ones Save writes.
        instance = LoadSettings()

    End Sub

    Public Shared Sub Save()

        ' Writes whatever instance holds, so Setting or Load must have run first.
        SaveSettings(instance)

    End Sub

End Class
