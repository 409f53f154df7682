Imports HViceMinister
Imports System.IO
Imports System.Reflection
Imports System.Xml.Linq
Imports Mono.Data.Sqlite

''' <summary>
''' 会計ソフト連携（HbOdds）：stubs の会計ソフト代替（HBODDSLib）とその SQLite カタログの上で、
''' 接続・マスタ取得・レジ売上のマスタ確認・伝票削除と、それらが頼る条件・コード・項目名の規則。
''' </summary>
Public Class HbOddsTests

    ''' <summary>新しい設定フォルダ・カタログで接続した HbOdds</summary>
    Private Function Connected() As HbOdds
        Dim st As SettingsMain = TestEnv.NewSettings()
        DbStandIn.StandInSettings.SqlServerFolder = st.DBFolder
        HBODDSLib.HostSettings.DataPath = st.DBFolder & "Sample.HB1"
        ' The product code type is cleared here because other tests in this class set it to
        ' Numeric on shared state.
        HbInfo.SyohinCodeType = Nothing
        HbMstLastDate.Save()
        Dim hb As New HbOdds
        Assert.Equal(1, hb.Connect())
        Return hb
    End Function

    ''' <summary>カタログに直接 SQL を実行し、最初の値を返す（値は @p0, @p1 ... で渡す）</summary>
    Private Function Catalog(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        ' The catalog path is derived from the current DataPath, so this reaches the same SQLite
        ' file that Connected set up. Values bind to @p0, @p1 and so on in argument order.
        ' ExecuteScalar returns the first column of the first row, and returns Nothing for UPDATE
        ' or DELETE statements, which is why those calls ignore the result.
        Using conn As New SqliteConnection("Data Source=" & HBODDSLib.HostSettings.CatalogFile(HBODDSLib.HostSettings.DataPath))
            conn.Open()
            Using cmd As New SqliteCommand(sql, conn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Reads one value from the link database at strConnectLink, where fetched masters are written,
    ''' so tests can compare it with the catalog.
    ''' </summary>
    Private Function Link(ByVal sql As String) As Object
        Using db As New JetDbAccess(SettingsMain.Setting.strConnectLink)
            Return db.ExecuteScalar(sql)
        End Using
    End Function

    ''' <summary>
    ''' Looks up a non-public instance method by exact name and invokes it. An exception thrown
    ''' inside the method reaches the test wrapped in TargetInvocationException.
    ''' </summary>
    Private Function CallPrivate(ByVal hb As HbOdds, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return GetType(HbOdds).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(hb, args)
    End Function

    <Fact>
    Public Sub MasterFetchInsertsThenUpdatesTheRow()
        Using hb = Connected()
            ' With the flag True, the first fetch inserts the catalog's products. Product 101's
            ' name and standard price are then read back from the link table.
            Assert.Equal(1, hb.GetHbMaster(CommonValue.MasterType.Syohin, True))
            Assert.Equal("飴", Link("SELECT 名称1 FROM MST_SYOHIN WHERE コード='101'"))
            Assert.Equal(150D, Convert.ToDecimal(Link("SELECT 標準単価 FROM MST_SYOHIN WHERE コード='101'")))

            ' Renaming 101 in the catalog and fetching again must update the existing row. The
            ' GROUP_CONCAT result 101,102,201 shows that each code still appears once. The stored
            ' product fetch date moves to within the last minute.
            Catalog("UPDATE SHOHIN SET NM1=@p0 WHERE CODE=@p1", "のど飴", "101")
            Assert.Equal(1, hb.GetHbMaster(CommonValue.MasterType.Syohin, True))
            Assert.Equal("のど飴", Link("SELECT 名称1 FROM MST_SYOHIN WHERE コード='101'"))
            Assert.Equal("101,102,201", Link("SELECT GROUP_CONCAT(コード) FROM MST_SYOHIN"))
            Assert.True(HbMstLastDate.Setting.SyoMstLastDate > Now.AddMinutes(-1))

            ' 納入先の取得日は納入先の項目に書かれ、商品の取得日は変わらない
            Dim syoDate As String = XDocument.Load(HbMstLastDate.GetSettingFilePath()).Root.Element("SyoMstLastDate").Value
            ' The product date is read from the saved XML file, not from memory. Comparing it
            ' afterwards therefore proves that the delivery fetch rewrote only its own element on
            ' disk.
            Assert.Equal(1, hb.GetHbMaster(CommonValue.MasterType.Nonyu, True))
            Dim dates As XElement = XDocument.Load(HbMstLastDate.GetSettingFilePath()).Root
            Assert.StartsWith(Now.ToString("yyyy-MM-dd"), dates.Element("NouMstLastDate").Value)
            Assert.Equal(syoDate, dates.Element("SyoMstLastDate").Value)
            ' 担当者分類は二度目の取得で行が増えない
            For i As Integer = 1 To 2
                Assert.Equal(1, hb.GetHbMaster(CommonValue.MasterType.TantoBun1, True))
            Next
            ' A count of 1 after two fetches means the second fetch matched the existing
            ' classification row instead of adding another.
            Assert.Equal(1, Convert.ToInt32(Link("SELECT COUNT(*) FROM MST_TANTOBUN")))
        End Using
    End Sub

    <Fact>
    Public Sub DeltaFetchTakesOnlyRowsNewerThanTheStoredDate()
        Using hb = Connected()
            ' With False (delta fetch), rows are taken only if they are newer than the stored
            ' date. Here none are, and GetHbMaster returns -2 for that case.
            HbMstLastDate.Setting.TanMstLastDate = #11/3/2026#
            Assert.Equal(-2, hb.GetHbMaster(CommonValue.MasterType.Tanto, False))

            ' Stamping staff 2 with a time after the stored date makes it the only newer row. The
            ' next delta fetch returns 1, the link table holds exactly that one staff row, and the
            ' saved staff date becomes today.
            Catalog("UPDATE TANTOU SET NAME=@p0, DATETIME2=@p1 WHERE CODE=@p2", "佐藤花子", "2026-11-05 09:00:00", "2")
            Assert.Equal(1, hb.GetHbMaster(CommonValue.MasterType.Tanto, False))
            Assert.Equal("2", Link("SELECT 担当者コード FROM MST_TANTO"))
            Assert.Equal(1, Convert.ToInt32(Link("SELECT COUNT(*) FROM MST_TANTO")))
            Assert.Contains("<TanMstLastDate>" & Now.ToString("yyyy-MM-dd"), File.ReadAllText(HbMstLastDate.GetSettingFilePath()))

            ' 倉庫指定の在庫差分（15以降）：期間に動いた商品が無くても取得できる
            SettingsHbVer.Setting.HbVersion = 15
            SettingsMain.Setting.ZaikoSouko = 1
            HbMstLastDate.Setting.ZaikoMstLastDate = Now
            Try
                Assert.Equal(1, hb.GetHbMaster(CommonValue.MasterType.Zaiko, False))
            Finally
                SettingsMain.Setting.ZaikoSouko = 0
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub RegisterSalesCheckReportsOnlyCodesMissingFromTheAccountingData()
        Using hb = Connected()
            HbInfo.SyohinCodeType = HbInfo.CodeType.Numeric
            ' The register sales are passed as a DataSet with one table per master, each holding a
            ' code column. The product table also carries a name.
            Dim ds As New DataSet
            Dim sho = ds.Tables.Add("Syohin")
            sho.Columns.Add("商品コード")
            sho.Columns.Add("商品名")
            sho.Rows.Add("101", "飴")
            sho.Rows.Add("999", "謎の品")
            ' マスタ取得の後に会計データから消えた得意先・担当者は、LINK.dat に残っていても見つからない
            Assert.Equal(1, hb.GetHbMaster(CommonValue.MasterType.Tokui, True))
            Assert.Equal(1, hb.GetHbMaster(CommonValue.MasterType.Tanto, True))
            ' Only the catalog loses customer 1002 and staff 2; their copies remain in the link
            ' database.
            Catalog("DELETE FROM TOKUI WHERE CODE=@p0", "1002")
            Catalog("DELETE FROM TANTOU WHERE CODE=@p0", "2")
            Dim tok = ds.Tables.Add("Tokui")
            tok.Columns.Add("得意先コード")
            ' 得意先 0（指定なし）の行の後の得意先も確かめる
            For Each code As String In {"0", "1001", "1002"}
                tok.Rows.Add(code)
            Next
            Dim tan = ds.Tables.Add("Tanto")
            tan.Columns.Add("担当者コード")
            For Each code As String In {"1", "2"}
                tan.Rows.Add(code)
            Next

            Dim ret As String = hb.RegiToHbMasterCheck(ds)

            ' Each section is a bracketed header followed by missing codes joined with CRLF.
            ' Product 999 is reported with its name, while 101, customers 0 and 1001, and staff 1
            ' do not appear. EndsWith allows any text before the sections.
            Assert.EndsWith("[商品]" & vbCrLf & "999,謎の品" & vbCrLf & "[得意先]" & vbCrLf & "1002" & vbCrLf & "[担当者]" & vbCrLf & "2", ret)
            HbInfo.SyohinCodeType = Nothing
        End Using
    End Sub

    <Fact>
    Public Sub SlipDeletionRemovesOnlyTheRangesSlips()
        Using hb = Connected()
            ' Both deletions run with no extra condition over the same range. Afterwards the
            ' catalog keeps one sales slip whose only line is product 201, plus one receipt slip,
            ' all outside the range.
            Assert.True(hb.DeleteHbUriDen(#12/1/2026#, #12/5/2026#, CommonValue.DeleteConditionItem.NoItem, ""))
            Assert.True(hb.DeleteHbNyukinDen(#12/1/2026#, #12/5/2026#, CommonValue.DeleteConditionItem.NoItem, ""))

            Assert.Equal("2026-12-10", Catalog("SELECT GROUP_CONCAT(DENDATE) FROM URIDEN"))
            Assert.Equal("201", Catalog("SELECT GROUP_CONCAT(SHOCODE) FROM URIDENMEI"))
            Assert.Equal("2026-12-11", Catalog("SELECT GROUP_CONCAT(DENDATE) FROM NYUDEN"))
            ' 期間に伝票が無ければ例外（何も消さずにロールバック）
            Assert.ThrowsAny(Of Exception)(Sub() hb.DeleteHbUriDen(#1/1/2027#, #1/31/2027#, CommonValue.DeleteConditionItem.NoItem, ""))
            ' SQLite's COUNT returns a 64-bit integer, hence 1L. The single remaining slip shows
            ' the failed deletion left it in place.
            Assert.Equal(1L, Catalog("SELECT COUNT(*) FROM URIDEN"))
        End Using
    End Sub

    <Fact>
    Public Sub TitlesFollowThe12Or24SlotLayout()
        Using hb = Connected()
            ' Version 0 uses the default title layout, which gives the standard product class 1
            ' and warehouse names.
            SettingsHbVer.Setting.HbVersion = 0
            hb.GetHbSettings()
            Assert.Equal("商品分類１", SettingsHb.Setting.SyohinBun1Nm)
            Assert.Equal("倉庫", SettingsHb.Setting.SoukoNm)

            ' The title table is replaced with three slots and the version switched to 15. Slot 5
            ' then names customer class 5, slot 11 names product class 1, and slot 24 names the
            ' warehouse. An item with no catalog row, such as 商品コード, maps to itself.
            Catalog("DELETE FROM BUNTIT")
            Catalog("INSERT INTO BUNTIT VALUES (@p0,@p1),(@p2,@p3),(@p4,@p5)", 5, "得意先分類５", 11, "商品区分", 24, "保管場所")
            SettingsHbVer.Setting.HbVersion = 15
            hb.GetHbSettings()
            Assert.Equal("得意先分類５", SettingsHb.Setting.TokuiBun5Nm)
            Assert.Equal("商品区分", SettingsHb.Setting.SyohinBun1Nm)
            Assert.Equal("保管場所", SettingsHb.Setting.SoukoNm)
            Assert.Equal("商品コード", SettingsHb.Setting.HbSyoLimitKomoku("商品コード"))

            ' Two ADMIT rows with first value 3 and second values 8 and 14 rename the product
            ' summary and spare summary items. After the settings are re-read, both keys return
            ' the catalog's names.
            Catalog("INSERT INTO ADMIT VALUES (@p0,@p1,@p2),(@p3,@p4,@p5)", 3, 8, "商品摘要", 3, 14, "商品予備摘要")
            hb.GetHbSettings()
            Assert.Equal("商品摘要", SettingsHb.Setting.HbSyoLimitKomoku("摘要"))
            Assert.Equal("商品予備摘要", SettingsHb.Setting.HbSyoLimitKomoku("予備摘要"))
        End Using
    End Sub

    <Fact>
    Public Sub SqlConditionByNameCodeListAndRange()
        ' The private condition builder is called directly. It needs only the settings and the
        ' digit counts, not a connection.
        Dim st As SettingsMain = TestEnv.NewSettings()
        Dim hb As New HbOdds
        Try
            ' Type1 0, index 1, Type2 0 and Type3 1 produce a NOT LIKE on NM1. The apostrophe in
            ' O's is doubled so that it stays inside the SQL literal.
            st.GetSyoMstCheck = True
            st.GetSyoLimitType1 = 0
            st.GetSyoLimitIndex = 1
            st.GetSyoLimitType2 = 0
            st.GetSyoLimitType3 = 1
            st.GetSyoLimitValue = "O's"
            Assert.Equal(" AND SHOHIN.NM1 NOT LIKE '%O''s%'", CallPrivate(hb, "GetHbSQLCondition", CommonValue.MasterType.Syohin))

            ' With 4 digits, the list 12,-15,100-200 turns into three terms. 12 becomes 0012
            ' space-padded to the stored width as an equality, and 100-200 becomes a numeric
            ' BETWEEN; these two are ORed inside parentheses. -15 becomes an ANDed <> on 0015.
            st.GetSyoLimitType1 = 1
            HbInfo.HbSyohinDigit = 4
            st.GetSyoCodeValue = "12,-15,100-200"
            Assert.Equal(" AND (SHOHIN.CODE ='0012           ' OR (CAST(SHOHIN.CODE AS numeric) Between '100' AND '200')) AND SHOHIN.CODE <>'0015           ' ",
                         CallPrivate(hb, "GetHbSQLCondition", CommonValue.MasterType.Syohin))

            ' 得意先コードの並びも OR の項を括弧にまとめ、除外はその後に AND で付ける
            st.GetTokuiMstCheck = True
            st.GetTokuiLimitType1 = 1
            HbInfo.HbTokuiDigit = 4
            st.GetTokuiCodeValue = "-7,1001,1002"
            Assert.Equal(" AND (TOKUI.CODE ='1001           ' OR TOKUI.CODE ='1002           ') AND TOKUI.CODE <>'0007           ' ",
                         CallPrivate(hb, "GetHbSQLCondition", 1))

            ' Type1 0, index 7, Type2 1 and Type3 0 produce an equality on FAX, with 076
            ' space-padded to the field's width.
            st.GetTokuiMstCheck = True
            st.GetTokuiLimitType1 = 0
            st.GetTokuiLimitIndex = 7
            st.GetTokuiLimitType2 = 1
            st.GetTokuiLimitType3 = 0
            st.GetTokuiLimitValue = "076"
            Assert.Equal(" AND TOKUI.FAX ='076               '", CallPrivate(hb, "GetHbSQLCondition", 1))
        Finally
            st.GetSyoMstCheck = False
            st.GetTokuiMstCheck = False
            HbInfo.HbSyohinDigit = 0
            HbInfo.HbTokuiDigit = 0
        End Try
    End Sub

    <Fact>
    Public Sub ProductUseCodeTakesTheReplacementColumnAndPads()
        Dim st As SettingsMain = TestEnv.NewSettings()
        Dim hb As New HbOdds
        Dim dt As New DataTable
        dt.Columns.Add("商品摘要")
        Dim row As DataRow = dt.Rows.Add("1234")
        Try
            HbInfo.SyohinCodeType = HbInfo.CodeType.Numeric
            st.Digit = New SettingsMain.MasterDigit With {.Syohin = 6}
            ' Codes are numeric, 6 digits wide, with digit method 0.
            st.DigitMethod = New SettingsMain.MasterDigitMethod With {.Syohin = 0}

            ' With ReplaceSyoCode 0 the given code is used: 77 pads to 000077. With 1, the 商品摘要
            ' column's 1234 is used and pads to 001234. A non-numeric abc falls back to 77.
            st.ReplaceSyoCode = 0
            Assert.Equal("000077", CallPrivate(hb, "GetSyohinUseCode", "77", row))
            st.ReplaceSyoCode = 1
            Assert.Equal("001234", CallPrivate(hb, "GetSyohinUseCode", "77", row))
            row("商品摘要") = "abc"
            Assert.Equal("000077", CallPrivate(hb, "GetSyohinUseCode", "77", row))
            ' With method 1 and 2 digits, 001234 gives 1234: the leading zeros are dropped, and
            ' the code is not cut to two digits.
            st.DigitMethod = New SettingsMain.MasterDigitMethod With {.Syohin = 1}
            st.Digit = New SettingsMain.MasterDigit With {.Syohin = 2}
            Assert.Equal("1234", CallPrivate(hb, "GetSyohinUseCode", "001234", row))
        Finally
            HbInfo.SyohinCodeType = Nothing
            st.ReplaceSyoCode = 0
            ' The defaults are taken from a new SettingsMain, so they match whatever its
            ' constructor sets.
            st.Digit = New SettingsMain().Digit
            st.DigitMethod = New SettingsMain().DigitMethod
        End Try
    End Sub

End Class
