' A ComboBox that takes one typed character and owner-draws each list entry with its index in
' front, so item 2 with text "A" shows as "2:A". InitLayout sets up the length limit, style and
' draw mode that OnDrawItem relies on.
Imports System.Windows.Forms

Public Class InputCombobox
    Inherits ComboBox

    Protected Overrides Sub InitLayout()
        Me.MaxLength = 1
        Me.DropDownStyle = ComboBoxStyle.DropDown
        Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As System.Windows.Forms.DrawItemEventArgs)
        Dim rc As RectangleF
        Dim itemText As String

        ' An index of -1 means no item is being drawn, so the current Text is shown instead.
        If e.Index > -1 Then
            itemText = e.Index.ToString + ":" + Me.Items(e.Index).ToString
        Else
            itemText = Me.Text
        End If

        'Boundsプロパティに、描画すべき部分のRectangle構造体が代入されている
        rc.X = CSng(e.Bounds.X)
        rc.Y = CSng(e.Bounds.Y)
        ' The text rectangle is 5 pixels wider than the item bounds.
        rc.Width = CSng(e.Bounds.Width + 5)
        rc.Height = CSng(e.Bounds.Height)

        '背景を描画
        e.DrawBackground()

        '文字列を描画
        e.Graphics.DrawString(itemText, e.Font, Brushes.Black, rc)

        'フォーカスを示す四角い枠を描画
        e.DrawFocusRectangle()
    End Sub

End Class
