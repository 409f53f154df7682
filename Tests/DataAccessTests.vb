Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' Data access (JetDbAccess, CommonUtil) and the staff lookup, on a LINK.dat made from the shipped
''' schema by the database stand-in.
''' </summary>
Public Class DataAccessTests

    ''' <summary>
    ''' The assert makes each test start before the LINK file exists, so its tables begin empty. The
    ''' row count of 1 in the rollback test depends on this.
    ''' </summary>
    Private Shared Function NewLink() As JetDbAccess
        Dim st As SettingsMain = TestEnv.NewSettings()
        Assert.False(File.Exists(st.strConnectLink))
        Return New JetDbAccess(st.strConnectLink)
    End Function

    ''' <summary>
    ''' The SQL uses ? placeholders, so the values bind by the order they were added and the names
    ''' are only labels. Execute returns the number of rows affected.
    ''' </summary>
    Private Shared Sub AddTanto(ByVal db As JetDbAccess, ByVal code As String, ByVal name As String)
        db.Parameters.Clear()
        db.Parameters.Add("@コード", OleDbType.VarChar).Value = code
        db.Parameters.Add("@名称", OleDbType.VarChar).Value = name
        db.Parameters.Add("@更新日", OleDbType.Date).Value = New Date(2024, 1, 31, 12, 34, 56)
        Assert.Equal(1, db.Execute("INSERT INTO MST_TANTO (コード, 名称, 更新日) VALUES (?, ?, ?);"))
    End Sub

    <Fact>
    Public Sub StaffFoundByCodeAndShownInMainWindow()
        Using db As JetDbAccess = NewLink()
            ' The insert runs on its own connection, which is closed before Manager opens the same
            ' file.
            AddTanto(db, "0012", "山田 太郎")
        End Using

        Using mgr As New HViceMinister.Manager
            Assert.True(mgr.Read("0012"))
            ' Read takes the code as text ("0012"), while Code returns the number 12 without the
            ' leading zeros. An unknown code makes Read return False.
            Assert.Equal(12, mgr.Code)
            Assert.Equal("山田 太郎", mgr.Name1)
            Assert.Equal(New Date(2024, 1, 31, 12, 34, 56), mgr.EditDate.Value)
            Assert.False(mgr.Read("0099"))
        End Using

        ' These settings are shared static values, so InputManagerCode is put back to 0 afterwards
        ' to keep it out of other tests.
        SettingsMain.Setting.InputManagerCode = 12
        SettingsMain.Setting.DigitMethod.Tanto = 0
        SettingsMain.Setting.Digit.Tanto = 4
        Using main As New HViceMinister.frmMain
            main.Show()
            Application.DoEvents()
            Assert.Contains("山田 太郎", main.lblManager.Text)
            main.Close()
        End Using
        SettingsMain.Setting.InputManagerCode = 0
    End Sub

    <Fact>
    Public Sub RollbackDiscardsWhatRanSinceBeginAndIsHarmlessWithoutOne()
        Using db As JetDbAccess = NewLink()
            ' Rollback and Commit with no open transaction must not throw.
            db.RollbackTransaction()
            db.CommitTransaction()
            db.BeginTransaction()
            AddTanto(db, "1", "A")
            ' Inside the transaction, the same connection already sees the uncommitted row.
            Assert.Equal(1L, Convert.ToInt64(db.ExecuteScalar("SELECT COUNT(*) FROM MST_TANTO")))
            db.RollbackTransaction()
            Assert.Equal(0L, Convert.ToInt64(db.ExecuteScalar("SELECT COUNT(*) FROM MST_TANTO")))
            ' A second rollback after the transaction has ended must not throw either.
            db.RollbackTransaction()
        End Using
    End Sub

    <Fact>
    Public Sub ParametersBindInAddOrderAndStayUntilClear()
        Dim sysDate As New Date(2024, 1, 31, 12, 34, 56)
        Using db As JetDbAccess = NewLink()
            db.Parameters.Clear()
            db.Parameters.Add("@レジ番号", OleDbType.Integer).Value = 3
            db.Parameters.Add("@システム日付", OleDbType.Date).Value = sysDate
            db.Parameters.Add("@金額", OleDbType.Decimal).Value = 1080D
            db.Parameters.Add("@クレジット名", OleDbType.VarChar).Value = "VISA"
            ' The four values go to the four ? placeholders in the order they were added.
            Assert.Equal(1, db.Execute("INSERT INTO t_RegiUri ([レジ番号],[システム日付],[金額],[クレジット名]) VALUES (?,?,?,?) "))
            ' As in Regi.RegiDataImport: the key is read while the four values are still held.
            Assert.Equal(1, Convert.ToInt32(CommonUtil.Nz(db.ExecuteScalar("SELECT @@IDENTITY"))))

            ' Parameters stay bound until Clear, and this query has no placeholders, so they are
            ' cleared first.
            db.Parameters.Clear()
            ' The date is put into the SQL as a Jet #...# literal built from the Date's string
            ' form.
            Dim dt As DataTable = db.GetDataTable("SELECT * FROM t_RegiUri WHERE システム日付=#" & sysDate & "# AND レジ番号=3;")
            Assert.Equal(1, dt.Rows.Count)
            Assert.Equal(1080D, Convert.ToDecimal(dt.Rows(0)("金額")))
            Assert.Equal("VISA", dt.Rows(0)("クレジット名"))
        End Using
    End Sub

    <Fact>
    Public Sub FailuresGiveNothingOrMinusOneWithTheError()
        Using db As JetDbAccess = NewLink()
            ' A statement that matches no rows returns 0 and leaves myError empty. A failing
            ' statement returns -1 and sets myError, while GetDataTable and ExecuteScalar return
            ' Nothing.
            Assert.Equal(0, db.Execute("DELETE FROM t_RegiUri WHERE レジ番号=1;"))
            Assert.Equal("", db.myError)
            Assert.Equal(-1, db.Execute("DELETE FROM NoSuchTable;"))
            Assert.NotEqual("", db.myError)
            Assert.Null(db.GetDataTable("SELECT * FROM NoSuchTable;", ""))
            Assert.Null(db.ExecuteScalar("SELECT * FROM NoSuchTable;"))
        End Using
    End Sub

    <Fact>
    Public Sub RegisterFileNamesGiveDateAndRegisterNumber()
        ' Regi.GetSysDateFromText pairs "Uri_" and "UriMei_" files by the digits of their names.
        Dim uri As String = CommonUtil.NumericOnlyConvert("Uri_20240131123456001.csv")
        ' Only the digits are kept: 14 digits of date and time followed by a three-digit register
        ' number, so "001" gives register 1.
        Assert.Equal("20240131123456001", uri)
        Assert.Equal(uri, CommonUtil.NumericOnlyConvert("UriMei_20240131123456001.csv"))
        Assert.Equal("20240131123456", CommonUtil.Left(uri, 14))
        Assert.Equal(1, Convert.ToInt32(CommonUtil.Right(uri, 3)))
        ' The code-list filter of HbOdds tests the '-' that it keeps.
        Assert.Equal("-15", CommonUtil.NumericOnlyConvert("－１５"))
        Assert.Equal("100-200", CommonUtil.NumericOnlyConvert("100 - 200"))
    End Sub

    <Fact>
    Public Sub ByteCutStringCutsByShiftJisBytesWithoutSplittingACharacter()
        ' In Shift_JIS each half-width kana is one byte and 漢 is two, so 3 + 2 = 5 bytes fit. A
        ' limit of 4 would split 漢, so 漢 is dropped whole. A string shorter than the limit comes
        ' back unchanged.
        Assert.Equal("ｱｲｳ漢", CommonUtil.ByteCutString("ｱｲｳ漢字", 5))
        Assert.Equal("ｱｲｳ", CommonUtil.ByteCutString("ｱｲｳ漢字", 4))
        Assert.Equal("ABC", CommonUtil.ByteCutString("ABC", 30))
    End Sub

    <Fact>
    Public Sub CompZipSavesTheArchiveAndSaysSo()
        ' A unique temp folder keeps files from different runs apart.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "HvmTests", Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "a.txt"), "abc")
        Dim savePath As String = Path.Combine(folder, "out")
        Using zip As New Common.Compression(Ionic.Zlib.CompressionLevel.Default)
            zip.AddFile(Path.Combine(folder, "a.txt"))
            Assert.True(zip.CompZip(savePath))
        End Using
        ' savePath changed during the call: CompZip takes it by reference and adds ".zip".
        Assert.Equal(Path.Combine(folder, "out.zip"), savePath)
        Assert.True(File.Exists(savePath))
    End Sub

End Class
