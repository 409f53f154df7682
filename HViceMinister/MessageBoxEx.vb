''' <summary>
''' 親フォームを指定して表示するメッセージボックス
''' </summary>
Public NotInheritable Class MessageBoxEx

    ''' <summary>
    ''' Private so no instance can be made; callers use only the shared Show overloads.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' The owner is passed through so the box is modal to that window.
    ''' </summary>
    Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String) As DialogResult
        Return MessageBox.Show(owner, text, caption)
    End Function

    ''' <summary>
    ''' Adds buttons, icon and default button, still owned by the given window.
    ''' </summary>
    Public Shared Function Show(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String,
                                ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon,
                                ByVal defaultButton As MessageBoxDefaultButton) As DialogResult
        Return MessageBox.Show(owner, text, caption, buttons, icon, defaultButton)
    End Function

End Class
