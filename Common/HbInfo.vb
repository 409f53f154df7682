''' <summary>
''' 運用に必要な基本情報を取得するクラス
''' </summary>
''' <remarks></remarks>
Public Class HbInfo

#Region " Declarations "
    ''' <summary>
    ''' 文字種別
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum CodeType
        ''' <summary>未設定</summary>
        None = 0
        ''' <summary>数値</summary>
        Numeric = 1
        ''' <summary>英数字混在</summary>
        Ank = 2
    End Enum
#End Region

#Region " Shared Propaties "
    ''' <summary>
    ''' These shared fields hold one session's values for the whole process; strings stay Nothing
    ''' until something assigns them.
    ''' </summary>
    Public Shared UserName As String               'ログインユーザーの名前
    Public Shared DaijinMode As Integer             'ログインユーザーの代陳モード
    Public Shared DataCode As String
    Public Shared CompanyCode As String
    Public Shared CompanyName As String
    Public Shared CompanyAddress1 As String        '設定時、半角・全角１２８が上限
    Public Shared CompanyAddress2 As String        '設定時、半角・全角１２８が上限
    Public Shared CompanyTel As String
    Public Shared CompanyFax As String
    ''' <summary>
    ''' Dates stay Date.MinValue until set.
    ''' </summary>
    Public Shared OpeningDate As Date
    Public Shared InputStartDate As Date
    Public Shared InputEndDate As Date
    Public Shared ServerName As String              'サーバー名
    Public Shared HbSyohinDigit As Integer           '商品コード桁数
    Public Shared HbTokuiDigit As Integer           '得意先コード桁数
    Public Shared HbShiireDigit As Integer
    Public Shared HbDatabaseName As String          'マスターデータベース名
    Public Shared HbAuthenticationMode As Integer    '認証方法
    ''' <summary>
    ''' These fields hold None (0) until assigned.
    ''' </summary>
    Public Shared SyohinCodeType As CodeType        '商品コード桁数設定
    Public Shared TokuiCodeType As CodeType         '得意先コード運用設定
    Public Shared ShiireCodeType As CodeType        '仕入先コード運用設定
#End Region

End Class
