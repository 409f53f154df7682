' Stand-ins for the objects the accounting package's application hands out (stock movement,
' stock, product, sales slip with its lines, deposit slip). Plain classes with only the members
' HbOdds calls, reading and deleting rows of the stand-in catalog (see catalog.sql).
Imports HBODDSLib

''' <summary>Conditions collected by SetJoken* calls, turned into a WHERE clause with parameters.</summary>
Friend Class Conditions
    Private ReadOnly _terms As New List(Of String)
    Friend ReadOnly Values As New List(Of Object)

    ''' <summary>Adds a term; each "?" in it takes the next value.</summary>
    Sub Add(ByVal term As String, ByVal ParamArray values() As Object)
        For Each v In values
            Dim i As Integer = term.IndexOf("?"c)
            term = term.Substring(0, i) & "@p" & Me.Values.Count & term.Substring(i + 1)
            Me.Values.Add(v)
        Next
        _terms.Add(term)
    End Sub

    Sub Clear()
        _terms.Clear()
        Values.Clear()
    End Sub

    Function Where() As String
        Return If(_terms.Count = 0, "", " WHERE " & String.Join(" AND ", _terms))
    End Function
End Class

''' <summary>Array of the package's form: 1-based, read with GetValue(1..Length).</summary>
Friend Module PackageArray
    Function FromList(Of T)(ByVal items As List(Of T)) As System.Array
        Dim a As System.Array = System.Array.CreateInstance(GetType(T), New Integer() {items.Count}, New Integer() {1})
        For i As Integer = 0 To items.Count - 1
            a.SetValue(items(i), i + 1)
        Next
        Return a
    End Function
End Module

Namespace HBZICHILib

    Public Class arrayReadData
        Public pbstrShoCode As String
    End Class

    ''' <summary>Stock movement: the products whose stock moved (sales slip lines) in a period.</summary>
    Public Class Zichi
        Private ReadOnly _db As Catalog
        Private ReadOnly _joken As New Conditions

        Friend Sub New(ByVal db As Catalog)
            _db = db
        End Sub

        Public Sub ClearJoken()
            _joken.Clear()
        End Sub

        Public Sub SetJokenSouko(ByVal souko As Integer)
            _joken.Add("URIDEN.SOUKO = ?", souko)
        End Sub

        ' Output-form switches of the package's report; the product list does not depend on them.
        Public Sub SetKeishikiKariNyuShu(ByVal n As Integer)
        End Sub
        Public Sub SetKeishikiSouDen(ByVal n As Integer)
        End Sub
        Public Sub SetKeishikiSouOrder(ByVal n As Integer)
        End Sub
        Public Sub SetKeishikiTorihiki1(ByVal n As Integer)
        End Sub
        Public Sub SetKeishikiTorihiki2(ByVal n As Integer)
        End Sub
        Public Sub SetKeishikiTorihiki3(ByVal n As Integer)
        End Sub
        Public Sub SetKeishikiTorihiki4(ByVal n As Integer)
        End Sub

        Public Function ReadKikan(ByVal fromDate As Date, ByVal toDate As Date) As System.Array
            _joken.Add("URIDEN.DENDATE BETWEEN ? AND ?", fromDate.ToString("yyyy-MM-dd"), toDate.ToString("yyyy-MM-dd"))
            Dim dt = _db.Query("SELECT DISTINCT URIDENMEI.SHOCODE FROM URIDENMEI INNER JOIN URIDEN ON URIDENMEI.DEN = URIDEN.ICODE" &
                               _joken.Where() & " ORDER BY URIDENMEI.SHOCODE", _joken.Values.ToArray())
            Dim list As New List(Of arrayReadData)
            For Each r As DataRow In dt.Rows
                list.Add(New arrayReadData With {.pbstrShoCode = Convert.ToString(r(0))})
            Next
            Return PackageArray.FromList(list)
        End Function
    End Class

End Namespace

Namespace HBZAILib

    ''' <summary>Stock of a product in a warehouse (ZAIKO).</summary>
    Public Class Zaiko
        Private ReadOnly _db As Catalog
        Private ReadOnly _joken As New Conditions
        Public cyTanaSuu As Decimal

        Friend Sub New(ByVal db As Catalog)
            _db = db
        End Sub

        Public Sub ClearJoken()
            _joken.Clear()
        End Sub

        Public Sub SetJokenSouko(ByVal souko As Integer)
            _joken.Add("SOUKO.CODE = ?", CStr(souko))
        End Sub

        Public Sub SetJokenShohin(ByVal code As String)
            _joken.Add("RTRIM(SHOHIN.CODE) = RTRIM(?)", code)
        End Sub

        Public Sub GetFirst()
            Read(_joken)
        End Sub

        ''' <summary>Throws when the product has no stock row in the warehouse.</summary>
        Public Sub GetByCode(ByVal souko As Integer, ByVal code As String)
            Dim c As New Conditions
            c.Add("SOUKO.CODE = ?", CStr(souko))
            c.Add("RTRIM(SHOHIN.CODE) = RTRIM(?)", code)
            Read(c)
        End Sub

        Private Sub Read(ByVal c As Conditions)
            Dim dt = _db.Query("SELECT ZAIKO.GENZAIKO FROM (ZAIKO INNER JOIN SHOHIN ON ZAIKO.SHOHIN = SHOHIN.ICODE)" &
                               " INNER JOIN SOUKO ON ZAIKO.SOUKO = SOUKO.ICODE" & c.Where() & " ORDER BY SHOHIN.CODE", c.Values.ToArray())
            If dt.Rows.Count = 0 Then Throw New InvalidOperationException("在庫データがありません。")
            cyTanaSuu = Convert.ToDecimal(dt.Rows(0)(0)) / 10000D
        End Sub
    End Class

End Namespace

Namespace HBSHOLib

    ''' <summary>Product master (SHOHIN).</summary>
    Public Class Shohin
        Private ReadOnly _db As Catalog
        Public lIriSuu As Integer
        Public lKgHasuShori As Integer

        Friend Sub New(ByVal db As Catalog)
            _db = db
        End Sub

        Public Sub ClearJoken()
            lIriSuu = 0
            lKgHasuShori = 0
        End Sub

        ''' <summary>Throws when no product has the code.</summary>
        Public Sub GetByCode(ByVal code As String)
            Read("RTRIM(CODE) = RTRIM(@p0)", code)
        End Sub

        ''' <summary>Throws when no product has the internal id.</summary>
        Public Sub GetByID(ByVal id As Integer)
            Read("ICODE = @p0", id)
        End Sub

        Private Sub Read(ByVal where As String, ByVal value As Object)
            Dim dt = _db.Query("SELECT IRISUU, KGHASUSHORI FROM SHOHIN WHERE ICODE > 0 AND " & where, value)
            If dt.Rows.Count = 0 Then Throw New InvalidOperationException("商品が登録されていません。")
            lIriSuu = Convert.ToInt32(dt.Rows(0)("IRISUU"))
            lKgHasuShori = Convert.ToInt32(dt.Rows(0)("KGHASUSHORI"))
        End Sub
    End Class

End Namespace

Namespace HBUJMEILib

    ''' <summary>Lines of a sales slip; HbOdds only fetches it.</summary>
    Public Class UjmeiS
    End Class

End Namespace

''' <summary>
''' A slip table read with conditions and a date range, walked with GetFirst/GetNext and deleted
''' one slip at a time (inside the application's transaction when one is open).
''' </summary>
Public MustInherit Class SlipTable
    Private ReadOnly _db As Catalog
    Private ReadOnly _table As String
    Private ReadOnly _lineTable As String
    Friend ReadOnly Joken As New Conditions
    Private _ids As New List(Of Long)
    Private _pos As Integer = -1

    Friend Sub New(ByVal db As Catalog, ByVal table As String, ByVal lineTable As String)
        _db = db
        _table = table
        _lineTable = lineTable
    End Sub

    Public Sub ClearBuffer()
        Joken.Clear()
        _ids.Clear()
        _pos = -1
    End Sub

    ''' <summary>Slip kind selector; 3 (every kind) is the only one used and the stand-in keeps one kind.</summary>
    Public Sub SetJokenKbn(ByVal kbn As Integer)
    End Sub

    Public Sub SetJokenTokShi(ByVal code As String)
        Joken.Add("RTRIM(TOKCODE) = RTRIM(?)", code)
    End Sub

    Public Sub SetJokenTan(ByVal code As Integer)
        Joken.Add("TANCODE = ?", code)
    End Sub

    Public Sub SetJokenBmn1(ByVal code As Integer)
        Joken.Add("BMN1 = ?", code)
    End Sub

    Public Sub SetJokenBmn2(ByVal code As Integer)
        Joken.Add("BMN2 = ?", code)
    End Sub

    Public Sub SetJokenBmn3(ByVal code As Integer)
        Joken.Add("BMN3 = ?", code)
    End Sub

    ''' <summary>Description contains the text (mode 1).</summary>
    Public Sub SetJokenTek(ByVal text As String, ByVal mode As Integer)
        Joken.Add("TEK LIKE '%' || ? || '%'", text)
    End Sub

    Public Sub SetJokenDumBuf(ByVal text As String, ByVal mode As Integer)
        Joken.Add("DUMBUF LIKE '%' || ? || '%'", text)
    End Sub

    ''' <summary>Order of the slips: the stand-in always walks them by date, then number.</summary>
    Public Sub SetSort1(ByVal item As Integer, ByVal order As Integer)
    End Sub

    Public Sub SetJokenDenDate(ByVal fromDate As Date, ByVal toDate As Date)
        Joken.Add("DENDATE BETWEEN ? AND ?", fromDate.ToString("yyyy-MM-dd"), toDate.ToString("yyyy-MM-dd"))
    End Sub

    ''' <summary>The slip numbers matching the conditions, as a 1-based array.</summary>
    Public Function Read(ByVal mode As Integer) As System.Array
        Dim dt = _db.Query("SELECT ICODE, DENNO FROM " & _table & Joken.Where() & " ORDER BY DENDATE, DENNO", Joken.Values.ToArray())
        _ids = dt.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToInt64(r("ICODE"))).ToList()
        _pos = -1
        Return PackageArray.FromList(dt.Rows.Cast(Of DataRow).Select(Function(r) Convert.ToInt32(r("DENNO"))).ToList())
    End Function

    ''' <summary>Moves to the first slip read; throws when there is none.</summary>
    Public Sub GetFirst()
        If _ids.Count = 0 Then Throw New InvalidOperationException("伝票がありません。")
        _pos = 0
    End Sub

    ''' <summary>Moves to the next slip; throws past the last.</summary>
    Public Sub GetNext()
        If _pos + 1 >= _ids.Count Then Throw New InvalidOperationException("伝票がありません。")
        _pos += 1
    End Sub

    Public Sub Delete()
        If _lineTable IsNot Nothing Then _db.Execute("DELETE FROM " & _lineTable & " WHERE DEN = @p0", _ids(_pos))
        _db.Execute("DELETE FROM " & _table & " WHERE ICODE = @p0", _ids(_pos))
    End Sub
