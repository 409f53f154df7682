' A DataGridView whose Enter, Down and Up keys walk through editable, visible cells the way Tab
' and Shift+Tab would. ProcessDialogKey and ProcessDataGridViewKey hand those keys to
' ProcessTabKey when the grid is not read-only. ProcessTabKey either moves CurrentCell itself and
' returns True, or parks CurrentCell one cell before the target so that the base Tab handling
' lands on it. The grid also turns on the base class's non-public double buffering through
' reflection, hides the focus cue on rows, and can give new rows a header cell that skips its
' content background.
Imports Common
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Reflection
Imports System.Security.Permissions

Public Class DataGridViewEx
    Inherits DataGridView
    Private _DoubleBuffered As Boolean

    <System.ComponentModel.DefaultValueAttribute("False")> _
    <System.ComponentModel.Browsable(True)> _
    Public Property DoubleBuffered() As Boolean
        Get
            Return Me._DoubleBuffered
        End Get
        Set(ByVal value As Boolean)
            ' Only True is pushed to the base property; assigning False stores the flag but leaves
            ' the base buffering as it was.
            Me._DoubleBuffered = value

            'DataGridView のチラつき対策
            If value Then
                Dim dbp As PropertyInfo
                Dim dgv As Type = GetType(DataGridView)
                ' DataGridView.DoubleBuffered is protected, so it is looked up with Instance Or
                ' NonPublic and set on this instance.
                dbp = dgv.GetProperty("DoubleBuffered", _
                    BindingFlags.Instance Or BindingFlags.NonPublic)
                dbp.SetValue(Me, True, Nothing)
            End If
        End Set
    End Property

    Private _RowSelecterVisible As Boolean

    <System.ComponentModel.DefaultValueAttribute("False")> _
    <System.ComponentModel.Browsable(True)> _
    Public Property RowSelecterVisible() As Boolean
        Get
            Return Me._RowSelecterVisible
        End Get
        Set(ByVal value As Boolean)
            Me._RowSelecterVisible = value

            ' Only the template changes, so only rows created after this assignment get the new
            ' header cell type.
            If value Then
                RowTemplate.HeaderCell = New DataGridViewRowHeaderCell
            Else
                'セレクターが非表示の場合にヘッダー行下に線が残る
                'DoubleBuffered = False としても現象は変わらず
                RowTemplate.HeaderCell = New myDataGridViewRowHeaderCell
            End If
        End Set
    End Property

    Private LastCol As Integer      'Visible And Not ReadOnly 属性の中で一番後ろに表示されているｺﾝﾄﾛｰﾙのINDEX
    Private FirstCol As Integer     'Visible And Not ReadOnly 属性の中で一番前方に表示されているはず
    '全列がReadOnlyの場合にTrue
    Private AllReadOnlyColumns As Boolean = False

    Private Loopflg As Boolean = False

    Private AllowSort As Boolean = False    'sortの始めと終わりを判断(Loopを避けるため)

    ''' <summary>
    ''' Removing the Focus part stops the focus rectangle from being drawn on the row.
    ''' </summary>
    Protected Overrides Sub OnRowPrePaint(ByVal e As DataGridViewRowPrePaintEventArgs)
        '選択時の網掛けを行わない
        e.PaintParts = e.PaintParts And Not DataGridViewPaintParts.Focus

        MyBase.OnRowPrePaint(e)

    End Sub
    ''' <summary>
    ''' Scans from the right for the last column that is neither read-only nor hidden, then from the
    ''' left for the first column that is not read-only, ignoring visibility. With four columns
    ''' where 0 and 3 are read-only, FirstCol becomes 1 and LastCol becomes 2. AllReadOnlyColumns is
    ''' set only when LastCol &gt; 0 and the left scan reached the last column.
    ''' </summary>
    Private Sub GetFirstLastColumIndex()
        '初期値格納
        FirstCol = 0
        LastCol = ColumnCount - 1
        '最終編集可能桁を確定
        Do While (Me.Columns(LastCol).ReadOnly = True OrElse Me.Columns(LastCol).Visible = False)
            LastCol -= 1
            If LastCol < 0 Then Exit Do
        Loop
        '   '先頭竹を確定
        Do While Me.Columns(FirstCol).ReadOnly = True
            FirstCol += 1

            If (ColumnCount - 1) <= FirstCol Then '全部ReadOnlyの場合
                Exit Do
            End If
        Loop

        If LastCol > 0 Then
            If (ColumnCount - 1) <= FirstCol Then '残念ながら全部ReadOnlyの判定
                AllReadOnlyColumns = True
            End If
        End If

        Loopflg = True
    End Sub
    <UIPermissionAttribute(SecurityAction.LinkDemand, Window:=UIPermissionWindow.AllWindows)> _
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean

        ' Masking with Keys.KeyCode strips modifiers, so Shift+Enter is routed too, and
        ' ProcessTabKey still receives the full key data.
        If Not Me.ReadOnly Then
            If (keyData And Keys.KeyCode) = Keys.Enter _
                OrElse (keyData And Keys.KeyCode) = Keys.Down _
                OrElse (keyData And Keys.KeyCode) = Keys.Up Then
                Return ProcessTabKey(keyData)
            End If
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function
    <SecurityPermissionAttribute(SecurityAction.LinkDemand, Flags:=SecurityPermissionFlag.UnmanagedCode)> _
    Protected Overrides Function ProcessDataGridViewKey(ByVal e As System.Windows.Forms.KeyEventArgs) As Boolean
        If Not Me.ReadOnly Then
            If e.KeyCode = Keys.Enter _
                OrElse e.KeyCode = Keys.Down _
                OrElse e.KeyCode = Keys.Up Then
                ' Only KeyCode is passed on, so any modifiers are dropped here.
                Return ProcessTabKey(e.KeyCode)
            End If
        End If

        Return MyBase.ProcessDataGridViewKey(e)
    End Function
    'ProcessDialogKeyから呼び出し
    Public Function ProcessTabKey(ByVal keyData As Keys) As Boolean
        ' A read-only grid or one with no current cell falls straight through to the base
        ' ProcessTabKey with the original key.
        If Not Me.ReadOnly AndAlso CurrentCell IsNot Nothing Then
            Dim findcol As New Nullable(Of Integer)

            If (keyData And Keys.KeyCode) = Keys.Enter _
                OrElse (keyData And Keys.KeyCode) = Keys.Down Then

                'CurrentCell.Visibleだと黒い箇所の判定が出来ない

                If CurrentCell.ColumnIndex = ColumnCount - 1 And _
                    CurrentCell.RowIndex + 1 <= RowCount - 1 Then

                    'Enter処理の改善対応
                    'rinput.vbに合わせる

                    'Enter押下時に最終行データ無しの場合,移動しない
                    Dim col As Integer
                    ' In the last column with a next row present, the leftmost editable, visible
                    ' cell of the next row becomes current and True is returned, so base Tab never
                    ' runs. If that row has no such cell, the cell stays put.
                    For col = 0 To Me.ColumnCount - 1
                        If Me(Me.Columns(col).Index, CurrentCell.RowIndex + 1).ReadOnly = False _
                            AndAlso _
                             Me(Me.Columns(col).Index, CurrentCell.RowIndex + 1).Visible = True Then
                            findcol = col
                            Exit For
                        End If
                    Next

                    ' Any exception from assigning CurrentCell is swallowed, leaving the current
                    ' cell unchanged.
                    Try
                        If findcol.HasValue Then
                            CurrentCell = _
                            Me.Rows(CurrentCell.RowIndex + 1).Cells(Convert.ToInt32(findcol))
                        End If
                    Catch
                    End Try

                    Return True
                End If
                '変更
                '8/8Nextの代わりに最終行が揃っていた場合移動しない
                If CurrentRow.Index = Me.RowCount - 1 Then
                    ' On the last row, the rightmost editable, visible column is found; if the
                    ' cell is already there, True is returned and focus stays put.
                    Dim col As Integer
                    Dim maxcol As New Nullable(Of Integer)
                    For col = ColumnCount - 1 To 0 Step -1
                        If Me(Me.Columns(col).Index, CurrentCell.RowIndex).ReadOnly = False _
                    AndAlso Me(Me.Columns(col).Index, CurrentCell.RowIndex).Visible = True Then
                            maxcol = col
                            Exit For
                        End If
                    Next

                    If maxcol.HasValue Then
                        If CurrentCell.ColumnIndex = maxcol Then
                            Return True
                        End If
                    End If
                End If
                ' Tests the column one ahead of col2. findcol is the column just before the next
                ' editable, visible cell, so CurrentCell stops there before the
                ' MyBase.ProcessTabKey call at the end runs. The last column has none ahead.
                Dim col2 As Integer
                '最終行以外最終桁以外の判定
                For col2 = CurrentCell.ColumnIndex To ColumnCount - 2
                    '変更
                    '8/8中央データグリ処理外を許可(Delete)
                    If Me(Columns(col2).Index + 1, CurrentCell.RowIndex).ReadOnly = False _
                    AndAlso Me(Me.Columns(col2).Index + 1, CurrentCell.RowIndex).Visible = True Then
                        ' Example: the current column is 1, column 2 is read-only and column 3 is
                        ' editable. The check for column 2 fails, the check for column 3 succeeds,
                        ' findcol becomes 2, and the base Tab moves from 2 to 3.
                        findcol = col2
                        Exit For
                    End If
                Next

                ' When findcol has no value, the cell is left alone and the base Tab simply
                ' advances one cell.
                Try
                    If findcol.HasValue Then
                        CurrentCell = _
                         Rows(CurrentCell.RowIndex).Cells(Convert.ToInt32(findcol))
                    End If
                Catch
                End Try

            End If

            '変更
            '8/8中央データグリ処理外を許可(Delete)
            '上方向の処理を検討
            If (keyData And Keys.KeyCode) = Keys.Up Then
                '中央データグリの上の処理
                Dim col As Integer
                ' The Up branch always returns True, so base Shift+Tab handling never runs for Up.
                Dim firstEditCol As New Nullable(Of Integer)

                '編集可能な列を見つける
                For col = 0 To ColumnCount - 1
                    If Me(Me.Columns(col).Index, CurrentCell.RowIndex).ReadOnly = False _
                    AndAlso Me(Me.Columns(col).Index, CurrentCell.RowIndex).Visible = True Then
                        firstEditCol = col
                        Exit For
                    End If
                Next
                '変更 8/9中央データグリ処理を許可Delete)
                If firstEditCol.HasValue Then

                    ' From the first editable column, Up moves to the rightmost editable, visible
                    ' cell of the previous row. From any other column it steps one cell left.
                    If Convert.ToInt32(firstEditCol) = CurrentCell.ColumnIndex Then
                        ' The first row has no previous row to go to.
                        If CurrentCell.RowIndex = 0 Then Return True

                        Dim col2 As Integer
                        For col2 = ColumnCount - 1 To 0 Step -1
                            If Me(Me.Columns(col2).Index, CurrentCell.RowIndex - 1).ReadOnly = False _
                            AndAlso Me(Me.Columns(col2).Index, CurrentCell.RowIndex - 1).Visible = True Then
                                findcol = col2
                                Exit For
                            End If
                        Next
                        Try
                            If findcol.HasValue Then
                                CurrentCell = _
                                 Rows(CurrentCell.RowIndex - 1).Cells(Convert.ToInt32(findcol))
                            End If
                        Catch
                        End Try


                    Else

                        ' A hidden column, or none, to the left leaves the cell where it is.
                        Try
                            ' The left neighbour is taken without checking ReadOnly. Example: from
                            ' column 3 the cell becomes column 2 even if that column is read-only.
                            CurrentCell = _
                             Rows(CurrentCell.RowIndex).Cells( _
                                  CurrentCell.ColumnIndex - 1)
                        Catch
                        End Try
                    End If
                End If
                ' If the row has no editable, visible column, nothing moves, yet True is still
                ' returned.
                Return True
            End If

        End If
        '元に戻し
        Return MyBase.ProcessTabKey(keyData)
    End Function
    Public Sub New()

        MyBase.New()
    End Sub

End Class

'ビジュアルスタイルが適用されているときに
'一部の行のヘッダーセルが描画されない問題の対策
Public Class myDataGridViewRowHeaderCell
    Inherits DataGridViewRowHeaderCell

    ''' <summary>
    ''' Paints the header normally but removes ContentBackground from the requested parts.
    ''' </summary>
    Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal cellState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, cellState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts And Not DataGridViewPaintParts.ContentBackground)
    End Sub
End Class
