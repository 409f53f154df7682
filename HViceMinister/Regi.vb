' Moves sales data from a POS register into the link database at
' SettingsMain.Setting.strConnectLink, and sends master records from that database back to the
' register. On the import side, the closing list comes either from the POS system database or from
' pairs of Uri/UriMei text files, and GetUriageDataFromDb or GetUriageDataFromText then reads one
' closing. That closing is handed to RegiDataImport, which writes headers and lines in a single
' transaction. On the export side, each SendRegi*ToDb method upserts one master into the POS
' master database behind a cancelable progress window. Each SendRegi*ToText method writes the same
' master as a CSV file under PosCsvPath. Across the class, JetDbAccess.GetDataTable returning
' Nothing and Execute returning a negative number are treated as failure.
Imports Common
Imports System.Data.OleDb

Public Class Regi
    Implements IDisposable

#Region "クラス変数 - 汎用"
    '汎用
    Private _ProgressBaseForm As System.Windows.Forms.Form
    ''' <summary>
    ''' Set only by the ProgressBaseForm setter and never cleared; every SendRegi*ToDb method
    ''' creates its frmProgress either way, but calls Show only when this is True.
    ''' </summary>
    Private _ShowProgressBar As Boolean
#End Region

#Region "クラス変数 - レジ"
    'POS機種選択
    Private _PosName As String
    'IPアドレス
    Private _PosAddress As System.Net.IPAddress
    'データパス (PC売上 & PCマスタ)
    Private _PosDataPath As String
    'データベースパス (PC売上 & PCマスター)
    Private _PosDataBasePath As String
    'CSVパス
    Private _PosCsvPath As String
#End Region

#Region "汎用 - プロパティ"
    '進行状況ウィンドウのMDI親を指定
    Public WriteOnly Property ProgressBaseForm() As System.Windows.Forms.Form
        Set(ByVal value As System.Windows.Forms.Form)
            'MDI親がセットされた場合、進行状況を表示する
            If value IsNot Nothing Then
                ' Assigning Nothing later does not reset the flag, while _ProgressBaseForm becomes
                ' Nothing, so later progress windows are still shown but are constructed with
                ' Nothing as the base form.
                _ShowProgressBar = True
            End If
            _ProgressBaseForm = value
        End Set
    End Property

#End Region

