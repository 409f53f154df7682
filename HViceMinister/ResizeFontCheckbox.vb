''' <summary>
''' 大きさに合わせて文字の大きさを変えるチェックボックス
''' </summary>
''' <remarks>
''' 文字の高さは短い辺の8割（ポイントは96dpiのピクセルの3/4）：幅60・高さ33で19.8pt。
''' </remarks>
Public Class ResizeFontCheckbox
    Inherits CheckBox

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        Dim side As Integer = Math.Min(Me.Width, Me.Height)
        ' A zero side would give size zero, which the Font constructor rejects, so the font is
        ' left unchanged.
        If side > 0 Then
            Me.Font = New Font(Me.Font.FontFamily, side * 0.8F * 0.75F, Me.Font.Style)
        End If
    End Sub

End Class
