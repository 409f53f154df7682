' Holds the application's settings as one serializable object: a single shared instance is handed
' out by Setting, replaced by Load and written by Save through the inherited LoadSettings and
' SaveSettings. Defaults come from field initializers, which run in declaration order before the
' constructor body, and from the constructor, which fills the nested structures. Folder paths are
' built from the user's application-data folder plus the product name, and some paths are derived
' from paths declared above them. Nested structures group file names, transfer flags and
' per-master digit settings.
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.VisualBasic

<Serializable()> _
Public Class SettingsMain
    Inherits SettingsBase(Of SettingsMain)

#Region "Singleton"
    ''' <summary>
    ''' The shared instance is created lazily by Setting or replaced by Load. It is marked so that
    ''' it is kept out of the serialized data.
    ''' </summary>
    <NonSerialized()> _
    Private Shared instance As SettingsMain = Nothing

    ''' <summary>
    ''' On the first call before any Load, this returns a new object holding only the defaults
    ''' below. Later calls return that same object until Load replaces it.
    ''' </summary>
    Public Shared Function Setting() As SettingsMain
        If instance Is Nothing Then
            instance = New SettingsMain
        End If
        Return instance
    End Function

    ''' <summary>
    ''' Load replaces the shared instance with the object LoadSettings returns. Any object obtained
    ''' earlier from Setting keeps its old values, so callers should fetch Setting again after
    ''' loading.
    ''' </summary>
    Public Shared Sub Load()
        instance = LoadSettings()
    End Sub

    ''' <summary>
    ''' Save writes whichever object is currently shared, so Setting or Load must have run first for
    ''' there to be an object to save.
    ''' </summary>
    Public Shared Sub Save()
        SaveSettings(instance)
    End Sub
#End Region

#Region "Enum"
    ''' <summary>
    ''' Chooses the source to read from; UriageGet and MasterGet both default to Database.
    ''' </summary>
    Public Enum DataType
        Database
        Text
    End Enum

    ''' <summary>
    ''' Login mode for HbLogin, which defaults to LastSelectUser.
    ''' </summary>
    Public Enum LoginProcess
        LastSelectUser
        InputUser
        SpecifyUser
    End Enum

    ''' <summary>
    ''' Barcode format held by BarcodeType, which defaults to Code39.
    ''' </summary>
    Public Enum Barcode
        Code39
        Code128
        NW7
        JAN
        QRCode
    End Enum

    ''' <summary>
    ''' AppType defaults to the first member, DefalutType.
    ''' </summary>
    Public Enum ApplicationType
        DefalutType
        Ixnefen
        Midetor
        Alretia
        Obterex
    End Enum
#End Region

    Public AppName As String = "販売事務次官"
    Public InputManagerCode As Integer = 0
    ''' <summary>
    ''' RecycleOption is the option type the FileSystem delete methods take; the default sends files
    ''' to the Recycle Bin rather than deleting them outright.
    ''' </summary>
    Public SendToRecycle As RecycleOption = RecycleOption.SendToRecycleBin

    '登録処理
    Public DataDelDate As Integer = 5
    ''' <summary>
    ''' Many switches here are Integers defaulting to 0 rather than Booleans. What each non-zero
    ''' value means is decided by the code that reads it.
    ''' </summary>
    Public IsStartUpSelectHbData As Integer = 0
    Public AppType As ApplicationType = ApplicationType.DefalutType
    Public RegiSysDate As Integer = 0
    Public RegiActualDate As Integer = 0
    Public RegiKana As Integer = 0
    Public UseTanka As Integer = 0
    Public ZeroTanka As Integer = 0
    Public ReplaceSyoCode As Integer = 0
    Public ReplaceTokuiCode As Integer = 0
    Public ReplaceShiireCode As Integer = 0
    Public SoukoDataAdd As Integer = 0
    Public ZaikoSouko As Integer = 0
    Public SendSuryo As Integer = 0
    Public SendRegiTokui As String = ""
    Public BumonDataAdd As Integer = 0
    Public SendRegiBumon As String = ""
    Public SuryoMultiply As Integer = 0
    Public UriageGet As DataType = DataType.Database
    Public MasterGet As DataType = DataType.Database
    Public HasuSyoriKbn As Integer = 0
    Public RegiReceiptNo As Integer = 0
    Public CreateNyukinData As Integer = 0
    Public SendRegiNo As Integer = 0
    Public UnRegistItemTankDecimalDigit As Integer = 0

    '共通設定
    Public BarcodeType As Barcode = Barcode.Code39 'バーコード形式
    Public LabelAutoSizing As Integer = 0
    Public SendCredit As Integer = 0
    Public CreditNm As String = "クレジット" 'カード表示名称
    Public SyohinKenNm As String = "商品券" '商品券表示名称
    Public CouponNm As String = "クーポン券" 'クーポン表示名称
    Public EMoneyNm As String = "電子マネー" '電子マネー表示名称

    ''' <summary>
    ''' Starts as an empty structure; the constructor fills in its CSV file names.
    ''' </summary>
    Public SendRegiMaster As SendRegiMst

    Public HbLogin As LoginProcess = LoginProcess.LastSelectUser
    Public UseHbTransaction As Integer = 0

    ''商品マスタ
    Public GetSyoMstCheck As Boolean 'カスタム指定取得設定
    ''' <summary>
    ''' One As clause applies to every name in the list, so all three are Integers defaulting to 0.
    ''' </summary>
    Public GetSyoLimitType1, GetSyoLimitType2, GetSyoLimitType3 As Integer
    Public GetSyoRegexLimitType1 As Integer
    Public GetSyoLimitIndex As Integer
    Public GetSyoRegexLimitIndex As Integer
    ''' <summary>
    ''' These strings have no initializer, so they stay Nothing until they are set or loaded.
    ''' </summary>
    Public GetSyoLimitValue As String
    Public GetSyoCodeValue As String
    Public GetSyoRegexLimitValue As String

    '得意先マスタ
    Public GetTokuiMstCheck As Boolean 'カスタム指定取得設定
    ''' <summary>
    ''' As with the product fields, all three names are Integers.
    ''' </summary>
    Public GetTokuiLimitType1, GetTokuiLimitType2, GetTokuiLimitType3 As Integer
    Public GetTokuiRegexLimitType1 As Integer
    Public GetTokuiLimitIndex As Integer
    Public GetTokuiRegexLimitIndex As Integer
    Public GetTokuiLimitValue As String
    Public GetTokuiCodeValue As String
    Public GetTokuiRegexLimitValue As String

    ''' <summary>
    ''' The constructor assigns both structures after the field initializers have run.
    ''' </summary>
    Public Digit As MasterDigit
    Public DigitMethod As MasterDigitMethod

    '取得設定
    Public CanGetSyoMst As Boolean = True
    Public CanGetSyoBun1Mst As Boolean = True
    Public CanGetSyoBun2Mst As Boolean = False
    Public CanGetSyoBun3Mst As Boolean = False
    Public CanGetSyoBun4Mst As Boolean = False
    Public CanGetSyoBun5Mst As Boolean = False
    Public CanGetTokuiMst As Boolean = True
    Public CanGetTokuiBun1Mst As Boolean = True
    Public CanGetTokuiBun2Mst As Boolean = False
    Public CanGetTokuiBun3Mst As Boolean = False
    Public CanGetTokuiBun4Mst As Boolean = False
    Public CanGetTokuiBun5Mst As Boolean = False
    Public CanGetShiireMst As Boolean = True
    Public CanGetShiireBun1Mst As Boolean = False
    Public CanGetShiireBun2Mst As Boolean = False
    Public CanGetShiireBun3Mst As Boolean = False
    Public CanGetShiireBun4Mst As Boolean = False
    Public CanGetShiireBun5Mst As Boolean = False
    Public CanGetBumon1Mst As Boolean = False
    Public CanGetBumon2Mst As Boolean = False
    Public CanGetBumon3Mst As Boolean = False
    Public CanGetBumon4Mst As Boolean = False
    Public CanGetBumon5Mst As Boolean = False
    Public CanGetSoukoMst As Boolean = True
    Public CanGetTantoMst As Boolean = True
    Public CanGetTantoBun1Mst As Boolean = False
    Public CanGetTankaRirekiMst As Boolean = False
    Public CanGetZaikoMst As Boolean = False
    Public CanGetNounyusakiMst As Boolean = False
    Public CodeGetNumeric As Boolean = False

    ''商品マスタ
    Public ShowMstSyoUseCode As Boolean = True
    Public ShowMstSyoCode As Boolean = True
    Public ShowMstSyoKensakuCode As Boolean = True
    Public ShowMstSyoBun1 As Boolean = True
    Public ShowMstSyoBun2 As Boolean = False
    Public ShowMstSyoName1 As Boolean = True
    Public ShowMstSyoName2 As Boolean = True
    Public ShowMstSyoName3 As Boolean = False
    Public ShowMstSyoName4 As Boolean = False
    Public ShowMstSyoName5 As Boolean = False
    Public ShowMstSyoUseTanka As Boolean = True
    Public ShowMstSyoTanka As Boolean = True
    Public ShowMstSyoBaika1 As Boolean = False
    Public ShowMstSyoBaika2 As Boolean = False
    Public ShowMstSyoBaika3 As Boolean = False
    Public ShowMstSyoBaika4 As Boolean = False
    Public ShowMstSyoBaika5 As Boolean = False
    Public ShowMstSyoGenka As Boolean = False
    Public ShowMstSyoJisseki As Boolean = False
    Public ShowMstSyoZei As Boolean = False
    Public ShowMstSyoTani As Boolean = False
    Public ShowMstSyoIrisu As Boolean = False
    Public ShowMstSyoHasu As Boolean = False
    Public ShowMstSyoEditDate As Boolean = True

    '印刷関連
    Public PrtDialog As Boolean = True
    ''' <summary>
    ''' An empty printer name is the default until the user picks a printer.
    ''' </summary>
    Public LabelPrinterName As String = ""
    Public ReportPrinterName As String = ""
    Public SearchTitle As Integer = 0

    ''商品リスト
    Public ShowListSyoUseCode As Boolean = True
    Public ShowListSyoCode As Boolean = False
    Public ShowListSyoKensaku As Boolean = True
    Public ShowListSyoName1 As Boolean = True
    Public ShowListSyoName2 As Boolean = True
    Public ShowListSyoName3 As Boolean = False
    Public ShowListSyoName4 As Boolean = False
    Public ShowListSyoName5 As Boolean = False
    Public ShowListSyoShiire As Boolean = False
    Public ShowListSyoUseTanka As Boolean = False
    Public ShowListSyoEditDate As Boolean = False

    Public HtPortNo As Integer = 3
    Public HandyBackUpDate As Integer = 10
    ''取込ファイル設定
    Public HtRecvFiles As HtRecv

    ''送信マスタ設定
    Public HtSendMaster As HtMaster

    ''' <summary>
    ''' With no initializer this is 0, as is HtInputTankaZero.
    ''' </summary>
    Public HtAfterData As Integer
    Public HtUriDenSyu As Integer = 51
    Public HtShiDenSyu As Integer = 11
    Public HtInputTankaZero As Integer

    ''' <summary>
    ''' The result ends in a separator, for example &lt;AppData&gt;\IMP\&lt;ProductName&gt;\.
    ''' Application.ProductName is taken from the assembly's product attribute. The later folder
    ''' fields depend on this field being declared above them.
    ''' </summary>
    Private applicationDataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) &
        "\IMP\" & Application.ProductName & "\"
    ''' <summary>
    ''' The connection strings have no default and remain Nothing until assigned.
    ''' </summary>
    Public strConnectMaster As String
    Public strConnectData As String
    Public strConnectLink As String
    Public strConnectLog As String
    Public strConnectTmp As String
    Public strConnectZip As String
    Public strConnectPos As String

    ''' <summary>
    ''' This is the directory of the executing assembly, with a separator appended.
    ''' </summary>
    Public AppPath As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly.Location) & "\"
    Public DBFolder As String = applicationDataFolder & "Data\"
    Public BkFolder As String = applicationDataFolder & "Bk\"
    ''' <summary>
    ''' GetTempPath already ends in a separator, so this yields &lt;temp&gt;\IMP\.
    ''' </summary>
    Public TempFolder As String = System.IO.Path.GetTempPath & "IMP\"
    Public OutPutFolder As String = applicationDataFolder & "Output\"
    ''' <summary>
    ''' Unlike the other folders, this path has no trailing separator. A file name therefore needs a
    ''' separator or Path.Combine before it can be appended.
    ''' </summary>
    Public SettingsFolder As String = applicationDataFolder & "Settings"

    Public HtSendFolder As String = applicationDataFolder & "HT\HTSend\"             'ハンディ変換済みデータ 
    Public HtRecvFolder As String = applicationDataFolder & "HT\HTRecv\"             'ハンディから送られて来たデータ
    ''' <summary>
    ''' This relies on HtRecvFolder being initialized first, giving
    ''' &lt;AppData&gt;\IMP\&lt;ProductName&gt;\HT\HTRecv\BK\.
    ''' </summary>
    Public HtBkFolder As String = HtRecvFolder & "BK\"
    ''' <summary>
    ''' This is a fixed network path, not a folder under the application-data folder.
    ''' </summary>
    Public PosDbFolder As String = "\\POS001\@Reji\Database\"
    Public PosDataOutPutFolder As String = applicationDataFolder & "PosData\"
    Public PosCsvMasterFolder As String = applicationDataFolder & "PosCsv\"
    ''' <summary>
    ''' This nests under BkFolder, giving ...\Bk\PosData\.
    ''' </summary>
    Public PosDataBkFolder As String = BkFolder & "PosData\"

    Public ItakuNouhinSyoTitle As String = "委託納品書"
    Public Tanka0ItemEdit As Integer = 0
    Public SendHbTankCategory As Integer = 1

    Public ItakuHeaderMemo1 As String = ""
    Public ItakuHeaderMemo2 As String = ""
    Public ItakuFooterMemo1 As String = ""

    ''' <summary>
    ''' The constructor runs after all field initializers and sets the structure-valued defaults.
    ''' </summary>
    Public Sub New()
        Dim htMst As HtMaster
        Dim htRcv As HtRecv
        Dim digitValue As MasterDigit
        ' Only the product master gets a non-zero digit count (13). The other masters get 0
        ' digits, and their DigitMethod values below are -1.
        digitValue = New MasterDigit
        digitValue.Syohin = 13
        digitValue.Tokui = 0
        digitValue.Shiire = 0
        digitValue.Tanto = 0
        digitValue.Souko = 0
        Digit = digitValue
        Dim methodValue As MasterDigitMethod
        methodValue = New MasterDigitMethod
        methodValue.Syohin = 0
        methodValue.Tokui = -1
        methodValue.Shiire = -1
        methodValue.Tanto = -1
        methodValue.Souko = -1
        DigitMethod = methodValue
        ' A structure declared with Dim is already zero-initialized, so its fields can be assigned
        ' without New.
        Dim regiMst As SendRegiMst
        regiMst.Syohin = "SyohinMst.csv"
        regiMst.Bunrui = "BumonMst.csv"
        regiMst.Tokui = "TokuiMst.csv"
        regiMst.TokuiBunrui = "TokuiBunMst.csv"
        regiMst.Shiire = "ShiireMst.csv"
        regiMst.Tanto = "TantoMst.csv"
        regiMst.TokuiTank = "TokuiTankMst.csv"
        regiMst.GenZaiko = "GenZaikoMst.csv"
        SendRegiMaster = regiMst
        ' Every handheld master is enabled by default, and each one is paired with its own text
        ' file name.
        htMst = New HtMaster
        htMst.Syohin = True
        htMst.Shiire = True
        htMst.Tokui = True
        htMst.Souko = True
        htMst.Tanto = True
        htMst.SyohinNm = "syohin.txt"
        htMst.ShiireNm = "shiire.txt"
        htMst.TokuiNm = "tokui.txt"
        htMst.SoukoNm = "souko.txt"
        htMst.TantoNm = "tanto.txt"
        HtSendMaster = htMst
        ' These five log file names are the only ones that HtRecv.Contains and List consider.
        htRcv = New HtRecv
        htRcv.Uri = "uriagelog.txt"
        htRcv.Shi = "shiirelog.txt"
        htRcv.Furi = "furikaelog.txt"
        htRcv.Tana = "tanalog.txt"
        htRcv.Itaku = "itakulog.txt"
        HtRecvFiles = htRcv
    End Sub

#Region "Struct"
    ''' <summary>
    ''' Holds the digit count for each master; the constructor supplies the defaults.
    ''' </summary>
    Public Structure MasterDigit
        Public Syohin As Integer
        Public Tokui As Integer
        Public Shiire As Integer
        Public Souko As Integer
        Public Tanto As Integer
    End Structure

    Public Structure MasterDigitMethod
        Public Syohin As Integer
        Public Tokui As Integer
        Public Shiire As Integer
        Public Souko As Integer
        Public Tanto As Integer
    End Structure

    Public Structure SendRegiMst
        Public Syohin As String
        Public Bunrui As String
        Public Tokui As String
        Public TokuiBunrui As String
        Public Shiire As String
        Public Tanto As String
        Public TokuiTank As String
        Public GenZaiko As String
    End Structure

    Public Structure HtRecv
        Public Uri As String
        Public Shi As String
        Public Furi As String
        Public Tana As String
        Public Itaku As String

        ''' <summary>
        ''' The shared String.Equals does an exact, case-sensitive comparison. For example,
        ''' "URIAGELOG.TXT" does not match "uriagelog.txt". A Nothing filename matches only a field
        ''' that is also Nothing.
        ''' </summary>
        Public Function Contains(ByVal filename As String) As Boolean
            Return String.Equals(Uri, filename) OrElse
                String.Equals(Shi, filename) OrElse
                String.Equals(Furi, filename) OrElse
                String.Equals(Tana, filename) OrElse
                String.Equals(Itaku, filename)
        End Function
        ''' <summary>
        ''' Returns a new list in the fixed order Uri, Shi, Furi, Tana, Itaku. Unset names appear as
        ''' Nothing entries, and changing the list does not change the structure.
        ''' </summary>
        Public Function List() As List(Of String)
            Dim re As New List(Of String)
            re.AddRange({Uri, Shi, Furi, Tana, Itaku})
            Return re
        End Function
    End Structure

    ''' <summary>
    ''' Each Boolean flag pairs with the file name field of the same master, for example Syohin with
    ''' SyohinNm.
    ''' </summary>
    Public Structure HtMaster
        Public Syohin As Boolean
        Public Shiire As Boolean
        Public Tokui As Boolean
        Public Souko As Boolean
        Public Tanto As Boolean
        Public SyohinNm As String
        Public ShiireNm As String
        Public TokuiNm As String
        Public SoukoNm As String
        Public TantoNm As String
    End Structure
#End Region

End Class
