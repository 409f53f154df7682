' Wraps an automation object, HbObj, that logs in, selects a company data file and derives the SQL
' Server database name for that file. It also wraps begin, commit and rollback. Connect must
' succeed first, because it sets the database name that HbSqlServerConnectionString uses.
' GetHbSettings then reads the SYSKAN, BUNTIT and ADMIT tables through SqlDbAccess and copies
' titles and input-limit labels into the shared SettingsHb object, and GetTitle turns those titles
' into one label per master type. GetBasePath and GetHbExeInfo locate the installed executable and
' store its product version in SettingsHbVer, which GetHbSettings reads to choose between two
' table layouts.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft.Win32
Imports Common

Partial Public Class HbOdds
    Implements IDisposable

    Private MasterTitleDic As New Dictionary(Of CommonValue.MasterType, String)

#Region "  プロパティ"
    ''' <summary>
    ''' Connect clears this on cancel or failure, CheckLoginUser on failure, and Close always. Every
    ''' member that reads HbObj afterwards, including HbSqlServerName and the transaction methods,
    ''' needs a new instance assigned here first.
    ''' </summary>
    Public Property HbObj As HBODDSLib.Application
        Get
            Return _HbObj
        End Get
        Set(ByVal value As HBODDSLib.Application)
            _HbObj = value
        End Set
    End Property

    ''' <summary>
    ''' Path of the selected company data file. Connect hands it to SelectData when interactive or
    ''' loads it from SettingsHb otherwise, and the database name is derived from it.
    ''' </summary>
    Public Property HbDataPath As String
        Get
            Return _HbDataPath
        End Get
        Set(ByVal value As String)
            _HbDataPath = value
        End Set
    End Property

    ''' <summary>
    ''' Stays empty until Connect succeeds. Connect sets it either from the HbPriorityInstanceName
    ''' setting or from HbDataPath.
    ''' </summary>
    Public ReadOnly Property HbSqlServerIncetanceName As String
        Get
            Return _HbSqlServerIncetanceName
        End Get
    End Property
    ''' <summary>
    ''' Reads strServerName from HbObj on every access, so it fails once HbObj has been set to
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property HbSqlServerName As String
        Get
            Return HbObj.strServerName
        End Get
    End Property

    ''' <summary>
    ''' Rebuilt on every read, so it always reflects the current server and the database name from
    ''' the last Connect. Read before Connect, the Initial Catalog part is empty.
    ''' </summary>
    Public ReadOnly Property HbSqlServerConnectionString As String
        Get
            Dim connStr As String
            connStr = ""
            connStr &= "Data Source           =" & HbSqlServerName & ";"
            connStr &= "Initial Catalog         =" & HbSqlServerIncetanceName & ";"
            ' Authenticates with the Windows account of the running process, so no user name or
            ' password goes into the string.
            connStr &= "Integrated Security = TRUE;"
            Return connStr
        End Get
    End Property

    Public WriteOnly Property ProgressBaseForm As System.Windows.Forms.Form
        Set(ByVal value As System.Windows.Forms.Form)
            ' Only a form that is not Nothing turns the flag on. Assigning Nothing later leaves
            ' _ShowProgressBar at whatever value it already had.
            If value IsNot Nothing Then
                _ShowProgressBar = True
            End If
            _ProgressBaseForm = value
        End Set
    End Property


#End Region

#Region "  変数"
    Private _HbObj As HBODDSLib.Application
    Private _HbDataPath As String
    Private _HbSqlServerIncetanceName As String
    'プログレスバー表示フォーム
    Private _ProgressBaseForm As System.Windows.Forms.Form
    Private _ShowProgressBar As Boolean


#End Region
#Region "  Sub New()"
    Sub New()
        ' The object is created at construction, so its login mode and server name can be read
        ' before Connect.
        Me.HbObj = New HBODDSLib.Application
    End Sub

#End Region
#Region "Disposeパターン"

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

#End Region
#Region " 弥生会計　接続処理 "
    ''' <summary>
    ''' Returns 1 once a data file is current and the database name is set, and 0 when the user
    ''' cancels the login dialog or the data selection. Any exception clears HbObj and is rethrown.
    ''' Passing IsInteractive=False skips the selection dialog and uses the saved DataPath instead.
    ''' </summary>
    Public Function Connect(Optional ByVal IsInteractive As Boolean = True) As Integer
        Try
            Dim dispPath As String
            Dim baseName As String

            ' Credentials cached in CommonValue from an earlier login take priority whenever
            ' either of them is non-empty. Only when both are empty is the login setting
            ' consulted, and then only if the object reports authentication mode 1.
            If String.IsNullOrEmpty(CommonValue.HbLoginUserNameTmp) AndAlso String.IsNullOrEmpty(CommonValue.HbLoginUserPasswordTmp) Then
                If HbObj.lAuthenticationMode = 1 Then
                    Select Case SettingsMain.Setting().HbLogin
                        Case SettingsMain.LoginProcess.LastSelectUser
                            ' Tells the object to log in as the current user instead of passing a
                            ' name and password.
                            HbObj.lUseCurrentUserLogin = 1
                        Case SettingsMain.LoginProcess.InputUser
                            Using f As New frmHbLogin
                                f.ShowDialog()
                                If f.DialogResult = DialogResult.OK Then
                                    ' Caching the credentials sends later Connect calls in the
                                    ' same run through the Else branch, so the dialog is not shown
                                    ' again.
                                    CommonValue.HbLoginUserNameTmp = f.UserName
                                    CommonValue.HbLoginUserPasswordTmp = f.Password

                                    HbObj.SetLoginInfo(CommonValue.HbLoginUserNameTmp, CommonValue.HbLoginUserPasswordTmp)
                                ElseIf f.DialogResult = DialogResult.Cancel Then
                                    ' A cancelled login returns before any data file is selected,
                                    ' leaving HbDataPath and the database name unchanged.
                                    Return 0
                                End If
                            End Using
                        Case SettingsMain.LoginProcess.SpecifyUser
                            ' Logs in with the stored user and the decrypted stored password from
                            ' SettingsHbUser, without prompting.
                            HbObj.SetLoginInfo(SettingsHbUser.Setting().HbLoginUser, SettingsHbUser.Setting().HbLoginDecryptPassword)
                    End Select
                End If
            Else
                HbObj.SetLoginInfo(CommonValue.HbLoginUserNameTmp, CommonValue.HbLoginUserPasswordTmp)
            End If
            Dim changeDataInstanceRet As Integer
            changeDataInstanceRet = 0

            ' In interactive mode the user picks a data file through SelectData, which returns 0
            ' on cancel. The non-interactive branch never prompts.
            If IsInteractive Then
                '会社を選択
                changeDataInstanceRet = HbObj.SelectData(HbDataPath)

                'キャンセル
                If changeDataInstanceRet = 0 Then
                    ' HbObj is dropped on cancel. A retry of Connect would then fail at the
                    ' lAuthenticationMode read unless a new HbObj is assigned first.
                    HbObj = Nothing
                    Return 0
                End If
            Else
                HbDataPath = SettingsHb.Setting().DataPath
            End If
            ' Makes the chosen path the object's current data before the database name is derived
            ' from that same path.
            HbObj.SetCurrentData(HbDataPath)
            baseName = HbDataPath
            dispPath = ""
            ' When lDaijinMode is 1, the first character of the path is appended to the database
            ' name, for example the drive letter of a rooted path.
            If HbObj.lDaijinMode = 1 Then
                dispPath = baseName.Chars(0)

            Else
                dispPath = ""
            End If
            ' A non-empty HbPriorityInstanceName setting replaces the derived name entirely.
            If String.IsNullOrEmpty(SettingsHb.Setting().HbPriorityInstanceName) Then
                ' For example, "D:\Data\Shop.ABC" gives file name "Shop" and extension ".ABC",
                ' which becomes "ABC" once the dot is removed. The result is "HBShop_ABC", or
                ' "HBShop_ABCD" when lDaijinMode is 1.
                Me._HbSqlServerIncetanceName = "HB" & Path.GetFileNameWithoutExtension(baseName) & "_" & Path.GetExtension(baseName).Replace(".", "") & dispPath
            Else
                Me._HbSqlServerIncetanceName = SettingsHb.Setting().HbPriorityInstanceName
            End If

            Return 1

        Catch ex As Exception
            HbObj = Nothing

            Throw
        End Try
    End Function


    Public Function CheckLoginUser(ByVal userName As String, ByVal Password As String) As Integer

        Try
            ' Only passes the credentials to the object. An exception here clears HbObj before it
            ' propagates, so a failed check leaves no usable object.
            HbObj.SetLoginInfo(userName, Password)


        Catch ex As Exception
            HbObj = Nothing
            Throw

        End Try

    End Function
