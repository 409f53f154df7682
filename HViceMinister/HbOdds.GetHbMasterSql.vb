Imports System.Text
Imports Common

Partial Public Class HbOdds

#Region "マスタデータ作成SQL"

    '******************************************
    '　　経理用　マスタデータ作成 SQL文字列　定義
    '******************************************

    Private Function GetHbMasterSql(ByVal row As DataRow, ByVal master As CommonValue.MasterType, ByRef skip As Boolean, ByRef errCodeAndName As String) As String
        ' Builds one INSERT or UPDATE statement for a single source row and returns it as text
        ' without running it. The target table depends on master. A COUNT(*) query through a
        ' JetDbAccess connection decides whether the row is inserted or updated. errCodeAndName
        ' receives a label made from the row's codes and name. If master matches none of the
        ' cases, strSQL stays empty and the empty string is returned.
        Dim hinmei As String = ""       '商品名
        Dim tokuiName As String = ""    '得意先名
        Dim Zipcode As String = ""
        ' truncated is set to True whenever a field is cut to its Shift_JIS byte limit.
        Dim truncated As Boolean = False

        Dim strSQL As String = ""

        Dim hbCode As String = ""
        Dim code As String = ""
        Dim kensaku As String = ""
        Dim hasuShori As Integer = 0
        Dim bu1 As Integer = 0
        Dim bu2 As Integer = 0
        Dim shii As String = ""
        Dim nm1 As String = ""
        Dim nm2 As String = ""
        Dim nm3 As String = ""
        Dim nm4 As String = ""
        Dim nm5 As String = ""
        Dim utanka As Decimal = 0
        Dim syotan As Decimal = 0
        Dim baika1 As Decimal = 0
        Dim baika2 As Decimal = 0
        Dim baika3 As Decimal = 0
        Dim baika4 As Decimal = 0
        Dim baika5 As Decimal = 0
        Dim genka As Decimal = 0
        Dim jissekiu As Decimal = 0
        Dim irisu As Integer = 0
        Dim zeiKbn As Short = 0         '(税)区分 1:外税 2:内税 3:非課税
        Dim tanto As String = ""
        Dim pdate As Date = Nothing
        Dim ptanka As Decimal
        Dim pgenka As Decimal
        Dim pzeikbn As Short = 0     '単価履歴用税区分（数値）
        Dim henko As Date = Nothing
        ' Every statement that writes the 転送フラグ column writes this value, 1, both on insert and on
        ' update.
        Dim tensoFlag As Integer = 1
        ' addedCodes is created fresh on each call. The product, supplier, customer, warehouse and
        ' price-history branches test it before the database lookup. Because AndAlso
        ' short-circuits, a code already in the list skips the COUNT query and falls through to
        ' UPDATE.
        Dim addedCodes As New List(Of String)
        Dim kakuno As Boolean = False

        ' The five flags are concatenated into the product INSERT and UPDATE as the text True or
        ' False, which Jet SQL reads as Boolean literals.
        Dim tankaRireki As Boolean
        Dim saishinJisseki As Boolean
        Dim tankaHyo As Boolean
        Dim tekiyoBaika As Boolean
        Dim hyojunKakeritu As Boolean

        '文字列バイト数
        Dim sjisEncoding As Encoding = Encoding.GetEncoding("Shift_JIS")

        ' bunrui holds the numeric code in the classification and department branches and is
        ' always reported in errCodeAndName. Other branches leave it at 0.
        Dim bunrui As Integer = 0
        Dim soukoName As String = ""
        Dim soukoCode As Integer = 0
        Dim shiime As Decimal
        Dim genZaiko As Double = 0
        Dim tekiseiZaiko As Double = 0
        Dim tantoCode As Double = 0

        ' skip is reset to False on entry, and no branch in this method sets it again.
        skip = False

        ' The connection serves only the COUNT(*) existence checks. It is disposed at End Using,
        ' before errCodeAndName is built and the statement is returned.
        Using jet As New JetDbAccess(SettingsMain.Setting.strConnectLink)
            Select Case master
                ' Product master: reads codes, names, prices, tax class, date, unit and rounding
                ' method from the row, then builds an INSERT or UPDATE on MST_SYOHIN keyed by the
                ' converted code hbCode.
                Case CommonValue.MasterType.Syohin
                    '対象にするコード作成()
                    code = RTrim(Convert.ToString(row("CODE"))).Replace("'", "''").Replace(",", "")

                    ' The converted code stays text when the product code type is ANK or numeric
                    ' conversion is turned off. In that case quotes are doubled and commas
                    ' removed. Otherwise it goes through Convert.ToDecimal and back to text, which
                    ' drops leading zeros: "000123" becomes "123". Non-numeric text throws
                    ' FormatException.
                    If HbInfo.SyohinCodeType = HbInfo.CodeType.Ank OrElse Not SettingsMain.Setting.CodeGetNumeric Then
                        hbCode = GetSyohinUseCode(RTrim(Convert.ToString(row("CODE"))), row).Replace("'", "''").Replace(",", "")
                    Else
                        hbCode = Convert.ToDecimal(GetSyohinUseCode(RTrim(Convert.ToString(row("CODE"))), row)).ToString()
                    End If

                    kensaku = RTrim(Convert.ToString(row("KCODE")))
                    ' BUN1 and BUN2 are used only when the matching SHOBUN1ICODE or SHOBUN2ICODE
                    ' is above zero. Otherwise 0 is stored as the classification code.
                    bu1 = (If(Convert.ToInt32(row("SHOBUN1ICODE")) > 0, Convert.ToInt32(row("BUN1")), 0))
                    bu2 = (If(Convert.ToInt32(row("SHOBUN2ICODE")) > 0, Convert.ToInt32(row("BUN2")), 0))
                    ' The supplier code comes from GetShiireUseCode only when SHIICODE is above
                    ' zero. Otherwise the literal "0" is used. Either result then has its quotes
                    ' doubled.
                    shii = (If(Convert.ToInt32(row("SHIICODE")) > 0, GetShiireUseCode(RTrim(Convert.ToString(row("SHIIRE"))), row), "0")).Replace("'", "''")
                    nm1 = RTrim(Convert.ToString(row("NM1"))).Replace("'", "''").Replace(",", "")
                    nm2 = RTrim(Convert.ToString(row("NM2"))).Replace("'", "''").Replace(",", "")
                    nm3 = RTrim(Convert.ToString(row("NM3"))).Replace("'", "''").Replace(",", "")
                    nm4 = RTrim(Convert.ToString(row("NM4"))).Replace("'", "''").Replace(",", "")
                    nm5 = RTrim(Convert.ToString(row("NM5"))).Replace("'", "''").Replace(",", "")
                    ' Source prices are integers scaled by 10000, so dividing gives the unit price
                    ' as a Decimal. For example, a BARATANK of 1234500 yields 123.45.
                    syotan = Convert.ToDecimal(row("BARATANK")) / 10000
                    baika1 = Convert.ToDecimal(row("BAIKA1BARATANK")) / 10000
                    baika2 = Convert.ToDecimal(row("BAIKA2BARATANK")) / 10000
                    baika3 = Convert.ToDecimal(row("BAIKA3BARATANK")) / 10000
                    baika4 = Convert.ToDecimal(row("BAIKA4BARATANK")) / 10000
                    baika5 = Convert.ToDecimal(row("BAIKA5BARATANK")) / 10000
                    jissekiu = Convert.ToDecimal(row("JISSEKIUBARATANK")) / 10000
                    genka = Convert.ToDecimal(row("GENBARATANK")) / 10000
                    irisu = Convert.ToInt32(row("IRISUU"))


                    ' UseTanka selects the price copied into utanka: 0 picks syotan, 1 to 5 pick
                    ' baika1 to baika5, and 6 picks jissekiu. Any other setting leaves utanka at
                    ' 0, which then triggers the fallback below.
                    Select Case SettingsMain.Setting.UseTanka
                        Case 0 : utanka = syotan
                        Case 1 : utanka = baika1
                        Case 2 : utanka = baika2
                        Case 3 : utanka = baika3
                        Case 4 : utanka = baika4
                        Case 5 : utanka = baika5
                        Case 6 : utanka = jissekiu
                    End Select

                    ' When the chosen price is zero or negative, ZeroTanka names a fallback. Its
                    ' numbering is shifted by one from UseTanka because 0 means leave it: 1 is
                    ' syotan, 2 to 6 are baika1 to baika5, and 7 is jissekiu. For example,
                    ' UseTanka 2 with BAIKA2BARATANK 0 and ZeroTanka 1 gives utanka = syotan. The
                    ' fallback value is not checked again, so it can also be zero.
                    If utanka <= 0 Then
                        Select Case SettingsMain.Setting.ZeroTanka
                            Case 0 '何もしない
                            Case 1 : utanka = syotan
                            Case 2 : utanka = baika1
                            Case 3 : utanka = baika2
                            Case 4 : utanka = baika3
                            Case 5 : utanka = baika4
                            Case 6 : utanka = baika5
                            Case 7 : utanka = jissekiu
                        End Select
                    End If

                    ' A ZEIRITU of 0 always gives zeiKbn 3, whatever ZEIKBN holds. Otherwise
                    ' ZEIKBN is mapped in reverse: 0 to 3, 1 to 2 and 2 to 1. Any other ZEIKBN
                    ' leaves zeiKbn at 0.
                    Select Case Convert.ToInt32(row("ZEIRITU"))
                        Case 0   '0の場合は非課税
                            zeiKbn = 3 '(商品マスタ)
                        Case Else
                            '(商品マスタ)1:外税 2:内税
                            Select Case Convert.ToInt32(row("ZEIKBN"))
                                Case 0
                                    zeiKbn = 3
                                Case 1
                                    zeiKbn = 2
                                Case 2
                                    zeiKbn = 1
                            End Select
                    End Select

                    ' pdate is later written between # marks as a Jet date literal. VB's default
                    ' Date-to-String conversion produces that text, so its format follows the
                    ' current culture.
                    pdate = Convert.ToDateTime(row("DATETIME2"))
                    '2014.1.23　端数計算方法追加
                    tanto = RTrim(Convert.ToString(row("TANI")))

                    '端数計算方法
                    hasuShori = Convert.ToInt32(row("KGHASUSHORI"))

                    If hbCode.Length > 13 Then
                        kakuno = True
                    End If

                    ' The search code is measured in Shift_JIS bytes, where full-width characters
                    ' count as two, and is passed to CommonUtil.ByteCutString when it exceeds 30.
                    ' Quotes are doubled only after this, so the added quote characters never
                    ' count against the limit.
                    If sjisEncoding.GetByteCount(kensaku) > 30 Then
                        kensaku = CommonUtil.ByteCutString(kensaku, 30)
                        truncated = True
                    End If

                    kensaku = kensaku.Replace("'", "''")
                    tanto = tanto.Replace("'", "''")

                    ' The existence check looks in MST_SYOHIN by コード. A code not in addedCodes
                    ' whose count is 0 produces an INSERT. Every other case produces an UPDATE of
                    ' the row with that コード.
                    strSQL = "SELECT COUNT(*) FROM MST_SYOHIN WHERE コード ='" & hbCode & "'"
                    If Not addedCodes.Contains(hbCode) AndAlso Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        addedCodes.Add(hbCode)
                        strSQL = "INSERT INTO MST_SYOHIN"
                        ' The column list and the VALUES list below must stay in the same order.
                        ' There are 31 columns paired one for one with the values. Text values are
                        ' wrapped in single quotes, while numbers, Booleans and the # date literal
                        ' are not. The value tanto fills 単位 and hasuShori fills 端数計算方法.
                        strSQL &= "(コード, 商品コード, 検索コード, 商品分類1コード, 商品分類2コード, 仕入先コード, 名称1, 名称2, 名称3, 名称4, 名称5, 使用単価, 標準単価, 売価1, 売価2, 売価3, 売価4, 売価5, 原価, 最新実績単価, 税区分, 更新日, 転送フラグ, 入数, 単価履歴, 最新実績, 単価表, 適用売価／原単価, 標準価格×掛率,単位,端数計算方法) "

                        strSQL &= "VALUES('" & hbCode & "', '" & code & "', '" & kensaku & "', " & _
                            bu1 & ", " & bu2 & ", '" & shii & "', '" & nm1 & "', '" & nm2 & "', '" & nm3 & "', '" & nm4 & "', '" & nm5 & "', " & utanka & ", " & syotan & ", " & _
                                baika1 & ", " & baika2 & ", " & baika3 & ", " & baika4 & ", " & baika5 & ", " & genka & ", " & jissekiu & ", " & zeiKbn & ", #" & pdate & "#, " & tensoFlag & ", " & irisu & ", " & tankaRireki & ", " & saishinJisseki & ", " & tankaHyo & ", " & tekiyoBaika & ", " & hyojunKakeritu & ",'" & tanto & "', " & hasuShori & ");"
                    Else
                        ' The UPDATE sets every column, including コード itself, and matches on that
                        ' same コード, so the key value does not change.
                        strSQL = "UPDATE MST_SYOHIN "
                        strSQL &= "SET コード ='" & hbCode & "', 商品コード ='" & code & "', 検索コード ='" & kensaku & _
                            "', 商品分類1コード =" & bu1 & ", 商品分類2コード =" & bu2 & _
                            ", 仕入先コード ='" & shii & "'" & _
                            ", 名称1 ='" & nm1 & "', 名称2 ='" & nm2 & "', 名称3 ='" & nm3 & "', 名称4 ='" & nm4 & "', 名称5 ='" & nm5 & _
                            "', 使用単価 =" & utanka & ", 標準単価 =" & syotan & ", 売価1 =" & baika1 & ", 売価2 =" & baika2 & ", 売価3 =" & baika3 & _
                            ", 売価4 =" & baika4 & ", 売価5 =" & baika5 & ", 原価=" & genka & ", 最新実績単価=" & jissekiu & _
                            ", 税区分=" & zeiKbn & ", 更新日 =#" & pdate & "#" & _
                            ", 転送フラグ=" & tensoFlag & _
                            " , 入数=" & irisu & " , 単価履歴=" & tankaRireki & " , 最新実績=" & saishinJisseki & _
                            " , 単価表=" & tankaHyo & " , 適用売価／原単価=" & tekiyoBaika & " , 標準価格×掛率=" & hyojunKakeritu & ",単位='" & tanto & "', 端数計算方法=" & hasuShori & _
                            " WHERE コード ='" & hbCode & "';"
                    End If

                ' Supplier master: builds an INSERT or UPDATE on MST_SUPPLIER-style table
                ' MST_SHIIRE from codes, names, classifications, address, phone, fax, mail and
                ' person code. Text fields are cut to byte limits before their quotes are doubled.
                Case CommonValue.MasterType.Shiire
                    '仕入先コードの作成()
                    code = RTrim(Convert.ToString(row("CODE"))).Replace("'", "''").Replace(",", "")

                    ' Same code conversion as the product branch, but decided by ShiireCodeType.
                    ' The decimal path drops leading zeros and throws on non-numeric text.
                    If HbInfo.ShiireCodeType = HbInfo.CodeType.Ank OrElse Not SettingsMain.Setting.CodeGetNumeric Then
                        hbCode = GetShiireUseCode(RTrim(Convert.ToString(row("CODE"))), row).Replace("'", "''").Replace(",", "")
                    Else
                        hbCode = Convert.ToDecimal(GetShiireUseCode(RTrim(Convert.ToString(row("CODE"))), row)).ToString()
                    End If

                    kensaku = RTrim(Convert.ToString(row("KCODE")))

                    nm1 = RTrim(Convert.ToString(row("NM1"))).Replace("'", "''")
                    nm2 = RTrim(Convert.ToString(row("NM2"))).Replace("'", "''")
                    bu1 = Convert.ToInt32(row("BUN1"))
                    bu2 = Convert.ToInt32(row("BUN2"))
                    Zipcode = RTrim(Convert.ToString(row("ZIP")))
                    nm3 = RTrim(Convert.ToString(row("ADD1")))
                    nm4 = RTrim(Convert.ToString(row("ADD2")))
                    nm5 = RTrim(Convert.ToString(row("TEL")))
                    tanto = RTrim(Convert.ToString(row("FAX")))
                    tokuiName = RTrim(Convert.ToString(row("MAIL")))
                    tantoCode = Convert.ToDouble(row("TAN"))
                    pdate = Convert.ToDateTime(row("DATETIME2"))

                    If hbCode.Length > 6 Then
                        kakuno = True
                    End If

                    ' Byte limits for this table: 10 for the search code, 8 for ZIP, 50 for each
                    ' of ADD1 and ADD2, and 13 for each of TEL and FAX. MAIL, held in tokuiName,
                    ' is only quote-doubled.
                    If sjisEncoding.GetByteCount(kensaku) > 10 Then
                        kensaku = CommonUtil.ByteCutString(kensaku, 10)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(Zipcode) > 8 Then
                        Zipcode = CommonUtil.ByteCutString(Zipcode, 8)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(nm3) > 50 Then
                        nm3 = CommonUtil.ByteCutString(nm3, 50)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(nm4) > 50 Then
                        nm4 = CommonUtil.ByteCutString(nm4, 50)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(nm5) > 13 Then
                        nm5 = CommonUtil.ByteCutString(nm5, 13)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(tanto) > 13 Then
                        tanto = CommonUtil.ByteCutString(tanto, 13)
                        truncated = True
                    End If

                    kensaku = kensaku.Replace("'", "''")
                    Zipcode = Zipcode.Replace("'", "''")
                    nm3 = nm3.Replace("'", "''")
                    nm4 = nm4.Replace("'", "''")
                    nm5 = nm5.Replace("'", "''")
                    tanto = tanto.Replace("'", "''")
                    tokuiName = tokuiName.Replace("'", "''")

                    ' The existence check counts rows that match either the converted code in コード
                    ' or the raw code in 仕入先コード. A row sharing just one of the two therefore leads
                    ' to an UPDATE rather than an INSERT.
                    strSQL = "SELECT COUNT(*) FROM MST_SHIIRE WHERE コード ='" & hbCode & "' OR 仕入先コード ='" & code & "'"
                    If Not addedCodes.Contains(hbCode) AndAlso Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then

                        addedCodes.Add(hbCode)

                        strSQL = "INSERT INTO MST_SHIIRE"
                        strSQL &= "(コード, 仕入先コード, 検索コード, 名称1, 名称2, 仕入先分類1コード, 仕入先分類2コード, 郵便番号, 住所1, 住所2, 電話番号, FAX番号, アドレス, 担当者コード, 転送フラグ, 更新日) "
                        strSQL &= "VALUES('" & hbCode & "', '" & code & "', '" & kensaku & "', '" & nm1 & "', '" & nm2 & "', " & bu1 & ", " & bu2 & ", '" & Zipcode & "', '" & _
                             nm3 & "', '" & nm4 & "', '" & nm5 & "', '" & tanto & "', '" & tokuiName & "', " & tantoCode & ", " & tensoFlag & ", #" & pdate & "#);"
                    Else
                        strSQL = "UPDATE MST_SHIIRE "

                        strSQL &= "SET コード ='" & hbCode & "',検索コード ='" & kensaku & "', 名称1 ='" & nm1 & "', 名称2 ='" & nm2 & "', " & _
                            "仕入先分類1コード =" & bu1 & ", 仕入先分類2コード =" & bu2 & ", "
                        strSQL &= "郵便番号='" & Zipcode & "', 住所1='" & nm3 & "', 住所2='" & nm4 & "', " & _
                            "電話番号='" & nm5 & "', FAX番号='" & tanto & _
                            "', アドレス='" & tokuiName & "', 担当者コード='" & tantoCode & "', 転送フラグ=" & tensoFlag & ", 更新日=#" & pdate & "# "

                        ' The UPDATE finds the row by 仕入先コード alone and rewrites コード to the
                        ' converted code. 仕入先コード itself is not in the SET list.
                        strSQL &= "WHERE 仕入先コード ='" & code & "';"
                    End If

                ' Customer master: builds an INSERT or UPDATE on MST_TOKUI. It follows the same
                ' pattern as the supplier branch, adds the SHIMEZAN balance, and keeps BUN1 only
                ' when it passes ExistTokuiBun1.
                Case CommonValue.MasterType.Tokui
                    '得意先コード作成()
                    code = RTrim(Convert.ToString(row("CODE"))).Replace("'", "''").Replace(",", "")

                    If HbInfo.TokuiCodeType = HbInfo.CodeType.Ank OrElse Not SettingsMain.Setting.CodeGetNumeric Then
                        hbCode = GetTokuiUseCode(RTrim(Convert.ToString(row("CODE"))), row).Replace("'", "''").Replace(",", "")
                    Else
                        hbCode = Convert.ToDecimal(GetTokuiUseCode(RTrim(Convert.ToString(row("CODE"))), row)).ToString()
                    End If

                    kensaku = RTrim(Convert.ToString(row("KCODE")))

                    ' SHIMEZAN is written to 売掛現在残 as read, without the division by 10000 applied
                    ' to product prices.
                    shiime = Convert.ToDecimal(row("SHIMEZAN"))
                    ' BUN1 is stored only when it is above zero and ExistTokuiBun1 returns True
                    ' for it. Otherwise bu1 is 0. BUN2 is stored as read.
                    If Convert.ToInt32(row("BUN1")) > 0 AndAlso ExistTokuiBun1(Convert.ToInt32(row("BUN1"))) Then '存在している得意分類のみ登録
                        bu1 = Convert.ToInt32(row("BUN1"))
                    Else
                        bu1 = 0
                    End If

                    bu2 = Convert.ToInt32(row("BUN2"))
                    nm1 = RTrim(Convert.ToString(row("NM1")))
                    nm2 = RTrim(Convert.ToString(row("NM2"))).Replace("'", "''")
                    Zipcode = RTrim(Convert.ToString(row("ZIP")))
                    nm3 = RTrim(Convert.ToString(row("ADD1")))
                    nm4 = RTrim(Convert.ToString(row("ADD2")))
                    nm5 = RTrim(Convert.ToString(row("TEL")))
                    tanto = RTrim(Convert.ToString(row("FAX")))
                    tokuiName = RTrim(Convert.ToString(row("MAIL")))
                    pdate = Convert.ToDateTime(row("DATETIME2"))

                    If hbCode.Length > 13 Then
                        kakuno = True
                    End If

                    ' Byte limits here are 20 for the search code, 40 for NM1, 8 for ZIP, 50 for
                    ' ADD1, 13 for TEL and FAX, and 100 for MAIL. NM1 is quote-doubled only after
                    ' its cut.
                    If sjisEncoding.GetByteCount(kensaku) > 20 Then
                        kensaku = CommonUtil.ByteCutString(kensaku, 20)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(nm1) > 40 Then
                        nm1 = CommonUtil.ByteCutString(nm1, 40)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(Zipcode) > 8 Then
                        Zipcode = CommonUtil.ByteCutString(Zipcode, 8)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(nm3) > 50 Then
                        nm3 = CommonUtil.ByteCutString(nm3, 50)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(nm5) > 13 Then
                        nm5 = CommonUtil.ByteCutString(nm5, 13)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(tanto) > 13 Then
                        tanto = CommonUtil.ByteCutString(tanto, 13)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(tokuiName) > 100 Then
                        tokuiName = CommonUtil.ByteCutString(tokuiName, 100)
                        truncated = True
                    End If

                    kensaku = kensaku.Replace("'", "''")
                    nm1 = nm1.Replace("'", "''")
                    Zipcode = Zipcode.Replace("'", "''")
                    nm3 = nm3.Replace("'", "''")
                    nm4 = nm4.Replace("'", "''")
                    nm5 = nm5.Replace("'", "''")
                    tanto = tanto.Replace("'", "''")
                    tokuiName = tokuiName.Replace("'", "''")

                    ' Like the supplier branch, either code counts as a match. The UPDATE then
                    ' locates the row by 得意先コード only and rewrites コード to the converted value.
                    strSQL = "SELECT COUNT(*) FROM MST_TOKUI WHERE コード ='" & hbCode & "' OR 得意先コード ='" & code & "'"
                    If Not addedCodes.Contains(hbCode) AndAlso Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then

                        addedCodes.Add(hbCode)

                        strSQL = "INSERT INTO MST_TOKUI"
                        strSQL &= "(コード, 得意先コード, 検索コード, 得意先分類1コード, 得意先分類2コード, 名称1, 名称2, 郵便番号, 住所1, 住所2, 電話番号, FAX番号, アドレス,売掛現在残, 更新日, 転送フラグ) "
                        strSQL &= "VALUES('" & hbCode & "', '" & code & "', '" & kensaku & "', " & _
                                    bu1 & ", " & bu2 & ", '" & nm1 & "', '" & nm2 & "', '" & Zipcode & _
                                        "', '" & nm3 & "', '" & nm4 & "', '" & nm5 & "', '" & tanto & "', '" & tokuiName & "', " & shiime & ", #" & pdate & "#, " & tensoFlag & ");"
                    Else
                        strSQL = "UPDATE MST_TOKUI "
                        strSQL &= "SET コード ='" & hbCode & "',検索コード ='" & kensaku & "', 得意先分類1コード =" & bu1 & ", 得意先分類2コード =" & bu2 & ", "
                        strSQL &= "名称1 ='" & nm1 & "', 名称2 ='" & nm2 & "', 郵便番号='" & Zipcode & "', 住所1='" & _
                            nm3 & "', 住所2='" & nm4 & "', 電話番号='" & nm5 & "', FAX番号='" & tanto & _
                            "', アドレス='" & tokuiName & "', 売掛現在残=" & shiime & ", 更新日 =#" & pdate & "#, 転送フラグ=" & tensoFlag & " "
                        strSQL &= "WHERE 得意先コード ='" & code & "';"
                    End If

                ' Warehouse master: DigitMethod.Souko reshapes the code. Method 0 left-pads with
                ' zeros to Digit.Souko characters, so "7" with 3 becomes "007"; a longer code is
                ' left as is. Method 1 removes the first Digit.Souko characters, so "00123" with 2
                ' becomes "123"; String.Remove throws ArgumentOutOfRangeException when the code is
                ' shorter than that count. Any other method keeps the trimmed code.
                Case CommonValue.MasterType.Souko
                    Select Case SettingsMain.Setting.DigitMethod.Souko
                        Case 0 : hbCode = RTrim(Convert.ToString(row("CODE"))).PadLeft(SettingsMain.Setting.Digit.Souko, "0"c)
                        Case 1 : hbCode = RTrim(Convert.ToString(row("CODE"))).Remove(0, SettingsMain.Setting.Digit.Souko)
                        Case Else : hbCode = RTrim(Convert.ToString(row("CODE")))
                    End Select
                    '倉庫コード作成()
                    code = RTrim(Convert.ToString(row("CODE")))
                    kensaku = RTrim(Convert.ToString(row("KCODE")))
                    nm1 = RTrim(Convert.ToString(row("NAME"))).Replace("'", "''")
                    pdate = Convert.ToDateTime(row("DATETIME2"))

                    ' Quotes are doubled only after the digit reshaping, so padding and removal
                    ' work on the original characters.
                    hbCode = hbCode.Replace("'", "''")
                    code = code.Replace("'", "''")
                    kensaku = kensaku.Replace("'", "''")

                    ' Existence is tested on the reshaped コード, but the UPDATE matches on the raw
                    ' 倉庫コード. It changes only the search code, name and date, never コード.
                    strSQL = "SELECT COUNT(*) FROM MST_SOUKO WHERE コード ='" & hbCode & "'"
                    If Not addedCodes.Contains(hbCode) AndAlso Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then

                        addedCodes.Add(hbCode)

                        strSQL = "INSERT INTO MST_SOUKO"
                        strSQL &= "(コード, 倉庫コード, 検索コード, 名称, 更新日) "
                        strSQL &= "VALUES('" & hbCode & "', '" & code & "', '" & kensaku & "',  '" & nm1 & "', #" & pdate & "#);"
                    Else
                        strSQL = "UPDATE MST_SOUKO "
                        strSQL &= "SET 検索コード ='" & kensaku & "', 名称 ='" & nm1 & "', 更新日 =#" & pdate & "# WHERE 倉庫コード ='" & code & "';"
                    End If

                ' Staff master: the code is reshaped with DigitMethod.Tanto and Digit.Tanto, using
                ' the same rules and exceptions as the warehouse branch.
                Case CommonValue.MasterType.Tanto
                    '担当者コード作成()
                    Select Case SettingsMain.Setting.DigitMethod.Tanto
                        Case 0 : hbCode = RTrim(Convert.ToString(row("CODE"))).PadLeft(SettingsMain.Setting.Digit.Tanto, "0"c)
                        Case 1 : hbCode = RTrim(Convert.ToString(row("CODE"))).Remove(0, SettingsMain.Setting.Digit.Tanto)
                        Case Else : hbCode = RTrim(Convert.ToString(row("CODE")))
                    End Select

                    code = RTrim(Convert.ToString(row("CODE")))
                    kensaku = RTrim(Convert.ToString(row("KCODE")))
                    ' CInt and CDate throw InvalidCastException when BUN or DATETIME2 cannot be
                    ' converted. The search code is then limited to 10 bytes and the name to 20
                    ' bytes.
                    bu1 = CInt(row("BUN"))
                    nm1 = RTrim(Convert.ToString(row("NAME")))
                    pdate = CDate(row("DATETIME2"))
                    '文字数規制
                    If sjisEncoding.GetByteCount(kensaku) > 10 Then
                        kensaku = CommonUtil.ByteCutString(kensaku, 10)
                        truncated = True
                    End If

                    If sjisEncoding.GetByteCount(nm1) > 20 Then
                        nm1 = CommonUtil.ByteCutString(nm1, 20)
                        truncated = True
                    End If

                    hbCode = hbCode.Replace("'", "''")
                    code = code.Replace("'", "''")
                    kensaku = kensaku.Replace("'", "''")
                    nm1 = nm1.Replace("'", "''")

                    strSQL = "SELECT COUNT(*) FROM MST_TANTO WHERE コード ='" & hbCode & "'"
                    ' This branch does not consult addedCodes, so the COUNT result alone decides
                    ' between INSERT and UPDATE. The UPDATE matches on the raw 担当者コード.
                    If Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        strSQL = "INSERT INTO MST_TANTO"
                        strSQL &= "(コード, 担当者コード, 検索コード, 担当者分類コード, 名称, 更新日) "

                        strSQL &= "VALUES('" & hbCode & "', '" & code & "', '" & kensaku & "',  '" & bu1 & "', '" & nm1 & "', #" & pdate & "#);"
                    Else
                        strSQL = "UPDATE MST_TANTO "
                        strSQL &= "SET 検索コード ='" & kensaku & "', 担当者分類コード =" & bu1 & ", 名称 ='" & nm1 & "', 更新日 =#" & pdate & "# "

                        strSQL &= "WHERE 担当者コード ='" & code & "';"
                    End If


                ' Staff classification: the trimmed CODE text is parsed with Convert.ToInt32,
                ' which throws FormatException for non-numeric text. The number is used unquoted
                ' as the key in MST_TANTOBUN.
                Case CommonValue.MasterType.TantoBun1
                    '担当者分類マスタ
                    bunrui = Convert.ToInt32(RTrim(row("CODE").ToString))
                    nm1 = RTrim(Convert.ToString(row("NAME"))).Replace("'", "''")
                    strSQL = "SELECT COUNT(*) FROM MST_TANTOBUN WHERE コード =" & bunrui
                    If Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        strSQL = "INSERT INTO MST_TANTOBUN"
                        strSQL &= "(コード, 名称) "
                        strSQL &= "VALUES(" & CStr(bunrui) & ", '" & nm1 & "');"
                    Else
                        ' The UPDATE sets コード to the same value it matches on, so in effect only
                        ' 名称 changes. The classification and department branches below repeat
                        ' this.
                        strSQL = "UPDATE MST_TANTOBUN SET コード=" & CStr(bunrui) & ", 名称='" & nm1 & "' "
                        strSQL &= "WHERE コード=" & CStr(bunrui) & ";"
                    End If

                ' Inside this Case, master is always one of the five product classification
                ' values, so id is 1 to 5 and the trailing 0 is never reached. For example,
                ' SyohinBun3 targets MST_SYOBUN3.
                Case CommonValue.MasterType.SyohinBun1, CommonValue.MasterType.SyohinBun2, CommonValue.MasterType.SyohinBun3, CommonValue.MasterType.SyohinBun4, CommonValue.MasterType.SyohinBun5
                    '商品分類マスタ
                    Dim id = If(master = CommonValue.MasterType.SyohinBun1, 1,
                                If(master = CommonValue.MasterType.SyohinBun2, 2,
                                If(master = CommonValue.MasterType.SyohinBun3, 3,
                                If(master = CommonValue.MasterType.SyohinBun4, 4,
                                If(master = CommonValue.MasterType.SyohinBun5, 5, 0)))))

                    bunrui = CInt(RTrim(row("CODE").ToString))
                    nm1 = RTrim(Convert.ToString(row("NAME")))
                    '文字数規制
                    If sjisEncoding.GetByteCount(nm1) > 20 Then
                        nm1 = CommonUtil.ByteCutString(nm1, 20)
                        truncated = True
                    End If
                    nm1 = nm1.Replace("'", "''")

                    strSQL = "SELECT COUNT(*) FROM MST_SYOBUN" & CStr(id) & " WHERE コード =" & bunrui
                    If Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        strSQL = "INSERT INTO MST_SYOBUN" & CStr(id)
                        strSQL &= "(コード, 名称) "
                        strSQL &= "VALUES(" & bunrui & ", '" & nm1 & "');"
                    Else
                        strSQL = "UPDATE MST_SYOBUN" & CStr(id) & " SET コード=" & CStr(bunrui) & ", 名称='" & nm1 & "' "
                        strSQL &= "WHERE コード=" & CStr(bunrui) & ";"
                    End If


                ' Customer classification: id selects MST_TOKUIBUN1 to MST_TOKUIBUN5 in the same
                ' way, and the name gets the same 20-byte limit.
                Case CommonValue.MasterType.TokuiBun1, CommonValue.MasterType.TokuiBun2, CommonValue.MasterType.TokuiBun3, CommonValue.MasterType.TokuiBun4, CommonValue.MasterType.TokuiBun5
                    Dim id = If(master = CommonValue.MasterType.TokuiBun1, 1,
                                If(master = CommonValue.MasterType.TokuiBun2, 2,
                                   If(master = CommonValue.MasterType.TokuiBun3, 3,
                                      If(master = CommonValue.MasterType.TokuiBun4, 4,
                                         If(master = CommonValue.MasterType.TokuiBun5, 5, 0)))))

                    '得意先分類マスタ
                    bunrui = CInt(RTrim(row("CODE").ToString))
                    nm1 = RTrim(Convert.ToString(row("NAME")))
                    '文字数規制
                    If sjisEncoding.GetByteCount(nm1) > 20 Then
                        nm1 = CommonUtil.ByteCutString(nm1, 20)
                        truncated = True
                    End If
                    nm1 = nm1.Replace("'", "''")

                    strSQL = "SELECT COUNT(*) FROM MST_TOKUIBUN" & CStr(id) & " WHERE コード =" & bunrui
                    If Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        strSQL = "INSERT INTO MST_TOKUIBUN" & CStr(id)
                        strSQL &= "(コード, 名称) "
                        strSQL &= "VALUES(" & bunrui & ", '" & nm1 & "');"
                    Else
                        strSQL = "UPDATE MST_TOKUIBUN" & CStr(id) & " SET コード=" & CStr(bunrui) & ", 名称='" & nm1 & "' "
                        strSQL &= "WHERE コード=" & CStr(bunrui) & ";"
                    End If


                ' Supplier classification: id selects MST_SHIIREBUN1 to MST_SHIIREBUN5. Here the
                ' name is quote-doubled as it is read and is not measured in bytes.
                Case CommonValue.MasterType.ShiireBun1, CommonValue.MasterType.ShiireBun2, CommonValue.MasterType.ShiireBun3, CommonValue.MasterType.ShiireBun4, CommonValue.MasterType.ShiireBun5
                    Dim id = If(master = CommonValue.MasterType.ShiireBun1, 1,
                                If(master = CommonValue.MasterType.ShiireBun2, 2,
                                   If(master = CommonValue.MasterType.ShiireBun3, 3,
                                      If(master = CommonValue.MasterType.ShiireBun4, 4,
                                         If(master = CommonValue.MasterType.ShiireBun5, 5, 0)))))

                    bunrui = CInt(RTrim(row("CODE").ToString))
                    nm1 = RTrim(Convert.ToString(row("NAME"))).Replace("'", "''")
                    strSQL = "SELECT COUNT(*) FROM MST_SHIIREBUN" & CStr(id) & " WHERE コード =" & bunrui
                    If Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        strSQL = "INSERT INTO MST_SHIIREBUN" & CStr(id)
                        strSQL &= "(コード, 名称) "
                        strSQL &= "VALUES(" & bunrui & ", '" & nm1 & "');"
                    Else
                        strSQL = "UPDATE MST_SHIIREBUN" & CStr(id) & " SET コード=" & CStr(bunrui) & ", 名称='" & nm1 & "' "
                        strSQL &= "WHERE コード=" & CStr(bunrui) & ";"
                    End If

                ' Department: id selects MST_BUMON1 to MST_BUMON5. The CODE text is parsed with
                ' Convert.ToInt32, and the statements follow the classification pattern.
                Case CommonValue.MasterType.Bumon1, CommonValue.MasterType.Bumon2, CommonValue.MasterType.Bumon3, CommonValue.MasterType.Bumon4, CommonValue.MasterType.Bumon5
                    Dim id = If(master = CommonValue.MasterType.Bumon1, 1,
                                 If(master = CommonValue.MasterType.Bumon2, 2,
                                    If(master = CommonValue.MasterType.Bumon3, 3,
                                       If(master = CommonValue.MasterType.Bumon4, 4,
                                          If(master = CommonValue.MasterType.Bumon5, 5, 0)))))

                    bunrui = Convert.ToInt32(RTrim(row("CODE").ToString))
                    nm1 = RTrim(Convert.ToString(row("NAME"))).Replace("'", "''")
                    strSQL = "SELECT COUNT(*) FROM MST_BUMON" & CStr(id) & " WHERE コード =" & bunrui
                    If Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        strSQL = "INSERT INTO MST_BUMON" & CStr(id)
                        strSQL &= "(コード, 名称) "
                        strSQL &= "VALUES(" & bunrui & ", '" & nm1 & "');"
                    Else
                        strSQL = "UPDATE MST_BUMON" & CStr(id) & " SET コード=" & CStr(bunrui) & ", 名称='" & nm1 & "' "
                        strSQL &= "WHERE コード=" & CStr(bunrui) & ";"
                    End If


                ' Delivery destination: the raw trimmed code is the key of MST_NOUNYU, with no
                ' conversion and no addedCodes check. hbCode therefore stays empty and shows as
                ' empty in errCodeAndName. No field is measured in bytes.
                Case CommonValue.MasterType.Nonyu
                    '納入先コード作成()
                    code = RTrim(Convert.ToString(row("CODE")))
                    kensaku = RTrim(Convert.ToString(row("KCODE")))
                    nm1 = RTrim(Convert.ToString(row("NM1"))).Replace("'", "''")
                    nm2 = RTrim(Convert.ToString(row("NM2"))).Replace("'", "''")
                    Zipcode = RTrim(Convert.ToString(row("ZIP")))
                    nm3 = RTrim(Convert.ToString(row("ADD1")))
                    nm4 = RTrim(Convert.ToString(row("ADD2")))
                    nm5 = RTrim(Convert.ToString(row("TEL")))
                    tanto = RTrim(Convert.ToString(row("FAX")))
                    pdate = Convert.ToDateTime(row("DATETIME2"))

                    code = code.Replace("'", "''")
                    kensaku = kensaku.Replace("'", "''")
                    Zipcode = Zipcode.Replace("'", "''")
                    nm3 = nm3.Replace("'", "''")
                    nm4 = nm4.Replace("'", "''")
                    nm5 = nm5.Replace("'", "''")
                    tanto = tanto.Replace("'", "''")

                    strSQL = "SELECT COUNT(*) FROM MST_NOUNYU WHERE コード ='" & code & "'"
                    If Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        strSQL = "INSERT INTO MST_NOUNYU"
                        strSQL &= "(コード, 検索コード, 名称1, 名称2, 郵便番号, 住所1, 住所2, 電話番号, FAX番号, 更新日, 転送フラグ) "
                        strSQL &= "VALUES('" & code & "', '" & kensaku & "', '" & nm1 & "', '" & nm2 & "', '" & Zipcode & "', '" & _
                            nm3 & "', '" & nm4 & "', '" & nm5 & "', '" & tanto & "', #" & pdate & "#, " & tensoFlag & ");"
                    Else
                        strSQL = "UPDATE MST_NOUNYU "
                        strSQL &= "SET 検索コード ='" & kensaku & "', 名称1 ='" & nm1 & "', 名称2 ='" & nm2 & "', 郵便番号='" & Zipcode & "', 住所1='" & _
                            nm3 & "', 住所2='" & nm4 & "', 電話番号='" & nm5 & "', FAX番号='" & tanto & _
                            "', 更新日 =#" & pdate & "#, 転送フラグ=" & tensoFlag & " WHERE コード ='" & code & "';"
                    End If

                ' Price history: each row is identified by the pair of raw product code and
                ' customer code. hbCode here comes from GetSyohinUseCode without any numeric
                ' conversion.
                Case CommonValue.MasterType.TankRireki
                    '販売価格履歴
                    code = RTrim(Convert.ToString(row("SHOCODE")))
                    hbCode = GetSyohinUseCode(code, row)
                    nm1 = RTrim(Convert.ToString(row("SHONM1"))).Replace("'", "''")
                    ' In this branch tokuiName holds the customer code from GetTokuiUseCode when
                    ' TOKUIICODE is above zero, and the literal "0" otherwise.
                    tokuiName = (If(Convert.ToInt32(row("TOKUIICODE")) > 0, GetTokuiUseCode(RTrim(Convert.ToString(row("TOKCODE"))), row), "0"))
                    nm2 = RTrim(Convert.ToString(row("TOKNM1"))).Replace("'", "''")
                    pdate = Convert.ToDateTime(row("DATE"))  '取引日
                    ' TANK and GTANK are scaled by 10000 like product prices, so 50000 gives 5.
                    ptanka = Convert.ToDecimal(row("TANK")) / 10000    '単価
                    pgenka = Convert.ToDecimal(row("GTANK")) / 10000   '原単価
                    ' ZEIKBN is mapped as in the product branch, but there is no ZEIRITU check
                    ' here. Any value other than 0, 1 or 2 leaves pzeikbn at 0.
                    Select Case Convert.ToInt32(row("ZEIKBN"))  '(税)区分 1:外税 2:内税 3:非課税
                        Case 0
                            pzeikbn = 3
                        Case 1
                            pzeikbn = 2
                        Case 2
                            pzeikbn = 1
                    End Select

                    code = code.Replace("'", "''")
                    hbCode = hbCode.Replace("'", "''")
                    tokuiName = tokuiName.Replace("'", "''")

                    ' The query checks the product and customer pair, while addedCodes stores only
                    ' the product code. A product already in the list therefore goes to UPDATE
                    ' without the database being asked.
                    strSQL = "SELECT COUNT(*) FROM MST_TANKARIREKI WHERE 商品コード ='" & code & "' AND 得意先コード ='" & tokuiName & "'"
                    If Not addedCodes.Contains(code) AndAlso Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        addedCodes.Add(code)
                        strSQL = "INSERT INTO MST_TANKARIREKI"
                        strSQL &= "(コード, 商品コード, 商品名, 得意先コード, 得意先名, 最新日付, 単価, 原単価, 税区分, 転送フラグ) "
                        strSQL &= "VALUES('" & hbCode & "', '" & code & "', '" & nm1 & "', '" & tokuiName & "', '" & nm2 & _
                            "', #" & pdate & "#, " & ptanka & ", " & pgenka & ", " & pzeikbn & "," & tensoFlag & ");"
                    Else
                        strSQL = "UPDATE MST_TANKARIREKI "
                        ' The UPDATE also rewrites 商品コード and 得意先コード with the same values it
                        ' matches on.
                        strSQL &= "SET コード ='" & hbCode & "', 商品コード ='" & code & "', 商品名 ='" & nm1 & "', 得意先コード ='" & tokuiName & "', 得意先名 ='" & nm2
                        strSQL &= "', 最新日付=#" & pdate & "#, 単価 =" & ptanka & ", 原単価 =" & pgenka & ", 税区分=" & pzeikbn & ", 転送フラグ=" & tensoFlag & _
                             " WHERE 商品コード ='" & code & "' AND 得意先コード='" & tokuiName & "';"
                    End If

                ' Stock: this branch reads Japanese-named columns from the row and builds an
                ' INSERT or UPDATE on MST_GENZAIKO keyed by the converted product code only. 倉庫コード
                ' is a plain updated field, so each product code has one row whatever the
                ' warehouse.
                Case CommonValue.MasterType.Zaiko

                    code = RTrim(Convert.ToString(row("コード")))
                    hbCode = GetSyohinUseCode(code, row)
                    hinmei = RTrim(Convert.ToString(row("商品名"))).Replace("'", "''")
                    soukoCode = Convert.ToInt32(row("倉庫コード"))
                    soukoName = RTrim(Convert.ToString(row("倉庫名"))).Replace("'", "''")
                    genZaiko = Convert.ToDouble(row("現在庫"))
                    tekiseiZaiko = Convert.ToDouble(row("適正在庫"))
                    ' henko takes the current time, so 更新日 records when the statement was built,
                    ' not a date from the source row.
                    henko = Now

                    If hbCode.Length > 13 Then
                        kakuno = True
                    End If


                    ' uriageCount is 0 when it is written to レジ売上数, on insert and on update alike.
                    Dim uriageCount As Double = 0

                    hbCode = hbCode.Replace("'", "''")

                    strSQL = "SELECT COUNT(*) FROM MST_GENZAIKO WHERE コード ='" & hbCode & "'"
                    If Convert.ToInt32(CommonUtil.Nz(jet.ExecuteScalar(strSQL))) = 0 Then
                        strSQL = "INSERT INTO MST_GENZAIKO"
                        strSQL &= "(コード, 商品名, 倉庫コード, 倉庫名, 現在庫, 適正在庫, レジ売上数, 転送フラグ, 更新日) "
                        strSQL &= "VALUES('" & hbCode & "', '" & hinmei & "', " & soukoCode & ", '" & soukoName & "', " & genZaiko & ", " & tekiseiZaiko & ", " & uriageCount & ", " & tensoFlag & ", #" & henko & "#);"
                    Else
                        strSQL = "UPDATE MST_GENZAIKO "
                        strSQL &= "SET 商品名 ='" & hinmei & "', 倉庫コード =" & soukoCode & "," & " 倉庫名 ='" & soukoName & "', 現在庫 =" & genZaiko & _
                             ", 適正在庫 =" & tekiseiZaiko & ", レジ売上数 =" & uriageCount & ", 転送フラグ=" & tensoFlag & ", 更新日 =#" & henko & "# WHERE コード ='" & hbCode & "';"
                    End If

            End Select
        End Using

        ' errCodeAndName is built from whatever the chosen branch set. Fields that branch did not
        ' touch stay "" or 0, and text values already carry doubled quotes. For example, TantoBun1
        ' with CODE 5 gives empty brackets for both codes and [5] for bunrui.
        errCodeAndName = "使用コード:[" & hbCode & "] コード:[" & code & "] or [" & bunrui & "] 名称:[" & nm1 & "]"
        ' The returned text is empty when master matched no case, because strSQL keeps its initial
        ' value.
        Return strSQL
    End Function

#End Region

End Class
