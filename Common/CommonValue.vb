' Holds process-wide values shared by the whole program: mutable fields for running state (version
' string, setting type, close flag, login name and password, password key), fixed file names for
' the local databases and handy index files, the name of each database table, and enums that
' identify master kinds, setting types and delete-condition items. Being a module, every member is
' shared and reachable without qualification, so a value written by one caller is what every other
' caller reads next. Nothing here loads or saves; other code fills the fields at run time.
Option Strict On

''' <summary>
''' プログラムで使用する共通の値と設定を保持する
''' </summary>
''' <remarks></remarks>
Public Module CommonValue

    ''' <summary>アプリケーションバージョン</summary>
    Public ApplicationVersion As String = ""

    ''' <summary>設定タイプ</summary>
    Public ApplicationSettingType As SettingType = SettingType.Normal

    ''' <summary>アプリ終了フラグ 同時起動防止用</summary>
    Public AllowApplicationCloseFlg As Boolean = True

    ''' <summary>ログインしているハンディーユーザー</summary>
    Public HbLoginUserNameTmp As String = ""

    ''' <summary>
    ''' Kept beside HbLoginUserNameTmp as a pair. Both start empty and hold only what other code
    ''' last assigned, since nothing in this module sets them.
    ''' </summary>
    Public HbLoginUserPasswordTmp As String = ""

    ''' <summary>パスワードキー</summary>
    Public PasswordKey As String = "PASSWORD_KEY_PLACEHOLDER"

    ''**********各種DB名&テーブル名*******************************
    Public Const DbMstName As String = "MST.dat"            'マスタDB
    ''' <summary>
    ''' These are bare file names with no folder part, so callers must join them with a directory
    ''' before opening. Because they are Const, each name is fixed at compile time.
    ''' </summary>
    Public Const DbDataName As String = "DATA.dat"          'データDB
    Public Const DbLinkName As String = "LINK.dat"          'リンク用DB
    Public Const DbLogName As String = "LOG.dat"            'ログファイル
    Public Const DbTmpName As String = "TMP.dat"            '作業用DB
    Public Const DbPosPcUriName As String = "PcUri.dat"     'POS PCデータDB
    Public Const DbPosPcSysName As String = "PcSys.dat"     'POS PCシステムDB
    Public Const DbPosPcMstName As String = "PcMst.dat"      'POS PCマスタDB

    '**********ハンディーインデックスファイル名*******************************
    Public Const HTSyoIdxFile As String = "syohin.idx"
    ''' <summary>
    ''' The index file names follow the same pattern as the database names: a file name only, one
    ''' each for the syohin, shiire, tokui, souko and tanto masters.
    ''' </summary>
    Public Const HTShiIdxFile As String = "shiire.idx"
    Public Const HTTokIdxFile As String = "tokui.idx"
    Public Const HTSouIdxFile As String = "souko.idx"
    Public Const HTTanIdxFile As String = "tanto.idx"

    ''' <summary>
    ''' Starts False. Other code can set this flag while a handy send or receive runs, and because
    ''' the field is shared, every caller sees the change at once.
    ''' </summary>
    Public IsHandySendingAndReceiving As Boolean = False
    '**********各種ファイル名*******************************
    Public Const OutPutTanaFileName As String = "Tana.csv"  '棚卸ファイル用のファイル名
    '**************************************

    Public Enum MasterType
        ''' <summary>商品マスタ</summary>
        Syohin
        ''' <summary>商品分類マスタ１</summary>
        SyohinBun1
        ''' <summary>商品分類マスタ２</summary>
        SyohinBun2
        ''' <summary>商品分類マスタ３</summary>
        SyohinBun3
        ''' <summary>商品分類マスタ４</summary>
        SyohinBun4
        ''' <summary>商品分類マスタ５</summary>
        SyohinBun5
        ''' <summary>仕入先マスタ</summary>
        Shiire
        ''' <summary>仕入先分類マスタ１</summary>
        ShiireBun1
        ''' <summary>仕入先分類マスタ２</summary>
        ShiireBun2
        ''' <summary>仕入先分類マスタ３</summary>
        ShiireBun3
        ''' <summary>仕入先分類マスタ４</summary>
        ShiireBun4
        ''' <summary>仕入先分類マスタ５</summary>
        ShiireBun5
        ''' <summary>得意先マスタ</summary>
        Tokui
        ''' <summary>得意先分類マスタ１</summary>
        TokuiBun1
        ''' <summary>得意先分類マスタ２</summary>
        TokuiBun2
        ''' <summary>得意先分類マスタ３</summary>
        TokuiBun3
        ''' <summary>得意先分類マスタ４</summary>
        TokuiBun4
        ''' <summary>得意先分類マスタ５</summary>
        TokuiBun5
        ''' <summary>担当者マスタ</summary>
        Tanto
        ''' <summary>担当者分類マスタ１</summary>
        TantoBun1
        ''' <summary>部門マスタ１</summary>
        Bumon1
        ''' <summary>部門マスタ２</summary>
        Bumon2
        ''' <summary>部門マスタ３</summary>
        Bumon3
        ''' <summary>部門マスタ４</summary>
        Bumon4
        ''' <summary>部門マスタ５</summary>
        Bumon5
        ''' <summary>倉庫マスタ</summary>
        Souko
        ''' <summary>納入先マスタ</summary>
        Nonyu
        ''' <summary>単価履歴マスタ</summary>
        TankRireki
        '***********20091106ADD FOR SEND ZAIKO DATA******************************************
        Zaiko
        '****************************************************************************************
    End Enum

    ''' <summary>
    ''' Normal is the first member and so has value 0, which matches the ApplicationSettingType
    ''' initializer; Demo is 1.
    ''' </summary>
    Public Enum SettingType
        ''' <summary>通常タイプ</summary>
        Normal
        ''' <summary>デモタイプ</summary>
        Demo
    End Enum

    ''' <summary>
    ''' NoItem is 0, so an unassigned variable of this type reads as NoItem. Member names repeat
    ''' those in MasterType but the values differ: Tokui is 2 here and 12 in MasterType, so a value
    ''' of one enum must not be cast to the other.
    ''' </summary>
    Public Enum DeleteConditionItem
        ''' <summary>項目なし</summary>
        NoItem
        ''' <summary>伝表種</summary>
        Densyu
        ''' <summary>得意先</summary>
        Tokui
        ''' <summary>担当者</summary>
        Tanto
        ''' <summary>部門１</summary>
        Bumon1
        ''' <summary>部門２</summary>
        Bumon2
        ''' <summary>部門３</summary>
        Bumon3
        ''' <summary>倉庫</summary>
        Souko
        ''' <summary>適用</summary>
        Tekiyo
        ''' <summary>予備数値</summary>
        YobiSu
        ''' <summary>予備適用</summary>
        YobiTeki
    End Enum

    'TABLE NAME IS CONST AND NEVER CHANGED******************************
    Public Class TableName
        ''' <summary>
        ''' Each constant is the literal name of a database table. Because they are Const, the
        ''' values are compiled into callers.
        ''' </summary>
        Public Const RegiUri As String = "t_RegiUri"             'Regiuri table
        Public Const RegiUriMei As String = "t_RegiUriMei"
        Public Const AcquiredDate As String = "t_AcquiredDate"
        Public Const HandyUri As String = "t_HtUri"             'Handy売上ヘッダ
        Public Const HandyShi As String = "t_HtShi"
        Public Const HandyFuri As String = "t_HtFuri"
        Public Const HandyTana As String = "t_HtTana"
        Public Const HandyItaku As String = "t_HtItaku"
        ''' <summary>
        ''' Backup names append _Bk to the main handy table name; for example, t_HtUri becomes
        ''' t_HtUri_Bk.
        ''' </summary>
        Public Const HandyUriBk As String = "t_HtUri_Bk"         'Handy売上ヘッダバックアップ
        Public Const HandyShiBk As String = "t_HtShi_Bk"
        Public Const HandyFuriBk As String = "t_HtFuri_Bk"
        Public Const HandyTanaBk As String = "t_HtTana_Bk"
        Public Const HandyItakuBk As String = "t_HtItaku_Bk"
        ''' <summary>
        ''' The work tables for importing handy data use a separate TMP_ naming, so their names
        ''' cannot be derived from the main table names.
        ''' </summary>
        Public Const HandyUriTmp As String = "TMP_URIAGE"       'Handy売上ヘッダ取込作業用
        Public Const HandyShiTmp As String = "TMP_SHIIRE"
        Public Const HandyFuriTmp As String = "TMP_FURIKAE"
        Public Const HandyTanaTmp As String = "TMP_TANA"
        Public Const HandyItakuTmp As String = "TMP_ITAKU"
        Public Const ItakuDen As String = "t_ItakuDen"          '委託伝票 2013/12/02
        Public Const ItakuDenMei As String = "t_ItakuDenMei"
        ''' <summary>
        ''' Uses a w_ prefix, unlike the t_ prefix of the other ItakuDen tables.
        ''' </summary>
        Public Const ItakuDenMeiTmp As String = "w_ItakuDenMei"     '棚卸仮伝表
        ''' <summary>
        ''' The two Del tables take the names t_ItakuDen and t_ItakuDenMei with Del appended.
        ''' </summary>
        Public Const ItakuDenDel As String = "t_ItakuDenDel"        '削除データ退避
        Public Const ItakuDenMeiDel As String = "t_ItakuDenMeiDel"  '削除データ退避
        Public Const Dammy99 As String = "p_dammy99"         'Handy売上ヘッダ
        Public Const Dammy999 As String = "p_dammy999"
        Public Const BarcodeTmp As String = "TMP_BARCODE"        'Handy時売上ヘッダ
        ''' <summary>
        ''' Master tables share the MST_ prefix, but the suffix does not always follow the
        ''' MasterType member name: the table for SyohinBun1 is MST_SYOBUN1, Nonyu's is MST_NOUNYU,
        ''' TankRireki's is MST_TANKARIREKI, the constant for TantoBun1 is TantoBun, and Zaiko has
        ''' no same-named constant. Table names must therefore be taken from here, not built from
        ''' enum names.
        ''' </summary>
        Public Const Bumon1 As String = "MST_BUMON1"            '部門マスタ１
        Public Const Bumon2 As String = "MST_BUMON2"            '部門マスタ２
        Public Const Bumon3 As String = "MST_BUMON3"            '部門マスタ３
        Public Const Bumon4 As String = "MST_BUMON4"            '部門マスタ４
        Public Const Bumon5 As String = "MST_BUMON5"            '部門マスタ５
        Public Const GenZaiko As String = "MST_GENZAIKO"        '現在庫累積マスタ
        Public Const Nounyu As String = "MST_NOUNYU"            '納入先マスタ
        Public Const Shiire As String = "MST_SHIIRE"            '仕入先マスタ
        Public Const ShiireBun1 As String = "MST_SHIIREBUN1"    '仕入先分類マスタ１
        Public Const ShiireBun2 As String = "MST_SHIIREBUN2"    '仕入先分類マスタ２
        Public Const ShiireBun3 As String = "MST_SHIIREBUN3"    '仕入先分類マスタ３
        Public Const ShiireBun4 As String = "MST_SHIIREBUN4"    '仕入先分類マスタ４
        Public Const ShiireBun5 As String = "MST_SHIIREBUN5"    '仕入先分類マスタ５
        Public Const Souko As String = "MST_SOUKO"              '倉庫マスタ
        Public Const Syohin As String = "MST_SYOHIN"            '商品マスタ
        Public Const SyohinBun1 As String = "MST_SYOBUN1"       '商品分類マスタ１
        Public Const SyohinBun2 As String = "MST_SYOBUN2"       '商品分類マスタ２
        Public Const SyohinBun3 As String = "MST_SYOBUN3"       '商品分類マスタ３
        Public Const SyohinBun4 As String = "MST_SYOBUN4"       '商品分類マスタ４
        Public Const SyohinBun5 As String = "MST_SYOBUN5"       '商品分類マスタ５
        Public Const Tokui As String = "MST_TOKUI"              '得意先マスタ
        Public Const TokuiBun1 As String = "MST_TOKUIBUN1"      '得意先分類マスタ１
        Public Const TokuiBun2 As String = "MST_TOKUIBUN2"      '得意先分類マスタ２
        Public Const TokuiBun3 As String = "MST_TOKUIBUN3"      '得意先分類マスタ３
        Public Const TokuiBun4 As String = "MST_TOKUIBUN4"      '得意先分類マスタ４
        Public Const TokuiBun5 As String = "MST_TOKUIBUN5"      '得意先分類マスタ５
        Public Const TankRireki As String = "MST_TANKARIREKI"    '単価履歴マスタ
        Public Const Tanto As String = "MST_TANTO"             '担当者マスタ
        Public Const TantoBun As String = "MST_TANTOBUN"        '担当者分類マスタ
        ''' <summary>
        ''' No MasterType member corresponds to this table.
        ''' </summary>
        Public Const SlipNumber As String = "MST_NUMBER"        '伝票番号マスタ
        '******************************************************
        Public Const Log As String = "TBL_LOG"               '送受信ログ

    End Class

    ''' <summary>スリップ伝票明細表示数</summary>
    Public Const SlipDigit As Integer = 10






    ''' <summary>通信メッセージの数</summary>
    Public Const MessageCnt As Integer = 7

End Module
