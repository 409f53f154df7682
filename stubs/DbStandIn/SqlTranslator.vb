' Stand-in (not the real product): the Jet / T-SQL idioms the program's SQL uses, translated to
' SQLite. The program's SQL stays as written; only these rules are applied, in this order.
' To add an idiom: add one Rule line to Rules (and, for a function, one SqliteFunction class below).
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Public Module SqlTranslator

    ''' <summary>日付の保存形式（パラメータ・#date#・日付文字列はすべてこの形にする）</summary>
    Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

    ''' <summary>訳の規則：パターンと、一致した部分の置き換え（接続は [path].[table] の ATTACH 用）</summary>
    Public Class Rule
        Public ReadOnly Pattern As Regex
        Public ReadOnly Replace As Func(Of Match, StandInConnection, String)
        Public Sub New(ByVal pattern As String, ByVal replace As Func(Of Match, StandInConnection, String))
            Me.Pattern = New Regex(pattern, RegexOptions.IgnoreCase)
            Me.Replace = replace
        End Sub
        Public Sub New(ByVal pattern As String, ByVal replacement As String)
            Me.New(pattern, Function(m, c) m.Result(replacement))
        End Sub
    End Class

    Public ReadOnly Rules As New List(Of Rule) From {
        New Rule("#([^#'\r\n]+)#", Function(m, c) "'" & ParseDate(m.Groups(1).Value) & "'"),                     ' Jet #date#（現在のカルチャの形式）
        New Rule("'(\d{4}/\d{1,2}/\d{1,2}(?: \d{1,2}:\d{1,2}:\d{1,2})?)'", Function(m, c) "'" & ParseDate(m.Groups(1).Value) & "'"), ' 'yyyy/MM/dd HH:mm:ss' の日付文字列
        New Rule("\[([^\[\]]+\.dat)\]\.", Function(m, c) c.Attach(m.Groups(1).Value) & "."),                   ' Jet [path\file.dat].[table] → ATTACH
        New Rule("@@IDENTITY", "last_insert_rowid()"),
        New Rule("WITH\s*\(\s*NOLOCK\s*\)", ""),                                                                ' T-SQL
        New Rule("\bCOUNTER\b(\s+PRIMARY\s+KEY)?", "INTEGER PRIMARY KEY AUTOINCREMENT"),                         ' Jet DDL オートナンバー
        New Rule("\bLEFT\s*\(", "JETLEFT("),                                                                    ' LEFT(s, n)（SQLite では LEFT は予約語）
        New Rule("\bFormat\s*\(", "JETFORMAT("),                                                                ' Jet Format(値, 書式)
        New Rule("\bORDER BY\s+(\w+)(?=\s*;?\s*$)", Function(m, c) OrderByOutputColumn(m))                      ' T-SQL ORDER BY 選択リストの列名
    }
    ' Cdbl(x), STRCONV(s, 8) はそのままの名前で下の関数が受ける。True/False は SQLite が解する。

    Private registered As Boolean = False

    ''' <summary>下の関数を登録する（登録後に開いた SQLite 接続で使える）</summary>
    Friend Sub RegisterFunctions()
        If registered Then Return
        For Each t As Type In {GetType(CdblFunction), GetType(StrConvFunction), GetType(JetLeftFunction), GetType(JetFormatFunction)}
            SqliteFunction.RegisterFunction(t)
        Next
        registered = True
    End Sub

    ''' <summary>規則を順に当てた SQL を返す</summary>
    Public Function Translate(ByVal sql As String, ByVal conn As StandInConnection) As String
        For Each r As Rule In Rules
            sql = r.Pattern.Replace(sql, Function(m) r.Replace(m, conn))
        Next
        Return sql
    End Function

    ''' <summary>
    ''' T-SQL の ORDER BY の列名は選択リストの列（別名のない 表.列）を指す。SQLite ではどの表の列か
    ''' 曖昧になるので表名を付ける（例：SELECT SHOHIN.CODE, SHOBUN1.CODE AS BUN1 ... ORDER BY CODE）
    ''' </summary>
    Private Function OrderByOutputColumn(ByVal m As Match) As String
        Dim col As Match = Regex.Match(m.Result("$_"), "^\s*SELECT\s.*?\b(\w+)\." & m.Groups(1).Value & "\s*(?:,|\bFROM\b)",
                                       RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Return If(col.Success, "ORDER BY " & col.Groups(1).Value & "." & m.Groups(1).Value, m.Value)
    End Function

    ''' <summary>現在のカルチャ（だめなら不変カルチャ）で読んだ日付を保存形式にする</summary>
    Private Function ParseDate(ByVal s As String) As String
        Dim d As Date
        If Not Date.TryParse(s, CultureInfo.CurrentCulture, DateTimeStyles.None, d) Then
            d = Date.Parse(s, CultureInfo.InvariantCulture)
        End If
        Return d.ToString(DateFormat, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>SQLite の値（日付は保存形式の文字列）を日付にする</summary>
    Friend Function ToDate(ByVal v As Object) As Date
        If TypeOf v Is Date Then Return DirectCast(v, Date)
        Return Date.Parse(Convert.ToString(v), CultureInfo.InvariantCulture)
    End Function

End Module

''' <summary>Jet の Cdbl(x)</summary>
<SqliteFunction(Name:="CDBL", Arguments:=1, FuncType:=FunctionType.Scalar)>
Public Class CdblFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        Return Convert.ToDouble(args(0), CultureInfo.InvariantCulture)
    End Function
End Class

''' <summary>Jet の STRCONV(s, 変換)（VbStrConv の値）</summary>
<SqliteFunction(Name:="STRCONV", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class StrConvFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsDBNull(args(0)) Then Return DBNull.Value
        Return StrConv(Convert.ToString(args(0)), CType(Convert.ToInt32(args(1)), VbStrConv), 1041)
    End Function
End Class

''' <summary>LEFT(s, n)</summary>
<SqliteFunction(Name:="JETLEFT", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class JetLeftFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsDBNull(args(0)) Then Return DBNull.Value
        Return Strings.Left(Convert.ToString(args(0)), Convert.ToInt32(args(1)))
    End Function
End Class

''' <summary>Jet の Format(日付, 書式)：yyyy, mm（月、時の後は分）, dd, aaa（曜日）, HH, ss</summary>
<SqliteFunction(Name:="JETFORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
Public Class JetFormatFunction
    Inherits SqliteFunction
    Public Overrides Function Invoke(args() As Object) As Object
        If IsDBNull(args(0)) Then Return DBNull.Value
        Dim fmt As String = Regex.Replace(Convert.ToString(args(1)), "([hH]+\W*)mm", "$1" & ChrW(1))
        fmt = fmt.Replace("mm", "MM").Replace(ChrW(1), "mm").Replace("aaa", "ddd")
        Return SqlTranslator.ToDate(args(0)).ToString(fmt, New CultureInfo("ja-JP"))
    End Function
End Class