#End Region

#Region "  弥生会計　トランザクション処理"
    ''' <summary>
    ''' Begin, commit and rollback each reread UseHbTransaction and call the object only when the
    ''' value is 0; any other value makes all three return True without calling it. Because the
    ''' setting is read on every call, it must stay the same between BeginTrans and the matching
    ''' commit or rollback.
    ''' </summary>
    Public Function BeginTrans() As Boolean
        Try

            If SettingsMain.Setting().UseHbTransaction = 0 Then
                Me.HbObj.BeginTransaction()
            End If

            Return True
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function CommitTrans() As Boolean
        Try
            If SettingsMain.Setting().UseHbTransaction = 0 Then
                Me.HbObj.CommitTransaction()
            End If
            Return True
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function RollbackTrans() As Boolean
        Try
            If SettingsMain.Setting().UseHbTransaction = 0 Then
                Me.HbObj.RollbackTransaction()
            End If
            Return True
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

    Public Function Close() As Boolean
        Try

            ' Drops only this wrapper's reference. Afterwards HbSqlServerName and the transaction
            ' methods need a new HbObj.
            Me.HbObj = Nothing
            Return True
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Requires a prior successful Connect, because every query uses HbSqlServerConnectionString.
    ''' Each table is read on its own SqlDbAccess, which is disposed before the result is used. An
    ''' error reported through myError, or a missing result, is raised as an exception.
    ''' </summary>
    Public Function GetHbSettings() As Boolean
        Try
            Dim settings As SettingsHb = SettingsHb.Setting()
            Dim dt As New DataTable

            '現在のセットバンド区分
            Using sdb As New SqlDbAccess(Me.HbSqlServerConnectionString)
                ' SYSKAN must return at least one row, because row 0 is read below.
                dt = sdb.GetDataTable("SELECT * FROM SYSKAN;", "")

                'エラーの場合処理を抜ける
                If sdb.myError <> "" Then
                    ' SqlDbAccess reports failures through myError instead of throwing, so a
                    ' non-empty message is turned into an exception here.
                    Throw New Exception(sdb.myError)
                End If
            End Using

            ' Checked after the Using block, so a Nothing result without any error message still
            ' stops the method.
            If dt Is Nothing Then
                Throw New Exception("システムデータベースの接続に失敗しました。")
            End If

            settings.DataPath = Me.HbDataPath
            ' DATAEXTEND is read only for version 15 and later. For older versions UseAdvanceUnit
            ' keeps its previous value.
            If SettingsHbVer.Setting().HbVersion >= 15 Then
                ' Nz and ToInt32 are applied before the comparison; only the value 1 gives True.
                settings.UseAdvanceUnit = Convert.ToInt32(CommonUtil.Nz(dt.Rows(0)("DATAEXTEND"))) = 1
            End If


            '汎用項目マスター
            Using sdb As New SqlDbAccess(Me.HbSqlServerConnectionString)
                ' Each row is mapped by its flag value, so the sort order matters only when a flag
                ' repeats: the later row overwrites the earlier title.
                dt = sdb.GetDataTable("SELECT * FROM BUNTIT ORDER BY BUNTITFLG;", "")

                'エラーの場合処理を抜ける
                If sdb.myError <> "" Then
                    Throw New Exception(sdb.myError)
                End If
            End Using

            If dt Is Nothing Then
                Throw New Exception("項目タイトルを取得時にエラーが発生しました。")
            End If

            Dim itemTitle As String
            Dim bunTitFlag As Integer

            itemTitle = ""
            bunTitFlag = 0

            For Each row As DataRow In dt.Rows

                ' RTrim removes trailing padding from the stored title before it is saved.
                itemTitle = RTrim(Convert.ToString(row("TIT")))

                ' From version 15 the flags run 1–24, with five slots each for the customer,
                ' supplier, product and department groups. Older versions use 1–12, with two slots
                ' each. For example, flag 6 sets ShiireBun1Nm from version 15 on but SyohinBun2Nm
                ' before it. Unmatched flags are ignored.
                If SettingsHbVer.Setting().HbVersion >= 15 Then
                    bunTitFlag = Convert.ToInt32(row("BUNTITFLG"))
                    Select Case bunTitFlag
                        Case 1
                            settings.TokuiBun1Nm = itemTitle
                        Case 2
                            settings.TokuiBun2Nm = itemTitle
                        Case 3
                            settings.TokuiBun3Nm = itemTitle
                        Case 4
                            settings.TokuiBun4Nm = itemTitle
                        Case 5
                            settings.TokuiBun5Nm = itemTitle
                        Case 6
                            settings.ShiireBun1Nm = itemTitle
                        Case 7
                            settings.ShiireBun2Nm = itemTitle
                        Case 8
                            settings.ShiireBun3Nm = itemTitle
                        Case 9
                            settings.ShiireBun4Nm = itemTitle
                        Case 10
                            settings.ShiireBun5Nm = itemTitle
                        Case 11
                            settings.SyohinBun1Nm = itemTitle
                        Case 12
                            settings.SyohinBun2Nm = itemTitle
                        Case 13
                            settings.SyohinBun3Nm = itemTitle
                        Case 14
                            settings.SyohinBun4Nm = itemTitle
                        Case 15
                            settings.SyohinBun5Nm = itemTitle
                        Case 16
                            settings.Bumon1Nm = itemTitle
                        Case 17
                            settings.Bumon2Nm = itemTitle
                        Case 18
                            settings.Bumon3Nm = itemTitle
                        Case 19
                            settings.Bumon4Nm = itemTitle
                        Case 20
                            settings.Bumon5Nm = itemTitle
                        Case 21
                            settings.TantoNm = itemTitle
                        Case 22
                            settings.TantoBun1Nm = itemTitle
                        Case 23
                            settings.NounyuNm = itemTitle
                        Case 24
                            settings.SoukoNm = itemTitle
                    End Select

                Else
                    ' In the older layout only slots 1 and 2 of each group are written, so slots 3
                    ' to 5 keep whatever SettingsHb already held.
                    bunTitFlag = Convert.ToInt32(row("BUNTITFLG"))
                    Select Case bunTitFlag
                        Case 1
                            settings.TokuiBun1Nm = itemTitle
                        Case 2
                            settings.TokuiBun2Nm = itemTitle
                        Case 3
                            settings.ShiireBun1Nm = itemTitle
                        Case 4
                            settings.ShiireBun2Nm = itemTitle
                        Case 5
                            settings.SyohinBun1Nm = itemTitle
                        Case 6
                            settings.SyohinBun2Nm = itemTitle
                        Case 7
                            settings.Bumon1Nm = itemTitle
                        Case 8
                            settings.Bumon2Nm = itemTitle
                        Case 9
                            settings.TantoNm = itemTitle
                        Case 10
                            settings.TantoBun1Nm = itemTitle
                        Case 11
                            settings.NounyuNm = itemTitle
                        Case 12
                            settings.SoukoNm = itemTitle
                    End Select
                End If

            Next

            '入力制限項目設定
            Dim limitKomoku As DataTable

            Using sdb As New SqlDbAccess(Me.HbSqlServerConnectionString)
                ' Rows are looked up below by their ID and ADMIT pair, and only the TITLE column
                ' of the first match is used.
                limitKomoku = sdb.GetDataTable("SELECT * FROM ADMIT ORDER BY ID, ADMIT;", "")

                'エラーの場合処理を抜ける
                If sdb.myError <> "" Then
                    Throw New Exception(sdb.myError)
                End If
            End Using

            '売上伝票の伝票区分によるクレジット会社設定のチェック
            settings.UridenHakosu = RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=123"), "TITLE"))
            ' ID 11 rows supply the sales-slip quantity and numeric labels. A missing row yields
            ' an empty string rather than an error.
            settings.UridenIrisuu = RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=122"), "TITLE"))
            settings.UridenSuryo = RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=124"), "TITLE"))
            settings.UridenSuuti1 = RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=108"), "TITLE"))
            settings.UridenSuuti2 = RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=109"), "TITLE"))
            settings.UridenSuuti3 = RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=110"), "TITLE"))
            settings.UridenSuuti4 = RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=111"), "TITLE"))
            settings.UridenSuuti5 = RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=112"), "TITLE"))
            settings.UridenSuuti6 = RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=113"), "TITLE"))

            ' The three lists are filled anew on every connect (saved settings already hold them).
            settings.HbUridenCredit.Clear()
            settings.HbSyoLimitKomoku.Clear()
            settings.HbTokuiLimitKomoku.Clear()
            ' A fixed entry keyed 送らない ('do not send'), with an empty label, is added ahead of the
            ' two ADMIT-derived summary fields.
            settings.HbUridenCredit.Add("送らない", "")
            settings.HbUridenCredit.Add("摘要", RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=27"), "TITLE")))
            settings.HbUridenCredit.Add("予備摘要", RTrim(RecordValue(limitKomoku.Select("ID=11 AND ADMIT=30"), "TITLE")))
            '売上伝票入力制限項目
            '商品
            settings.HbSyoLimitKomoku.Add("商品コード", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=1"), "TITLE")))
            ' ID 3 rows are the product items. Their ADMIT numbers are not contiguous: product
            ' category 3 is ADMIT 66, while categories 1 and 2 are 9 and 10.
            settings.HbSyoLimitKomoku.Add("商品名１", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=2"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("商品名２", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=3"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("商品名３", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=4"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("商品名４", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=5"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("商品名５", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=6"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("検索用コード", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=7"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("摘要", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=8"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("商品分類１コード", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=9"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("商品分類２コード", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=10"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("商品分類３コード", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=66"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("予備数値", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=13"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("予備摘要", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=14"), "TITLE")))

            settings.HbSyoLimitKomoku.Add("標準単価", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=28"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("原価", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=29"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("売価１", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=30"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("売価２", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=31"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("売価３", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=32"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("売価４", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=33"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("売価５", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=34"), "TITLE")))
            settings.HbSyoLimitKomoku.Add("在庫管理", RTrim(RecordValue(limitKomoku.Select("ID=3 AND ADMIT=42"), "TITLE")))
            '得意先
            settings.HbTokuiLimitKomoku.Add("得意先コード", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=1"), "TITLE")))
            ' ID 1 rows are the customer items. Customer category 3 is ADMIT 50, far from
            ' categories 1 and 2 at 14 and 15.
            settings.HbTokuiLimitKomoku.Add("得意先名１", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=2"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("得意先名２", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=3"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("検索用コード", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=4"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("住所１", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=7"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("住所２", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=8"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("電話番号", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=9"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("FAX番号", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=10"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("得意先分類１", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=14"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("得意先分類２", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=15"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("得意先分類３", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=50"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("予備数値", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=44"), "TITLE")))
            settings.HbTokuiLimitKomoku.Add("予備摘要", RTrim(RecordValue(limitKomoku.Select("ID=1 AND ADMIT=45"), "TITLE")))

            ' Clears only the local variable. The object returned by SettingsHb.Setting() keeps
            ' every value written above.
            settings = Nothing

            Return True

        Catch ex As Exception
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Builds a new dictionary on each call. Five entries use fixed labels and the rest copy the
    ''' group titles stored by GetHbSettings, so calling this before GetHbSettings returns whatever
    ''' SettingsHb already held. Dictionary.Add throws on a repeated key, so each MasterType may
    ''' appear only once here.
    ''' </summary>
    Public Function GetTitle() As Dictionary(Of CommonValue.MasterType, String)

        Dim ret As New Dictionary(Of CommonValue.MasterType, String)
        Dim settings As SettingsHb = SettingsHb.Setting()

        ret.Add(CommonValue.MasterType.Syohin, "商品")
        ret.Add(CommonValue.MasterType.Tokui, "得意先")
        ret.Add(CommonValue.MasterType.Shiire, "仕入先")
        ret.Add(CommonValue.MasterType.SyohinBun1, settings.SyohinBun1Nm)
        ret.Add(CommonValue.MasterType.SyohinBun2, settings.SyohinBun2Nm)
        ret.Add(CommonValue.MasterType.SyohinBun3, settings.SyohinBun3Nm)
        ret.Add(CommonValue.MasterType.SyohinBun4, settings.SyohinBun4Nm)
        ret.Add(CommonValue.MasterType.SyohinBun5, settings.SyohinBun5Nm)
        ret.Add(CommonValue.MasterType.TokuiBun1, settings.TokuiBun1Nm)
        ret.Add(CommonValue.MasterType.TokuiBun2, settings.TokuiBun2Nm)
        ret.Add(CommonValue.MasterType.TokuiBun3, settings.TokuiBun3Nm)
        ret.Add(CommonValue.MasterType.TokuiBun4, settings.TokuiBun4Nm)
        ret.Add(CommonValue.MasterType.TokuiBun5, settings.TokuiBun5Nm)
        ret.Add(CommonValue.MasterType.ShiireBun1, settings.ShiireBun1Nm)
        ret.Add(CommonValue.MasterType.ShiireBun2, settings.ShiireBun2Nm)
        ret.Add(CommonValue.MasterType.ShiireBun3, settings.ShiireBun3Nm)
        ret.Add(CommonValue.MasterType.ShiireBun4, settings.ShiireBun4Nm)
        ret.Add(CommonValue.MasterType.ShiireBun5, settings.ShiireBun5Nm)
        ret.Add(CommonValue.MasterType.Bumon1, settings.Bumon1Nm)
        ret.Add(CommonValue.MasterType.Bumon2, settings.Bumon2Nm)
        ret.Add(CommonValue.MasterType.Bumon3, settings.Bumon3Nm)
        ret.Add(CommonValue.MasterType.Bumon4, settings.Bumon4Nm)
        ret.Add(CommonValue.MasterType.Bumon5, settings.Bumon5Nm)
        ret.Add(CommonValue.MasterType.Tanto, settings.TantoNm)
        ret.Add(CommonValue.MasterType.TantoBun1, settings.TantoBun1Nm)
        ret.Add(CommonValue.MasterType.Nonyu, settings.NounyuNm)
        ret.Add(CommonValue.MasterType.Souko, settings.SoukoNm)
        ret.Add(CommonValue.MasterType.Zaiko, "現在庫")
        ret.Add(CommonValue.MasterType.TankRireki, "単価履歴")

        settings = Nothing

        Return ret
    End Function

#Region "  Private Function RecordValue(ByVal row As DataRow(), ByVal columnName As String) As String"

    ''' <summary>
    ''' Takes the result of DataTable.Select. With no match it returns an empty string; otherwise it
    ''' returns the named column of the first row through ToString, which also turns a DBNull into
    ''' an empty string.
    ''' </summary>
    Private Function RecordValue(ByVal row As DataRow(), ByVal columnName As String) As String
        If row.Length > 0 Then
            Return row(0)(columnName).ToString
        Else
            Return ""
        End If
    End Function

