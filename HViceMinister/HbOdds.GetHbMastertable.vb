' Builds one SQL SELECT for the requested HB master, runs it on the HB SQL Server connection and
' returns the rows as a DataTable. Unless isAllUpdate is set, each query keeps only rows whose
' change timestamp is later than the last-sync time stored for that master in
' HbMstLastDate.Setting. The product, supplier, customer, price-history and stock queries join
' related classification and code tables and rename columns. The other masters select every column
' of a single table. For an incremental stock read, the HBZICHILib Zichi object can first supply
' the codes of products with stock movements, and the stock query is then limited to those codes.
Option Explicit On

Imports Common
Imports Common.CommonValue

Partial Public Class HbOdds

#Region "HBデータマスター関連"
    ''' <summary>HBマスターの各種マスターをデータテーブルで取得します</summary>
    ''' <param name="master">マスター指定</param>
    ''' <param name="isAllUpdate">全件取得フラグ</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetHbMastertable(ByVal master As CommonValue.MasterType _
                                      , ByVal isAllUpdate As Boolean) As System.Data.DataTable
        ' comStr stays empty for any MasterType that no Case below handles, and that empty text is
        ' still passed to GetDataTable at the end.
        Dim comStr As String = ""
        Dim shoFields As String = ""
        ' From HB version 15 on, the product table has five spare text and five spare numeric
        ' columns; earlier versions get only the first of each. Both strings end with a space and
        ' no comma, so shoFields must be the last item of a select list, and the fragment before
        ' it must end with ", ".
        If SettingsHbVer.Setting.HbVersion >= 15 Then
            shoFields = "SHOHIN.DUMBUF AS 商品予備摘要1, SHOHIN.DUMBUF2 AS 商品予備摘要2, SHOHIN.DUMBUF3 AS 商品予備摘要3, " _
                & "SHOHIN.DUMBUF4 AS 商品予備摘要4, SHOHIN.DUMBUF5 AS 商品予備摘要5, SHOHIN.DUMKG AS 商品予備数値1, SHOHIN.DUMKG2 AS 商品予備数値2, " _
                & "SHOHIN.DUMKG3 AS 商品予備数値3, SHOHIN.DUMKG4 AS 商品予備数値4, SHOHIN.DUMKG5 AS 商品予備数値5 "
        Else
            shoFields = "SHOHIN.DUMBUF AS 商品予備摘要1, SHOHIN.DUMKG AS 商品予備数値1 "
        End If

        ' Each Case sets dateCondition to an empty string when isAllUpdate is True, so every row
        ' with ICODE>0 comes back. Otherwise it is " AND <column>>'yyyy/MM/dd HH:mm:ss'", built
        ' from that master's own last-sync setting and compared as a quoted literal.
        Dim dateCondition As String = ""
        Select Case master
            Case MasterType.Syohin
                '商品
                dateCondition = If(isAllUpdate, "", " AND SHOHIN.DATETIME2>'" _
                                   & HbMstLastDate.Setting.SyoMstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")

                ' Left joins keep products that have no classification, unit or supplier. Their
                ' BUN1, BUN2, SHIIRE and TANI columns then come back as NULL, and the unit name 諸口
                ' is returned as an empty string. ORDER BY CODE resolves to SHOHIN.CODE, because
                ' the joined CODE columns are all aliased. The text from GetHbSQLCondition is
                ' placed straight after the fixed ICODE>0 test and before the date filter.
                comStr = "SELECT SHOHIN.ICODE, SHOHIN.CODE, SHOHIN.KCODE, SHOBUN1.CODE AS BUN1, SHOBUN1.ICODE AS SHOBUN1ICODE, " _
                    & "SHOBUN2.CODE AS BUN2, SHOBUN2.ICODE AS SHOBUN2ICODE, SHIIRE.CODE AS SHIIRE, SHIIRE.ICODE AS SHIICODE, " _
                    & "SHOHIN.NM1, SHOHIN.NM2, SHOHIN.NM3, SHOHIN.NM4, SHOHIN.NM5, SHOHIN.BARATANK, SHOHIN.BAIKA1BARATANK, SHOHIN.BAIKA2BARATANK, " _
                    & "SHOHIN.BAIKA3BARATANK, SHOHIN.BAIKA4BARATANK, SHOHIN.BAIKA5BARATANK, " _
                    & "SHOHIN.GENBARATANK, SHOHIN.JISSEKIUBARATANK, SHOHIN.GENBARATANK, SHOHIN.IRISUU, SHOHIN.ZEIRITU, SHOHIN.ZEIKBN, SHOHIN.DATETIME2, " _
                    & "CASE WHEN TANI.NAME='諸口' THEN '' ELSE TANI.NAME END AS TANI, SHOHIN.KGHASUSHORI, " _
                    & "SHOHIN.TEK AS 商品摘要, SHIIRE.TEK AS 仕入先摘要, SHIIRE.DUMBUF AS 仕入先予備摘要1, SHIIRE.DUMKG AS 仕入先予備数値1, " _
                    & shoFields _
                    & "FROM (((SHOHIN With(NoLock) LEFT JOIN SHOBUN1 ON SHOHIN.BUN1 = SHOBUN1.ICODE) " _
                    & "LEFT JOIN SHOBUN2 ON SHOHIN.BUN2 = SHOBUN2.ICODE) " _
                    & "LEFT JOIN TANI ON SHOHIN.TANIBARA = TANI.ICODE) " _
                    & "LEFT JOIN SHIIRE ON SHOHIN.SHIIRE = SHIIRE.ICODE " _
                    & "WHERE SHOHIN.ICODE>0 " _
                    & GetHbSQLCondition(MasterType.Syohin) _
                    & dateCondition _
                    & " ORDER BY CODE;"
            ' The supplier query joins its two classification tables and the staff table by
            ' internal ICODE and returns their visible CODE values as BUN1, BUN2 and TAN. No
            ' GetHbSQLCondition filter is added here.
            Case MasterType.Shiire
                '仕入先
                dateCondition = If(isAllUpdate, "", " AND SHIIRE.DATETIME2>'" _
                                & HbMstLastDate.Setting.ShiMstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT SHIIRE.ICODE, SHIIRE.CODE, SHIIRE.KCODE, SHIIRE.NM1, SHIIRE.NM2, SHIBUN1.CODE AS BUN1, SHIBUN2.CODE AS BUN2, " _
                    & "SHIIRE.ZIP, SHIIRE.ADD1, SHIIRE.ADD2, SHIIRE.TEL, SHIIRE.FAX, SHIIRE.MAIL, TANTOU.CODE AS TAN, SHIIRE.DATETIME2, SHIIRE.TEK AS 仕入先摘要, SHIIRE.DUMBUF AS 仕入先予備摘要1, SHIIRE.DUMKG AS 仕入先予備数値1 " _
                    & "FROM SHIIRE With(NoLock) LEFT JOIN SHIBUN1 ON SHIIRE.BUN1 = SHIBUN1.ICODE " _
                    & "LEFT JOIN SHIBUN2 ON SHIIRE.BUN2 = SHIBUN2.ICODE " _
                    & "LEFT JOIN TANTOU ON SHIIRE.TAN = TANTOU.ICODE " _
                    & "WHERE SHIIRE.ICODE>0 " _
                    & dateCondition _
                    & " ORDER BY CODE;"
            ' The customer query mirrors the supplier query. Its extra filter comes from
            ' GetHbSQLCondition called with the literal 1, and its incremental cut-off uses
            ' TokMstLastDate.
            Case MasterType.Tokui
                '得意先
                dateCondition = If(isAllUpdate, "", " AND TOKUI.DATETIME2>'" _
                                & HbMstLastDate.Setting.TokMstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT TOKUI.ICODE, TOKUI.CODE, TOKUI.KCODE, " _
                    & "TOKBUN1.CODE AS BUN1, TOKBUN2.CODE AS BUN2, TOKUI.NM1, TOKUI.NM2, TOKUI.ZIP, TOKUI.ADD1, TOKUI.ADD2, " _
                    & "TOKUI.TEL, TOKUI.FAX, TOKUI.MAIL, TOKUI.SHIMEZAN, TOKUI.DATETIME2, TOKUI.TEK AS 得意先摘要, TOKUI.DUMBUF AS 得意先予備摘要1, TOKUI.DUMKG AS 得意先予備数値1 " _
                    & "FROM TOKUI With(NoLock) LEFT JOIN TOKBUN1 ON TOKUI.BUN1 = TOKBUN1.ICODE " _
                    & "LEFT JOIN TOKBUN2 ON TOKUI.BUN2 = TOKBUN2.ICODE " _
                    & "LEFT JOIN TANTOU ON TOKUI.TAN = TANTOU.ICODE " _
                    & "WHERE TOKUI.ICODE>0 " _
                    & GetHbSQLCondition(1) _
                    & dateCondition _
                    & " ORDER BY CODE;"
            ' This and the following single-table cases through Nonyu use an unqualified DATETIME2
            ' and have no ORDER BY, so the row order is whatever the server returns.
            Case MasterType.Souko
                '倉庫
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.SoukoMstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SOUKO WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.Tanto
                '担当
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.TanMstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM TANTOU WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.TantoBun1
                '担当分類１
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.TanBun1LastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM TANBUN WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.SyohinBun1
                '商品分類１
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.SyoBun1LastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHOBUN1 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.SyohinBun2
                '商品分類2
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.SyoBun2LastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHOBUN2 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.SyohinBun3
                '商品分類3
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                & HbMstLastDate.Setting.SyoBun3LastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHOBUN3 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.SyohinBun4
                '商品分類4
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.SyoBun4LastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHOBUN4 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.SyohinBun5
                '商品分類5
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.SyoBun5LastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHOBUN5 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.TokuiBun1
                '得意先分類1
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.TokBun1MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM TOKBUN1 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.TokuiBun2
                '得意先分類2
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.TokBun2MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM TOKBUN2 WHERE ICODE>0 " _
                        & dateCondition & ";"
            Case MasterType.TokuiBun3
                '得意先分類3
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                        & HbMstLastDate.Setting.TokBun3MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM TOKBUN3 WHERE ICODE>0 " _
                        & dateCondition & ";"
            Case MasterType.TokuiBun4
                '得意先分類4
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                    & HbMstLastDate.Setting.TokBun4MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM TOKBUN4 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.TokuiBun5
                '得意先分類5
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.TokBun5MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM TOKBUN5 WHERE ICODE>0 " _
                        & dateCondition & ";"
            Case MasterType.ShiireBun1
                '仕入先分類1
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.ShiBun1MstLasDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHIBUN1 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.ShiireBun2
                '仕入先分類2
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.ShiBun2MstLasDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHIBUN2 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.ShiireBun3
                '仕入先分類3
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.ShiBun3MstLasDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHIBUN3 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.ShiireBun4
                '仕入先分類4
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.ShiBun4MstLasDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHIBUN4 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.ShiireBun5
                '仕入先分類5
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.ShiBun5MstLasDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM SHIBUN5 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.Bumon1
                '部門分類１
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.Bumon1MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM BUMON1 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.Bumon2
                '部門分類2
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.Bumon2MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM BUMON2 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.Bumon3
                '部門分類3
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.Bumon3MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM BUMON3 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.Bumon4
                '部門分類4
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.Bumon4MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM BUMON4 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.Bumon5
                '部門分類5
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                                   & HbMstLastDate.Setting.Bumon5MstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM BUMON5 WHERE ICODE>0 " _
                    & dateCondition & ";"
            Case MasterType.Nonyu
                '納入
                dateCondition = If(isAllUpdate, "", " AND DATETIME2>'" _
                   & HbMstLastDate.Setting.NouMstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")
                comStr = "SELECT * FROM NOUNYU WHERE ICODE>0 " _
                    & dateCondition & ";"
            ' Price history is filtered on URIRIREKI's DATE column rather than DATETIME2. It keeps
            ' only rows with BARACASEKBN=1 and ID=1, joined to the customer and product by MAS1
            ' and MAS2.
            Case MasterType.TankRireki
                '単価履歴
                dateCondition = If(isAllUpdate, "", " AND DATE>'" _
                                   & HbMstLastDate.Setting.TankRirekiMstLastDate.ToString("yyyy/MM/dd HH:mm:ss") & "'")

                comStr = "SELECT SHOHIN.CODE AS SHOCODE, SHOHIN.NM1 AS SHONM1, TOKUI.ICODE AS TOKUIICODE, TOKUI.CODE AS TOKCODE, TOKUI.NM1 AS TOKNM1, " _
                    & "URIRIREKI.BARACASEKBN, URIRIREKI.DATE, URIRIREKI.TANK, URIRIREKI.GTANK, URIRIREKI.ZEIKBN, " _
                    & "TOKUI.TEK AS 得意先摘要, TOKUI.DUMBUF AS 得意先予備摘要1, TOKUI.DUMKG AS 得意先予備数値1, " _
                    & shoFields _
                    & "FROM (URIRIREKI With(Nolock) LEFT JOIN TOKUI ON URIRIREKI.MAS1 = TOKUI.ICODE) LEFT JOIN SHOHIN ON URIRIREKI.MAS2 = SHOHIN.ICODE " _
                    & "WHERE ((URIRIREKI.BARACASEKBN)=1) AND (ID =1) " _
                    & dateCondition & ";"

            ' The stock query combines three optional parts: a warehouse filter, a product-code IN
            ' list and an OR-ed date filter. Which parts are present depends on isAllUpdate,
            ' ZaikoSouko and the HB version.
            Case MasterType.Zaiko
                '在庫
                Dim zaikoSyohinJoken As String = ""
                ' A full refresh builds no product list and skips the warehouse check, so it never
                ' throws.
                If isAllUpdate Then
                    zaikoSyohinJoken = ""
                Else
                    '倉庫指定がある場合
                    If SettingsMain.Setting.ZaikoSouko > 0 Then
                        ' Below version 15 no product list is built, so an incremental read is
                        ' limited only by the warehouse and date conditions added later.
                        If SettingsHbVer.Setting.HbVersion >= 15 Then
                            With CType(HbObj.Zichi, HBZICHILib.Zichi)
                                ' The Zichi conditions are cleared and then set again on every
                                ' call, for the configured warehouse and with fixed type flags,
                                ' before the period read below.
                                .ClearJoken()
                                '在庫数判定
                                .SetJokenSouko(SettingsMain.Setting.ZaikoSouko)
                                .SetKeishikiKariNyuShu(0)
                                .SetKeishikiSouDen(1)
                                .SetKeishikiSouOrder(1)
                                '取引数判定
                                .SetKeishikiTorihiki1(1)
                                .SetKeishikiTorihiki2(0)
                                .SetKeishikiTorihiki3(1)
                                .SetKeishikiTorihiki4(0)
                                ' The read covers the period from the last stock sync up to the
                                ' current time. Each element is an arrayReadData whose
                                ' pbstrShoCode holds a product code.
                                Dim zaiInfos As System.Array = .ReadKikan(HbMstLastDate.Setting.ZaikoMstLastDate, Now)
                                Dim flgJokenExists As Boolean = False
                                For i As Integer = 1 To zaiInfos.Length
                                    ' RTrim removes trailing padding, so a code made only of
                                    ' blanks becomes empty and is skipped.
                                    Dim shoCode As String = RTrim(CType(zaiInfos.GetValue(i), HBZICHILib.arrayReadData).pbstrShoCode)
                                    If Not String.IsNullOrEmpty(shoCode) Then
                                        ' The first non-empty code opens the IN clause. Later
                                        ' codes are only appended, and duplicates are kept.
                                        If Not flgJokenExists Then zaikoSyohinJoken = " AND SHOHIN.CODE IN ("
                                        ' Single quotes are doubled so that each code stays one
                                        ' SQL literal, and every code is followed by a comma. For
                                        ' the codes A01 and B'2 this gives " AND SHOHIN.CODE IN
                                        ' ('A01','B''2',".
                                        zaikoSyohinJoken = zaikoSyohinJoken & "'" & shoCode.Replace("'", "''") & "',"
                                        flgJokenExists = True
                                    End If
                                Next
                                ' The trailing comma is replaced by ")". The example becomes
                                ' "...'A01','B''2')". When no code was found, the string stays
                                ' empty and no IN clause is added.
                                If zaikoSyohinJoken.EndsWith(",") Then zaikoSyohinJoken = zaikoSyohinJoken.TrimEnd(",") & ")"
                            End With
                        End If
                    Else
                        ' This is reached only for an incremental read when ZaikoSouko is zero or
                        ' less, so an incremental stock query always carries a warehouse
                        ' condition.
                        Throw New Exception("在庫取得倉庫が指定されていないか倉庫登録がありません。" & vbNewLine _
                                            & "設定を確認して下さい。")
                    End If
                End If

                ' soukoCondition has no leading space. It depends on the preceding "WHERE
                ' (ZAIKO.SHOHIN>0) " ending with a space. The warehouse number is inserted
                ' unquoted and compared with SOUKO.CODE.
                Dim soukoCondition As String = ""
                If SettingsMain.Setting.ZaikoSouko > 0 Then
                    soukoCondition = "AND (SOUKO.CODE=" & CStr(SettingsMain.Setting.ZaikoSouko) & ")"
                End If

                Dim zaikoDateCondition As String
                If Not isAllUpdate Then
                    ' AND binds tighter than OR, so with a product list the WHERE reads (SHOHIN>0
                    ' AND warehouse AND IN list) OR (SHOHIN>0 AND warehouse AND DATETIME2>last
                    ' sync). A row is returned if its product had movements in the period or if
                    ' its stock row itself changed after the last sync.
                    zaikoDateCondition = " OR (ZAIKO.SHOHIN>0) " & soukoCondition _
                                         & " AND ZAIKO.DATETIME2>'" _
                                         & HbMstLastDate.Setting.ZaikoMstLastDate.ToString("yyyy/MM/dd HH:mm:ss") _
                                         & "' "
                Else
                    zaikoDateCondition = ""
                End If

                ' The stock and proper-stock columns are returned after division by 10000. Left
                ' joins keep stock rows whose product or warehouse is missing, and the result is
                ' ordered by product code.
                comStr = "SELECT SHOHIN.CODE AS コード, SHOHIN.NM1 AS 商品名, SOUKO.CODE AS 倉庫コード, SOUKO.NAME AS 倉庫名, " _
                    & "[ZAIKO].[GENZAIKO]/10000 AS 現在庫, [ZAIKO].[TEKISUU]/10000 AS 適正在庫 , ZAIKO.DATETIME2 AS 更新日,   " _
                    & shoFields _
                    & "FROM (ZAIKO With(Nolock) LEFT JOIN SHOHIN ON ZAIKO.SHOHIN = SHOHIN.ICODE) " _
                    & "LEFT JOIN SOUKO ON ZAIKO.SOUKO = SOUKO.ICODE " _
                    & "WHERE (ZAIKO.SHOHIN>0) " _
                    & soukoCondition _
                    & zaikoSyohinJoken _
                    & zaikoDateCondition _
                    & " ORDER BY SHOHIN.CODE;"

        End Select

        ' The Using block disposes the SqlDbAccess object as soon as the DataTable has been
        ' returned, so no connection object outlives this call.
        Using sqlAccess As New SqlDbAccess(Me.HbSqlServerConnectionString)
            'SELECT文を実行しDataTableを返す
            Return sqlAccess.GetDataTable(comStr, "")
        End Using
    End Function
#End Region

End Class