End Class

Namespace HBDENLib

    ''' <summary>Sales slips (URIDEN with lines URIDENMEI).</summary>
    Public Class Denpyo
        Inherits SlipTable

        Friend Sub New(ByVal db As Catalog)
            MyBase.New(db, "URIDEN", "URIDENMEI")
        End Sub

        Public ReadOnly Property Mei As Object
            Get
                Return New HBUJMEILib.UjmeiS
            End Get
        End Property

        Public Sub SetJokenDshu(ByVal dshu As Integer)
            Joken.Add("DSHU = ?", dshu)
        End Sub

        Public Sub SetJokenSouko(ByVal souko As Integer)
            Joken.Add("SOUKO = ?", souko)
        End Sub

        ''' <summary>Spare number between the two values (stored x10000).</summary>
        Public Sub SetJokenDumKg(ByVal fromValue As Integer, ByVal toValue As Integer)
            Joken.Add("DUMKG BETWEEN ? AND ?", fromValue * 10000L, toValue * 10000L)
        End Sub
    End Class

End Namespace

Namespace HBNHDENLib

    ''' <summary>Deposit slips (NYUDEN).</summary>
    Public Class Nhden
        Inherits SlipTable

        Friend Sub New(ByVal db As Catalog)
            MyBase.New(db, "NYUDEN", Nothing)
        End Sub
    End Class

End Namespace
