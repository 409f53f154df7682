''' <summary>
''' 大きさに合わせて文字の大きさを変えるボタン
''' </summary>
''' <remarks>
''' 文字の高さはボタンの短い辺の7割（ポイントは96dpiのピクセルの3/4）：幅48・高さ62で25.2pt。
''' </remarks>
Public Class ResizeFontButton
    Inherits Button

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        Dim side As Integer = Math.Min(Me.Width, Me.Height)
        ' A zero side would give size zero, which the Font constructor rejects, so the font is
        ' left unchanged.
        If side > 0 Then
            Me.Font = New Font(Me.Font.FontFamily, side * 0.7F * 0.75F, Me.Font.Style)
        End If
    End Sub

End Class