#End Region
    ''' <summary>
    ''' Returns the expected executable path built from ServerLongPath under the given version key.
    ''' If the value is absent, the result is just "\BIN\HSERP.EXE", and without the key it is
    ''' Nothing. Any exception gives an empty string instead of propagating.
    ''' </summary>
    Public Function GetBasePath(ByVal version As String) As String
        Try
            Dim baseName As String
            Dim regName As String = "Software\OHKEN\" & version & "\"
            ' The key is opened read-only under HKEY_CURRENT_USER, so the path found is the one
            ' registered for the current user.
            Dim key As RegistryKey = Registry.CurrentUser.OpenSubKey(regName, False)
            baseName = Nothing
            If key IsNot Nothing Then
                baseName = key.GetValue("ServerLongPath", "").ToString() & "\BIN\HSERP.EXE"
                ' The key is closed only on the path where it was opened; when it is Nothing,
                ' there is nothing to close.
                key.Close()
            End If
            Return baseName


        Catch ex As Exception


            Return ""
        End Try
    End Function

    ''' <summary>
    ''' When the file is missing, this sets HbVersion to 0 and returns False, which sends
    ''' GetHbSettings down its pre-15 branches. Otherwise it records the version and returns True.
    ''' Other exceptions propagate.
    ''' </summary>
    Public Function GetHbExeInfo(ByVal filePath As String) As Boolean
        Try
            If File.Exists(filePath) Then

                Dim f As FileVersionInfo

                f = FileVersionInfo.GetVersionInfo(filePath)

                Console.WriteLine("FileVersion:{0}", f.FileVersion)

                ' HbVersion joins the product major part with the first digit of the minor part.
                ' For example, major 16 and minor 20 give the text "162", which then goes through
                ' NumConv and Convert.ToInt32.
                SettingsHbVer.Setting().HbVersion = Convert.ToInt32(CommonUtil.NumConv(f.ProductMajorPart.ToString & CommonUtil.Left(f.ProductMinorPart.ToString, 1)))

                ' The console lines are diagnostic output only and change no state.
                Console.WriteLine("FileMajorPart:{0}", f.FileMajorPart)
                Console.WriteLine("FileMinorPart:{0}", f.FileMinorPart)
                Console.WriteLine("FilePrivatePart:{0}", f.FilePrivatePart)
                Console.WriteLine("FileBuildPart:{0}", f.FileBuildPart)
                Console.WriteLine("PrivateBuild:{0}", f.PrivateBuild)
                Console.WriteLine("SpecialBuild:{0}", f.SpecialBuild)
                Console.WriteLine("FileDescription:{0}", f.FileDescription)
                Console.WriteLine("LegalCopyright:{0}", f.LegalCopyright)
                Console.WriteLine("CompanyName:{0}", f.CompanyName)
                Console.WriteLine("Comments:{0}", f.Comments)
                Console.WriteLine("InternalName:{0}", f.InternalName)
                Console.WriteLine("Language:{0}", f.Language)
                Console.WriteLine("LegalTrademarks:{0}", f.LegalTrademarks)
                Console.WriteLine("OriginalFilename:{0}", f.OriginalFilename)
                Console.WriteLine("ProductName:{0}", f.ProductName)
                Console.WriteLine("ProductVersion:{0}", f.ProductVersion)
                Console.WriteLine("ProductMajorPart:{0}", f.ProductMajorPart)
                Console.WriteLine("ProductMinorPart:{0}", f.ProductMinorPart)
                Console.WriteLine("ProductPrivatePart:{0}", f.ProductPrivatePart)
                Console.WriteLine("ProductBuildPart:{0}", f.ProductBuildPart)

            Else
                SettingsHbVer.Setting().HbVersion = 0
                Return False
            End If

            Return True

        Catch ex As Exception
            Throw
        End Try

    End Function


End Class
