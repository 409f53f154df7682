' Checks codes from imported register sales against master data and deletes sales and payment
' slips. It also works out the code to use at import and releases the shared COM object. The
' GetXxxUseCode functions can take a replacement number from a configured column of the row and
' then pad or cut it to the set width. The Exist helpers look codes up in three places: the COM
' objects behind HbObj, SQL Server and the Jet link database. RegiToHbMasterCheck walks the
' product, customer and staff tables of a DataSet and builds one text report of the codes not
' found. The delete functions set conditions on a slip object, read the matches, then delete the
' first record and each next one inside a single transaction.
Imports Common

Partial Public Class HbOdds

#Region " マスタチェック処理 "

#Region " 共通 "

    ''' <summary>
    ''' 取り込み時に使用する商品コードを取得する
    ''' </summary>
    ''' <param name="strCode">対象コード</param>
    ''' <param name="row">参照するレコード</param>
    ''' <returns>使用するコード(string値) </returns>
    Private Function GetSyohinUseCode(ByVal strCode As String, _
                                      ByVal row As DataRow) As String
        '-------------------------------------------------------
        '商品マスタの取り込み時のコード（6桁以上は6桁目を優先）
        '-------------------------------------------------------

        '取り込み時の優先する列

        Dim dblCodeTarget As Double = 0

        ' The setting chooses which column of the row may replace strCode. Setting 0, or any value
        ' outside 1 to 3, leaves the target at 0, so strCode is used as given.
        Select Case SettingsMain.Setting.ReplaceSyoCode
            Case 0  '変換無し
                'pass
            Case 1  '商品摘要列
                ' Only a numeric or blank value is taken up. Any other text leaves the target at
                ' 0, so the code falls back to strCode.
                If IsNumeric(row("商品摘要")) OrElse String.IsNullOrEmpty(RTrim(CType(row("商品摘要"), String))) Then
                    ' A blank value gives 0, which means no replacement. The result is a Double,
                    ' so its text form below carries no leading zeros, and the padding step has to
                    ' restore the width.
                    dblCodeTarget = If(String.IsNullOrEmpty(RTrim(CType(row("商品摘要"), String))), _
                                       0, Convert.ToDouble(CommonUtil.NumConv(CType(row("商品摘要"), String))))
                End If
            Case 2  '商品予備摘要1列
                '商品予備摘要1は数値またはヌルが入っていることを想定
                If IsNumeric(row("商品予備摘要1")) OrElse String.IsNullOrEmpty(RTrim(CType(row("商品予備摘要1"), String))) Then
                    dblCodeTarget = If(String.IsNullOrEmpty(RTrim(CType(row("商品予備摘要1"), String))), _
                                       0, Convert.ToDouble(CommonUtil.NumConv(CType(row("商品予備摘要1"), String))))
                End If
            Case 3  '商品予備数値1列
                dblCodeTarget = Convert.ToDouble(row("商品予備数値1"))
        End Select

        'コードを変換する必要がある場合は変換
        Dim tempCd As String
        ' Zero stands for "no replacement", so a column that truly holds 0 also ends up using
        ' strCode.
        If dblCodeTarget <> 0 Then
            ' Example: a column value of 123 becomes "123".
            tempCd = Convert.ToString(dblCodeTarget)
        Else
            tempCd = strCode
        End If

        '桁揃え処理
        If HbInfo.SyohinCodeType = HbInfo.CodeType.Numeric Then
            Select Case SettingsMain.Setting.DigitMethod.Syohin
                Case 0 '0埋め
                    ' Example: with a width of 6, "123" becomes "000123". A code that is already 6
                    ' characters or longer comes back unchanged.
                    GetSyohinUseCode = tempCd.PadLeft(SettingsMain.Setting.Digit.Syohin, "0"c)
                Case 1 'すてる（エスQL用）
                    ' Remove(0, n) drops the first n characters: with n = 2, "000123" becomes
                    ' "0123". String.Remove throws ArgumentOutOfRangeException when n is larger
                    ' than the length, for example "1" with n = 2.
                    GetSyohinUseCode = tempCd.Remove(0, SettingsMain.Setting.Digit.Syohin)
                Case Else '何もしない
                    GetSyohinUseCode = tempCd
            End Select
        Else
            GetSyohinUseCode = tempCd
        End If

    End Function

    ''' <summary>
    ''' 取り込み時に使用する得意先コードを取得する
    ''' </summary>
    ''' <param name="strCode">対象コード</param>
    ''' <param name="row">参照するレコード</param>
    ''' <returns>使用するコード(string値) </returns>
    Private Function GetTokuiUseCode(ByVal strCode As String, _
                                     ByVal row As DataRow) As String

        '取り込み時の優先する列
        Dim dblCodeTarget As Double = 0
        ' Same selection, zero fallback and width handling as the product version, but it reads
        ' the customer columns and the customer settings.
        Select Case SettingsMain.Setting.ReplaceTokuiCode
            Case 0  '変換無し
                'pass
            Case 1  '得意先摘要列
                If IsNumeric(row("得意先摘要")) OrElse String.IsNullOrEmpty(RTrim(CType(row("得意先摘要"), String))) Then
                    dblCodeTarget = If(String.IsNullOrEmpty(RTrim(CType(row("得意先摘要"), String))), _
                                        0, Convert.ToDouble(CommonUtil.NumConv(CType(row("得意先摘要"), String))))
                End If
            Case 2  '得意先予備摘要1列
                If IsNumeric(row("得意先予備摘要1")) OrElse String.IsNullOrEmpty(RTrim(CType(row("得意先予備摘要1"), String))) Then
                    dblCodeTarget = If(String.IsNullOrEmpty(RTrim(CType(row("得意先予備摘要1"), String))), _
                                        0, Convert.ToDouble(CommonUtil.NumConv(CType(row("得意先予備摘要1"), String))))
                End If
            Case 3  '得意先予備数値1列
                dblCodeTarget = Convert.ToDouble(row("得意先予備数値1"))
        End Select

        'コードを変換する必要がある場合は変換
        Dim tempCd As String
        If dblCodeTarget <> 0 Then
            tempCd = Convert.ToString(dblCodeTarget)
        Else
            tempCd = strCode
        End If

        '桁揃え処理
        If HbInfo.TokuiCodeType = HbInfo.CodeType.Numeric Then
            Select Case SettingsMain.Setting.DigitMethod.Tokui
                Case 0 '0埋め
                    ' Example: with a customer width of 4, "57" becomes "0057".
                    GetTokuiUseCode = tempCd.PadLeft(SettingsMain.Setting.Digit.Tokui, "0"c)
                Case 1 'すてる（エスQ用）
                    ' Drops the first Digit.Tokui characters, and throws when the code is shorter
                    ' than that.
                    GetTokuiUseCode = tempCd.Remove(0, SettingsMain.Setting.Digit.Tokui)
                Case Else '何もしない
                    GetTokuiUseCode = tempCd
            End Select
        Else
            GetTokuiUseCode = tempCd
        End If

    End Function

    ''' <summary>
    ''' 取り込み時に使用する仕入先コードを取得する
    ''' </summary>
    ''' <param name="strCode">対象コード</param>
    ''' <param name="row">参照するレコード</param>
    ''' <returns>使用するコード(string値) </returns>
    Private Function GetShiireUseCode(ByVal strCode As String, _
                                      ByVal row As DataRow) As String
        '仕入先コードが別列から取り込まれていた情報を元に修正

        '取り込み時の優先する列
        Dim dblCodeTarget As Double
        ' dblCodeTarget has no initializer, but a Double starts at 0, so the fallback behaves as
        ' in the other two functions.
        Select Case SettingsMain.Setting.ReplaceShiireCode
            Case 0  '変換無し
                'pass
            Case 1  '仕入先摘要列
                If IsNumeric(row("仕入先摘要")) OrElse String.IsNullOrEmpty(RTrim(CType(row("仕入先摘要"), String))) Then
                    dblCodeTarget = If(String.IsNullOrEmpty(RTrim(CType(row("仕入先摘要"), String))), _
                                        0, Convert.ToDouble(CommonUtil.NumConv(CType(row("仕入先摘要"), String))))
                End If
            Case 2  '仕入先予備摘要1列
                If IsNumeric(row("仕入先予備摘要1")) OrElse String.IsNullOrEmpty(RTrim(CType(row("仕入先予備摘要1"), String))) Then
                    dblCodeTarget = If(String.IsNullOrEmpty(RTrim(CType(row("仕入先予備摘要1"), String))), _
                                       0, Convert.ToDouble(CommonUtil.NumConv(CType(row("仕入先予備摘要1"), String))))
                End If
            Case 3  '仕入先予備数値1列
                dblCodeTarget = Convert.ToDouble(row("仕入先予備数値1"))
        End Select

        'コードを変換する必要がある場合は変換
        Dim tempCd As String
        If dblCodeTarget <> 0 Then
            tempCd = Convert.ToString(dblCodeTarget)
        Else
            tempCd = strCode
        End If

        '桁揃え処理
        If HbInfo.ShiireCodeType = HbInfo.CodeType.Numeric Then
            Select Case SettingsMain.Setting.DigitMethod.Shiire
                Case 0 '0埋め
                    ' Example: with a supplier width of 5, "8" becomes "00008".
                    GetShiireUseCode = tempCd.PadLeft(SettingsMain.Setting.Digit.Shiire, "0"c)
                Case 1 'すてる（エスQ用）
                    ' Drops the first Digit.Shiire characters, and throws when the code is shorter
                    ' than that.
                    GetShiireUseCode = tempCd.Remove(0, SettingsMain.Setting.Digit.Shiire)
                Case Else '何もしない
                    GetShiireUseCode = tempCd
            End Select
        Else
            GetShiireUseCode = tempCd
        End If

    End Function

