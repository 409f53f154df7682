''' <summary>
''' 進行状況ウィンドウ：Regi・HbOdds の処理中に状況・進捗・キャンセルボタンを表示する
''' </summary>
Public Class frmProgress

    ''' <summary>
    ''' Kept apart from the bar so Value returns what the caller set, even past Maximum.
    ''' </summary>
    Private _Value As Integer
    ''' <summary>
    ''' Set only by the cancel button and never cleared, so one instance stays canceled.
    ''' </summary>
    Private _Canceled As Boolean

    ''' <summary>
    ''' owner がMDI親ならその子ウィンドウとして、それ以外なら owner の所有ウィンドウとして表示する
    ''' </summary>
    Public Sub New(ByVal owner As Form)
        InitializeComponent()
        ' Without an owner the window is shown on its own.
        If owner Is Nothing Then
        ElseIf owner.IsMdiContainer Then
            Me.MdiParent = owner
        Else
            Me.Owner = owner
        End If
    End Sub

    Public Property StatusText() As String
        Get
            Return lblStatus.Text
        End Get
        Set(ByVal value As String)
            lblStatus.Text = value
            ' Refresh repaints at once, so the text appears even while the UI thread is busy in
            ' the caller's loop.
            lblStatus.Refresh()
        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return pbProgress.Maximum
        End Get
        Set(ByVal value As Integer)
            pbProgress.Maximum = value
            ' Re-clamps from the stored value: with Value 150, Maximum 100 shows a full bar;
            ' raising Maximum to 200 then shows 150.
            pbProgress.Value = Math.Min(_Value, value)
        End Set
    End Property

    ''' <summary>
    ''' 値は Maximum を超えてもよい（バーは Maximum で止まる）
    ''' </summary>
    Public Property Value() As Integer
        Get
            Return _Value
        End Get
        Set(ByVal value As Integer)
            _Value = value
            ' ProgressBar.Value throws outside Minimum to Maximum, so only the bar is clamped.
            pbProgress.Value = Math.Max(pbProgress.Minimum, Math.Min(value, pbProgress.Maximum))
        End Set
    End Property

    Public Property ShowCancelButton() As Boolean
        Get
            Return btnCancel.Visible
        End Get
        Set(ByVal value As Boolean)
            btnCancel.Visible = value
        End Set
    End Property

    Public ReadOnly Property Canceled() As Boolean
        Get
            Return _Canceled
        End Get
    End Property

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Only raises the flag; the running work must poll Canceled. Disabling the button makes
        ' repeat clicks do nothing.
        _Canceled = True
        btnCancel.Enabled = False
        lblStatus.Text = "キャンセルしています...."
    End Sub

End Class