#Region "レジ - プロパティ"
    Public Property PosName() As String
        Get
            Return _PosName
        End Get
        Set(ByVal value As String)
            _PosName = value
        End Set
    End Property

    Public Property PosAddress() As System.Net.IPAddress
        Get
            Return _PosAddress
        End Get
        Set(ByVal value As System.Net.IPAddress)
            _PosAddress = value
        End Set
    End Property

    ''' <summary>
    ''' The setter throws when the folder does not exist at assignment time and leaves the previous
    ''' value in place; an accepted value is stored exactly as given, with no separator added or
    ''' checked.
    ''' </summary>
    Public Property PosDataPath() As String
        Get
            Return _PosDataPath
        End Get
        Set(ByVal value As String)
            If IO.Directory.Exists(value) Then
                _PosDataPath = value
            Else
                Throw New System.Exception("指定されたPOSデータフォルダが見つかりません。")
            End If
        End Set
    End Property

    ''' <summary>
    ''' GetUriageDataFromDb joins this value directly with the file name PcUri.dat inside its SQL,
    ''' so it has to end with a path separator for the joined path to name the file; the setter
    ''' checks only that the folder exists.
    ''' </summary>
    Public Property PosDataBasePath() As String
        Get
            Return _PosDataBasePath
        End Get
        Set(ByVal value As String)
            If IO.Directory.Exists(value) Then
                _PosDataBasePath = value
            Else
                Throw New System.Exception("指定されたPOSデータベースフォルダが見つかりません。")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Each SendRegi*ToText method appends a file name from SettingsMain.Setting.SendRegiMaster to
    ''' this value without a separator, so the same trailing-separator requirement applies; a
    ''' missing folder throws and keeps the earlier value.
    ''' </summary>
    Public Property PosCsvPath() As String
        Get
            Return _PosCsvPath
        End Get
        Set(ByVal value As String)
            If IO.Directory.Exists(value) Then
                _PosCsvPath = value
            Else
                Throw New System.Exception("指定されたPOSCSVフォルダが見つかりません。")
            End If
        End Set
    End Property
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' No state is initialised here. Callers set PosDataBasePath before GetUriageDataFromDb and
    ''' PosCsvPath before any SendRegi*ToText call, and set ProgressBaseForm before the
    ''' SendRegi*ToDb calls if the progress window should appear.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region

#Region "レジ - 関数"
    ''' <summary>
    ''' Returns the closings recorded in T_システム日付 of the POS system database, keeping only rows with
    ''' 精算フラグ=1, newest first. The table has four columns: a formatted display string, the raw date
    ''' as 日付, レジ番号, and an empty 状態. GetSysDateFromText builds a table with the same column names
    ''' from file names, so both results have the same shape.
    ''' </summary>
    Public Function GetSysDateFromDb(ByVal IsAllData As Boolean) As DataTable
        Dim dateFilter As String = ""
        Dim dt As New DataTable
        Dim Rows As New List(Of DateTime)
        Dim sql As String

        ' When IsAllData is False, the rows are limited to the last three months counted back from
        ' the current local time. AddMonths keeps the day of the month where it exists and
        ' otherwise clamps to the last day of the target month, so a day 31 becomes the final day
        ' of a shorter month three months back.
        If IsAllData = False Then
            ' The cutoff is written as a Jet #...# date literal in a fixed year-first pattern.
            ' dateFilter ends in a space, so ORDER BY follows cleanly whether the filter is
            ' present or empty.
            dateFilter = "AND システム日付 >= #" & Now().AddMonths(-3).ToString("yyyy/MM/dd HH:mm:ss") & "# "
        End If

        sql = "SELECT Format([システム日付],'yyyy/mm/dd (aaa) HH:mm:ss') AS 表示用日付,システム日付 AS 日付,レジ番号,'' AS 状態 FROM T_システム日付 WHERE 精算フラグ=1 " & dateFilter & "ORDER BY システム日付 DESC;"

        ' The POS system database is opened by appending CommonValue.DbPosPcSysName to the POS
        ' connection prefix. The Using block disposes the connection before returning; a Nothing
        ' from GetDataTable is returned to the caller unchanged.
        Using dbconn As New JetDbAccess(SettingsMain.Setting.strConnectPos & CommonValue.DbPosPcSysName)
            dt = dbconn.GetDataTable(sql)
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Builds the same four-column closing list from file names in folderPath instead of from the
    ''' database. Each sales file matching *Uri_* is paired with the first *UriMei_* file whose name
    ''' reduces to the same digit string. The first 14 characters of that string are parsed as a
    ''' yyyyMMddHHmmss timestamp, and its last three characters as the register number. A sales file
    ''' with no matching detail file produces no row.
    ''' </summary>
    Public Function GetSysDateFromText(ByVal folderPath As String) As DataTable
        Dim dt As DataTable
        Dim UriFiles() As String
        Dim UriMeiFiles() As String
        Dim i As Integer
        Dim d As Integer
        Dim r As DataRow
        Dim uriBango As String
        Dim meiBango As String

        Try
            'Pc_UriフォルダとPc_UriMeiフォルダに必ずファイルが存在する
            UriFiles = IO.Directory.GetFiles(folderPath, "*Uri_*", IO.SearchOption.TopDirectoryOnly)
            UriMeiFiles = IO.Directory.GetFiles(folderPath, "*UriMei_*", IO.SearchOption.TopDirectoryOnly)

            dt = New DataTable
            dt.Columns.Add("表示用日付", GetType(String))
            dt.Columns.Add("日付", GetType(DateTime))
            dt.Columns.Add("レジ番号", GetType(Integer))
            dt.Columns.Add("状態", GetType(String))

            ' A new row is created for every sales file but added only on a match. The inner scan
            ' compares against every detail file, so the work grows with the product of the two
            ' file counts.
            For i = 0 To UriFiles.Length - 1
                r = dt.NewRow

                '売上ファイル毎に数字のみを取り出す
                uriBango = CommonUtil.NumericOnlyConvert(IO.Path.GetFileName(UriFiles(i)))

                'Pc_UriMeiフォルダの中身と完全一致しているか探る
                For d = 0 To UriMeiFiles.Length - 1
                    meiBango = CommonUtil.NumericOnlyConvert(IO.Path.GetFileName(UriMeiFiles(d)))

                    ' Worked example: when both names reduce to 17 digits, the first 14 are parsed
                    ' as the timestamp and the last three, say 002, become register 2. If the
                    ' first 14 characters are not a valid timestamp, ParseExact throws
                    ' FormatException, and the Catch below replaces it with the message asking the
                    ' user to delete the file.
                    If uriBango = meiBango Then
                        '日付の型チェック
                        r("表示用日付") = DateTime.ParseExact(CommonUtil.Left(meiBango, 14), "yyyyMMddHHmmss", Nothing).ToString("yyyy/MM/dd (ddd) HH:mm:ss")
                        r("日付") = DateTime.ParseExact(CommonUtil.Left(meiBango, 14), "yyyyMMddHHmmss", Nothing)
                        'レジ番号
                        r("レジ番号") = Convert.ToInt32(CommonUtil.Right(meiBango, 3))
                        ' The integer 0 is stored in a String column, so it reads back as "0";
                        ' GetSysDateFromDb puts an empty string in this column instead.
                        r("状態") = 0

                        dt.Rows.Add(r)
                        ' Exit For stops at the first detail file with matching digits, so extra
                        ' detail files with the same digits never add a second row for one sales
                        ' file.
                        Exit For
                    End If
                Next
            Next
            GetSysDateFromText = dt
        Catch ex As FormatException
            ' Only FormatException is turned into the delete-the-file message; any other
            ' exception, such as a missing folder reported by GetFiles, goes to the next Catch and
            ' is rethrown.
            Throw New System.Exception("不正な売上ファイルが見つかりました。" & vbCrLf & "ファイルを削除して下さい。")
        Catch ex As System.Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Imports the sales slips of one closing, identified by sysDate and regiNo, from the POS sales
    ''' database into t_RegiUri on the link database. Earlier t_RegiUri rows for the same pair are
    ''' deleted first, so importing a closing again replaces its rows instead of duplicating them.
    ''' Headers and lines are read through Jet's [file].[table] syntax, which lets the link
    ''' connection query PcUri.dat directly. Both tables then go to RegiDataImport. The method
    ''' returns True or throws; it never returns False.
    ''' </summary>
    Public Function GetUriageDataFromDb(ByVal sysDate As DateTime, ByVal regiNo As Integer) As Boolean
        Dim sql As String
        Dim dtUriage As DataTable
        Dim dtUriageMei As DataTable

        Using DbConn As New JetDbAccess(SettingsMain.Setting.strConnectLink)
            Try
                '指定日付指定レジの古い売上データを削除する
                sql = "DELETE FROM t_RegiUri WHERE システム日付=#" & sysDate & "# AND レジ番号=" & regiNo & ";"
                ' A negative count is the failure signal; zero deleted rows, as on a first import
                ' of this closing, passes.
                If DbConn.Execute(sql) < 0 Then
                    Throw New System.Exception("旧伝票の削除処理に失敗しました。(OldDbDelete)")
                End If

                dtUriageMei = New DataTable
                dtUriage = New DataTable
                sql = "SELECT [T_売上伝票].* FROM [" & PosDataBasePath & "PcUri.dat].[T_売上伝票] " & "WHERE T_売上伝票.システム日付=#" & sysDate & "# AND レジ番号=" & regiNo & ";"
                dtUriage = DbConn.GetDataTable(sql)
                ' The DataTable created above is replaced by the query result. Nothing is treated
                ' as failure, but an empty result is not, so a closing with no slips still reaches
                ' RegiDataImport, which then inserts nothing.
                If dtUriage Is Nothing Then
                    Throw New System.Exception("売上伝票の取込処理に失敗しました。(DBCopy)")
                End If

                ' The lines are found by joining back to the headers on 登録番号 = 売上伝票登録番号 and
                ' filtering on the header's date and register, so only lines of the slips read
                ' above come back.
                sql = "SELECT [T_売上伝票明細].* FROM [" & PosDataBasePath & "PcUri.dat].[T_売上伝票] INNER JOIN [" & PosDataBasePath & "PcUri.dat].[T_売上伝票明細] " & "ON T_売上伝票.登録番号 = T_売上伝票明細.売上伝票登録番号 WHERE システム日付=#" & sysDate & "# AND レジ番号=" & regiNo & ";"
                dtUriageMei = DbConn.GetDataTable(sql)
                If dtUriageMei Is Nothing Then
                    Throw New System.Exception("売上伝票明細の取込処理に失敗しました。(DBCopy)")
                End If

                ' RegiDataImport opens a separate JetDbAccess with its own transaction for the
                ' inserts; DbConn here carries only the delete and the two reads.
                RegiDataImport(dtUriage, dtUriageMei)
                Return True
            Catch ex As Exception
                ' Throw without an operand passes the original exception up with its stack trace,
                ' and the Using still disposes DbConn on the way out.
                Throw
            End Try
        End Using

    End Function

    ''' <summary>
    ''' Imports one closing from a pair of CSV files instead of the POS database: uriTextPath holds
    ''' the slip headers and meiTextPath their lines. The closing's timestamp and register number
    ''' come from the digits of the header file name, parsed as in GetSysDateFromText. They drive
    ''' the delete of earlier t_RegiUri rows before RegiDataImport writes the parsed rows. The
    ''' method returns True or throws.
    ''' </summary>
    Public Function GetUriageDataFromText(ByVal uriTextPath As String, ByVal meiTextPath As String) As Boolean
        Dim sql As String
        Dim dtUriage As DataTable
        Dim dtUriageMei As DataTable

        Dim uriBango As String
        Dim sysDate As DateTime
        Dim regiNo As Integer

        Try
            ' The name is parsed before the existence checks, so a header path whose digits do not
            ' start with a valid timestamp fails here with FormatException before either file is
            ' looked at.
            uriBango = CommonUtil.NumericOnlyConvert(IO.Path.GetFileName(uriTextPath))
            sysDate = DateTime.ParseExact(CommonUtil.Left(uriBango, 14), "yyyyMMddHHmmss", Nothing)
            regiNo = Convert.ToInt32(CommonUtil.Right(uriBango, 3))
            dtUriage = New DataTable
            dtUriageMei = New DataTable

            '一応ファイル存在チェック
            If IO.File.Exists(uriTextPath) = False Then
                Throw New System.Exception("売上伝票ファイルが見つかりませんでした。")
            End If
            If IO.File.Exists(meiTextPath) = False Then
                Throw New System.Exception("売上伝票明細ファイルが見つかりませんでした。")
            End If

            'Pc_MeiからCSVを読み込んでデータテーブルに変換する
            Using TextFile As New FileIO.TextFieldParser(uriTextPath, System.Text.Encoding.GetEncoding(932))
                TextFile.SetDelimiters(",")
                ' Columns are declared in the file's field order because Rows.Add(ReadFields())
                ' assigns values by position and converts each string to the column's type. A line
                ' with more fields than columns makes Rows.Add throw. A shorter line leaves the
                ' remaining columns null, and a string that cannot convert to its column type also
                ' throws. 登録番号 is used later only to find this slip's lines; it is never stored.
                dtUriage.Columns.Add("登録番号", GetType(Integer))
                dtUriage.Columns.Add("レジ番号", GetType(Integer))
                dtUriage.Columns.Add("売上区分", GetType(Integer))
                dtUriage.Columns.Add("システム日付", GetType(DateTime))
                dtUriage.Columns.Add("伝票番号", GetType(Integer))
                dtUriage.Columns.Add("得意先コード", GetType(Decimal))
                dtUriage.Columns.Add("担当者コード", GetType(Decimal))
                ' 金額 and 消費税 are kept as strings here; RegiDataImport binds them as Decimal
                ' parameters.
                dtUriage.Columns.Add("金額", GetType(String))
                dtUriage.Columns.Add("消費税", GetType(String))
                dtUriage.Columns.Add("クレジット", GetType(Integer))
                dtUriage.Columns.Add("金券", GetType(Integer))
                dtUriage.Columns.Add("クーポン券", GetType(Decimal))
                dtUriage.Columns.Add("振込", GetType(Integer))
                dtUriage.Columns.Add("Edy", GetType(Decimal))
                dtUriage.Columns.Add("総額", GetType(Decimal))
                dtUriage.Columns.Add("預り金額", GetType(Decimal))
                dtUriage.Columns.Add("おつり", GetType(Decimal))
                dtUriage.Columns.Add("実売上日付", GetType(Date))
                dtUriage.Columns.Add("付加ポイント", GetType(Integer))
                ' RegiDataImport never writes ポイント1 to ポイント10; they are declared so that the
                ' fields after them, from クレジットコード onward, land in the right columns.
                dtUriage.Columns.Add("ポイント1", GetType(Integer))
                dtUriage.Columns.Add("ポイント2", GetType(Integer))
                dtUriage.Columns.Add("ポイント3", GetType(Integer))
                dtUriage.Columns.Add("ポイント4", GetType(Integer))
                dtUriage.Columns.Add("ポイント5", GetType(Integer))
                dtUriage.Columns.Add("ポイント6", GetType(Integer))
                dtUriage.Columns.Add("ポイント7", GetType(Integer))
                dtUriage.Columns.Add("ポイント8", GetType(Integer))
                dtUriage.Columns.Add("ポイント9", GetType(Integer))
                dtUriage.Columns.Add("ポイント10", GetType(Integer))
                dtUriage.Columns.Add("クレジットコード", GetType(Integer))
                dtUriage.Columns.Add("クレジット名", GetType(String))
                dtUriage.Columns.Add("金券名", GetType(String))
                dtUriage.Columns.Add("クーポン券名", GetType(String))
                dtUriage.Columns.Add("客層コード", GetType(Integer))
                dtUriage.Columns.Add("レジ担当者コード", GetType(Integer))
                dtUriage.Columns.Add("金券枚数", GetType(Integer))
                dtUriage.Columns.Add("レシート再発行", GetType(Integer))
                dtUriage.Columns.Add("領収書再発行", GetType(Integer))
                ' One record is read per pass until EndOfData; TextFieldParser skips blank lines,
                ' so they add no rows.
                While Not TextFile.EndOfData
                    dtUriage.Rows.Add(TextFile.ReadFields())
                End While
            End Using

            Using TextFile As New FileIO.TextFieldParser(meiTextPath, System.Text.Encoding.GetEncoding(932))
                TextFile.SetDelimiters(",")
                ' Each line's 売上伝票登録番号 must equal the 登録番号 of its header in the other file, since
                ' RegiDataImport picks a slip's lines by that value. 売上伝票番号明細 is parsed but never
                ' written.
                dtUriageMei.Columns.Add("売上伝票登録番号", GetType(Integer))
                dtUriageMei.Columns.Add("売上伝票番号明細", GetType(Integer))
                dtUriageMei.Columns.Add("経費登録番号", GetType(Integer))
                dtUriageMei.Columns.Add("行", GetType(Integer))
                dtUriageMei.Columns.Add("取引区分", GetType(Integer))
                dtUriageMei.Columns.Add("税区分", GetType(Integer))
                dtUriageMei.Columns.Add("商品コード", GetType(String))
                dtUriageMei.Columns.Add("商品名", GetType(String))
                dtUriageMei.Columns.Add("数量", GetType(Integer))
                dtUriageMei.Columns.Add("TMP数量", GetType(Integer))
                dtUriageMei.Columns.Add("単価", GetType(Decimal))
                dtUriageMei.Columns.Add("割引", GetType(Integer))
                dtUriageMei.Columns.Add("値引", GetType(Decimal))
                dtUriageMei.Columns.Add("金額", GetType(Decimal))
                dtUriageMei.Columns.Add("消費税", GetType(Decimal))
                dtUriageMei.Columns.Add("本体価格", GetType(Decimal))
                dtUriageMei.Columns.Add("操作コード", GetType(String))
                dtUriageMei.Columns.Add("割引金額", GetType(Integer))
                dtUriageMei.Columns.Add("値引金額", GetType(Decimal))
                dtUriageMei.Columns.Add("ポイント加算", GetType(Integer))
                dtUriageMei.Columns.Add("単位", GetType(String))
                dtUriageMei.Columns.Add("HT担当者コード", GetType(String))
                dtUriageMei.Columns.Add("OES伝票番号", GetType(String))
                dtUriageMei.Columns.Add("人数", GetType(Integer))
                While Not TextFile.EndOfData
                    dtUriageMei.Rows.Add(TextFile.ReadFields())
                End While
            End Using

            ' Same delete as in GetUriageDataFromDb, keyed on the timestamp and register taken
            ' from the file name, so importing the same file pair again replaces the earlier rows.
            Using DbConn As New JetDbAccess(SettingsMain.Setting.strConnectLink)
                '指定日付指定レジの古い売上データを削除する
                sql = "DELETE FROM t_RegiUri WHERE システム日付=#" & sysDate & "# AND レジ番号=" & regiNo & ";"
                If DbConn.Execute(sql) < 0 Then
                    Throw New System.Exception("旧伝票の削除処理に失敗しました。(OldDbDelete)")
                End If

                Call RegiDataImport(dtUriage, dtUriageMei)
                DbConn.CommitTransaction()
            End Using

            Return True
        Catch ex As System.Exception
            Throw ex
        End Try

    End Function

    Private Sub RegiDataImport(ByVal dtUri As DataTable, ByVal dtMei As DataTable)
        Dim sql As String = ""
        Dim rUri As DataRow
        Dim id As Integer
        Dim meis() As DataRow
        Dim rMei As DataRow
        '取り込んだ売上データをアクセスに書き込む
        Using DbConn As New JetDbAccess(SettingsMain.Setting.strConnectLink)
            ' The transaction begins before the Try so that the Catch can roll it back. Rows
            ' written for every header become visible together only at the commit after the loop.
            DbConn.BeginTransaction()
            Try
                For Each rUri In dtUri.Rows
                    ' Parameters are cleared per row and added in exactly the order of the INSERT
                    ' column list, 27 of them. OleDb binds ? placeholders by position, so the @
                    ' names are only labels, and reordering these lines would move values into
                    ' other columns.
                    DbConn.Parameters.Clear()
                    DbConn.Parameters.Add("@レジ番号", OleDbType.Integer).Value = CommonUtil.Nz(rUri("レジ番号"), 0)
                    DbConn.Parameters.Add("@売上区分", OleDbType.Integer).Value = CommonUtil.Nz(rUri("売上区分"), 0)
                    ' The two date columns and the three name columns further down are bound as
                    ' read, without CommonUtil.Nz, unlike the numeric fields around them.
                    DbConn.Parameters.Add("@システム日付", OleDbType.Date).Value = rUri("システム日付")
                    ' 伝票番号, 得意先コード, 担当者コード and レジ担当者コード are bound as Double and the money columns
                    ' as Decimal, whatever type the source DataTable column has; the declared
                    ' OleDbType decides how each value is sent.
                    DbConn.Parameters.Add("@伝票番号", OleDbType.Double).Value = CommonUtil.Nz(rUri("伝票番号"), 0)
                    DbConn.Parameters.Add("@得意先コード", OleDbType.Double).Value = CommonUtil.Nz(rUri("得意先コード"), 0)
                    DbConn.Parameters.Add("@担当者コード", OleDbType.Double).Value = CommonUtil.Nz(rUri("担当者コード"), 0)
                    DbConn.Parameters.Add("@金額", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("金額"), 0)
                    DbConn.Parameters.Add("@消費税", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("消費税"), 0)
                    DbConn.Parameters.Add("@クレジット", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("クレジット"), 0)
                    DbConn.Parameters.Add("@金券", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("金券"), 0)
                    DbConn.Parameters.Add("@クーポン券", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("クーポン券"), 0)
                    DbConn.Parameters.Add("@振込", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("振込"), 0)
                    DbConn.Parameters.Add("@Edy", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("Edy"), 0)
                    DbConn.Parameters.Add("@総額", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("総額"), 0)
                    DbConn.Parameters.Add("@預り金額", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("預り金額"), 0)
                    DbConn.Parameters.Add("@おつり", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("おつり"), 0)
                    DbConn.Parameters.Add("@実売上日付", OleDbType.Date).Value = rUri("実売上日付")
                    DbConn.Parameters.Add("@付加ポイント", OleDbType.Decimal).Value = CommonUtil.Nz(rUri("付加ポイント"), 0)
                    DbConn.Parameters.Add("@クレジットコード", OleDbType.Integer).Value = CommonUtil.Nz(rUri("クレジットコード"), 0)
                    DbConn.Parameters.Add("@クレジット名", OleDbType.VarChar).Value = rUri("クレジット名")
                    DbConn.Parameters.Add("@金券名", OleDbType.VarChar).Value = rUri("金券名")
                    DbConn.Parameters.Add("@クーポン券名", OleDbType.VarChar).Value = rUri("クーポン券名")
                    DbConn.Parameters.Add("@客層コード", OleDbType.Integer).Value = CommonUtil.Nz(rUri("客層コード"), 0)
                    DbConn.Parameters.Add("@レジ担当者コード", OleDbType.Double).Value = CommonUtil.Nz(rUri("レジ担当者コード"), 0)
                    DbConn.Parameters.Add("@金券枚数", OleDbType.Integer).Value = CommonUtil.Nz(rUri("金券枚数"), 0)
                    DbConn.Parameters.Add("@レシート再発行", OleDbType.Integer).Value = CommonUtil.Nz(rUri("レシート再発行"), 0)
                    DbConn.Parameters.Add("@領収書再発行", OleDbType.Integer).Value = CommonUtil.Nz(rUri("領収書再発行"), 0)

                    sql = "INSERT INTO t_RegiUri ([レジ番号],[売上区分],[システム日付],[伝票番号],[得意先コード],[担当者コード],[金額],[消費税],[クレジット],[金券], [クーポン券], [振込], [Edy], [総額], [預り金額], [おつり],[実売上日付],[付加ポイント],[クレジットコード],[クレジット名],[金券名],[クーポン券名],[客層コード],[レジ担当者コード],[金券枚数],[レシート再発行],[領収書再発行]) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?) "
                    ' A non-negative result lets the header's lines be written. A negative one
                    ' takes the Else branch, which throws with DbConn.myError, and the Catch rolls
                    ' back every row written in this call.
                    If DbConn.Execute(sql) >= 0 Then

                        '明細部分を読み込む
                        meis = dtMei.Select("売上伝票登録番号=" & Convert.ToInt32(rUri("登録番号")))

                        '上記で追加した伝票データのIDを取得する
                        id = Convert.ToInt32(CommonUtil.Nz(DbConn.ExecuteScalar("SELECT @@IDENTITY")))

                        ' The lines are selected in memory before @@IDENTITY is read, which does
                        ' not disturb it. The identity query has to run after the header INSERT
                        ' and before any line INSERT on this connection, because @@IDENTITY
                        ' reports the latest autonumber generated there. Example: a source header
                        ' with 登録番号 57 that receives autonumber 1203 has its lines, which carry
                        ' 57, inserted with 1203. A header with no matching lines is stored on its
                        ' own.
                        For Each rMei In meis
                            DbConn.Parameters.Clear()
                            ' Every line of this header points at the row just inserted, not at
                            ' the source numbering.
                            DbConn.Parameters.Add("@売上伝票登録番号", OleDbType.Integer).Value = id
                            DbConn.Parameters.Add("@経費登録番号", OleDbType.Integer).Value = CommonUtil.Nz(rMei("経費登録番号"), 0)
                            DbConn.Parameters.Add("@行", OleDbType.Integer).Value = CommonUtil.Nz(rMei("行"), 0)
                            DbConn.Parameters.Add("@取引区分", OleDbType.Integer).Value = CommonUtil.Nz(rMei("取引区分"), 0)
                            DbConn.Parameters.Add("@税区分", OleDbType.Integer).Value = CommonUtil.Nz(rMei("税区分"), 0)
                            DbConn.Parameters.Add("@商品コード", OleDbType.VarChar).Value = rMei("商品コード")
                            DbConn.Parameters.Add("@商品名", OleDbType.VarChar).Value = rMei("商品名")
                            DbConn.Parameters.Add("@数量", OleDbType.Integer).Value = CommonUtil.Nz(rMei("数量"), 0)
                            DbConn.Parameters.Add("@TMP数量", OleDbType.Integer).Value = CommonUtil.Nz(rMei("TMP数量"), 0)
                            DbConn.Parameters.Add("@単価", OleDbType.Decimal).Value = CommonUtil.Nz(rMei("単価"), 0)
                            DbConn.Parameters.Add("@割引", OleDbType.Integer).Value = CommonUtil.Nz(rMei("割引"), 0)
                            DbConn.Parameters.Add("@値引", OleDbType.Decimal).Value = CommonUtil.Nz(rMei("値引"), 0)
                            DbConn.Parameters.Add("@金額", OleDbType.Decimal).Value = CommonUtil.Nz(rMei("金額"), 0)
                            DbConn.Parameters.Add("@消費税", OleDbType.Decimal).Value = CommonUtil.Nz(rMei("消費税"), 0)
                            DbConn.Parameters.Add("@本体価格", OleDbType.Decimal).Value = CommonUtil.Nz(rMei("本体価格"), 0)
                            DbConn.Parameters.Add("@操作コード", OleDbType.Integer).Value = CommonUtil.Nz(rMei("操作コード"), 0)
                            DbConn.Parameters.Add("@割引金額", OleDbType.Decimal).Value = CommonUtil.Nz(rMei("割引金額"), 0)
                            DbConn.Parameters.Add("@値引金額", OleDbType.Decimal).Value = CommonUtil.Nz(rMei("値引金額"), 0)
                            DbConn.Parameters.Add("@ポイント加算", OleDbType.Integer).Value = CommonUtil.Nz(rMei("ポイント加算"), 0)
                            DbConn.Parameters.Add("@単位", OleDbType.VarChar).Value = rMei("単位")
                            DbConn.Parameters.Add("@HT担当者コード", OleDbType.VarChar).Value = rMei("HT担当者コード")
                            DbConn.Parameters.Add("@OES伝票番号", OleDbType.VarChar).Value = rMei("OES伝票番号")
                            DbConn.Parameters.Add("@人数", OleDbType.Integer).Value = CommonUtil.Nz(rMei("人数"), 0)
                            ' As with the header, the 23 parameters above must follow this column
                            ' list one for one.
                            sql = "INSERT INTO t_RegiUriMei ([売上伝票登録番号],[経費登録番号],[行],[取引区分],[税区分],[商品コード],[商品名],[数量],[TMP数量],[単価], [割引], [値引], [金額], [消費税], [本体価格], [操作コード],[割引金額],[値引金額],[ポイント加算],[単位],[HT担当者コード],[OES伝票番号],[人数]) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?) "
                            If DbConn.Execute(sql) < 0 Then
                                Throw New System.Exception(DbConn.myError)
                            End If
                        Next
                    Else
                        Throw New System.Exception(DbConn.myError)
                    End If
                Next

                ' Reached only when every header and every line insert has succeeded.
                DbConn.CommitTransaction()
            Catch ex As Exception
                ' The rollback discards all rows inserted in this call, including headers finished
                ' in earlier passes of the loop; Throw then passes the original exception on with
                ' its stack trace.
                DbConn.RollbackTransaction()
                Throw
            End Try
        End Using
    End Sub

    ''' <summary>
    ''' Pushes MST_SYOHIN rows into the POS table T_商品マスタ: all rows when isAllUpdate is True,
    ''' otherwise only rows with 転送フラグ=1. Each row updates the register row with the same code, or
    ''' is inserted when none exists, and its 転送フラグ is then set to 0 in the link database. Progress
    ''' is shown in a cancelable window, and both databases change inside transactions committed
    ''' together at the end. The method returns True or throws: NothingDataException when nothing
    ''' was selected, CancelException when fp.Canceled was set.
    ''' </summary>
    Public Function SendRegiSyohinToDb(ByVal isAllUpdate As Boolean) As Boolean
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("商品マスタレジ転送")
        ' The progress form is created even when it is not shown. DoEvents lets it paint before
        ' the first database call holds the thread.
        Using fp As frmProgress = New frmProgress(Me._ProgressBaseForm)
            fp.ShowCancelButton = True
            fp.StatusText = "初期処理中です...."
            If Me._ShowProgressBar Then
                fp.Show()
            End If
            System.Windows.Forms.Application.DoEvents()

            ' Two connections stay open for the whole run. dbHachi on the link database reads the
            ' source rows and resets flags. dbPos on the POS master database, opened by appending
            ' CommonValue.DbPosPcMstName to the POS prefix, receives the writes.
            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                Using dbPos As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectPos & CommonValue.DbPosPcMstName)
                    Try
                        Dim dt As DataTable
                        Dim dt2 As DataTable
                        Dim sql As String
                        Dim i As Integer
                        Dim hinCode As String
                        Dim dv As DataView
                        Dim findRegiRowNo As Integer
                        Dim dateParamName As String


                        '現在庫は一旦置いとく

                        dt2 = New DataTable
                        dt = New DataTable
                        '全ての商品マスタが更新対象なのか
                        If isAllUpdate = True Then
                            '商品マスタを取得
                            sql = "SELECT * FROM MST_SYOHIN ORDER BY コード;"
                        Else
                            '転送対象の商品マスタのみ
                            sql = "SELECT * FROM MST_SYOHIN WHERE 転送フラグ=1 ORDER BY コード;"
                        End If

                        dt2 = dbHachi.GetDataTable(sql)
                        ' Nothing is the failure signal. An empty selection throws
                        ' NothingDataException instead, a separate type a caller can catch to tell
                        ' "nothing to send" from an error. Both checks run before any transaction
                        ' begins.
                        If dt2 Is Nothing Then
                            Throw New System.Exception("商品マスタを展開時にエラーが発生しました。")
                        End If
                        If dt2.Rows.Count <= 0 Then
                            Throw New NothingDataException("転送を行う商品マスタが１件もありません。")
                        End If

                        fp.StatusText = "商品をレジへ転送中です...."
                        ' The whole register table is read once to decide between INSERT and
                        ' UPDATE and is not refreshed inside the loop, so a code appearing twice
                        ' in dt2 would take the INSERT branch both times.
                        dt = dbPos.GetDataTable("SELECT * FROM T_商品マスタ;")
                        If dt Is Nothing Then
                            Throw New System.Exception("レジ商品マスタを展開時にエラーが発生しました。")
                        End If

                        fp.Maximum = dt2.Rows.Count
                        ' The POS transaction is begun first and also committed and rolled back
                        ' first; the link transaction follows it in each place.
                        dbPos.BeginTransaction()
                        dbHachi.BeginTransaction()
                        For i = 0 To dt2.Rows.Count - 1
                            '商品コードを読み込む
                            hinCode = dt2.Rows(i)("コード").ToString
                            ' DataView.Find needs Sort set to the key column and returns the
                            ' matching row index, or -1 when the key is absent; only the -1 test
                            ' is used. A new view, with its own sort, is built for every source
                            ' row.
                            dv = New DataView(dt)
                            dv.Sort = "商品コード"
                            findRegiRowNo = dv.Find(hinCode)

                            dbPos.Parameters.Clear()
                            ' INSERT puts 商品コード first, and UPDATE puts it last for the WHERE. The
                            ' parameters in between are added in the order common to both column
                            ' lists. dateParamName only names the date parameter, so by position alone the
                            ' date fills 登録日 on INSERT and 変更日 on UPDATE.
                            If findRegiRowNo = -1 Then
                                sql = "INSERT INTO T_商品マスタ ([商品コード], [予備コード], [商品名] , [商品名2] , [商品名3] , [フリガナ] , [部門コード] , [仕入先コード] , [単価] , [原価] , [消費税区分], [登録日], [単価1], [単価2], [単価3], [単価4], [単価5], [単位], [端数計算方法]) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?);"
                                dbPos.Parameters.Add("@商品コード", OleDbType.VarChar).Value = hinCode
                                dateParamName = "@登録日"
                            Else
                                sql = "UPDATE T_商品マスタ SET [予備コード]=?, [商品名]=?, [商品名2]=?, [商品名3]=?, [フリガナ]=?,[部門コード]=? , [仕入先コード]=? , [単価]=? , [原価]=? , [消費税区分]=?, [変更日]=?, [単価1]=?, [単価2]=?, [単価3]=?, [単価4]=?, [単価5]=? ,[単位]=?, [端数計算方法]=? WHERE 商品コード=?;"
                                dateParamName = "@変更日"
                            End If
                            ' The register's 予備コード receives the source column 商品コード, while the
                            ' register key 商品コード receives the source コード held in hinCode. The
                            ' three names pass through CommonUtil.ByteCutString with a limit of
                            ' 50.
                            dbPos.Parameters.Add("@予備コード", OleDbType.VarChar).Value = Convert.ToString(dt2.Rows(i)("商品コード"))
                            dbPos.Parameters.Add("@商品名", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("名称1")), 50)
                            dbPos.Parameters.Add("@商品名2", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("名称2")), 50)
                            dbPos.Parameters.Add("@商品名3", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("名称3")), 50)

                            'フリガナ対応
                            Select Case SettingsMain.Setting.RegiKana
                                ' RegiKana picks the source of フリガナ: 1 uses 検索コード, 2 to 6 use 名称1
                                ' to 名称5, and any other value sends an empty string. Exactly one
                                ' branch adds the parameter, so the parameter positions stay
                                ' fixed. The text is converted with VbStrConv.Narrow before
                                ' ByteCutString applies a limit of 30.
                                Case 1
                                    dbPos.Parameters.Add("@フリガナ", OleDbType.VarChar).Value = CommonUtil.ByteCutString(StrConv(Convert.ToString(dt2.Rows(i)("検索コード")), VbStrConv.Narrow), 30)
                                Case 2
                                    dbPos.Parameters.Add("@フリガナ", OleDbType.VarChar).Value = CommonUtil.ByteCutString(StrConv(Convert.ToString(dt2.Rows(i)("名称1")), VbStrConv.Narrow), 30)
                                Case 3
                                    dbPos.Parameters.Add("@フリガナ", OleDbType.VarChar).Value = CommonUtil.ByteCutString(StrConv(Convert.ToString(dt2.Rows(i)("名称2")), VbStrConv.Narrow), 30)
                                Case 4
                                    dbPos.Parameters.Add("@フリガナ", OleDbType.VarChar).Value = CommonUtil.ByteCutString(StrConv(Convert.ToString(dt2.Rows(i)("名称3")), VbStrConv.Narrow), 30)
                                Case 5
                                    dbPos.Parameters.Add("@フリガナ", OleDbType.VarChar).Value = CommonUtil.ByteCutString(StrConv(Convert.ToString(dt2.Rows(i)("名称4")), VbStrConv.Narrow), 30)
                                Case 6
                                    dbPos.Parameters.Add("@フリガナ", OleDbType.VarChar).Value = CommonUtil.ByteCutString(StrConv(Convert.ToString(dt2.Rows(i)("名称5")), VbStrConv.Narrow), 30)
                                Case Else
                                    dbPos.Parameters.Add("@フリガナ", OleDbType.VarChar).Value = ""
                            End Select

                            ' 部門コード is filled from 商品分類1コード; SendRegiSyoBun1ToDb writes
                            ' MST_SYOBUN1's コード into the same register column 部門コード.
                            dbPos.Parameters.Add("@部門コード", OleDbType.Integer).Value = Convert.ToInt32(CommonUtil.Nz(dt2.Rows(i)("商品分類1コード")))
                            dbPos.Parameters.Add("@仕入先コード", OleDbType.Double).Value = Convert.ToDouble(CommonUtil.Nz(dt2.Rows(i)("仕入先コード")))

                            ' Example: with SuryoMultiply above 0, 使用単価 120 and 入数 12 send 1440 as
                            ' 単価; with SuryoMultiply at 0 or below, 120 is sent.
                            If SettingsMain.Setting.SuryoMultiply > 0 Then
                                '入り数掛ける
                                dbPos.Parameters.Add("@単価", OleDbType.Decimal).Value = Convert.ToDecimal(CommonUtil.Nz(dt2.Rows(i)("使用単価"))) * Convert.ToInt32(CommonUtil.Nz(dt2.Rows(i)("入数")))
                            Else
                                '入り数掛けない
                                dbPos.Parameters.Add("@単価", OleDbType.Decimal).Value = Convert.ToDecimal(CommonUtil.Nz(dt2.Rows(i)("使用単価")))
                            End If
                            ' From 原価 onward, values are bound exactly as read, without
                            ' CommonUtil.Nz or conversion.
                            dbPos.Parameters.Add("@原価", OleDbType.Decimal).Value = dt2.Rows(i)("原価")
                            dbPos.Parameters.Add("@消費税区分", OleDbType.Integer).Value = dt2.Rows(i)("税区分")
                            ' DateTime.Now is read once per row, so rows written in one run carry
                            ' slightly different timestamps.
                            dbPos.Parameters.Add(dateParamName, OleDbType.Date).Value = DateTime.Now
                            dbPos.Parameters.Add("@単価1", OleDbType.Decimal).Value = dt2.Rows(i)("売価1")
                            dbPos.Parameters.Add("@単価2", OleDbType.Decimal).Value = dt2.Rows(i)("売価2")
                            dbPos.Parameters.Add("@単価3", OleDbType.Decimal).Value = dt2.Rows(i)("売価3")
                            dbPos.Parameters.Add("@単価4", OleDbType.Decimal).Value = dt2.Rows(i)("売価4")
                            dbPos.Parameters.Add("@単価5", OleDbType.Decimal).Value = dt2.Rows(i)("売価5")
                            dbPos.Parameters.Add("@単位", OleDbType.VarChar).Value = dt2.Rows(i)("単位")
                            dbPos.Parameters.Add("@端数計算方法", OleDbType.Integer).Value = dt2.Rows(i)("端数計算方法")
                            ' For UPDATE, the key is appended last to fill WHERE 商品コード=?; for
                            ' INSERT it was already added first.
                            If findRegiRowNo <> -1 Then
                                dbPos.Parameters.Add("@商品コード", OleDbType.VarChar).Value = hinCode
                            End If

                            ' A negative result throws with dbPos.myError as the message, and the
                            ' row's flag is not touched.
                            If dbPos.Execute(sql) < 0 Then
                                Throw New System.Exception(dbPos.myError)
                            End If

                            '転送フラグの状態をPC-HACHIに反映する
                            sql = "UPDATE MST_SYOHIN SET 転送フラグ=0 WHERE コード=?;"
                            ' The flag reset runs in dbHachi's own transaction, committed after
                            ' dbPos's, and the Catch rolls back both.
                            dbHachi.Parameters.Clear()
                            ' The flag is reset by コード as text, the same key that was read into
                            ' hinCode. With isAllUpdate True, rows whose flag was already 0 are
                            ' updated too.
                            dbHachi.Parameters.Add("@コード", OleDbType.VarChar).Value = dt2.Rows(i)("コード").ToString
                            If dbHachi.Execute(sql) < 0 Then
                                Throw New System.Exception(dbHachi.myError)
                            End If

                            '進行状況バーに反映させる
                            fp.Value += 1
                            ' DoEvents after each row processes window messages, so the progress
                            ' bar repaints and a cancel click can be recorded before the check
                            ' below.
                            System.Windows.Forms.Application.DoEvents()

                            'キャンセルされてないか確認する
                            If fp.Canceled Then
                                ' Cancel is checked after the current row is written and its flag
                                ' reset. Cancelling goes to the Catch, and the rollbacks there
                                ' discard this run's register changes and flag resets.
                                Throw New CancelException("キャンセルされました。")
                            End If
                        Next

                        ' Register changes and flag resets take effect only here, after every row
                        ' has succeeded.
                        dbPos.CommitTransaction()
                        dbHachi.CommitTransaction()
                        Return True
                    Catch ex As System.Exception
                        ' NothingDataException and the null-table errors, raised before either
                        ' transaction began, come through here as well, and all paths rethrow the
                        ' caught exception after both rollbacks.
                        dbPos.RollbackTransaction()
                        dbHachi.RollbackTransaction()
                        Throw ex
                    Finally
                        ' Runs on success and on failure alike, and logs the elapsed time from two
                        ' TickCount readings.
                        Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "商品マスタレジ転送終了" & vbCrLf)
                    End Try

                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same flow as SendRegiSyohinToDb, for the supplier master. MST_SHIIRE rows, all of them or
    ''' only flagged ones, are upserted into T_仕入先マスタ keyed by 仕入先コード, and their 転送フラグ is reset.
    ''' Both databases commit only after every row succeeds. Besides the key, only the name, cut
    ''' with a limit of 40, and a timestamp are written.
    ''' </summary>
    Public Function SendRegiShiireToDb(ByVal isAllUpdate As Boolean) As Boolean
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim sql As String
        Dim i As Integer
        Dim SiireCode As Double
        Dim dv As DataView
        Dim findRegiRowNo As Integer
        Dim dateParamName As String

        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("仕入先マスタレジ転送")
        Using fp As frmProgress = New frmProgress(Me._ProgressBaseForm)
            fp.ShowCancelButton = True
            fp.StatusText = "初期処理中です...."
            If Me._ShowProgressBar Then
                fp.Show()
            End If
            System.Windows.Forms.Application.DoEvents()

            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                Using dbPos As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectPos & CommonValue.DbPosPcMstName)
                    Try
                        dt2 = New DataTable
                        dt = New DataTable
                        If isAllUpdate = True Then
                            '仕入先マスタを取得
                            sql = "SELECT * FROM MST_SHIIRE ORDER BY コード;"
                        Else
                            sql = "SELECT * FROM MST_SHIIRE WHERE 転送フラグ=1 ORDER BY コード;"
                        End If

                        dt2 = dbHachi.GetDataTable(sql)
                        If dt2 Is Nothing Then
                            Throw New System.Exception("仕入先マスタを展開時にエラーが発生しました。")
                        End If
                        If dt2.Rows.Count <= 0 Then
                            Throw New NothingDataException("転送を行う仕入先マスタが１件もありません。")
                        End If

                        fp.StatusText = "仕入先をレジへ転送中です...."
                        dt = dbPos.GetDataTable("SELECT * FROM T_仕入先マスタ;")
                        If dt Is Nothing Then
                            Throw New System.Exception("レジ仕入先マスタを展開時にエラーが発生しました。")
                        End If

                        fp.Maximum = dt2.Rows.Count
                        dbPos.BeginTransaction()
                        dbHachi.BeginTransaction()
                        For i = 0 To dt2.Rows.Count - 1
                            ' The key is converted to Double for DataView.Find and for the
                            ' parameter. A コード that cannot convert throws before anything is
                            ' written for that row, and the whole run rolls back.
                            SiireCode = Convert.ToDouble(dt2.Rows(i)("コード"))
                            dv = New DataView(dt)
                            dv.Sort = "仕入先コード"
                            findRegiRowNo = dv.Find(SiireCode)

                            dbPos.Parameters.Clear()
                            If findRegiRowNo = -1 Then
                                ' INSERT binds three parameters: the code, the name and the date.
                                ' UPDATE puts the code as a literal into its WHERE clause and
                                ' binds only the name and the date, so no trailing key parameter
                                ' is added, unlike the product transfer.
                                sql = "INSERT INTO T_仕入先マスタ ([仕入先コード] , [仕入先名] , [登録日]) VALUES (?,?,?);"
                                dbPos.Parameters.Add("@仕入先コード", OleDbType.Double).Value = SiireCode
                                dateParamName = "@登録日"
                            Else
                                sql = "UPDATE T_仕入先マスタ SET [仕入先名]=?, [変更日]=? WHERE 仕入先コード=" & SiireCode & ";"
                                ' This parameter name differs from the [変更日] column it fills; as
                                ' everywhere here, only its position after the name parameter
                                ' matters.
                                dateParamName = "@更新日"
                            End If
                            dbPos.Parameters.Add("@仕入先名", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("名称1")), 40)
                            dbPos.Parameters.Add(dateParamName, OleDbType.Date).Value = DateTime.Now

                            If dbPos.Execute(sql) < 0 Then
                                Throw New System.Exception(dbPos.myError)
                            End If

                            '転送フラグの状態をPC-HACHIに反映する
                            sql = "UPDATE MST_SHIIRE SET 転送フラグ=0 WHERE コード=?;"
                            dbHachi.Parameters.Clear()
                            ' As in the product transfer, the flag is reset by コード as text, for
                            ' every row that was sent.
                            dbHachi.Parameters.Add("@コード", OleDbType.VarChar).Value = dt2.Rows(i)("コード").ToString
                            If dbHachi.Execute(sql) < 0 Then
                                Throw New System.Exception(dbHachi.myError)
                            End If

                            '進行状況バーに反映させる
                            fp.Value += 1
                            System.Windows.Forms.Application.DoEvents()

                            'キャンセルされてないか確認する
                            If fp.Canceled Then
                                Throw New CancelException("キャンセルされました。")
                            End If
                        Next

                        dbPos.CommitTransaction()
                        dbHachi.CommitTransaction()
                        Return True
                    Catch ex As System.Exception
                        dbPos.RollbackTransaction()
                        dbHachi.RollbackTransaction()
                        Throw ex
                    Finally
                        Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "仕入先マスタレジ転送終了" & vbCrLf)
                    End Try
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same flow for the customer master: MST_TOKUI rows, all of them or only flagged ones, are
    ''' upserted into T_得意先マスタ keyed by 得意先コード, and 転送フラグ is reset in the link database. Name,
    ''' reading, postal code, addresses, phone numbers, customer category and the receivable balance
    ''' are written, each text field cut by ByteCutString to its own limit. Both transactions commit
    ''' only at the end.
    ''' </summary>
    Public Function SendRegiTokuiToDb(ByVal isAllUpdate As Boolean) As Boolean
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim sql As String
        Dim i As Integer
        Dim tokuiCode As Double
        Dim dv As DataView
        Dim findRegiRowNo As Integer
        Dim dateParamName As String

        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("得意先マスタレジ転送")
        Using fp As frmProgress = New frmProgress(Me._ProgressBaseForm)
            fp.ShowCancelButton = True
            fp.StatusText = "初期処理中です...."
            If Me._ShowProgressBar Then
                fp.Show()
            End If
            System.Windows.Forms.Application.DoEvents()

            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                Using dbPos As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectPos & CommonValue.DbPosPcMstName)
                    Try

                        dt2 = New DataTable
                        dt = New DataTable
                        If isAllUpdate = True Then
                            '得意先マスタを取得
                            sql = "SELECT * FROM MST_TOKUI ORDER BY コード;"
                        Else
                            sql = "SELECT * FROM MST_TOKUI WHERE 転送フラグ=1 ORDER BY コード;"
                        End If

                        dt2 = dbHachi.GetDataTable(sql)
                        If dt2 Is Nothing Then
                            Throw New System.Exception("得意先マスタを展開時にエラーが発生しました。")
                        End If
                        If dt2.Rows.Count <= 0 Then
                            Throw New NothingDataException("転送を行う得意先マスタが１件もありません。")
                        End If

                        fp.StatusText = "得意先をレジへ転送中です...."
                        dt = dbPos.GetDataTable("SELECT * FROM T_得意先マスタ;")
                        If dt Is Nothing Then
                            Throw New System.Exception("レジ得意先マスタを展開時にエラーが発生しました。")
                        End If

                        fp.Maximum = dt2.Rows.Count
                        dbPos.BeginTransaction()
                        dbHachi.BeginTransaction()
                        For i = 0 To dt2.Rows.Count - 1
                            tokuiCode = Convert.ToDouble(dt2.Rows(i)("コード"))
                            dv = New DataView(dt)
                            dv.Sort = "得意先コード"
                            findRegiRowNo = dv.Find(tokuiCode)

                            dbPos.Parameters.Clear()
                            If findRegiRowNo = -1 Then
                                ' INSERT lists 11 columns with 得意先コード first. UPDATE has 10
                                ' placeholders and carries the code as a literal, so the shared
                                ' parameters below serve both statements in the same order.
                                sql = "INSERT INTO T_得意先マスタ ([得意先コード] , [得意先名] , [フリガナ] , [郵便番号] , [住所1] , [住所2] , [電話番号] , [FAX番号], [得意先区分コード], [売掛現在残], [登録日]) VALUES (?,?,?,?,?,?,?,?,?,?,?);"
                                dbPos.Parameters.Add("@得意先コード", OleDbType.Double).Value = tokuiCode
                                dateParamName = "@登録日"
                            Else
                                sql = "UPDATE T_得意先マスタ SET [得意先名]=? , [フリガナ]=? , [郵便番号]=? , [住所1]=? , [住所2]=? , [電話番号]=? , [FAX番号]=? , [得意先区分コード]=? , [売掛現在残] =?, [変更日]=? WHERE 得意先コード=" & tokuiCode & ";"
                                dateParamName = "@変更日"
                            End If
                            ' The limits passed to ByteCutString are 40 for the name, 20 for the
                            ' reading, 8 for the postal code, 50 for each address line, and 13 for
                            ' each phone number.
                            dbPos.Parameters.Add("@得意先名", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("名称1")), 40)
                            dbPos.Parameters.Add("@フリガナ", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("検索コード")), 20)
                            dbPos.Parameters.Add("@郵便番号", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("郵便番号")), 8)
                            dbPos.Parameters.Add("@住所1", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("住所1")), 50)
                            dbPos.Parameters.Add("@住所2", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("住所2")), 50)
                            dbPos.Parameters.Add("@電話番号", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("電話番号")), 13)
                            dbPos.Parameters.Add("@FAX番号", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("FAX番号")), 13)
                            ' Convert.ToInt32 and Convert.ToDecimal are applied directly, so a
                            ' null 得意先分類1コード or 売掛現在残 in the source throws InvalidCastException,
                            ' and the whole run rolls back.
                            dbPos.Parameters.Add("@得意先区分コード", OleDbType.Integer).Value = Convert.ToInt32(dt2.Rows(i)("得意先分類1コード"))
                            dbPos.Parameters.Add("@売掛現在残", OleDbType.Decimal).Value = Convert.ToDecimal(dt2.Rows(i)("売掛現在残"))
                            dbPos.Parameters.Add(dateParamName, OleDbType.Date).Value = DateTime.Now

                            If dbPos.Execute(sql) < 0 Then
                                Throw New System.Exception(dbPos.myError)
                            End If

                            '転送フラグの状態をPC-HACHIに反映する
                            sql = "UPDATE MST_TOKUI SET 転送フラグ=0 WHERE コード=?;"
                            dbHachi.Parameters.Clear()
                            dbHachi.Parameters.Add("@コード", OleDbType.VarChar).Value = dt2.Rows(i)("コード").ToString
                            If dbHachi.Execute(sql) < 0 Then
                                Throw New System.Exception(dbHachi.myError)
                            End If

                            '進行状況バーに反映させる
                            fp.Value += 1
                            System.Windows.Forms.Application.DoEvents()

                            'キャンセルされてないか確認する
                            If fp.Canceled Then
                                Throw New CancelException("キャンセルされました。")
                            End If
                        Next

                        dbPos.CommitTransaction()
                        dbHachi.CommitTransaction()
                        Return True
                    Catch ex As System.Exception
                        dbPos.RollbackTransaction()
                        dbHachi.RollbackTransaction()
                        Throw ex
                    Finally
                        Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "得意先マスタレジ転送終了" & vbCrLf)
                    End Try
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Sends every MST_TANTO row to T_担当者マスタ, keyed by 担当者コード. There is no flag filter and no flag
    ''' reset, so dbHachi is only read and only dbPos uses a transaction. Otherwise the progress,
    ''' cancel and rollback flow matches SendRegiSyohinToDb.
    ''' </summary>
    Public Function SendRegiTantoToDb() As Boolean
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim sql As String
        Dim i As Integer
        Dim tantoCode As Integer
        Dim dv As DataView
        Dim findRegiRowNo As Integer
        Dim dateParamName As String

        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("担当者マスタレジ転送")
        Using fp As frmProgress = New frmProgress(Me._ProgressBaseForm)
            fp.ShowCancelButton = True
            fp.StatusText = "初期処理中です...."
            If Me._ShowProgressBar Then
                fp.Show()
            End If
            System.Windows.Forms.Application.DoEvents()

            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                Using dbPos As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectPos & CommonValue.DbPosPcMstName)
                    Try
                        dt2 = New DataTable
                        dt = New DataTable
                        '担当者マスタを取得
                        sql = "SELECT * FROM MST_TANTO ORDER BY コード;"
                        dt2 = dbHachi.GetDataTable(sql)
                        If dt2 Is Nothing Then
                            Throw New System.Exception("担当者マスタを展開時にエラーが発生しました。")
                        End If
                        If dt2.Rows.Count <= 0 Then
                            Throw New NothingDataException("転送を行う担当者マスタが１件もありません。")
                        End If

                        fp.StatusText = "担当者をレジへ転送中です...."
                        dt = dbPos.GetDataTable("SELECT * FROM T_担当者マスタ;")
                        If dt Is Nothing Then
                            Throw New System.Exception("レジ担当者マスタを展開時にエラーが発生しました。")
                        End If

                        fp.Maximum = dt2.Rows.Count
                        dbPos.BeginTransaction()
                        For i = 0 To dt2.Rows.Count - 1
                            ' The key must convert to Integer, both for DataView.Find on 担当者コード
                            ' and for the INSERT parameter; otherwise Convert.ToInt32 throws and
                            ' the run rolls back.
                            tantoCode = Convert.ToInt32(dt2.Rows(i)("コード"))
                            dv = New DataView(dt)
                            dv.Sort = "担当者コード"
                            findRegiRowNo = dv.Find(tantoCode)

                            dbPos.Parameters.Clear()
                            If findRegiRowNo = -1 Then
                                ' Here the timestamp columns are 作成日時 for inserts and 更新日時 for
                                ' updates. As in the other transfers, the update carries its key
                                ' as a literal in the WHERE clause.
                                sql = "INSERT INTO T_担当者マスタ ([担当者コード] , [担当者名], [フリガナ], [作成日時]) VALUES (?,?,?,?);"
                                dbPos.Parameters.Add("@担当者コード", OleDbType.Integer).Value = tantoCode
                                dateParamName = "@作成日時"
                            Else
                                sql = "UPDATE T_担当者マスタ SET [担当者名]=?, [フリガナ]=?, [更新日時]=? WHERE 担当者コード=" & tantoCode & ";"
                                dateParamName = "@更新日時"
                            End If
                            fp.Maximum = dt2.Rows.Count
                            ' The name is cut with a limit of 20 and the reading, from 検索コード, with
                            ' a limit of 10.
                            dbPos.Parameters.Add("@担当者名", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("名称")), 20)
                            dbPos.Parameters.Add("@フリガナ", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("検索コード")), 10)
                            dbPos.Parameters.Add(dateParamName, OleDbType.Date).Value = DateTime.Now

                            If dbPos.Execute(sql) < 0 Then
                                Throw New System.Exception(dbPos.myError)
                            End If

                            '進行状況バーに反映させる
                            fp.Value += 1
                            System.Windows.Forms.Application.DoEvents()

                            'キャンセルされてないか確認する
                            If fp.Canceled Then
                                Throw New CancelException("キャンセルされました。")
                            End If
                        Next

                        dbPos.CommitTransaction()
                        Return True
                    Catch ex As System.Exception
                        dbPos.RollbackTransaction()
                        Throw ex
                    Finally
                        Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "担当者マスタレジ転送終了" & vbCrLf)
                    End Try
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Sends every MST_SYOBUN1 row to the register's department table T_部門マスタ, keyed by 部門コード.
    ''' There is no flag filter or reset, so only the POS transaction is used.
    ''' </summary>
    Public Function SendRegiSyoBun1ToDb() As Boolean
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim sql As String
        Dim i As Integer
        Dim bunruiCode As Integer
        Dim dv As DataView
        Dim findRegiRowNo As Integer
        Dim dateParamName As String

        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("商品分類1マスタレジ転送")
        Using fp As frmProgress = New frmProgress(Me._ProgressBaseForm)
            fp.ShowCancelButton = True
            fp.StatusText = "初期処理中です...."
            If Me._ShowProgressBar Then
                fp.Show()
            End If
            System.Windows.Forms.Application.DoEvents()

            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                Using dbPos As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectPos & CommonValue.DbPosPcMstName)
                    Try
                        dt2 = New DataTable
                        dt = New DataTable
                        '商品分類1マスタを取得
                        sql = "SELECT * FROM MST_SYOBUN1 ORDER BY コード;"
                        dt2 = dbHachi.GetDataTable(sql)
                        If dt2 Is Nothing Then
                            Throw New System.Exception("商品分類1マスタを展開時にエラーが発生しました。")
                        End If

                        If dt2.Rows.Count <= 0 Then
                            Throw New NothingDataException("転送を行う商品分類1マスタが１件もありません。")
                        End If

                        fp.StatusText = "商品分類1をレジへ転送中です...."
                        dt = dbPos.GetDataTable("SELECT * FROM T_部門マスタ;")
                        If dt Is Nothing Then
                            Throw New System.Exception("レジ部門マスタを展開時にエラーが発生しました。")
                        End If

                        fp.Maximum = dt2.Rows.Count
                        dbPos.BeginTransaction()
                        For i = 0 To dt2.Rows.Count - 1
                            bunruiCode = Convert.ToInt32(dt2.Rows(i)("コード"))
                            dv = New DataView(dt)
                            dv.Sort = "部門コード"
                            findRegiRowNo = dv.Find(bunruiCode)

                            dbPos.Parameters.Clear()
                            If findRegiRowNo = -1 Then
                                sql = "INSERT INTO T_部門マスタ ([部門コード] , [部門名] , [売上課税区分] , [作成日時]) VALUES (?,?,?,?);"
                                dbPos.Parameters.Add("@部門コード", OleDbType.Integer).Value = bunruiCode
                                dateParamName = "@作成日時"
                            Else
                                sql = "UPDATE T_部門マスタ SET [部門名]=?, [売上課税区分]=? , [更新日時]=? WHERE 部門コード=" & bunruiCode & ";"
                                dateParamName = "@更新日時"
                            End If
                            dbPos.Parameters.Add("@部門名", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("名称")), 20)
                            ' 売上課税区分 is always sent as the fixed value 2, for inserts and updates
                            ' alike, without reading the source row.
                            dbPos.Parameters.Add("@売上課税区分", OleDbType.Integer).Value = 2
                            dbPos.Parameters.Add(dateParamName, OleDbType.Date).Value = DateTime.Now

                            If dbPos.Execute(sql) < 0 Then
                                Throw New System.Exception(dbPos.myError)
                            End If

                            '進行状況バーに反映させる
                            fp.Value += 1
                            System.Windows.Forms.Application.DoEvents()

                            'キャンセルされてないか確認する
                            If fp.Canceled Then
                                Throw New CancelException("キャンセルされました。")
                            End If
                        Next

                        dbPos.CommitTransaction()
                        Return True
                    Catch ex As System.Exception
                        dbPos.RollbackTransaction()
                        Throw ex
                    Finally
                        Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "商品分類1マスタレジ転送終了" & vbCrLf)
                    End Try
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Sends every MST_TOKUIBUN1 row to T_得意先区分マスタ, keyed by 得意先区分コード, with the name cut with a
    ''' limit of 20. There is no flag filter or reset, so only the POS transaction is used.
    ''' </summary>
    Public Function SendRegiTokuiBun1ToDb() As Boolean
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim sql As String
        Dim i As Integer
        Dim bunruiCode As Integer
        Dim dv As DataView
        Dim findRegiRowNo As Integer
        Dim dateParamName As String
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("得意先分類1マスタレジ転送")
        Using fp As frmProgress = New frmProgress(Me._ProgressBaseForm)
            fp.ShowCancelButton = True
            fp.StatusText = "初期処理中です...."
            If Me._ShowProgressBar Then
                fp.Show()
            End If
            System.Windows.Forms.Application.DoEvents()

            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                Using dbPos As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectPos & CommonValue.DbPosPcMstName)
                    Try
                        dt2 = New DataTable
                        dt = New DataTable
                        '得意先分類1マスタを取得
                        sql = "SELECT * FROM MST_TOKUIBUN1 ORDER BY コード;"
                        dt2 = dbHachi.GetDataTable(sql)
                        If dt2 Is Nothing Then
                            Throw New System.Exception("得意先分類1マスタを展開時にエラーが発生しました。")
                        End If

                        If dt2.Rows.Count <= 0 Then
                            Throw New NothingDataException("転送を行う得意先分類1マスタが１件もありません。")
                        End If

                        fp.StatusText = "得意先分類1をレジへ転送中です...."
                        dt = dbPos.GetDataTable("SELECT * FROM T_得意先区分マスタ;")
                        If dt Is Nothing Then
                            Throw New System.Exception("レジ得意先区分マスタを展開時にエラーが発生しました。")
                        End If

                        fp.Maximum = dt2.Rows.Count
                        dbPos.BeginTransaction()
                        For i = 0 To dt2.Rows.Count - 1
                            bunruiCode = Convert.ToInt32(dt2.Rows(i)("コード"))
                            dv = New DataView(dt)
                            dv.Sort = "得意先区分コード"
                            findRegiRowNo = dv.Find(bunruiCode)

                            dbPos.Parameters.Clear()
                            If findRegiRowNo = -1 Then
                                sql = "INSERT INTO T_得意先区分マスタ ([得意先区分コード],[得意先区分名],[作成日時]) VALUES (?,?,?);"
                                dbPos.Parameters.Add("@得意先区分コード", OleDbType.Integer).Value = bunruiCode
                                dateParamName = "@作成日時"
                            Else
                                sql = "UPDATE T_得意先区分マスタ SET [得意先区分名]=?, [更新日時]=? WHERE 得意先区分コード=" & bunruiCode & ";"
                                dateParamName = "@更新日時"
                            End If
                            dbPos.Parameters.Add("@得意先区分名", OleDbType.VarChar).Value = CommonUtil.ByteCutString(Convert.ToString(dt2.Rows(i)("名称")), 20)
                            dbPos.Parameters.Add(dateParamName, OleDbType.Date).Value = DateTime.Now

                            If dbPos.Execute(sql) < 0 Then
                                Throw New System.Exception(dbPos.myError)
                            End If

                            '進行状況バーに反映させる
                            fp.Value += 1
                            System.Windows.Forms.Application.DoEvents()

                            'キャンセルされてないか確認する
                            If fp.Canceled Then
                                Throw New CancelException("キャンセルされました。")
                            End If
                        Next

                        dbPos.CommitTransaction()
                        Return True
                    Catch ex As System.Exception
                        dbPos.RollbackTransaction()
                        Throw ex
                    Finally
                        Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "得意先分類1マスタレジ転送終了" & vbCrLf)
                    End Try
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same flow for customer-specific prices: MST_TANKARIREKI rows go to T_得意先別商品別単価マスタ, keyed by
    ''' the pair 得意先コード and 商品コード. Here isUpdate plays the role isAllUpdate has elsewhere: True
    ''' sends all rows, False only flagged ones. Each sent row has its flag reset by both key
    ''' columns, and both transactions commit at the end.
    ''' </summary>
    Public Function SendRegiTankaRirekiToDb(ByVal isUpdate As Boolean) As Boolean
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim sql As String
        Dim i As Integer
        Dim hinCode As String
        Dim tokuiCode As Double
        Dim dv As DataView
        Dim findRegiRowNo As Integer

        Dim id() As Object

        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("単価履歴マスタレジ転送")
        Using fp As frmProgress = New frmProgress(Me._ProgressBaseForm)
            fp.ShowCancelButton = True
            fp.StatusText = "初期処理中です...."
            If Me._ShowProgressBar Then
                fp.Show()
            End If
            System.Windows.Forms.Application.DoEvents()

            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                Using dbPos As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectPos & CommonValue.DbPosPcMstName)
                    Try

                        dt2 = New DataTable
                        dt = New DataTable
                        If isUpdate = True Then
                            sql = "SELECT * FROM MST_TANKARIREKI ORDER BY 得意先コード;"
                        Else
                            sql = "SELECT * FROM MST_TANKARIREKI WHERE 転送フラグ=1 ORDER BY 得意先コード;"
                        End If

                        dt2 = dbHachi.GetDataTable(sql)
                        If dt2 Is Nothing Then
                            Throw New System.Exception("単価履歴マスタを展開時にエラーが発生しました。")
                        End If

                        If dt2.Rows.Count <= 0 Then
                            Throw New NothingDataException("転送を行う単価履歴マスタが１件もありません。")
                        End If

                        fp.StatusText = "単価履歴をレジへ転送中です...."
                        dt = dbPos.GetDataTable("SELECT * FROM T_得意先別商品別単価マスタ;")
                        If dt Is Nothing Then
                            Throw New System.Exception("レジ得意先別商品別単価マスタを展開時にエラーが発生しました。")
                        End If

                        fp.Maximum = dt2.Rows.Count
                        dbPos.BeginTransaction()
                        dbHachi.BeginTransaction()
                        For i = 0 To dt2.Rows.Count - 1

                            '商品コードを読み込む
                            hinCode = Convert.ToString(dt2.Rows(i)("コード"))
                            tokuiCode = Convert.ToDouble(dt2.Rows(i)("得意先コード"))
                            dv = New DataView(dt)
                            ' The sort lists 得意先コード then 商品コード, and the key array passed to Find
                            ' follows the same order and types, a Double and a String. Example:
                            ' key {1001, "A100"} matches only a register row holding both values.
                            dv.Sort = "得意先コード,商品コード"
                            id = New Object() {tokuiCode, hinCode}

                            findRegiRowNo = dv.Find(id)

                            dbPos.Parameters.Clear()
                            If findRegiRowNo = -1 Then
                                sql = "INSERT INTO T_得意先別商品別単価マスタ ([得意先コード] , [商品コード] , [単価] , [税区分]) VALUES (?,?,?,?);"
                                dbPos.Parameters.Add("@得意先コード", OleDbType.Double).Value = tokuiCode
                                dbPos.Parameters.Add("@商品コード", OleDbType.VarChar).Value = hinCode
                            Else
                                ' UPDATE embeds tokuiCode as a literal and binds 商品コード as its last
                                ' placeholder, which is why hinCode is added again after 単価 and
                                ' 税区分 below.
                                sql = "UPDATE T_得意先別商品別単価マスタ SET [単価]=? , [税区分]=?  WHERE 得意先コード=" & tokuiCode & " AND 商品コード=?;"
                            End If
                            dbPos.Parameters.Add("@単価", OleDbType.Decimal).Value = dt2.Rows(i)("単価")
                            dbPos.Parameters.Add("@税区分", OleDbType.Integer).Value = dt2.Rows(i)("税区分")
                            If findRegiRowNo <> -1 Then
                                dbPos.Parameters.Add("@商品コード", OleDbType.VarChar).Value = hinCode
                            End If

                            If dbPos.Execute(sql) < 0 Then
                                Throw New System.Exception(dbPos.myError)
                            End If
                            '転送フラグの状態をPC-HACHIに反映する
                            sql = "UPDATE MST_TANKARIREKI SET 転送フラグ=0 WHERE コード=?  AND 得意先コード=?;"
                            dbHachi.Parameters.Clear()
                            ' The reset matches on both コード and 得意先コード, each sent as text, so only
                            ' the one price row just sent is cleared.
                            dbHachi.Parameters.Add("@コード", OleDbType.VarChar).Value = dt2.Rows(i)("コード").ToString
                            dbHachi.Parameters.Add("@得意先コード", OleDbType.VarChar).Value = dt2.Rows(i)("得意先コード").ToString
                            If dbHachi.Execute(sql) < 0 Then
                                Throw New System.Exception(dbHachi.myError)
                            End If

                            '進行状況バーに反映させる
                            fp.Value += 1
                            System.Windows.Forms.Application.DoEvents()

                            'キャンセルされてないか確認する
                            If fp.Canceled Then
                                Throw New CancelException("キャンセルされました。")
                            End If
                        Next

                        dbPos.CommitTransaction()
                        dbHachi.CommitTransaction()
                        Return True
                    Catch ex As System.Exception
                        dbPos.RollbackTransaction()
                        dbHachi.RollbackTransaction()
                        Throw ex
                    Finally
                        Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "単価履歴マスタレジ転送終了" & vbCrLf)
                    End Try
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Same flow for stock: MST_GENZAIKO rows, all of them or only flagged ones, are upserted into
    ''' T_現在庫マスタ by コード, and their flag is reset, with both transactions committed at the end. The
    ''' stock figure sent is the sum of two source columns, not the stored 現在庫 alone.
    ''' </summary>
    Public Function SendRegiGenZaikoToDb(ByVal isAllUpdate As Boolean) As Boolean
        Dim dt As DataTable
        Dim dt2 As DataTable
        Dim sql As String
        Dim i As Integer
        Dim hinCode As String
        Dim dv As DataView
        Dim findRegiRowNo As Integer

        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("現在庫マスタレジ転送")
        Using fp As frmProgress = New frmProgress(Me._ProgressBaseForm)
            fp.ShowCancelButton = True
            fp.StatusText = "初期処理中です...."
            If Me._ShowProgressBar Then
                fp.Show()
            End If
            System.Windows.Forms.Application.DoEvents()

            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                Using dbPos As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectPos & CommonValue.DbPosPcMstName)
                    Try
                        dt2 = New DataTable
                        dt = New DataTable
                        '全ての現在庫マスタが更新対象なのか
                        If isAllUpdate = True Then
                            '現在庫マスタを取得
                            sql = "SELECT * FROM MST_GENZAIKO ORDER BY コード;"
                        Else
                            '転送対象の現在庫マスタのみ
                            sql = "SELECT * FROM MST_GENZAIKO WHERE 転送フラグ=1 ORDER BY コード;"
                        End If

                        dt2 = dbHachi.GetDataTable(sql)
                        If dt2 Is Nothing Then
                            Throw New System.Exception("現在庫マスタを展開時にエラーが発生しました。")
                        End If
                        If dt2.Rows.Count <= 0 Then
                            Throw New NothingDataException("転送を行う現在庫マスタが１件もありません。")
                        End If

                        fp.StatusText = "現在庫をレジへ転送中です...."
                        dt = dbPos.GetDataTable("SELECT * FROM T_現在庫マスタ;")
                        If dt Is Nothing Then
                            Throw New System.Exception("レジ現在庫マスタを展開時にエラーが発生しました。")
                        End If

                        fp.Maximum = dt2.Rows.Count
                        dbPos.BeginTransaction()
                        dbHachi.BeginTransaction()
                        For i = 0 To dt2.Rows.Count - 1
                            'コードを読み込む
                            hinCode = Convert.ToString(dt2.Rows(i)("コード"))
                            dv = New DataView(dt)
                            dv.Sort = "コード"
                            findRegiRowNo = dv.Find(hinCode)

                            dbPos.Parameters.Clear()
                            If findRegiRowNo = -1 Then
                                ' INSERT binds コード first; UPDATE binds it last for WHERE コード=?,
                                ' which is why hinCode is added again after 更新日. The date
                                ' parameter has the same name in both.
                                sql = "INSERT INTO T_現在庫マスタ ([コード], [商品名], [倉庫コード], [倉庫名], [現在庫], [適正在庫], [更新日]) VALUES (?,?,?,?,?,?,?);"
                                dbPos.Parameters.Add("@コード", OleDbType.VarChar).Value = hinCode
                            Else
                                sql = "UPDATE T_現在庫マスタ SET [商品名]=?, [倉庫コード]=?, [倉庫名]=?, [現在庫]=?, [適正在庫]=?, [更新日]=? WHERE コード=?;"
                            End If
                            dbPos.Parameters.Add("@商品名", OleDbType.VarChar).Value = Convert.ToString(dt2.Rows(i)("商品名"))
                            dbPos.Parameters.Add("@倉庫コード", OleDbType.Integer).Value = Convert.ToInt32(dt2.Rows(i)("倉庫コード"))
                            dbPos.Parameters.Add("@倉庫名", OleDbType.VarChar).Value = Convert.ToString(dt2.Rows(i)("倉庫名"))
                            '現在庫とレジ売上数の合算
                            dbPos.Parameters.Add("@現在庫", OleDbType.Double).Value = Convert.ToDouble(dt2.Rows(i)("現在庫")) + Convert.ToDouble(dt2.Rows(i)("レジ売上数"))
                            dbPos.Parameters.Add("@適正在庫", OleDbType.Double).Value = Convert.ToDouble(dt2.Rows(i)("適正在庫"))
                            dbPos.Parameters.Add("@更新日", OleDbType.Date).Value = DateTime.Now
                            If findRegiRowNo <> -1 Then
                                dbPos.Parameters.Add("@コード", OleDbType.VarChar).Value = hinCode
                            End If

                            If dbPos.Execute(sql) < 0 Then
                                Throw New System.Exception(dbPos.myError)
                            End If

                            '転送フラグの状態をPC-HACHIに反映する
                            sql = "UPDATE MST_GENZAIKO SET 転送フラグ=0 WHERE コード=?;"
                            dbHachi.Parameters.Clear()
                            dbHachi.Parameters.Add("@コード", OleDbType.VarChar).Value = dt2.Rows(i)("コード").ToString
                            If dbHachi.Execute(sql) < 0 Then
                                Throw New System.Exception(dbHachi.myError)
                            End If

                            '進行状況バーに反映させる
                            fp.Value += 1
                            System.Windows.Forms.Application.DoEvents()

                            'キャンセルされてないか確認する
                            If fp.Canceled Then
                                Throw New CancelException("キャンセルされました。")
                            End If
                        Next

                        dbPos.CommitTransaction()
                        dbHachi.CommitTransaction()
                        Return True
                    Catch ex As System.Exception
                        dbPos.RollbackTransaction()
                        dbHachi.RollbackTransaction()
                        Throw ex
                    Finally
                        Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "現在庫マスタレジ転送終了" & vbCrLf)
                    End Try
                End Using
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Exports product master rows as a CSV file for the register instead of writing to its
    ''' database. The SELECT renames MST_SYOHIN columns to the register's names and excludes one
    ''' fixed コード value; unless isAllUpdate is True, it keeps only flagged rows. After ToCsv writes
    ''' the file, 転送フラグ is reset with a single UPDATE. There is no transaction or progress window
    ''' here, so a failing reset leaves the file already written.
    ''' </summary>
    Public Function SendRegiSyohinToText(ByVal isAllUpdate As Boolean) As Boolean
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("商品マスタレジ転送")
        Try
            Dim dt As DataTable
            Dim sql As String
            Dim kana As String

            '使用する名称の設定
            Select Case SettingsMain.Setting.RegiKana
                ' Same RegiKana mapping as SendRegiSyohinToDb, done inside Access SQL with STRCONV
                ' and LEFT(...,50) rather than with ByteCutString and a limit of 30; any other
                ' value selects an empty string literal.
                Case 1
                    kana = "LEFT(STRCONV([検索コード],8),50)"
                Case 2
                    kana = "LEFT(STRCONV([名称1],8),50)"
                Case 3
                    kana = "LEFT(STRCONV([名称2],8),50)"
                Case 4
                    kana = "LEFT(STRCONV([名称3],8),50)"
                Case 5
                    kana = "LEFT(STRCONV([名称4],8),50)"
                Case 6
                    kana = "LEFT(STRCONV([名称5],8),50)"
                Case Else
                    kana = "''"
            End Select

            ' The two queries differ only in their WHERE clause. Unlike the database transfer, 単価
            ' is 使用単価 as stored, with no SuryoMultiply factor, and no 予備コード column is selected.
            If isAllUpdate = True Then
                sql = "SELECT コード AS 商品コード, 名称1 AS 商品名, 名称2 AS 商品名2, 名称3 AS 商品名3, " & kana & " AS フリガナ, 商品分類1コード AS 部門コード, 仕入先コード, 使用単価 AS 単価, 原価, 税区分 AS 消費税区分, 売価1 AS 単価1, 売価2 AS 単価2, 売価3 AS 単価3, 売価4 AS 単価4, 売価5 AS 単価5, 単位, 端数計算方法 " & _
                      "FROM MST_SYOHIN " & _
                      "WHERE コード<>'0000000000000' " & _
                      "ORDER BY コード;"
            Else
                sql = "SELECT コード AS 商品コード, 名称1 AS 商品名, 名称2 AS 商品名2, 名称3 AS 商品名3, " & kana & " AS フリガナ, 商品分類1コード AS 部門コード, 仕入先コード, 使用単価 AS 単価, 原価, 税区分 AS 消費税区分, 売価1 AS 単価1, 売価2 AS 単価2, 売価3 AS 単価3, 売価4 AS 単価4, 売価5 AS 単価5, 単位, 端数計算方法 " & _
                      "FROM MST_SYOHIN " & _
                      "WHERE ((コード<>'0000000000000') AND (転送フラグ=1)) " & _
                      "ORDER BY コード;"
            End If

            dt = New DataTable
            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                dt = dbHachi.GetDataTable(sql)
                If dt Is Nothing Then
                    Throw New System.Exception("商品マスタを展開時にエラーが発生しました。")
                End If
                If dt.Rows.Count <= 0 Then
                    Throw New NothingDataException("転送を行う商品マスタが１件もありません。")
                End If
                '書込み
                Using csv As New ToCsv(Me.PosCsvPath & SettingsMain.Setting.SendRegiMaster.Syohin)
                    csv.Put(dt)
                End Using
                ' With isAllUpdate True there is no WHERE, so every row's flag is cleared; with
                ' False, only rows whose flag is 1 are cleared.
                sql = "UPDATE MST_SYOHIN SET 転送フラグ=0"
                If isAllUpdate = False Then
                    sql &= " WHERE 転送フラグ=1;"
                End If
                If dbHachi.Execute(sql) < 0 Then
                    Throw New System.Exception(dbHachi.myError)
                End If
                ' Reached only after the file is written and the flags are reset;
                ' NothingDataException is thrown before any file is created.
                Return True
            End Using
        Catch ex As System.Exception
            ' The exception is rethrown unchanged, and the Finally still logs the elapsed time.
            Throw
        Finally
            Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "商品マスタレジ転送終了" & vbCrLf)
        End Try
    End Function

    ''' <summary>
    ''' Exports the supplier master to a CSV file named by
    ''' SettingsMain.Setting.SendRegiMaster.Shiire under PosCsvPath: all rows, or only flagged ones
    ''' when isAllUpdate is False. 転送フラグ is then reset with one UPDATE. The column set is wider than
    ''' what SendRegiShiireToDb writes, adding reading, address, phone, mobile, mail address and
    ''' staff code.
    ''' </summary>
    Public Function SendRegiShiireToText(ByVal isAllUpdate As Boolean) As Boolean
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("仕入先マスタレジ転送")
        Try
            Dim dt As DataTable
            Dim sql As String
            If isAllUpdate = True Then
                sql = "SELECT コード AS 仕入先コード, 名称1 AS 仕入先名, 検索コード AS フリガナ, 郵便番号, 住所1, 住所2, 電話番号, FAX番号, 携帯番号, アドレス, 担当者コード " & _
                      "FROM MST_SHIIRE " & _
                      "ORDER BY コード;"
            Else
                sql = "SELECT コード AS 仕入先コード, 名称1 AS 仕入先名, 検索コード AS フリガナ, 郵便番号, 住所1, 住所2, 電話番号, FAX番号, 携帯番号, アドレス, 担当者コード " & _
                      "FROM MST_SHIIRE " & _
                      "WHERE 転送フラグ=1 " & _
                      "ORDER BY コード;"
            End If
            dt = New DataTable
            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                dt = dbHachi.GetDataTable(sql)
                If dt Is Nothing Then
                    Throw New System.Exception("仕入先マスタを展開時にエラーが発生しました。")
                End If
                If dt.Rows.Count <= 0 Then
                    Throw New NothingDataException("転送を行う仕入先マスタが１件もありません。")
                End If
                '書込み
                Using csv As New ToCsv(Me.PosCsvPath & SettingsMain.Setting.SendRegiMaster.Shiire)
                    csv.Put(dt)
                End Using
                sql = "UPDATE MST_SHIIRE SET 転送フラグ=0"
                If isAllUpdate = False Then
                    ' Appending the WHERE only when isAllUpdate is False mirrors the SELECT, so
                    ' the cleared rows are the selected ones.
                    sql &= " WHERE 転送フラグ=1;"
                End If
                If dbHachi.Execute(sql) < 0 Then
                    Throw New System.Exception(dbHachi.myError)
                End If
                Return True
            End Using
        Catch ex As System.Exception
            Throw
        Finally
            Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "仕入先マスタレジ転送終了" & vbCrLf)
        End Try
    End Function

    ''' <summary>
    ''' Exports the customer master to the CSV file SendRegiMaster.Tokui under PosCsvPath, all rows
    ''' or only flagged ones. 転送フラグ is then reset with one UPDATE. 得意先分類1コード keeps its source name
    ''' here, whereas SendRegiTokuiToDb writes it as 得意先区分コード.
    ''' </summary>
    Public Function SendRegiTokuiToText(ByVal isAllUpdate As Boolean) As Boolean
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("得意先マスタレジ転送")
        Try
            Dim dt As DataTable
            Dim sql As String
            If isAllUpdate = True Then
                sql = "SELECT コード AS 得意先コード, 検索コード AS フリガナ, 名称1 AS 得意先名, 郵便番号, 住所1, 住所2, 電話番号, FAX番号, アドレス, 得意先分類1コード,売掛現在残 " & _
                      "FROM MST_TOKUI " & _
                      "ORDER BY コード"
            Else
                sql = "SELECT コード AS 得意先コード, 検索コード AS フリガナ, 名称1 AS 得意先名, 郵便番号, 住所1, 住所2, 電話番号, FAX番号, アドレス, 得意先分類1コード,売掛現在残 " & _
                      "FROM MST_TOKUI " & _
                      "WHERE 転送フラグ=1 " & _
                      "ORDER BY コード; "
            End If
            dt = New DataTable
            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                dt = dbHachi.GetDataTable(sql)
                If dt Is Nothing Then
                    Throw New System.Exception("得意先マスタを展開時にエラーが発生しました。")
                End If
                If dt.Rows.Count <= 0 Then
                    Throw New NothingDataException("転送を行う得意先マスタが１件もありません。")
                End If
                '書込み
                Using csv As New ToCsv(Me.PosCsvPath & SettingsMain.Setting.SendRegiMaster.Tokui)
                    csv.Put(dt)
                End Using
                sql = "UPDATE MST_TOKUI SET 転送フラグ=0"
                If isAllUpdate = False Then
                    ' As in the other text exports, the flag reset is not part of any transaction
                    ' with the file write.
                    sql &= " WHERE 転送フラグ=1;"
                End If
                If dbHachi.Execute(sql) < 0 Then
                    Throw New System.Exception(dbHachi.myError)
                End If
                Return True
            End Using
        Catch ex As System.Exception
            Throw
        Finally
            Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "得意先マスタレジ転送終了" & vbCrLf)
        End Try
    End Function

    ''' <summary>
    ''' Exports every MST_TANTO row, with code, reading and name, to the CSV file
    ''' SendRegiMaster.Tanto under PosCsvPath. There is no flag filter and no UPDATE, so repeated
    ''' calls produce the same file as long as the source is unchanged.
    ''' </summary>
    Public Function SendRegiTantoToText() As Boolean
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("担当者マスタレジ転送")
        Try
            Dim dt As DataTable
            Dim sql As String
            sql = "SELECT コード AS 担当者コード, 検索コード AS フリガナ, 名称 " & _
                  "FROM MST_TANTO " & _
                  "ORDER BY コード;"

            dt = New DataTable
            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                dt = dbHachi.GetDataTable(sql)
                If dt Is Nothing Then
                    Throw New System.Exception("担当者マスタを展開時にエラーが発生しました。")
                End If
                If dt.Rows.Count <= 0 Then
                    Throw New NothingDataException("転送を行う担当者マスタが１件もありません。")
                End If
                '書込み
                Using csv As New ToCsv(Me.PosCsvPath & SettingsMain.Setting.SendRegiMaster.Tanto)
                    csv.Put(dt)
                End Using
            End Using
            Return True
        Catch ex As System.Exception
            Throw
        Finally
            Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "担当者マスタレジ転送終了" & vbCrLf)
        End Try
    End Function

    ''' <summary>
    ''' Exports every MST_SYOBUN1 row, code and name only, to the CSV file SendRegiMaster.Bunrui
    ''' under PosCsvPath. There is no flag filter or reset, and unlike SendRegiSyoBun1ToDb no 売上課税区分
    ''' value is included.
    ''' </summary>
    Public Function SendRegiSyoBun1ToText() As Boolean
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("商品分類1マスタレジ転送")
        Try
            Dim dt As DataTable
            Dim sql As String
            sql = "SELECT コード, 名称 " & _
                  "FROM MST_SYOBUN1 " & _
                  "ORDER BY コード;"

            dt = New DataTable
            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                dt = dbHachi.GetDataTable(sql)
                If dt Is Nothing Then
                    Throw New System.Exception("商品分類1マスタを展開時にエラーが発生しました。")
                End If
                If dt.Rows.Count <= 0 Then
                    Throw New NothingDataException("転送を行う商品分類1マスタが１件もありません。")
                End If
                '書込み
                Using csv As New ToCsv(Me.PosCsvPath & SettingsMain.Setting.SendRegiMaster.Bunrui)
                    csv.Put(dt)
                End Using
            End Using
            Return True
        Catch ex As System.Exception
            Throw
        Finally
            Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "商品分類1マスタレジ転送終了" & vbCrLf)
        End Try
    End Function

    ''' <summary>
    ''' Exports every MST_TOKUIBUN1 row, code and name, to the CSV file SendRegiMaster.TokuiBunrui
    ''' under PosCsvPath. There is no flag filter or reset.
    ''' </summary>
    Public Function SendRegiTokuiBun1ToText() As Boolean
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("得意先分類1マスタレジ転送")
        Try
            Dim dt As DataTable
            Dim sql As String
            sql = "SELECT コード, 名称 " & _
                  "FROM MST_TOKUIBUN1 " & _
                  "ORDER BY コード;"

            dt = New DataTable
            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                dt = dbHachi.GetDataTable(sql)
                If dt Is Nothing Then
                    Throw New System.Exception("得意先分類1マスタを展開時にエラーが発生しました。")
                End If
                If dt.Rows.Count <= 0 Then
                    Throw New NothingDataException("転送を行う得意先分類1マスタが１件もありません。")
                End If
                '書込み
                Using csv As New ToCsv(Me.PosCsvPath & SettingsMain.Setting.SendRegiMaster.TokuiBunrui)
                    csv.Put(dt)
                End Using
            End Using
            Return True
        Catch ex As System.Exception
            Throw
        Finally
            Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "得意先分類1マスタレジ転送終了" & vbCrLf)
        End Try
    End Function

    ''' <summary>
    ''' Exports customer-specific prices to the CSV file SendRegiMaster.TokuiTank under PosCsvPath:
    ''' all rows, or only flagged ones when isAllUpdate is False, ordered by 得意先コード. 転送フラグ is then
    ''' reset with one UPDATE covering the same set of rows.
    ''' </summary>
    Public Function SendRegiTankRirekiToText(ByVal isAllUpdate As Boolean) As Boolean
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("単価履歴マスタレジ転送")
        Try
            Dim dt As DataTable
            Dim sql As String
            If isAllUpdate = True Then
                sql = "SELECT 得意先コード, コード AS 商品コード, 単価, 税区分 " & _
                      "FROM MST_TANKARIREKI " & _
                      "ORDER BY 得意先コード;"
            Else
                sql = "SELECT 得意先コード, コード AS 商品コード, 単価, 税区分 " & _
                      "FROM MST_TANKARIREKI " & _
                      "WHERE 転送フラグ=1 " & _
                      "ORDER BY 得意先コード;"
            End If

            dt = New DataTable
            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                dt = dbHachi.GetDataTable(sql)
                If dt Is Nothing Then
                    Throw New System.Exception("単価履歴マスタを展開時にエラーが発生しました。")
                End If
                If dt.Rows.Count <= 0 Then
                    Throw New NothingDataException("転送を行う単価履歴マスタが１件もありません。")
                End If
                '書込み
                Using csv As New ToCsv(Me.PosCsvPath & SettingsMain.Setting.SendRegiMaster.TokuiTank)
                    csv.Put(dt)
                End Using
                sql = "UPDATE MST_TANKARIREKI SET 転送フラグ=0"
                If isAllUpdate = False Then
                    sql &= " WHERE 転送フラグ=1;"
                End If
                If dbHachi.Execute(sql) < 0 Then
                    Throw New System.Exception(dbHachi.myError)
                End If
                Return True
            End Using
        Catch ex As System.Exception
            Throw
        Finally
            Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "単価履歴マスタレジ転送終了" & vbCrLf)
        End Try
    End Function

    ''' <summary>
    ''' Exports stock rows to the CSV file SendRegiMaster.GenZaiko under PosCsvPath, all rows or
    ''' only flagged ones. 転送フラグ is then reset. 現在庫 is exported as stored, without the レジ売上数 added
    ''' by SendRegiGenZaikoToDb.
    ''' </summary>
    Public Function SendRegiGenZaikoToText(ByVal isAllUpdate As Boolean) As Boolean
        '処理開始時間
        Dim _utime As Integer = System.Environment.TickCount
        '開始
        Console.WriteLine("現在庫マスタレジ転送")
        Try
            Dim dt As DataTable
            Dim sql As String
            If isAllUpdate = True Then
                sql = "SELECT コード, 商品名, 倉庫コード, 倉庫名, 現在庫, 適正在庫 " & _
                      "FROM MST_GENZAIKO " & _
                      "ORDER BY コード;"
            Else
                sql = "SELECT コード, 商品名, 倉庫コード, 倉庫名, 現在庫, 適正在庫 " & _
                      "FROM MST_GENZAIKO " & _
                      "WHERE (転送フラグ=1) " & _
                      "ORDER BY コード;"
            End If
            dt = New DataTable
            Using dbHachi As JetDbAccess = New JetDbAccess(SettingsMain.Setting.strConnectLink)
                dt = dbHachi.GetDataTable(sql)
                If dt Is Nothing Then
                    Throw New System.Exception("現在庫マスタを展開時にエラーが発生しました。")
                End If
                If dt.Rows.Count <= 0 Then
                    Throw New NothingDataException("転送を行う現在庫マスタが１件もありません。")
                End If
                '書込み
                Using csv As New ToCsv(Me.PosCsvPath & SettingsMain.Setting.SendRegiMaster.GenZaiko)
                    csv.Put(dt)
                End Using
                sql = "UPDATE MST_GENZAIKO SET 転送フラグ=0"
                If isAllUpdate = False Then
                    sql &= " WHERE 転送フラグ=1;"
                End If
                If dbHachi.Execute(sql) < 0 Then
                    Throw New System.Exception(dbHachi.myError)
                End If
                Return True
            End Using
        Catch ex As System.Exception
            Throw
        Finally
            Console.WriteLine("処理時間：" & (System.Environment.TickCount - _utime).ToString & "ミリ秒(" & (System.Environment.TickCount - _utime).ToString / 1000 & "秒)" & vbCrLf & "現在庫マスタレジ転送終了" & vbCrLf)
        End Try
    End Function
#End Region

#Region "Dispose"
    'IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' A second call finds disposedValue True and does nothing more. No field of the class
        ' holds a connection, since each method opens and disposes its own JetDbAccess, so the
        ' disposing branch has nothing to release.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#End Region

#Region " IDisposable Support "
    ' Visual Basic のこのコードは、破棄可能なパターンを正しく実装するために追加されました。
    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' Visual Basic はこのコードを追加して、破棄可能なパターンを正しく実装します。
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) メソッドに記述します
        Dispose(True)
        ' Finalization is suppressed after explicit disposal; the class declares no finalizer of
        ' its own.
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