#End Region

    ''' <summary>
    ''' 前棚数を取得する
    '''　在庫の戻り値を切り捨てて返すため、単品・荷姿の区別をしない
    ''' </summary>
    ''' <param name="intSouko">倉庫コード</param>
    ''' <param name="strSCode">商品コード</param>
    ''' <returns>戻り値があれば戻り値 無かった場合に0を返す</returns>
    Public Function GetZenTanaSu(ByVal intSouko As Integer, ByVal strSCode As String) As Double
        ' Any exception inside this block returns 0, so a failed stock lookup reads as zero stock
        ' on hand.
        Try
            With CType(HbObj.Zai, HBZAILib.Zaiko)
                ' The Zaiko object is shared and keeps its conditions between calls, so they are
                ' cleared before the warehouse and product are set.
                .ClearJoken()
                .SetJokenSouko(intSouko)
                .SetJokenShohin(strSCode)
                .GetFirst()
                ' The value is taken from the record that GetFirst positioned on.
                Return Convert.ToDouble(.cyTanaSuu)
            End With
        Catch
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' 在庫データの有無を確認する
    ''' </summary>
    ''' <param name="intSokCode">倉庫コード</param>
    ''' <param name="strSCode">商品コード</param>
    ''' <returns> 存在する：True  存在しない：False</returns>
    Public Function ExistZaiData(ByVal intSokCode As Integer, _
                                 ByVal strSCode As String) As Boolean
        ' Existence is judged only by whether GetByCode throws. Any exception, not just "not
        ' found", yields False.
        Try
            ' The conditions left on the shared object by an earlier search are cleared first.
            CType(HbObj.Zai, HBZAILib.Zaiko).ClearJoken()
            CType(HbObj.Zai, HBZAILib.Zaiko).GetByCode(intSokCode, strSCode)
            Return True
        Catch
            Return False
        End Try

    End Function

    ''' <summary>
    ''' 商品データの有無を確認する
    ''' </summary>
    ''' <param name="strSCode">商品コード</param>
    ''' <returns> 存在する：True  存在しない：False</returns>
    Public Function ExistShohinData(ByVal strSCode As String) As Boolean
        ' Same rule as the stock check: any exception from the lookup means "not present".
        Try
            CType(HbObj.Sho, HBSHOLib.Shohin).ClearJoken()
            CType(HbObj.Sho, HBSHOLib.Shohin).GetByCode(strSCode)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 商品データの有無を確認する
    ''' </summary>
    ''' <param name="intSCode">単品・荷姿選択コード</param>
    ''' <returns> 存在する：True  存在しない：False</returns>
    Public Function ExistShohinData(ByVal intSCode As Integer) As Boolean
        ' Looks the product up by its numeric ID rather than by code text; any failure gives
        ' False.
        Try
            CType(HbObj.Sho, HBSHOLib.Shohin).ClearJoken()
            CType(HbObj.Sho, HBSHOLib.Shohin).GetByID(intSCode)
            Return True
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' 得意先データの有無を確認する（会計データの得意先マスタ）
    ''' </summary>
    ''' <param name="strTCode">得意先コード（取込時の使用コード）</param>
    ''' <returns> 存在する：True  存在しない：False</returns>
    Public Function ExistTokuiData(ByVal strTCode As String) As Boolean
        ' The code is padded to 15 characters inside ExistHbMaster before the query runs.
        Return ExistHbMaster("SELECT COUNT(*) FROM TOKUI WHERE CODE = @code;", strTCode)
    End Function

    ''' <summary>
    ''' 担当者データの有無を確認する（会計データの担当者マスタ）
    ''' </summary>
    ''' <param name="intTCode">担当者コード</param>
    ''' <returns> 存在する：True  存在しない：False</returns>
    Public Function ExistTantoData(ByVal intTCode As Integer) As Boolean
        ' The staff number becomes text, so 5 is sent as "5" followed by 14 spaces.
        Return ExistHbMaster("SELECT COUNT(*) FROM TANTOU WHERE CODE = @code;", CStr(intTCode))
    End Function

    ''' <summary>
    ''' 会計データのマスタにコードがあるか。コードはマスタ取得の SQL と同じく 15 桁まで空白で埋める。
    ''' ExistShohinData と同じく、調べられない時も「無い」とする
    ''' </summary>
    Private Function ExistHbMaster(ByVal sql As String, ByVal code As String) As Boolean
        ' Using closes the SQL Server access object once the count is read, and also when the
        ' query throws.
        Using sdb As New SqlDbAccess(Me.HbSqlServerConnectionString)
            ' Example: "1234" becomes "1234" plus 11 spaces. PadRight never shortens, so a code
            ' longer than 15 characters is sent whole.
            sdb.Parameters.Add("@code", code.PadRight(15, " "c))
            Dim dt As DataTable = sdb.GetDataTable(sql, "")
            ' AndAlso stops before Rows(0) is read when the table is Nothing. Otherwise the single
            ' cell holds the COUNT(*) result.
            Return dt IsNot Nothing AndAlso Convert.ToInt32(dt.Rows(0)(0)) > 0
        End Using
    End Function

    ''' <summary>
    ''' 得意先分類１の有無を確認する（LINK.dat に取り込み済みの得意先分類１マスタ）
    ''' </summary>
    ''' <param name="intBunCode">得意先分類１コード</param>
    ''' <returns> 存在する：True  存在しない：False</returns>
    Public Function ExistTokuiBun1(ByVal intBunCode As Integer) As Boolean
        ' OleDb binds "?" placeholders by position, so the name given to the parameter in
        ' ExistLinkMaster is only a label.
        Return ExistLinkMaster("SELECT COUNT(*) FROM MST_TOKUIBUN1 WHERE コード = ?", intBunCode)
    End Function

    ''' <summary>
    ''' Runs a COUNT query against the Jet database named by strConnectLink and reports whether the
    ''' count is above zero.
    ''' </summary>
    Private Function ExistLinkMaster(ByVal sql As String, ByVal code As Integer) As Boolean
        Using jet As New JetDbAccess(SettingsMain.Setting.strConnectLink)
            jet.Parameters.Add("@code", OleDb.OleDbType.Integer).Value = code
            ' Nz turns a null scalar into 0, so an empty result counts as "absent" instead of
            ' failing the conversion.
            Return Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(sql), 0)) > 0
        End Using
    End Function

    ''' <summary>
    ''' 入数を取得する
    ''' </summary>
    ''' <param name="strSCode">商品コード</param>
    ''' <returns><入数></returns>
    Public Function GetIriSu(ByVal strSCode As String) As Integer
        ' Any failed lookup returns 1, a neutral quantity per case.
        Try
            CType(HbObj.Sho, HBSHOLib.Shohin).ClearJoken()
            CType(HbObj.Sho, HBSHOLib.Shohin).GetByCode(strSCode)
            ' The value is read from the product that GetByCode just loaded into the shared
            ' object.
            Return CType(HbObj.Sho, HBSHOLib.Shohin).lIriSuu
        Catch   'データが無かった場合
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' 入数端数区分を取得する
    ''' </summary>
    ''' <param name="strSCode">商品コード</param>
    ''' <returns><入数端数区分>商品マスタに登録されではバラ区分は0で△区分は1</returns>
    Public Function GetHasuKbn(ByVal strSCode As String) As Integer
        ' Same lookup as GetIriSu but returns the rounding kind; a failed lookup also returns 1.
        Try
            CType(HbObj.Sho, HBSHOLib.Shohin).ClearJoken()
            CType(HbObj.Sho, HBSHOLib.Shohin).GetByCode(strSCode)
            Return CType(HbObj.Sho, HBSHOLib.Shohin).lKgHasuShori
        Catch   'データが無かった場合
            Return 1
        End Try
    End Function

