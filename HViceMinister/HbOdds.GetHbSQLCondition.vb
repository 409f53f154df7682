Imports Common.CommonUtil

Partial Public Class HbOdds
#Region "MST GET用SQL条件作成"
    ''' <summary>
    ''' マスタ取得用のSQL条件作
    ''' </summary>
    ''' <param name="mstType">0:商品マスタ 1:得意先マスタ</param>
    ''' <returns>SQL文字列</returns>
    ''' <remarks></remarks>
    Private Function GetHbSQLCondition(ByVal mstType As Integer) As String

        ' Builds the extra condition for a master extract from the current settings. mstType 0
        ' reads the product settings, and any other value takes the customer path. The result
        ' is either "" or text starting with " AND ".
        Dim sqlWhere As String = ""
        ' Exclusions of a code list, each ending in " AND "
        Dim sqlExclude As String = ""
        ' Holds one product list entry at a time. It is declared at method level, not in the For
        ' Each, so the loop assigns each entry into it and the NumericOnlyConvert result can
        ' overwrite it without changing the vals array.
        Dim val As String
        ' Filled only on the product code-list path, with the setting split on commas. Its
        ' elements are not changed by the loop, because reassigning val replaces only what val
        ' refers to.
        Dim vals() As String
        ' Holds the two sides of a product range entry such as "100-200". It is overwritten for
        ' each range entry, so it only ever contains the bounds of the entry being processed.
        Dim vals2() As String
        ' Holds one customer list entry at a time, in the same way val does for products. Being
        ' method-level, it can be reassigned inside the loop.
        Dim valt As String
        ' Starts as the customer code list split on commas. Once a range entry is met, it is
        ' reused to hold that range's two bounds; the range branch explains why the loop still
        ' visits every original entry.
        Dim valt2() As String

        ' Every condition below is read from this shared settings instance at the moment of
        ' the call.
        Dim Stg As Common.SettingsMain = Common.SettingsMain.Setting

        '商品マスタから抽出する場合
        If mstType = 0 Then
            ' With the product master check off, the method returns "" at once and no product
            ' filter is applied.
            If Stg.GetSyoMstCheck Then

                ' GetSyoLimitType1 0 selects the single-field test below, and any other value
                ' selects the code list in the Else branch. The two are never combined in one
                ' result.
                If Stg.GetSyoLimitType1 = 0 Then
                    ' Doubling single quotes keeps the value inside the quoted literals of the
                    ' text cases, and a null setting becomes "". With an empty value the
                    ' contains test is LIKE '%%', which every non-null value matches, while
                    ' NOT LIKE '%%' matches no row. A '%' or '_' in the value still acts as a
                    ' LIKE wildcard, since only quotes are changed.
                    Dim syoLimitValue As String = If(Stg.GetSyoLimitValue, "").Replace("'", "''")
                    ' There is no Case Else. An index outside 0 to 30 leaves sqlWhere empty,
                    ' so the method returns "" and no extra filter is applied.
                    Select Case Stg.GetSyoLimitIndex
                        ' Example with Type2 1, Type3 0 and the setting A'1. The quote is doubled
                        ' first to A''1, which is then padded with 11 spaces to 15 characters. The
                        ' doubled quote therefore takes two of the 15 places, while the database
                        ' reads back A'1 followed by 11 spaces, 14 characters in all.
                        Case 0
                            ' Type2 0 selects the contains test, with '%' on both sides of the
                            ' value. Any other Type2 value selects whole-value equality. Type3
                            ' 0 keeps matching rows, and any other value turns the test round
                            ' into NOT LIKE or <>. Every case below follows this same pattern.
                            If Stg.GetSyoLimitType2 = 0 Then
                                ' Example with Type2 0, Type3 0 and the setting 12. The term is
                                ' SHOHIN.CODE LIKE '%12%', and after the last steps of the method
                                ' the caller gets " AND SHOHIN.CODE LIKE '%12%'". Because the term
                                ' ends in a quote, the trailing AND and OR checks at the end leave
                                ' it untouched.
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.CODE LIKE '%" & syoLimitValue & "%'"
                                Else
                                    ' Under standard SQL a NULL in SHOHIN.CODE makes NOT LIKE
                                    ' unknown rather than true. Rows with no code are therefore
                                    ' dropped by this form as well as by the LIKE form, and the
                                    ' same holds for every NOT LIKE and <> term in this method.
                                    sqlWhere += "SHOHIN.CODE NOT LIKE '%" & syoLimitValue & "%'"
                                End If
                            Else
                                ' The = and <> forms share the same padded text. For any setting
                                ' they therefore keep complementary sets of rows whose column is
                                ' not NULL.
                                If Stg.GetSyoLimitType3 = 0 Then
                                    ' Equality compares against the value right-padded with
                                    ' spaces to a fixed width. Example: "A12" padded to 15 is
                                    ' "A12" plus twelve spaces. The widths used are 15 for
                                    ' CODE, 50 for NM1, 30 for NM2 to NM5, 5 for KCODE and 40
                                    ' for TEK.
                                    sqlWhere += "SHOHIN.CODE ='" & syoLimitValue.PadRight(15, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.CODE <>'" & syoLimitValue.PadRight(15, " ") & "'"
                                End If
                            End If
                        ' NM1 is the only product name column padded to 50. Example: Tea becomes
                        ' Tea followed by 47 spaces in the = and <> forms, while both contains
                        ' forms use Tea exactly as typed, apart from doubled quotes.
                        Case 1
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM1 LIKE '%" & syoLimitValue & "%'"
                                Else
                                    sqlWhere += "SHOHIN.NM1 NOT LIKE '%" & syoLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM1 ='" & syoLimitValue.PadRight(50, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.NM1 <>'" & syoLimitValue.PadRight(50, " ") & "'"
                                End If
                            End If
                        ' Cases 2 to 5 differ only in the column, NM2 to NM5, and all pad the
                        ' equality forms to 30. Example: Box becomes Box followed by 27 spaces.
                        Case 2
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM2 LIKE '%" & syoLimitValue & "%'"
                                Else
                                    sqlWhere += "SHOHIN.NM2 NOT LIKE '%" & syoLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM2 ='" & syoLimitValue.PadRight(30, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.NM2 <>'" & syoLimitValue.PadRight(30, " ") & "'"
                                End If
                            End If
                        Case 3
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM3 LIKE '%" & syoLimitValue & "%'"
                                Else
                                    sqlWhere += "SHOHIN.NM3 NOT LIKE '%" & syoLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM3 ='" & syoLimitValue.PadRight(30, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.NM3 <>'" & syoLimitValue.PadRight(30, " ") & "'"
                                End If
                            End If
                        Case 4
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM4 LIKE '%" & syoLimitValue & "%'"
                                Else
                                    sqlWhere += "SHOHIN.NM4 NOT LIKE '%" & syoLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM4 ='" & syoLimitValue.PadRight(30, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.NM4 <>'" & syoLimitValue.PadRight(30, " ") & "'"
                                End If
                            End If
                        Case 5
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM5 LIKE '%" & syoLimitValue & "%'"
                                Else
                                    sqlWhere += "SHOHIN.NM5 NOT LIKE '%" & syoLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.NM5 ='" & syoLimitValue.PadRight(30, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.NM5 <>'" & syoLimitValue.PadRight(30, " ") & "'"
                                End If
                            End If
                        ' KCODE is padded to only 5 places, and PadRight never cuts text. A
                        ' 7-character value such as ABCDEFG is compared at its full 7 characters
                        ' in the = and <> forms, while a 2-character value such as AB gets 3
                        ' spaces.
                        Case 6
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.KCODE LIKE '%" & syoLimitValue & "%'"
                                Else
                                    sqlWhere += "SHOHIN.KCODE NOT LIKE '%" & syoLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.KCODE ='" & syoLimitValue.PadRight(5, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.KCODE <>'" & syoLimitValue.PadRight(5, " ") & "'"
                                End If
                            End If
                        ' TEK is the last text column of the plain product fields. Its equality
                        ' forms pad to 40, so note becomes note followed by 36 spaces, and its
                        ' contains forms use the unpadded value.
                        Case 7
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.TEK LIKE '%" & syoLimitValue & "%'"
                                Else
                                    sqlWhere += "SHOHIN.TEK NOT LIKE '%" & syoLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.TEK ='" & syoLimitValue.PadRight(40, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.TEK <>'" & syoLimitValue.PadRight(40, " ") & "'"
                                End If
                            End If
                        ' Cases 8 to 17 pass the setting value as read through NumConv instead
                        ' of using the quote-doubled copy. The equality forms append the
                        ' result with no surrounding quotes.
                        Case 8
                            ' The text names SHOBUN1 directly, so the query this condition is
                            ' appended to must provide a table or alias of that name. The same
                            ' holds for SHOBUN2 to SHOBUN5 in the next four cases.
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOBUN1.CODE LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOBUN1.CODE NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    ' Unlike the LIKE forms just above, the equality forms have no
                                    ' closing quote. The term ends with whatever NumConv returns,
                                    ' and that ending is what the RTrim and the trailing AND and
                                    ' OR checks at the end of the method look at.
                                    sqlWhere += "SHOBUN1.CODE =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOBUN1.CODE <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        Case 9
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOBUN2.CODE LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOBUN2.CODE NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOBUN2.CODE =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOBUN2.CODE <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        Case 10
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOBUN3.CODE LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOBUN3.CODE NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOBUN3.CODE =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOBUN3.CODE <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        Case 11
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOBUN4.CODE LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOBUN4.CODE NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOBUN4.CODE =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOBUN4.CODE <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        Case 12
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOBUN5.CODE LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOBUN5.CODE NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOBUN5.CODE =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOBUN5.CODE <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        ' DUMKG to DUMKG5 in cases 13 to 17 are columns of SHOHIN itself rather
                        ' than of a joined table. Otherwise they are built exactly like cases 8 to
                        ' 12, including the unquoted equality forms.
                        Case 13
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMKG NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOHIN.DUMKG <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        Case 14
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG2 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMKG2 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG2 =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOHIN.DUMKG2 <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        Case 15
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG3 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMKG3 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG3 =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOHIN.DUMKG3 <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        Case 16
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG4 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMKG4 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG4 =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOHIN.DUMKG4 <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        Case 17
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG5 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMKG5 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMKG5 =" & NumConv(Stg.GetSyoLimitValue)
                                Else
                                    sqlWhere += "SHOHIN.DUMKG5 <>" & NumConv(Stg.GetSyoLimitValue)
                                End If
                            End If
                        ' Cases 18 to 22 pad the value to 20 even in the contains forms, so the
                        ' pattern requires the value to be followed by spaces up to 20 places.
                        ' Example: AB gives SHOHIN.DUMBUF LIKE '%AB followed by 18 spaces and then
                        ' %'.
                        Case 18
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF NOT LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF ='" & syoLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF <>'" & syoLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                        ' Cases 19 to 22 follow case 18 line for line, and only the column
                        ' changes, from DUMBUF2 to DUMBUF5. The = and <> forms here are quoted and
                        ' padded to 20, like the contains forms.
                        Case 19
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF2 LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF2 NOT LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF2 ='" & syoLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF2 <>'" & syoLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                        Case 20
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF3 LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF3 NOT LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF3 ='" & syoLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF3 <>'" & syoLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                        Case 21
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF4 LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF4 NOT LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF4 ='" & syoLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF4 <>'" & syoLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                        Case 22
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF5 LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF5 NOT LIKE '%" & syoLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.DUMBUF5 ='" & syoLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "SHOHIN.DUMBUF5 <>'" & syoLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                        ' Cases 23 to 29 divide the stored column by 10000 before comparing,
                        ' and each test is wrapped in its own parentheses. Example: a stored
                        ' 1500000 is compared as 150.
                        Case 23
                            ' The column expression (SHOHIN.BARATANK)/10000 is computed by the
                            ' database for each row. The setting is never multiplied on this side,
                            ' so the value typed in is already on the divided scale.
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BARATANK)/10000 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                Else
                                    sqlWhere += "((SHOHIN.BARATANK)/10000 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    ' Each term here ends in a closing bracket after NumConv's
                                    ' output. Whatever NumConv returns is therefore never the last
                                    ' character of the term, and the end-of-method checks see only
                                    ' the bracket.
                                    sqlWhere += "((SHOHIN.BARATANK)/10000 =" & NumConv(Stg.GetSyoLimitValue) & ")"
                                Else
                                    sqlWhere += "((SHOHIN.BARATANK)/10000 <>" & NumConv(Stg.GetSyoLimitValue) & ")"
                                End If
                            End If
                        ' Cases 24 to 29 repeat case 23 with the columns GENBARATANK and
                        ' BAIKA1BARATANK to BAIKA5BARATANK. Each also wraps its term in brackets
                        ' and divides by 10000.
                        Case 24
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.GENBARATANK)/10000 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                Else
                                    sqlWhere += "((SHOHIN.GENBARATANK)/10000 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.GENBARATANK)/10000 =" & NumConv(Stg.GetSyoLimitValue) & ")"
                                Else
                                    sqlWhere += "((SHOHIN.GENBARATANK)/10000 <>" & NumConv(Stg.GetSyoLimitValue) & ")"
                                End If
                            End If
                        Case 25
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA1BARATANK)/10000 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA1BARATANK)/10000 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA1BARATANK)/10000 =" & NumConv(Stg.GetSyoLimitValue) & ")"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA1BARATANK)/10000 <>" & NumConv(Stg.GetSyoLimitValue) & ")"
                                End If
                            End If
                        Case 26
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA2BARATANK)/10000 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA2BARATANK)/10000 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA2BARATANK)/10000 =" & NumConv(Stg.GetSyoLimitValue) & ")"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA2BARATANK)/10000 <>" & NumConv(Stg.GetSyoLimitValue) & ")"
                                End If
                            End If
                        Case 27
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA3BARATANK)/10000 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA3BARATANK)/10000 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA3BARATANK)/10000 =" & NumConv(Stg.GetSyoLimitValue) & ")"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA3BARATANK)/10000 <>" & NumConv(Stg.GetSyoLimitValue) & ")"
                                End If
                            End If
                        Case 28
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA4BARATANK)/10000 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA4BARATANK)/10000 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA4BARATANK)/10000 =" & NumConv(Stg.GetSyoLimitValue) & ")"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA4BARATANK)/10000 <>" & NumConv(Stg.GetSyoLimitValue) & ")"
                                End If
                            End If
                        Case 29
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA5BARATANK)/10000 LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA5BARATANK)/10000 NOT LIKE '%" & NumConv(Stg.GetSyoLimitValue) & "%')"
                                End If
                            Else
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "((SHOHIN.BAIKA5BARATANK)/10000 =" & NumConv(Stg.GetSyoLimitValue) & ")"
                                Else
                                    sqlWhere += "((SHOHIN.BAIKA5BARATANK)/10000 <>" & NumConv(Stg.GetSyoLimitValue) & ")"
                                End If
                            End If
                        ' The contains forms of ZKF use SHOHIN.ZKF with the quote-doubled,
                        ' unpadded value. The equality forms further down write the column as bare
                        ' ZKF, without the SHOHIN. prefix.
                        Case 30
                            If Stg.GetSyoLimitType2 = 0 Then
                                If Stg.GetSyoLimitType3 = 0 Then
                                    sqlWhere += "SHOHIN.ZKF LIKE '%" & syoLimitValue & "%'"
                                Else
                                    sqlWhere += "SHOHIN.ZKF NOT LIKE '%" & syoLimitValue & "%'"
                                End If
                            Else
                                ' The equality forms of case 30 use Short.Parse. A null value
                                ' throws ArgumentNullException, text that is not a whole
                                ' number throws FormatException, and a number outside -32768
                                ' to 32767 throws OverflowException. Any of these leaves this
                                ' method with no result. The contains forms use the
                                ' quote-doubled text instead.
                                If Stg.GetSyoLimitType3 = 0 Then
                                    ' Short.Parse uses the current culture and accepts surrounding
                                    ' spaces and a leading sign, so " 7 " gives ZKF =7 and -3
                                    ' gives ZKF =-3. Concatenation turns the parsed number back
                                    ' into digits, so leading zeros are lost: 007 gives ZKF =7.
                                    sqlWhere += "ZKF =" & Short.Parse(Stg.GetSyoLimitValue)
                                Else
                                    ' The <> form parses the setting in the same way. Example: 12
                                    ' gives ZKF <>12, which keeps every row whose ZKF is some
                                    ' other non-null value.
                                    sqlWhere += "ZKF <>" & Short.Parse(Stg.GetSyoLimitValue)
                                End If
                            End If
                    End Select
                Else
                    ' A null or empty code list adds no terms, so the result is "".
                    If Not String.IsNullOrEmpty(Stg.GetSyoCodeValue) Then
                        ' Entries are split on commas. Each one is a single code, a code with
                        ' a leading '-' to exclude it, or a low-high range. Example:
                        ' "12,-15,100-200".
                        vals = Stg.GetSyoCodeValue.Split(",")
                        ' The list terms are always built up from an empty string.
                        sqlWhere = ""
                        ' Entries are handled left to right, and each term is appended in that
                        ' order. For example, "3,1" yields the = term for 3 before the one for 1.
                        ' A code given twice produces two identical OR terms, which select the
                        ' same rows as one.
                        For Each val In vals
                            ' Each entry goes through NumericOnlyConvert first, and the '-'
                            ' checks below run on what it returns.
                            val = NumericOnlyConvert(val)
                            ' An entry that comes back empty is skipped, so blank items such
                            ' as the middle of "12,,15" add nothing.
                            If Not String.IsNullOrEmpty(val) Then
                                ' The leading '-' test runs before the range test. An entry
                                ' that starts with '-' is therefore always an exclusion, even
                                ' when it holds another '-' further on.
                                If val.StartsWith("-") Then
                                    ' Remove(0, 1) drops only the first character. The padding in
                                    ' the next statement runs on what is left, so with
                                    ' HbSyohinDigit 6 the entry -7 becomes 000007 followed by nine
                                    ' spaces.
                                    val = val.Remove(0, 1)
                                    ' Exclusions are joined with AND and single codes or
                                    ' ranges with OR; after the loop the OR terms are put in
                                    ' brackets before the exclusions. The leading '-' is
                                    ' removed before padding. Example with HbSyohinDigit 6:
                                    ' "-45" becomes '000045' followed by nine spaces, 15
                                    ' characters in all.
                                    sqlExclude += "SHOHIN.CODE <>'" & val.PadLeft(Common.HbInfo.HbSyohinDigit, "0").PadRight(15, " ") & "' AND "
                                ElseIf val.IndexOf("-"c) >= 0 Then
                                    ' Only the first two pieces of the split are read: vals2(0) as
                                    ' the low bound and vals2(1) as the high bound, each put in
                                    ' quotes for BETWEEN. BETWEEN includes both ends, so 100-200
                                    ' keeps codes 100 and 200 as well as those in between.
                                    vals2 = val.Split("-"c)
                                    ' Range bounds are compared against the code cast to
                                    ' numeric, so they are written as they came, not
                                    ' zero-padded or space-padded like single codes. Example:
                                    ' "100-200" adds (CAST(SHOHIN.CODE AS numeric) Between
                                    ' '100' AND '200') OR .
                                    sqlWhere = sqlWhere + "(CAST(SHOHIN.CODE AS numeric) Between '" + vals2(0) + "' AND '" + vals2(1) + "') OR "
                                Else
                                    ' A single code is zero-filled on the left to
                                    ' HbSyohinDigit and then space-filled on the right to 15
                                    ' characters. Example with HbSyohinDigit 6: "123" becomes
                                    ' "000123" plus nine spaces. PadLeft and PadRight never
                                    ' shorten, so a longer code is compared at its full
                                    ' length.
                                    sqlWhere += "SHOHIN.CODE ='" & val.PadLeft(Common.HbInfo.HbSyohinDigit, "0").PadRight(15, " ") & "' OR "
                                End If
                            End If
                        Next
                        ' "12,-15,100-200" gives (code 12 OR 100-200) AND code <> 15.
                        If sqlWhere <> "" Then sqlWhere = "(" & sqlWhere.Remove(sqlWhere.Length - 4) & ") AND "
                        ' With only exclusions, such as "-15", sqlWhere is still "" here and the
                        ' bracket step is skipped, so the result is the exclusions alone. With
                        ' HbSyohinDigit 6, the final trim removes their last AND and gives " AND
                        ' SHOHIN.CODE <>'000015         ' ", with one trailing space.
                        sqlWhere += sqlExclude
                    End If
                End If
            Else
                ' This early return skips the trimming, the " AND " prefix and the console write
                ' at the end. Nothing is printed when the product check is off.
                Return ""
            End If
        Else
            ' With the customer master check off, the method returns "" at once and no
            ' customer filter is applied.
            If Stg.GetTokuiMstCheck Then

                ' GetTokuiLimitType1 0 selects the single-field test below, and any other
                ' value selects the code list in the Else branch.
                If Stg.GetTokuiLimitType1 = 0 Then
                    ' Quote doubling and null handling work the same way as for the product
                    ' value. An empty value makes LIKE '%%' match every non-null row.
                    Dim tokuiLimitValue As String = If(Stg.GetTokuiLimitValue, "").Replace("'", "''")
                    ' There is no Case Else. An index outside 0 to 22 leaves sqlWhere empty,
                    ' so the method returns "" and no extra filter is applied.
                    Select Case Stg.GetTokuiLimitIndex
                        ' Example with Type2 0, Type3 1 and the setting K1. The term is TOKUI.CODE
                        ' NOT LIKE '%K1%', returned to the caller as " AND TOKUI.CODE NOT LIKE
                        ' '%K1%'".
                        Case 0
                            ' The same Type2 and Type3 rules apply as for products. Equality
                            ' widths are 15 for CODE, 50 for NM1, 30 for NM2, 5 for KCODE, 40
                            ' for ADD1 and ADD2, and 18 for TEL and FAX.
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.CODE LIKE '%" & tokuiLimitValue & "%'"
                                Else
                                    sqlWhere += "TOKUI.CODE NOT LIKE '%" & tokuiLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.CODE ='" & tokuiLimitValue.PadRight(15, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.CODE <>'" & tokuiLimitValue.PadRight(15, " ") & "'"
                                End If
                            End If
                        ' NM1 is padded to 50 here too. Example: Shop becomes Shop followed by 46
                        ' spaces in the = and <> forms.
                        Case 1
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.NM1 LIKE '%" & tokuiLimitValue & "%'"
                                Else
                                    sqlWhere += "TOKUI.NM1 NOT LIKE '%" & tokuiLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.NM1 ='" & tokuiLimitValue.PadRight(50, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.NM1 <>'" & tokuiLimitValue.PadRight(50, " ") & "'"
                                End If
                            End If
                        ' Only one further name column, NM2 padded to 30, is handled for
                        ' customers, and there are no NM3 to NM5 cases. Index 3 therefore already
                        ' means KCODE here, while in the product numbering KCODE is index 6.
                        Case 2
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.NM2 LIKE '%" & tokuiLimitValue & "%'"
                                Else
                                    sqlWhere += "TOKUI.NM2 NOT LIKE '%" & tokuiLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.NM2 ='" & tokuiLimitValue.PadRight(30, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.NM2 <>'" & tokuiLimitValue.PadRight(30, " ") & "'"
                                End If
                            End If
                        ' Customer KCODE is padded to 5 like the product one. Example: A1 becomes
                        ' A1 followed by 3 spaces, and a longer value is compared at its full
                        ' length.
                        Case 3
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.KCODE LIKE '%" & tokuiLimitValue & "%'"
                                Else
                                    sqlWhere += "TOKUI.KCODE NOT LIKE '%" & tokuiLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.KCODE ='" & tokuiLimitValue.PadRight(5, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.KCODE <>'" & tokuiLimitValue.PadRight(5, " ") & "'"
                                End If
                            End If
                        ' ADD1 and, in the next case, ADD2 pad the equality forms to 40. Example:
                        ' a 12-character value gets 28 spaces.
                        Case 4
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.ADD1 LIKE '%" & tokuiLimitValue & "%'"
                                Else
                                    sqlWhere += "TOKUI.ADD1 NOT LIKE '%" & tokuiLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.ADD1 ='" & tokuiLimitValue.PadRight(40, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.ADD1 <>'" & tokuiLimitValue.PadRight(40, " ") & "'"
                                End If
                            End If
                        Case 5
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.ADD2 LIKE '%" & tokuiLimitValue & "%'"
                                Else
                                    sqlWhere += "TOKUI.ADD2 NOT LIKE '%" & tokuiLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.ADD2 ='" & tokuiLimitValue.PadRight(40, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.ADD2 <>'" & tokuiLimitValue.PadRight(40, " ") & "'"
                                End If
                            End If
                        ' TEL and FAX pad to 18. Example: 12-34 is 5 characters and gets 13 spaces
                        ' in the = and <> forms. In the contains forms it stays LIKE '%12-34%',
                        ' where the hyphen has no special meaning to LIKE.
                        Case 6
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.TEL LIKE '%" & tokuiLimitValue & "%'"
                                Else
                                    sqlWhere += "TOKUI.TEL NOT LIKE '%" & tokuiLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.TEL ='" & tokuiLimitValue.PadRight(18, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.TEL <>'" & tokuiLimitValue.PadRight(18, " ") & "'"
                                End If
                            End If
                        ' FAX follows TEL exactly, with the same width of 18 and the same quote
                        ' doubling.
                        Case 7
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.FAX LIKE '%" & tokuiLimitValue & "%'"
                                Else
                                    sqlWhere += "TOKUI.FAX NOT LIKE '%" & tokuiLimitValue & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.FAX ='" & tokuiLimitValue.PadRight(18, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.FAX <>'" & tokuiLimitValue.PadRight(18, " ") & "'"
                                End If
                            End If
                        ' Customer indexes 8 to 12 map to TOKBUN1 to TOKBUN5. As with the product
                        ' SHOBUN names, the query this text joins to must provide tables or
                        ' aliases with these names.
                        Case 8
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    ' Cases 8 to 17 pass the setting value as read through
                                    ' NumConv instead of using the quote-doubled copy. The
                                    ' equality forms append the result with no surrounding
                                    ' quotes.
                                    sqlWhere += "TOKBUN1.CODE LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKBUN1.CODE NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    ' As on the product side, the equality forms end with
                                    ' NumConv's output and no closing quote.
                                    sqlWhere += "TOKBUN1.CODE =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKBUN1.CODE <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If
                        Case 9
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKBUN2.CODE LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKBUN2.CODE NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKBUN2.CODE =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKBUN2.CODE <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If
                        Case 10
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKBUN3.CODE LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKBUN3.CODE NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKBUN3.CODE =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKBUN3.CODE <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If
                        Case 11
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKBUN4.CODE LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKBUN4.CODE NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKBUN4.CODE =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKBUN4.CODE <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If
                        Case 12
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKBUN5.CODE LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKBUN5.CODE NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKBUN5.CODE =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKBUN5.CODE <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If

                        ' Cases 13 to 17 read the DUMKG to DUMKG5 columns of TOKUI itself. They
                        ' are built the same way as cases 8 to 12.
                        Case 13
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMKG NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKUI.DUMKG <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If
                        Case 14
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG2 LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMKG2 NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG2 =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKUI.DUMKG2 <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If
                        Case 15
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG3 LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMKG3 NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG3 =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKUI.DUMKG3 <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If
                        Case 16
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG4 LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMKG4 NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG4 =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKUI.DUMKG4 <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If
                        Case 17
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG5 LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMKG5 NOT LIKE '%" & NumConv(Stg.GetTokuiLimitValue) & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMKG5 =" & NumConv(Stg.GetTokuiLimitValue)
                                Else
                                    sqlWhere += "TOKUI.DUMKG5 <>" & NumConv(Stg.GetTokuiLimitValue)
                                End If
                            End If
                        ' Customer DUMBUF columns are padded to 20 in all four forms, as on the
                        ' product side. Example: Z gives TOKUI.DUMBUF LIKE '%Z followed by 19
                        ' spaces and then %'.
                        Case 18

                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF NOT LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF ='" & tokuiLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF <>'" & tokuiLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                        Case 19
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF2 LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF2 NOT LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF2 ='" & tokuiLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF2 <>'" & tokuiLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                        Case 20
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF3 LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF3 NOT LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF3 ='" & tokuiLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF3 <>'" & tokuiLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                        Case 21
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF4 LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF4 NOT LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF4 ='" & tokuiLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF4 <>'" & tokuiLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                        ' This is the last customer case. There are no divided price cases and no
                        ' ZKF case for customers, so the indexes 23 to 30, which products accept,
                        ' give "" here.
                        Case 22
                            If Stg.GetTokuiLimitType2 = 0 Then
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF5 LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF5 NOT LIKE '%" & tokuiLimitValue.PadRight(20, " ") & "%'"
                                End If
                            Else
                                If Stg.GetTokuiLimitType3 = 0 Then
                                    sqlWhere += "TOKUI.DUMBUF5 ='" & tokuiLimitValue.PadRight(20, " ") & "'"
                                Else
                                    sqlWhere += "TOKUI.DUMBUF5 <>'" & tokuiLimitValue.PadRight(20, " ") & "'"
                                End If
                            End If
                    End Select
                Else
                    ' A null or empty customer code list adds no terms, so the result is "".
                    If Not String.IsNullOrEmpty(Stg.GetTokuiCodeValue) Then
                        ' The list is split on commas, so two commas in a row yield an empty
                        ' entry. For example, "5,,7" gives three entries, and the middle one is
                        ' skipped further on.
                        valt2 = Stg.GetTokuiCodeValue.Split(",")
                        ' Nothing has been appended to sqlWhere on this path yet, so this
                        ' assignment leaves it as the empty string it already holds.
                        sqlWhere = ""
                        ' valt takes each entry of the split array in turn. Because valt is
                        ' method-level, it can be overwritten by NumericOnlyConvert without
                        ' changing that array.
                        For Each valt In valt2
                            ' Each entry goes through NumericOnlyConvert first, and an entry
                            ' that comes back empty is skipped.
                            valt = NumericOnlyConvert(valt)
                            ' Both the exclusion test and the range test below see only the
                            ' converted text, never the raw list entry.
                            If Not String.IsNullOrEmpty(valt) Then
                                ' Exclusions go to sqlExclude, not sqlWhere. They never appear
                                ' inside the bracketed OR group and are joined to it with AND
                                ' after the loop.
                                If valt.StartsWith("-") Then
                                    ' Remove(0, 1) drops only the first character, and the zero
                                    ' and space padding then runs on the rest.
                                    valt = valt.Remove(0, 1)
                                    ' The leading '-' is removed, then the code is zero-filled
                                    ' to HbTokuiDigit and space-filled to 15. Example with
                                    ' HbTokuiDigit 5: "-7" excludes '00007' followed by ten
                                    ' spaces.
                                    sqlExclude += "TOKUI.CODE <>'" & valt.PadLeft(Common.HbInfo.HbTokuiDigit, "0").PadRight(15, " ") & "' AND "
                                ElseIf valt.IndexOf("-"c) >= 0 Then
                                    ' Reassigning valt2 here does not change the loop. For
                                    ' Each took the original split array once when it began,
                                    ' so the remaining entries are still visited. From this
                                    ' line on valt2 only holds the two range bounds, e.g.
                                    ' "100-200" gives "100" and "200".
                                    valt2 = valt.Split("-"c)
                                    ' Customer range bounds are also compared against the code
                                    ' cast to numeric and are not padded. Example: "10-20"
                                    ' adds (CAST(TOKUI.CODE AS NUMERIC) Between '10' AND '20')
                                    ' OR .
                                    sqlWhere = sqlWhere + "(CAST(TOKUI.CODE AS NUMERIC) Between '" + valt2(0) + "' AND '" + valt2(1) + "') OR "
                                Else
                                    ' A single customer code uses the same padding as
                                    ' exclusions. Example with HbTokuiDigit 5: "7" becomes
                                    ' '00007' followed by ten spaces.
                                    sqlWhere += "TOKUI.CODE ='" & valt.PadLeft(Common.HbInfo.HbTokuiDigit, "0").PadRight(15, " ") & "' OR "
                                End If
                            End If
                        Next
                        ' As for products: the OR terms in brackets, then the exclusions.
                        If sqlWhere <> "" Then sqlWhere = "(" & sqlWhere.Remove(sqlWhere.Length - 4) & ") AND "
                        ' Example with HbTokuiDigit 5 and the list "5,-7,10-20". The OR group
                        ' becomes (TOKUI.CODE ='00005          ' OR (CAST(TOKUI.CODE AS NUMERIC)
                        ' Between '10' AND '20')) AND, and the exclusion TOKUI.CODE <>'00007
                        ' ' AND follows. The last AND is trimmed at the end.
                        sqlWhere += sqlExclude
                    End If
                End If
            Else
                Return ""
            End If
        End If

        ' RTrim has to run before the two EndsWith checks. A code list ends in " AND ", so the
        ' connector only sits at the very end once the trailing space is gone. Example:
        ' "(SHOHIN.CODE ='000123         ') AND " trims to "...') AND", which then loses its
        ' "AND".
        sqlWhere = RTrim(sqlWhere)
        ' A code list ends in exactly one connector, so removing one trailing "AND" is enough.
        ' After it is removed the text ends in a quote or bracket and a space, so the "OR" check
        ' below finds nothing more to strip.
        If sqlWhere.EndsWith("AND") Then
            ' Remove(Length - 3, 3) cuts exactly the last three characters. Example: "TOKUI.CODE
            ' <>'00007          ' AND" becomes "TOKUI.CODE <>'00007          ' ", keeping the
            ' space that came before the AND.
            sqlWhere = sqlWhere.Remove(sqlWhere.Length - 3, 3)
        End If
        If sqlWhere.EndsWith("OR") Then
            ' Like the AND check, this looks only at the last two characters of the trimmed text
            ' and removes them whenever they read OR.
            sqlWhere = sqlWhere.Remove(sqlWhere.Length - 2, 2)
        End If

        ' The leading " AND " lets the result follow conditions already in the query. An empty
        ' result stays "" and adds nothing. This covers an unhandled index, an empty code
        ' list, and a list whose entries all came back empty.
        If Not String.IsNullOrEmpty(sqlWhere) Then
            ' The prefix is added after RTrim. Its own spaces are therefore kept, and any space
            ' left at the end by the AND removal stays in the returned text.
            sqlWhere = " AND " + sqlWhere
        End If

        ' This only clears the local reference. Common.SettingsMain.Setting itself is left as
        ' it was.
        Stg = Nothing

        ' Every call writes the final filter to the console, even when it is "".
        Console.WriteLine(sqlWhere)

        ' The value returned is exactly the text just written to the console: either "" or a
        ' condition beginning with " AND ".
        Return sqlWhere
    End Function

#End Region

End Class
