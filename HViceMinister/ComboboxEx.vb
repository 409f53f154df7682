' A ComboBox that opens its list when focus arrives, tints itself with FocusedBackColor while
' focused and turns white on leave, tabs out past either end of the list with the arrow keys, and
' lets a typed digit select the item at that index.
Imports Common
Imports System.Windows.Forms
Imports System.Drawing

Public Class ComboboxEx
    Inherits ComboBox
    Private _FocusedBackColor As Color

    <System.ComponentModel.DefaultValue(GetType(Color), "White")> _
    <System.ComponentModel.Browsable(True)> _
    Public Property FocusedBackColor() As Color
        Get
            Return Me._FocusedBackColor
        End Get
        Set(ByVal value As Color)
            Me._FocusedBackColor = value
        End Set
    End Property

    ''' <summary>
    ''' Focused is tested before the base call, so the list drops down only when the control does
    ''' not already report focus.
    ''' </summary>
    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        If MyBase.Focused = False Then
            MyBase.DroppedDown = True
        End If
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
        If Me.Enabled = True Then
            MyBase.BackColor = Me.FocusedBackColor
        End If

        MyBase.OnGotFocus(e)
    End Sub

    ''' <summary>
    ''' Leaving always restores White, not whatever BackColor was set before focus; a disabled
    ''' control keeps its color.
    ''' </summary>
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        If Me.Enabled = True Then
            MyBase.BackColor = Color.White
        End If

        MyBase.OnLeave(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Down on the last item sends Tab and Up on the first sends Shift+Tab; the key still
        ' reaches the base handler afterwards.
        If MyBase.SelectedIndex = MyBase.Items.Count - 1 AndAlso e.KeyCode = Keys.Down Then
            '最後まで来たらタブ
            Me.ProcessDialogKey(Keys.Tab)
        ElseIf MyBase.SelectedIndex = 0 AndAlso e.KeyCode = Keys.Up Then
            '先頭まで来たら逆タブ
            MyBase.ProcessDialogKey(Keys.Shift Or Keys.Tab)
        End If

        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Characters outside 0 to 9 are swallowed, except Backspace, which passes through to the
        ' base.
        If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
            If e.KeyChar <> ControlChars.Back Then
                e.Handled = True
            End If
            GoTo ENDexit
        End If

        ' A digit is used as the index: "3" selects Items(3) only if there are at least four
        ' items; otherwise nothing changes.
        Dim index As Integer = Convert.ToInt32(e.KeyChar.ToString)
        If MyBase.Items.Count > index Then
            MyBase.SelectedIndex = index
        End If

ENDexit:
        MyBase.OnKeyPress(e)
    End Sub
End Class