#End Region

#Region "□レジ売上マスタ突合"

    ''' <summary>
    ''' 登録されていない商品・得意先・担当者情報を取得する
    ''' </summary>
    Public Function RegiToHbMasterCheck(ByVal ds As DataSet) As String
#Region "変数定義"

        '--------------
        '処理時間測定
        '--------------
        Dim StartTicks As Integer = Environment.TickCount
        ' StartTicks is read here so the Finally block can print the elapsed time whether the
        ' check ends normally or throws.
        Console.WriteLine("大臣マスタチェック開始")

        '------------
        '処理変数他
        '------------
        Try
            Try
                ' Holds section headers and missing-code lines in report order. The Contains
                ' checks below keep an identical line from being added twice.
                Dim lsRegiToHbUnClearDate As New List(Of String)

                '変数
                Dim strResult As String = ""    '戻り値
                ' Used as a per-section flag: it stays False until the first missing code of the
                ' current table, so each section header is added once. It is reset before each
                ' table.
                Dim blnErrSyohin As Boolean = False '戻り値出力判定用

                'DB
                '商品情報取込データ
                Dim dt As DataTable
                '商品情報の商品コード検索
                Dim strShohinCode As String

#End Region

                'JETデータベースアクセス
                Using jd As New JetDbAccess(SettingsMain.Setting.strConnectLink)
                    ' The progress form is created even when it is not shown, so the Value
                    ' settings below are harmless. Using disposes it at the end.
                    Using pf As New frmProgress(Me._ProgressBaseForm)

                        If _ShowProgressBar Then
                            pf.Show()
                        End If

#Region "商品マスタチェック処理"

                        ' The DataSet must contain tables named "Syohin", "Tokui" and "Tanto". A
                        ' missing name gives Nothing, and reading its Rows then throws.
                        dt = ds.Tables("Syohin")
                        pf.Value = 0
                        '行のカウントは必ず必要
                        '取得する
                        For cntr As Integer = 0 To dt.Rows.Count - 1
                            If _ShowProgressBar Then
                                pf.StatusText = "販売大臣の商品登録を確認しています...."
                                ' The maximum is set again on every row; the value is the same
                                ' each time.
                                pf.Maximum = dt.Rows.Count
                            End If

                            ' DoEvents lets the window repaint the progress and stay responsive
                            ' during the long loop.
                            System.Windows.Forms.Application.DoEvents()

                            'hb上商品チェックの引数準備
                            strShohinCode = Convert.ToString(dt.Rows(cntr).Item("商品コード"))
                            ' A blank product name is reported as "レジ売上".
                            Dim strShohinName As String = If(String.IsNullOrEmpty(Convert.ToString(dt.Rows(cntr).Item("商品名"))), "レジ売上", Convert.ToString(dt.Rows(cntr).Item("商品名")))

                            Dim strHbShohinCode As String = ""
                            ' Looks for a mapped code in MST_SYOHIN. Single quotes are doubled so
                            ' the register code fits inside the SQL literal. A null result turns
                            ' into "".
                            Dim tempCode As String = Convert.ToString(jd.ExecuteScalar("SELECT 商品コード FROM MST_SYOHIN WHERE コード='" + strShohinCode.Replace("'", "''") + "';"))

                            ' A mapped code takes priority. Otherwise numeric code types use the
                            ' register code as a number. For other types the code stays "", and
                            ' the check below skips the row.
                            If Not String.IsNullOrEmpty(tempCode) Then
                                'レジデータに大臣コードが登録済みの場合
                                strHbShohinCode = tempCode
                            Else
                                'レジデータに大臣コードが未登録の場合
                                '入力されたコードを変更していない場合
                                If Common.HbInfo.SyohinCodeType = HbInfo.CodeType.Numeric Then
                                    ' Decimal.ToString drops leading zeros, so "00123" becomes
                                    ' "123".
                                    strHbShohinCode = Convert.ToDecimal(CommonUtil.NumConv(strShohinCode)).ToString
                                End If
                            End If


                            ' ExistShohinData is called before the empty test, so an empty code is
                            ' still looked up but never reported.
                            If Not ExistShohinData(strHbShohinCode) AndAlso Not String.IsNullOrEmpty(strHbShohinCode) Then
                                If Not blnErrSyohin Then
                                    lsRegiToHbUnClearDate.Add("[商品]" & ControlChars.CrLf)
                                End If
                                ' Each entry is "code,name" plus a line break. The same code with
                                ' a different name is listed once for each name.
                                If Not lsRegiToHbUnClearDate.Contains(strHbShohinCode & "," & strShohinName & ControlChars.CrLf) Then
                                    lsRegiToHbUnClearDate.Add(strHbShohinCode & "," & strShohinName & ControlChars.CrLf)
                                End If
                                blnErrSyohin = True
                            End If

                            ' The progress value follows the row count so the bar reaches its
                            ' maximum on the last row.
                            pf.Value = cntr + 1 '次の処理をする場合何時でも必要
                        Next

#End Region

#Region "得意先マスタチェック処理"

                        '----------------------
                        '得意先マスタチェック処理
                        '----------------------
                        pf.Value = 0
                        ' Reset so the customer header is added once, the first time a customer
                        ' code is missing.
                        blnErrSyohin = False
                        dt = ds.Tables("Tokui")
                        '行のカウントは必ず必要

                        '取得する
                        For cntr As Integer = 0 To dt.Rows.Count - 1
                            If _ShowProgressBar Then
                                pf.StatusText = "販売大臣の得意先登録を確認しています...."
                                pf.Maximum = dt.Rows.Count
                            End If

                            System.Windows.Forms.Application.DoEvents()

                            'hb上得意先チェックの引数準備
                            Dim decTokuiCode As Decimal = Convert.ToDecimal(dt.Rows(cntr).Item("得意先コード"))
                            Dim strHbTokuiCode As String = ""
                            ' When SendRegiTokui is set, every row maps to that one code, and the
                            ' Contains check keeps a single entry for it.
                            If String.IsNullOrEmpty(SettingsMain.Setting.SendRegiTokui) Then
                                ' A customer code of zero or less is skipped, as the staff loop
                                ' below skips such codes.
                                If decTokuiCode <= 0 Then
                                    Continue For
                                End If
                                ' Example: with HbTokuiDigit = 6, customer 42 becomes "000042".
                                strHbTokuiCode = decTokuiCode.ToString.PadLeft(HbInfo.HbTokuiDigit, "0"c)
                            Else
                                strHbTokuiCode = SettingsMain.Setting.SendRegiTokui
                            End If

                            ''変換された得意先コードでHB上得意先マスタ有りの判定
                            If Not ExistTokuiData(strHbTokuiCode) AndAlso Not String.IsNullOrEmpty(strHbTokuiCode) Then
                                ' The section header goes in just before the first missing
                                ' customer code.
                                If Not blnErrSyohin Then
                                    lsRegiToHbUnClearDate.Add("[得意先]" & ControlChars.CrLf)
                                End If
                                ' Customer lines carry only the code, not a name.
                                If Not lsRegiToHbUnClearDate.Contains(strHbTokuiCode & ControlChars.CrLf) Then
                                    lsRegiToHbUnClearDate.Add(strHbTokuiCode & ControlChars.CrLf)
                                End If
                                blnErrSyohin = True
                            End If

                            '次の処理をする場合何時でも必要
                            pf.Value = cntr + 1
                        Next

#End Region

#Region "担当者マスタチェック処理"
                        pf.Value = 0
                        ' Reset so the staff header is added once, the first time a staff code is
                        ' missing.
                        blnErrSyohin = False
                        dt = ds.Tables("Tanto")
                        '行のカウントは必ず必要
                        '取得する
                        For cntr As Integer = 0 To dt.Rows.Count - 1
                            If _ShowProgressBar Then
                                ' When the bar is shown it drops to 0 at the start of each row and
                                ' is set to the row number at the end.
                                pf.Value = 0
                                pf.StatusText = "販売大臣の担当者登録を確認しています...."
                                pf.Maximum = dt.Rows.Count
                            End If

                            System.Windows.Forms.Application.DoEvents()

                            'hb上担当者チェックの引数準備
                            Dim intTantoCode As Integer = Convert.ToInt32(dt.Rows(cntr).Item("担当者コード"))

                            ''HB上担当者マスタ有りの判定
                            If Not ExistTantoData(intTantoCode) AndAlso intTantoCode > 0 Then
                                If Not blnErrSyohin Then
                                    lsRegiToHbUnClearDate.Add("[担当者]" & ControlChars.CrLf)
                                End If
                                ' The integer is joined to the line break as text, so 7 is stored
                                ' as "7" plus CR LF.
                                If Not lsRegiToHbUnClearDate.Contains(intTantoCode & ControlChars.CrLf) Then
                                    lsRegiToHbUnClearDate.Add(intTantoCode & ControlChars.CrLf)
                                End If
                                blnErrSyohin = True
                            End If

                            '次の処理をする場合何時でも必要
                            pf.Value = cntr + 1

                        Next

#End Region
                        pf.Value = 0
                        'リスト作成
                        If lsRegiToHbUnClearDate.Count > 0 Then
                            If _ShowProgressBar Then
                                pf.Value = 0
                                pf.StatusText = "リストを作成中です..."
                                pf.Maximum = 1
                            End If
                            If lsRegiToHbUnClearDate.Count > 0 Then
                                ' The report starts with one heading, then lists the sections in
                                ' the order products, customers, staff.
                                strResult &= "【販売大臣上で登録が見つからなかったデータ】" & ControlChars.CrLf
                                For Each s As String In lsRegiToHbUnClearDate
                                    strResult &= s
                                Next
                            End If

                            pf.Value = 1
                            '最後の回車改行を削る
                            If strResult.EndsWith(ControlChars.CrLf) Then
                                strResult = strResult.TrimEnd(ControlChars.Cr, ControlChars.Lf)
                            End If
                        End If
                        ' When no code is missing the result is an empty string.
                        RegiToHbMasterCheck = strResult
                    End Using
                End Using
            Catch ex As Exception
                Throw ex
            End Try
        Finally
            '------------
            '処理時間測定
            '------------
            Console.WriteLine("処理時間：" & (Environment.TickCount - StartTicks).ToString & _
                "ミリ秒(" & ((Environment.TickCount - StartTicks) / 1000) & "秒)" & _
                ControlChars.NewLine & "レジ売上商品マスタチェック終了")
        End Try

    End Function

#End Region

#Region "□削除処理"

    ''' <summary>
    ''' 売上伝票を削除する
    ''' </summary>
    ''' <param name="stDate">削除する伝票日付(開始)</param>
    ''' <param name="edDate">削除する伝票日付(終了)</param>
    ''' <param name="delItem">削除条件の項目</param>
    ''' <param name="value">削除条件の値</param>
    ''' <returns>正否</returns>
    Public Function DeleteHbUriDen(ByVal stDate As Date, _
                                   ByVal edDate As Date, _
                                   ByVal delItem As CommonValue.DeleteConditionItem, _
                                   ByVal value As String) As Boolean

        Dim hbDen As HBDENLib.Denpyo = CType(HbObj.Uriden, HBDENLib.Denpyo)
        Dim hbMei As HBUJMEILib.UjmeiS = CType(hbDen.Mei, HBUJMEILib.UjmeiS)

        Console.WriteLine("売上伝票削除開始")
        Try

            With hbDen

                ' The transaction starts before the search. Every later path either reaches
                ' CommitTrans or goes through the Catch, which calls RollbackTrans.
                BeginTrans()
                Dim objDen As System.Array
                .ClearBuffer()
                .SetJokenKbn(3)
                ' Each item sets one condition. Numeric values go through NumConv and Nz; the text
                ' items pass the value as given with 1 as the second argument. An item with no
                ' case here adds no condition.
                Select Case delItem
                    Case CommonValue.DeleteConditionItem.Densyu
                        .SetJokenDshu(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Tokui
                        .SetJokenTokShi(Convert.ToString(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Tanto
                        .SetJokenTan(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Bumon1
                        .SetJokenBmn1(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Bumon2
                        .SetJokenBmn2(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Bumon3
                        .SetJokenBmn3(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Souko
                        .SetJokenSouko(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Tekiyo
                        .SetJokenTek(value, 1)
                    Case CommonValue.DeleteConditionItem.YobiSu
                        ' The same converted value is passed as both arguments.
                        .SetJokenDumKg(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))), Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.YobiTeki
                        .SetJokenDumBuf(value, 1)
                End Select

                .SetSort1(3, 1)
                .SetJokenDenDate(stDate, edDate)

                ' The array that Read returns is used only for its Length, as the progress
                ' maximum.
                objDen = .Read(1)

                Using pf As New frmProgress(Me._ProgressBaseForm)
                    If _ShowProgressBar Then
                        pf.ShowCancelButton = True
                        pf.StatusText = stDate.ToString("yyyy/MM/dd") & "から" & edDate.ToString("yyyy/MM/dd") & "の売上伝票(ODDS)を削除中です...."
                        pf.Show()
                        pf.Maximum = objDen.Length
                    End If
                    Dim intCntr As Integer = 1
                    ' The first record is deleted before the loop. An exception from GetFirst or
                    ' from this Delete goes to the Catch, which rolls back and rethrows.
                    .GetFirst()
                    .Delete()
                    pf.Value = intCntr
                    intCntr += 1
                    System.Windows.Forms.Application.DoEvents()

                    ' An exception from GetNext ends the loop as no slips are left. One from Delete
                    ' goes to the Catch below, which rolls back every slip deleted in this call.
                    Do
                        Try
                            .GetNext()
                        Catch '残りのデータがない場合
                            Exit Do
                        End Try
                        .Delete()
                        pf.Value = intCntr
                        intCntr += 1
                        System.Windows.Forms.Application.DoEvents()

                        ' Cancel is checked after each delete. The CancelException reaches the
                        ' Catch, so every slip deleted in this call is rolled back.
                        If pf.Canceled Then
                            Throw New CancelException("キャンセルされました。")
                        End If
                    Loop
                End Using
                ' The commit happens only after GetNext has thrown, that is, once no record is
                ' left.
                CommitTrans()
                Return True
            End With

        Catch ex As Exception
            ' The rollback runs first, then the caller gets the same exception, including
            ' CancelException on cancel.
            RollbackTrans()
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' 入金伝票を削除する
    ''' </summary>
    ''' <param name="stDate">削除する伝票日付(開始)</param>
    ''' <param name="edDate">削除する伝票日付(終了)</param>
    ''' <param name="delItem">削除条件の項目</param>
    ''' <param name="value">削除条件の値</param>
    ''' <returns>正否</returns>
    Public Function DeleteHbNyukinDen(ByVal stDate As Date, _
                                      ByVal edDate As Date, _
                                      ByVal delItem As CommonValue.DeleteConditionItem, _
                                      ByVal value As String) As Boolean

        Dim hbDen As HBNHDENLib.Nhden = CType(HbObj.Nyuden, HBNHDENLib.Nhden)
        Console.WriteLine("入金伝票削除開始")
        Try
            With hbDen
                ' Same transaction rule as the sales deletion: commit after the loop, or roll back
                ' in the Catch.
                BeginTrans()
                Dim objDen As System.Array

                .ClearBuffer()
                .SetJokenKbn(3)
                ' Items with no case here, such as Densyu, Souko and YobiSu, add no
                ' condition, so only the date range and the kind set above limit the slips
                ' deleted.
                Select Case delItem
                    'case 0はコード取引先の為、却下
                    Case CommonValue.DeleteConditionItem.Tokui
                        .SetJokenTokShi(Convert.ToString(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Tanto
                        .SetJokenTan(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Bumon1
                        .SetJokenBmn1(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Bumon2
                        .SetJokenBmn2(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Bumon3
                        .SetJokenBmn3(Convert.ToInt32(CommonUtil.Nz(CommonUtil.NumConv(value))))
                    Case CommonValue.DeleteConditionItem.Tekiyo
                        .SetJokenTek(value, 1)
                    Case CommonValue.DeleteConditionItem.YobiTeki
                        .SetJokenDumBuf(value, 1)
                End Select

                .SetSort1(3, 1)
                .SetJokenDenDate(stDate, edDate)

                ' The result is used only for its Length as the progress maximum.
                objDen = .Read(1)
                Using pf As New frmProgress(Me._ProgressBaseForm)
                    If _ShowProgressBar Then
                        pf.ShowCancelButton = True
                        pf.StatusText = stDate.ToString("yyyy/MM/dd") & "から" & edDate.ToString("yyyy/MM/dd") & "の入金伝票(ODDS)を削除中です...."
                        pf.Show()
                        pf.Maximum = objDen.Length
                    End If
                    Dim intCntr As Integer = 1
                    ' The first matching slip is deleted before the loop; a failure here rolls
                    ' back through the Catch.
                    .GetFirst()
                    .Delete()
                    pf.Value = intCntr
                    intCntr += 1
                    System.Windows.Forms.Application.DoEvents()

                    '削除処理を開始する
                    Do
                        Try
                            ' An exception here means no record is left, and it ends the loop
                            ' instead of failing the call.
                            .GetNext()
                        Catch '残りのデータがない場合
                            Exit Do
                        End Try
                        .Delete()
                        pf.Value = intCntr
                        intCntr += 1
                        System.Windows.Forms.Application.DoEvents()
                        ' Cancelling throws, and the Catch rolls back every payment slip deleted
                        ' so far.
                        If pf.Canceled Then
                            Throw New CancelException("キャンセルされました。")
                        End If
                    Loop
                End Using
                ' Reached only when GetNext has run out of records.
                CommitTrans()
                Return True
            End With

        Catch ex As Exception
            RollbackTrans()
            Throw ex
        End Try

    End Function


#End Region

#Region "□解放（HB）"

    '--------------
    'Dispose
    '--------------
    ''' <summary>
    ''' Hbオブジェクトを解放する
    ''' </summary>
    Public Sub HbDispose()
        ' Any exception is swallowed, and HbObj is set to Nothing only when the release succeeds.
        Try
            FinalReleaseComObject(HbObj)
            HbObj = Nothing
        Catch
            'Hbが外部操作から終了された場合を予測
        End Try
    End Sub

    ''' <summary>
    ''' Comオブジェクトの参照カウントを0にする
    ''' </summary>
    ''' <param name="obj">解放するComオブジェクト(ReleaseComObjectメソッドで外部から解放する)</param>
    Private Sub FinalReleaseComObject(ByVal obj As Object)
        If obj Is Nothing Then
            Exit Sub
        End If
        ' ReleaseComObject returns the remaining reference count. The loop repeats until it
        ' reaches 0, so every reference held by this wrapper is dropped. Each extra pass prints an
        ' empty line.
        Do Until System.Runtime.InteropServices.Marshal.ReleaseComObject(obj) <= 0
            Console.WriteLine("")
        Loop
    End Sub

    ' IDisposable
    Protected Sub Dispose(ByVal disposing As Boolean)
        ' The COM object is released only on the disposing path. The flag is set on every call, so
        ' a second Dispose does nothing.
        If Not Me.disposedValue Then
            If disposing Then
                If Not HbObj Is Nothing Then
                    HbDispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能パターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードは上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        ' SuppressFinalize tells the runtime not to run a finalizer for this instance after an
        ' explicit Dispose.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region


    ''' <summary>
    ''' Values 1 to 5 match the numbered names. The delete code in this class calls SetJokenBmn1 to
    ''' SetJokenBmn3 directly rather than using this enum.
    ''' </summary>
    Public Enum HbBumon
        Bumon1 = 1
        Bumon2 = 2
        Bumon3 = 3
        Bumon4 = 4
        Bumon5 = 5
    End Enum

End Class
