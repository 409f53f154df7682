Imports System.Data.OleDb
Imports System.Globalization
Imports System.IO
Imports System.Text

''' <summary>
''' The register link (Regi): settlements list, sales import and master sending, on register
''' databases (PcSys/PcUri/PcMst.dat) and CSV files made by the tests through the database stand-in.
''' </summary>
Public Class RegiTests

    ''' <summary>
    ''' Code page 932 is Shift_JIS, the encoding used to write and read the register CSV files.
    ''' </summary>
    Private Shared ReadOnly Sjis As Encoding = Encoding.GetEncoding(932)

    Private Shared Function NewEnv() As SettingsMain
        Dim st As SettingsMain = TestEnv.NewSettings()
        ' The register database folder is created so that tests can write PcSys, PcUri and PcMst
        ' there before any register code runs.
        Directory.CreateDirectory(st.PosDbFolder)
        Return st
    End Function

    ''' <summary>values を ? に順に渡して sql を実行する</summary>
    Private Shared Sub Exec(ByVal path As String, ByVal sql As String, ByVal ParamArray values() As Object)
        ' OleDb binds parameters by position to each ?, so the @p names are only labels and the
        ' values must follow the order of the markers. A failing statement fails the assertion
        ' with the database's error text.
        Using db As New JetDbAccess(path)
            For i As Integer = 0 To values.Length - 1
                db.Parameters.Add("@p" & i, OleDbType.Variant).Value = values(i)
            Next
            Assert.True(db.Execute(sql) >= 0, db.myError)
        End Using
    End Sub

    Private Shared Function Table(ByVal path As String, ByVal sql As String) As DataTable
        Using db As New JetDbAccess(path)
            Dim dt As DataTable = db.GetDataTable(sql)
            ' GetDataTable returns Nothing on failure, so the assertion carries the error text.
            Assert.True(dt IsNot Nothing, db.myError)
            Return dt
        End Using
    End Function

    <Fact>
    Public Sub SettlementsFromDbAreSettledOnesNewestFirstRecentUnlessAll()
        Dim st As SettingsMain = NewEnv()
        ' The rows are registers 1 and 2 settled yesterday evening, register 3 unsettled, and
        ' register 1 settled four months back. The recent list keeps only 2 then 1, newest first,
        ' with a ja-JP weekday display date. The full list returns 3 rows, dropping only the
        ' unsettled one.
        Dim recent As Date = Now.Date.AddDays(-1).AddHours(18)
        For Each r As Object() In New Object()() {New Object() {recent, 1, 1}, New Object() {recent.AddHours(1), 2, 1},
                                                  New Object() {recent, 3, 0}, New Object() {recent.AddMonths(-4), 1, 1}}
            Exec(st.strConnectPos & "PcSys.dat", "INSERT INTO T_システム日付 (システム日付, レジ番号, 精算フラグ) VALUES (?,?,?)", r)
        Next

        Using rg As New HViceMinister.Regi
            Dim dt As DataTable = rg.GetSysDateFromDb(False)
            Assert.Equal(New Integer() {2, 1}, dt.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToInt32(r("レジ番号"))))
            Assert.Equal(recent.AddHours(1).ToString("yyyy/MM/dd (ddd) HH:mm:ss", New CultureInfo("ja-JP")), dt.Rows(0)("表示用日付"))
            Assert.Equal(recent.AddHours(1), Convert.ToDateTime(dt.Rows(0)("日付")))
            Assert.Equal(3, rg.GetSysDateFromDb(True).Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub GridKeysOfAnEditableListStayInsideTheGrid()
        ' 精算一覧の表（DataGridViewEx）を編集できる状態にして、Enter・↑ で動かす
        Using frm As New Form
            Dim grid As New HViceMinister.DataGridViewEx
            grid.AllowUserToAddRows = False
            frm.Controls.Add(grid)
            For Each name As String In {"A", "B", "C"}
                grid.Columns.Add(name, name)
            Next
            frm.Show()
            Application.DoEvents()
            ' 行が無ければ現在のセルも無い
            grid.ProcessTabKey(Keys.Enter)
            grid.ProcessTabKey(Keys.Up)

            ' Columns A and C become read-only, leaving B as the only editable column.
            grid.Rows.Add(2)
            grid.Columns("A").ReadOnly = True
            grid.Columns("C").ReadOnly = True
            ' 編集できる最初の列より左から ↑
            grid.CurrentCell = grid(0, 1)
            Assert.True(grid.ProcessTabKey(Keys.Up))
            Assert.Equal(0, grid.CurrentCell.ColumnIndex)
            ' 先頭行の編集できる最初の列で ↑
            grid.CurrentCell = grid(1, 0)
            Assert.True(grid.ProcessTabKey(Keys.Up))
            Assert.Equal(0, grid.CurrentCell.RowIndex)
            ' 右に編集できるセルが無い所で Enter
            grid.CurrentCell = grid(1, 0)
            grid.ProcessTabKey(Keys.Enter)
            Assert.NotNull(grid.CurrentCell)
        End Using
    End Sub

    <Fact>
    Public Sub FoldersSavedInTheSettingsDialogAreUsedWithoutRestart()
        Dim st As SettingsMain = NewEnv()
        Dim pos As String = st.PosDbFolder & "New" & Path.DirectorySeparatorChar
        Dim data As String = st.DBFolder & "New" & Path.DirectorySeparatorChar
        Directory.CreateDirectory(pos)
        Directory.CreateDirectory(data)
        ' The new folders get a settlement row and staff 7 before the dialog points the settings
        ' at them.
        Exec(pos & "PcSys.dat", "INSERT INTO T_システム日付 (システム日付, レジ番号, 精算フラグ) VALUES (?,?,?)", Now.Date, 1, 1)
        Exec(data & CommonValue.DbLinkName, "INSERT INTO MST_TANTO (コード, 担当者コード, 名称) VALUES (?,?,?)", "7", "7", "山田")

        Using frm As New HViceMinister.frmSettings
            frm.Show()
            Application.DoEvents()
            frm.txtRegiDb.Text = pos
            frm.txtDbFolder.Text = data
            frm.btnApply.PerformClick()
            Assert.False(frm.btnApply.Enabled)
        End Using

        ' A Regi created after Apply finds the one settlement in the new register folder and sends
        ' staff from the new link database. This is why the name appears in the new PcMst.dat.
        Using rg As New HViceMinister.Regi
            Assert.Equal(1, rg.GetSysDateFromDb(True).Rows.Count)
            Assert.True(rg.SendRegiTantoToDb())
        End Using
        Assert.Equal("山田", Table(pos & "PcMst.dat", "SELECT 担当者名 FROM T_担当者マスタ WHERE 担当者コード=7").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ImportFromDbTwiceReplacesTheSettlement()
        Dim st As SettingsMain = NewEnv()
        Dim uri As String = st.PosDbFolder & "PcUri.dat"
        Dim sysDate As New Date(2026, 12, 1, 18, 30, 0)
        ' Slips 10 and 11 belong to register 1 and slip 12 to register 2.
        For Each s As Object() In New Object()() {New Object() {10, 1, sysDate, 1080D}, New Object() {11, 1, sysDate, 540D}, New Object() {12, 2, sysDate, 999D}}
            Exec(uri, "INSERT INTO T_売上伝票 (登録番号, レジ番号, システム日付, 総額) VALUES (?,?,?,?)", s)
        Next
        For Each m As Object() In New Object()() {New Object() {10, 1, "4901", "りんご"}, New Object() {10, 2, "4902", "みかん"},
                                                  New Object() {11, 1, "4901", "りんご"}, New Object() {12, 1, "4903", "ぶどう"}}
            Exec(uri, "INSERT INTO T_売上伝票明細 (売上伝票登録番号, 売上伝票番号明細, 商品コード, 商品名) VALUES (?,?,?,?)", m)
        Next

        Using rg As New HViceMinister.Regi
            rg.PosDataBasePath = st.PosDbFolder
            ' Importing register 1 twice must replace the settlement, not duplicate it. The result
            ' is 2 slips and 3 lines, and register 2's slip is excluded. Sorting by total then
            ' product code gives 540 with one line and 1080 with two.
            Assert.True(rg.GetUriageDataFromDb(sysDate, 1))
            Assert.True(rg.GetUriageDataFromDb(sysDate, 1))
        End Using

        Assert.Equal(2, Table(st.strConnectLink, "SELECT * FROM t_RegiUri").Rows.Count)
        Assert.Equal(3, Table(st.strConnectLink, "SELECT * FROM t_RegiUriMei").Rows.Count)
        Dim lines As DataTable = Table(st.strConnectLink, "SELECT u.総額, m.商品名 FROM t_RegiUri u INNER JOIN t_RegiUriMei m ON u.登録番号 = m.売上伝票登録番号 ORDER BY u.総額, m.商品コード")
        Assert.Equal(New String() {"540 りんご", "1080 りんご", "1080 みかん"}, lines.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToDecimal(r(0)).ToString("0") & " " & r(1).ToString()))
    End Sub

    <Fact>
    Public Sub TextSettlementListedAndImportedTwiceFromShiftJisFiles()
        Dim st As SettingsMain = NewEnv()
        Dim folder As String = st.PosDataOutPutFolder
        ' The file name carries the settlement time and register 2. The empty file with a later
        ' time is not listed, so exactly one row results.
        File.WriteAllText(folder & "Uri_20261201183000002.csv", "1,2,0,2026/12/01 18:30:00,5,0,0,1080,80,0,0,0,0,0,1080,2000,920,2026/12/01 18:30:00" & vbCrLf, Sjis)
        File.WriteAllText(folder & "UriMei_20261201183000002.csv", "1,1,0,1,0,1,4901,りんご,2,0,540,0,0,1080,80,1000,0,0,0,0,個" & vbCrLf, Sjis)
        File.WriteAllText(folder & "Uri_20261202090000001.csv", "", Sjis)

        Using rg As New HViceMinister.Regi
            Dim dt As DataTable = rg.GetSysDateFromText(folder)
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal(New Date(2026, 12, 1, 18, 30, 0), dt.Rows(0)("日付"))
            Assert.Equal(2, dt.Rows(0)("レジ番号"))
            ' Importing the same pair twice still leaves one slip and one line. The unit comes
            ' from the last field of the line file.
            For i As Integer = 1 To 2
                Assert.True(rg.GetUriageDataFromText(folder & "Uri_20261201183000002.csv", folder & "UriMei_20261201183000002.csv"))
            Next
        End Using

        Dim lines As DataTable = Table(st.strConnectLink, "SELECT u.レジ番号, u.総額, m.商品名, m.単位 FROM t_RegiUri u INNER JOIN t_RegiUriMei m ON u.登録番号 = m.売上伝票登録番号")
        Assert.Equal(1, lines.Rows.Count)
        Assert.Equal(1, Table(st.strConnectLink, "SELECT * FROM t_RegiUriMei").Rows.Count)
        Assert.Equal(New Object() {2, 1080D, "りんご", "個"}, New Object() {Convert.ToInt32(lines.Rows(0)(0)), Convert.ToDecimal(lines.Rows(0)(1)), lines.Rows(0)(2), lines.Rows(0)(3)})
    End Sub

    <Fact>
    Public Sub BadlyNamedSalesFileIsReported()
        Dim folder As String = NewEnv().PosDataOutPutFolder
        ' Names lacking the full timestamp make the listing throw. Assert.Throws requires exactly
        ' Exception, not a subclass.
        File.WriteAllText(folder & "Uri_2026.csv", "")
        File.WriteAllText(folder & "UriMei_2026.csv", "")
        Using rg As New HViceMinister.Regi
            Dim ex As Exception = Assert.Throws(Of Exception)(Function() rg.GetSysDateFromText(folder))
            Assert.StartsWith("不正な売上ファイル", ex.Message)
        End Using
    End Sub

    <Fact>
    Public Sub ProductSentToRegisterInsertedThenUpdatedAndItsFlagReset()
        Dim st As SettingsMain = NewEnv()
        Dim link As String = st.strConnectLink
        ' Only the flagged product is sent. The first send inserts it and the second, after a
        ' rename with the flag set again, updates it. The third finds no flagged row and throws
        ' NothingDataException.
        Exec(link, "INSERT INTO MST_SYOHIN (コード, 商品コード, 名称1, 商品分類1コード, 仕入先コード, 使用単価, 入数, 原価, 税区分, 売価1, 単位, 端数計算方法, 転送フラグ) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?)",
             "4901", "A-1", "りんご", 3, "0007", 120D, 12, 80D, 1, 150D, "個", 0, 1)

        Using rg As New HViceMinister.Regi
            Assert.True(rg.SendRegiSyohinToDb(False))
            Exec(link, "UPDATE MST_SYOHIN SET 名称1=?, 転送フラグ=? WHERE コード=?", "青りんご", 1, "4901")
            Assert.True(rg.SendRegiSyohinToDb(False))
            Assert.Throws(Of NothingDataException)(Function() rg.SendRegiSyohinToDb(False))
        End Using

        Dim dt As DataTable = Table(st.strConnectPos & "PcMst.dat", "SELECT * FROM T_商品マスタ")
        Assert.Equal(1, dt.Rows.Count)
        Dim r As DataRow = dt.Rows(0)
        ' The register row takes the spare code from 商品コード and the department from class 1.
        ' Supplier 0007 is stored as the number 7, and the price comes from 使用単価 120 rather than
        ' 売価1 150. Both dates are filled and the flag returns to 0.
        Assert.Equal(New Object() {"4901", "A-1", "青りんご", 3, 7.0, 120D}, New Object() {r("商品コード"), r("予備コード"), r("商品名"), Convert.ToInt32(r("部門コード")), Convert.ToDouble(r("仕入先コード")), Convert.ToDecimal(r("単価"))})
        Assert.False(IsDBNull(r("登録日")) OrElse IsDBNull(r("変更日")))
        Assert.Equal(0, Convert.ToInt32(Table(link, "SELECT 転送フラグ FROM MST_SYOHIN").Rows(0)(0)))
    End Sub

    <Fact>
    Public Sub FlaggedCustomersExportedAsShiftJisCsvAndFlagsReset()
        Dim st As SettingsMain = NewEnv()
        Dim sql As String = "INSERT INTO MST_TOKUI (コード, 検索コード, 名称1, 得意先分類1コード, 売掛現在残, 転送フラグ) VALUES (?,?,?,?,?,?)"
        ' Customer 0001 is flagged and 0002 is not. The name containing a comma must read back as
        ' one field, and EndOfData after one record shows 0002 was not exported.
        Exec(st.strConnectLink, sql, "0001", "ﾔﾏﾀﾞ", "山田商店, 本店", 2, 5000D, 1)
        Exec(st.strConnectLink, sql, "0002", "ｽｽﾞｷ", "鈴木商店", 2, 0D, 0)

        Using rg As New HViceMinister.Regi
            rg.PosCsvPath = st.PosCsvMasterFolder
            Assert.True(rg.SendRegiTokuiToText(False))
            ' 得意先分類1が空なら、その名のマスタが無いと知らせる
            Assert.Equal("転送を行う得意先分類1マスタが１件もありません。", Assert.Throws(Of NothingDataException)(Function() rg.SendRegiTokuiBun1ToText()).Message)
        End Using

        Using p As New FileIO.TextFieldParser(st.PosCsvMasterFolder & st.SendRegiMaster.Tokui, Sjis)
            p.SetDelimiters(",")
            Assert.Equal(New String() {"0001", "ﾔﾏﾀﾞ", "山田商店, 本店"}, p.ReadFields().Take(3))
            Assert.True(p.EndOfData)
        End Using
        Assert.Equal(0, Table(st.strConnectLink, "SELECT * FROM MST_TOKUI WHERE 転送フラグ=1").Rows.Count)
    End Sub

    <Fact>
    Public Sub CancelledSendRollsTheRegisterBack()
        Dim st As SettingsMain = NewEnv()
        For Each code As String In {"1", "2"}
            Exec(st.strConnectLink, "INSERT INTO MST_SHIIRE (コード, 名称1, 転送フラグ) VALUES (?,?,?)", code, "仕入先" & code, 1)
        Next

        Using main As New Form
            ' The progress window opens as an MDI child of this form, which fires
            ' MdiChildActivate. The handler then presses Cancel.
            main.IsMdiContainer = True
            main.Show()
            '進行状況ウィンドウが出たらキャンセルを押す
            AddHandler main.MdiChildActivate, Sub()
                                                  Dim fp As HViceMinister.frmProgress = TryCast(main.ActiveMdiChild, HViceMinister.frmProgress)
                                                  If fp IsNot Nothing Then fp.btnCancel.PerformClick()
                                              End Sub
            Using rg As New HViceMinister.Regi
                rg.ProgressBaseForm = main
                Assert.Throws(Of CancelException)(Function() rg.SendRegiShiireToDb(False))
            End Using
        End Using

        ' The empty supplier table shows the cancelled send left nothing on the register. Both
        ' suppliers keep their flags.
        Assert.Equal(0, Table(st.strConnectPos & "PcMst.dat", "SELECT * FROM T_仕入先マスタ").Rows.Count)
        ' 送られなかった仕入先は転送フラグが残り、次の送信で送られる
        Assert.Equal(2, Table(st.strConnectLink, "SELECT * FROM MST_SHIIRE WHERE 転送フラグ=1").Rows.Count)
    End Sub

End Class
