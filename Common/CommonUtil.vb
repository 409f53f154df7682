Imports System.Drawing.Printing
Imports System.Text
Imports System.Windows.Forms

''' <summary>
''' 共通ユーティリティ
''' </summary>
Public Class CommonUtil

    ''' <summary>Nothing/DBNull を 0 にする</summary>
    Public Shared Function Nz(ByVal value As Object) As Object
        ' Passes 0 as the default, so Nothing and DBNull both become a boxed Integer 0. Any other
        ' value, an empty string included, comes back unchanged.
        Return Nz(value, 0)
    End Function

    ''' <summary>Nothing/DBNull を既定値にする</summary>
    Public Shared Function Nz(ByVal value As Object, ByVal defaultValue As Object) As Object
        If value Is Nothing OrElse IsDBNull(value) Then Return defaultValue
        Return value
    End Function

    ''' <summary>全角の数字・符号を半角にし、数値として読めればその文字列、読めなければ Nothing</summary>
    Public Shared Function NumConv(ByVal value As String) As String
        If value Is Nothing Then Return Nothing
        ' Only the full-width digits, the full-width minus and the full-width period are mapped,
        ' so other full-width marks are left for IsNumeric to reject. Trim runs after mapping, so
        ' whitespace around the number is dropped; for example "１２３．５" becomes "123.5".
        Dim s As String = ToNarrowDigits(value).Trim()
        ' The result is the converted text, not a number, and callers convert it themselves. An
        ' empty or blank value fails IsNumeric and gives Nothing.
        If IsNumeric(s) Then Return s
        Return Nothing
    End Function

    ''' <summary>数字と '-' だけを残す（全角は半角にする）</summary>
    Public Shared Function NumericOnlyConvert(ByVal value As String) As String
        If value Is Nothing Then Return Nothing
        Dim sb As New StringBuilder
        For Each c As Char In ToNarrowDigits(value)
            ' Decimal points and every other character are dropped, but '-' is kept wherever it
            ' appears. For example "－１２．５" becomes "-125" and "03-1234" stays "03-1234".
            If (c >= "0"c AndAlso c <= "9"c) OrElse c = "-"c Then sb.Append(c)
        Next
        Return sb.ToString()
    End Function

    Private Shared Function ToNarrowDigits(ByVal value As String) As String
        Dim sb As New StringBuilder(value.Length)
        For Each c As Char In value
            If c >= "０"c AndAlso c <= "９"c Then
                ' The full-width digits sit in one contiguous block in the same order as ASCII, so
                ' shifting by the block's offset maps '５' to '5'.
                sb.Append(ChrW(AscW(c) - AscW("０"c) + AscW("0"c)))
            ElseIf c = "－"c Then
                sb.Append("-"c)
            ElseIf c = "．"c Then
                sb.Append("."c)
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function

    Public Shared Function Left(ByVal value As String, ByVal length As Integer) As String
        Return Strings.Left(value, length)
    End Function

    Public Shared Function Right(ByVal value As String, ByVal length As Integer) As String
        Return Strings.Right(value, length)
    End Function

    ''' <summary>Shift_JIS のバイト数で切り詰める（2バイト文字を途中で切らない）</summary>
    Public Shared Function ByteCutString(ByVal value As String, ByVal bytes As Integer) As String
        If value Is Nothing Then Return ""
        Dim sjis As Encoding = Encoding.GetEncoding(932)
        Dim len As Integer = 0
        For i As Integer = 0 To value.Length - 1
            ' Bytes are counted one character at a time. With bytes 5 and "ab漢字", the running
            ' total goes 1, 2, 4, 6, so at index 3 the method returns "ab漢" rather than half a
            ' character.
            len += sjis.GetByteCount(value.Substring(i, 1))
            ' A limit of 0 or less returns "" on the first character, and an empty value returns
            ' "".
            If len > bytes Then Return value.Substring(0, i)
        Next
        Return value
    End Function

    ''' <summary>ドロップダウンの幅を一番長い項目に合わせる</summary>
    Public Shared Sub AdjustComboListWidth(ByVal cmb As ComboBox)
        ' The width starts at the box's own width, so the list is never made narrower than the
        ' box.
        Dim width As Integer = cmb.Width
        For Each item As Object In cmb.Items
            ' GetItemText follows DisplayMember. The scrollbar width is added so the longest item
            ' is not hidden under the list's scrollbar.
            Dim w As Integer = TextRenderer.MeasureText(cmb.GetItemText(item), cmb.Font).Width + SystemInformation.VerticalScrollBarWidth
            If w > width Then width = w
        Next
        cmb.DropDownWidth = width
    End Sub

    ''' <summary>インストールされているプリンタ名の一覧</summary>
    Public Shared Function GetPrinterName() As List(Of String)
        Dim names As New List(Of String)
        For Each name As String In PrinterSettings.InstalledPrinters
            names.Add(name)
        Next
        Return names
    End Function

    ''' <summary>子孫のコントロールをすべて返す</summary>
    Public Shared Function GetAllControls(ByVal top As Control) As Control()
        Dim list As New List(Of Control)
        ' The order is depth-first: each control is followed by all of its descendants before its
        ' next sibling. The top control itself is not included.
        For Each c As Control In top.Controls
            list.Add(c)
            list.AddRange(GetAllControls(c))
        Next
        Return list.ToArray()
    End Function

End Class
