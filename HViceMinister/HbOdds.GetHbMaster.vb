' Reloads one master table into the local Jet database and records when that load finished.
' GetHbMaster fetches the source rows through GetHbMastertable. It turns each row into one SQL
' statement through GetHbMasterSql and runs all of them inside a single transaction, driving a
' cancelable progress form as it goes. A failure or a cancel rolls the whole load back. A commit
' is followed by WriteMasterEditDate, which stores the current time for that master both in an XML
' settings file and in HbMstLastDate.Setting. ReadMasterEditDate maps each master to the same XML
' keys, so the key strings in both Select blocks must stay identical.
#Region "Imports句"
Imports System.Data.OleDb
Imports Common
Imports Common.CommonValue
Imports System.Configuration
#End Region

#Region "HbOdds"
Partial Public Class HbOdds

#Region "マスター取得"
    ''' <summary>
    ''' マスターの更新（能登支店へ更新）
    ''' </summary>
    ''' <param name="master">マスタータイプ</param>
    ''' <returns>-2=データなし、-1=キャンセル ,1成功</returns>
    Public Function GetHbMaster(ByVal master As CommonValue.MasterType, ByVal isAllUpdate As Boolean) As Integer

        ' Holds only the statement built for the current row; it is rebuilt on every pass of the
        ' loop.
        Dim sql As String = ""
        Dim dtMaster As New DataTable
        Dim strTitle As String
        ' The title is looked up before any data is fetched and is used only in the progress
        ' status text.
        strTitle = GetTitle().Item(master)
        ' isAllUpdate is used only here, so it affects which rows come back but not how they are
        ' applied below.
        dtMaster = GetHbMastertable(master, isAllUpdate)
        ' An empty table returns -2 before the form is created or the database opened, so no
        ' transaction starts and no update date is written.
        If dtMaster.Rows.Count <= 0 Then
            Return -2
        End If

        ' The form is created even when _ShowProgressBar is False, because the loop reads
        ' frm.Canceled and writes frm.Value in either case; the flag only decides whether it is
        ' shown and given a Maximum.
        Using frm As New frmProgress(Me._ProgressBaseForm)
            If Me._ShowProgressBar Then
                frm.ShowCancelButton = True
                frm.StatusText = strTitle & "を取得中です...."
                frm.Show()

                ' Maximum equals the row count, and Value is raised once per row whether or not
                ' the row was skipped, so 250 rows take the bar from 0 to 250.
                frm.Maximum = dtMaster.Rows.Count
            End If

            ' The path is a plain string concatenation, so DBFolder must already end with whatever
            ' separator DbLinkName needs. The Using disposes the connection on every exit path,
            ' including the early Return -1.
            Using db As New JetDbAccess(Common.SettingsMain.Setting.DBFolder & CommonValue.DbLinkName)

                ' Every exception inside the loop, including the MasterException raised for a
                ' failed statement, reaches the Catch below, so nothing from a partial load is
                ' committed.
                Try


                    'トランザクション開始
                    db.BeginTransaction()

                    '件数カウント
                    Dim i As Integer = 1
                    ' Used only for the timing line written to the console after the commit;
                    ' TickCount is in milliseconds.
                    Dim sTime As Integer = Environment.TickCount
                    ' GetHbMasterSql can leave skipRow True to skip executing the current row. The
                    ' flag is reset right away, so a skip applies to one row only.
                    Dim skipRow As Boolean = False
                    ' Rows are applied in the order dtMaster holds them, one statement per row,
                    ' all in the transaction opened above.
                    For Each dr As DataRow In dtMaster.Rows
                        '保険
                        Dim strOutput As String = ""
                        ' GetHbMasterSql also fills strOutput, which is used only to describe the
                        ' row in the error message when its statement fails; a new strOutput is
                        ' declared for every row.
                        sql = GetHbMasterSql(dr, master, skipRow, strOutput)
                        ' A skipped row still counts toward i and the progress bar, so row numbers
                        ' in error messages match positions in dtMaster.
                        If skipRow Then
                            skipRow = False
                        Else
                            ' A negative result from Execute is treated as failure. If the third
                            ' row fails, the message starts with "3件目 ", then strOutput, a blank
                            ' line and db.MyError. The throw goes to the Catch, which rolls back
                            ' rows one and two as well.
                            If db.Execute(sql) < 0 Then
                                Throw New MasterException(CStr(i) & "件目 " & strOutput & vbCrLf & vbCrLf & db.MyError)
                            End If
                        End If

                        'キャンセルチェック
                        If frm.Canceled Then
                            ' Cancel is checked only after the current row has run, so the
                            ' rollback also undoes that row. Returning -1 here skips both the
                            ' commit and the update-date write.
                            db.RollbackTransaction()
                            Return -1
                        End If

                        ' i is 1-based and counts every row processed so far, including skipped
                        ' ones.
                        i += 1

                        '件数カウントアップ
                        frm.Value += 1
                        ' Lets pending window messages run, so the progress form can repaint and a
                        ' click on its cancel button can set Canceled before the next row's check.
                        Application.DoEvents()
                    Next

                    ' The commit comes before the date write, so an update date is recorded only
                    ' after all rows are committed.
                    db.CommitTransaction()
                    ' TickCount is read twice, so the millisecond and second figures can differ
                    ' slightly; the / operator yields a Double, so 1500 ms prints as 1.5秒.
                    Console.WriteLine("処理時間：" & (Environment.TickCount - sTime).ToString() & "ミリ秒(" & (Environment.TickCount - sTime) / 1000 & "秒)")
                    '更新日時を記録する
                    WriteMasterEditDate(master)
                    ' 1 is returned only after the commit and the date write have both completed.
                    Return 1
                Catch ex As Exception
                    '例外が発生したとき
                    db.RollbackTransaction()
                    ' A bare Throw rethrows the original exception with its stack trace, after the
                    ' rollback and before both Using blocks dispose the connection and the form.
                    Throw
                End Try
            End Using
        End Using
    End Function


    ''' <summary>
    ''' マスター最終更新日時の書き込み
    ''' </summary>
    ''' <param name="master">マスタータイプ</param>
    ''' <remarks>更新日時を記録</remarks>
    Private Function WriteMasterEditDate(ByVal master As CommonValue.MasterType) As Boolean
        ' A master with no matching Case writes no date.
        Select Case master
            ' Each branch makes two separate DateTime.Now calls. The XML copy uses the sortable
            ' "s" pattern, which keeps whole seconds and no time zone, while the in-memory
            ' property keeps the full DateTime, so the two can differ by a fraction of a second.
            ' The key string names the XML entry and matches the property set on the next line.
            Case MasterType.Syohin
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("SyoMstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.SyoMstLastDate = DateTime.Now
            Case MasterType.Shiire
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("ShiMstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.ShiMstLastDate = DateTime.Now
            Case MasterType.Tokui
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("TokMstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.TokMstLastDate = DateTime.Now
            Case MasterType.Souko
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("SoukoMstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.SoukoMstLastDate = DateTime.Now
            Case MasterType.Tanto
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("TanMstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.TanMstLastDate = DateTime.Now
            ' The key for this master has no "Mst" in it; ReadMasterEditDate uses the same
            ' spelling, and both must change together.
            Case MasterType.TantoBun1
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("TanBun1LastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.TanBun1LastDate = DateTime.Now
            Case MasterType.SyohinBun1
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("SyoBun1LastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.SyoBun1LastDate = DateTime.Now
            Case MasterType.SyohinBun2
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("SyoBun2LastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.SyoBun2LastDate = DateTime.Now
            Case MasterType.SyohinBun3
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("SyoBun3LastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.SyoBun3LastDate = DateTime.Now
            Case MasterType.SyohinBun4
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("SyoBun4LastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.SyoBun4LastDate = DateTime.Now
            Case MasterType.SyohinBun5
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("SyoBun5LastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.SyoBun5LastDate = DateTime.Now
            Case MasterType.TokuiBun1
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("TokBun1MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.TokBun1MstLastDate = DateTime.Now
            Case MasterType.TokuiBun2
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("TokBun2MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.TokBun2MstLastDate = DateTime.Now
            Case MasterType.TokuiBun3
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("TokBun3MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.TokBun3MstLastDate = DateTime.Now
            Case MasterType.TokuiBun4
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("TokBun4MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.TokBun4MstLastDate = DateTime.Now
            Case MasterType.TokuiBun5
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("TokBun5MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.TokBun5MstLastDate = DateTime.Now
            ' The ShiireBun keys end in "MstLasDate", and the property names do too; the read side
            ' uses the same strings, so renaming any of them breaks the link between the XML
            ' entry, the setting and the reader.
            Case MasterType.ShiireBun1
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("ShiBun1MstLasDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.ShiBun1MstLasDate = DateTime.Now
            Case MasterType.ShiireBun2
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("ShiBun2MstLasDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.ShiBun2MstLasDate = DateTime.Now
            Case MasterType.ShiireBun3
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("ShiBun3MstLasDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.ShiBun3MstLasDate = DateTime.Now
            Case MasterType.ShiireBun4
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("ShiBun4MstLasDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.ShiBun4MstLasDate = DateTime.Now
            Case MasterType.ShiireBun5
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("ShiBun5MstLasDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.ShiBun5MstLasDate = DateTime.Now
            Case MasterType.Bumon1
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("Bumon1MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.Bumon1MstLastDate = DateTime.Now
            Case MasterType.Bumon2
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("Bumon2MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.Bumon2MstLastDate = DateTime.Now
            Case MasterType.Bumon3
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("Bumon3MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.Bumon3MstLastDate = DateTime.Now
            Case MasterType.Bumon4
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("Bumon4MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.Bumon4MstLastDate = DateTime.Now
            Case MasterType.Bumon5
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("Bumon5MstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.Bumon5MstLastDate = DateTime.Now
            ' Nonyu maps to keys starting with "Nou", not to its own name, here and in
            ' ReadMasterEditDate.
            Case MasterType.Nonyu
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("NouMstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.NouMstLastDate = DateTime.Now
            Case MasterType.TankRireki
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("TankRirekiMstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.TankRirekiMstLastDate = DateTime.Now
            ' Zaiko is the last mapped master; any master added to MasterType needs a Case here
            ' and a matching one in ReadMasterEditDate, or its update date is never stored.
            Case MasterType.Zaiko
                'マスター最終更新日時を書き込む
                Common.SettingsBase(Of HbMstLastDate).EditToXmlFile("ZaikoMstLastDate", DateTime.Now.ToString("s"))
                HbMstLastDate.Setting.ZaikoMstLastDate = DateTime.Now
        End Select
        Return False
    End Function


    ''' <summary>
    ''' マスター最終更新日時の読み込み
    ''' </summary>
    ''' <param name="master">マスタータイプ</param>
    Private Function ReadMasterEditDate(ByVal master As CommonValue.MasterType) As Boolean
        ' Uses the same master-to-key mapping as WriteMasterEditDate and calls ReadToXmlFile with
        ' the matching key; a master without a Case reads nothing.
        Select Case master
            ' The value ReadToXmlFile returns is not kept in this method, and
            ' HbMstLastDate.Setting is not changed here.
            Case MasterType.Syohin
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("SyoMstLastDate")
            Case MasterType.Shiire
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("ShiMstLastDate")
            Case MasterType.Tokui
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("TokMstLastDate")
            Case MasterType.Souko
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("SoukoMstLastDate")
            Case MasterType.Tanto
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("TanMstLastDate")
            Case MasterType.TantoBun1
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("TanBun1LastDate")
            Case MasterType.SyohinBun1
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("SyoBun1LastDate")
            Case MasterType.SyohinBun2
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("SyoBun2LastDate")
            Case MasterType.SyohinBun3
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("SyoBun3LastDate")
            Case MasterType.SyohinBun4
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("SyoBun4LastDate")
            Case MasterType.SyohinBun5
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("SyoBun5LastDate")
            Case MasterType.TokuiBun1
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("TokBun1MstLastDate")
            Case MasterType.TokuiBun2
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("TokBun2MstLastDate")
            Case MasterType.TokuiBun3
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("TokBun3MstLastDate")
            Case MasterType.TokuiBun4
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("TokBun4MstLastDate")
            Case MasterType.TokuiBun5
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("TokBun5MstLastDate")
            ' These keys must keep the "MstLasDate" spelling used when writing, or the read looks
            ' up a different XML entry.
            Case MasterType.ShiireBun1
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("ShiBun1MstLasDate")
            Case MasterType.ShiireBun2
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("ShiBun2MstLasDate")
            Case MasterType.ShiireBun3
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("ShiBun3MstLasDate")
            Case MasterType.ShiireBun4
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("ShiBun4MstLasDate")
            Case MasterType.ShiireBun5
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("ShiBun5MstLasDate")
            Case MasterType.Bumon1
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("Bumon1MstLastDate")
            Case MasterType.Bumon2
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("Bumon2MstLastDate")
            Case MasterType.Bumon3
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("Bumon3MstLastDate")
            Case MasterType.Bumon4
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("Bumon4MstLastDate")
            Case MasterType.Bumon5
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("Bumon5MstLastDate")
            ' Reads the "Nou" key written for Nonyu, in step with the write side.
            Case MasterType.Nonyu
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("NouMstLastDate")
            Case MasterType.TankRireki
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("TankRirekiMstLastDate")
            ' Matches the last Case of WriteMasterEditDate, so both methods cover the same set of
            ' masters.
            Case MasterType.Zaiko
                'マスター最終更新日時を読み込む
                Common.SettingsBase(Of HbMstLastDate).ReadToXmlFile("ZaikoMstLastDate")
        End Select
        Return False
    End Function
#End Region
End Class
#End Region
