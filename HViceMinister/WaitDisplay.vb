' Covers a form with an animated busy overlay. Start calls CreateWaitForm, which captures the form
' with PrintWindow and crops the capture to the client area. It then adds a hidden PictureBox on
' top and wires a 100 ms timer; Start then applies FormEnabled to the caption buttons and shows
' the box. Each timer tick invalidates the box, and its Paint handler, attached only when
' ShowMessageAndWaitObject is True, draws eight rotating circles and a text band. Properties must
' be set before Start, because CreateWaitForm reads them. Stop hides the box and re-enables the
' buttons, and Dispose releases the box, bitmap and timer.
Imports System.Runtime.InteropServices
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System
Imports System.Windows.Forms

''' <summary>
''' 起床中画面を表示するクラス
''' </summary>
Public Class WaitDisplay
    Implements IDisposable

    ''' <summary>
    ''' Animation phase from 0 to 7, advanced on each paint.
    ''' </summary>
    Dim animcount As Int32
    Dim screen As Bitmap
    Dim pctbox As PictureBox
    Dim _form As Form

    Dim timer As Timer

    ''' <summary>
    ''' 起床中画面で覆うフォームを渡す
    ''' </summary>
    Public Sub New(ByVal form As Form)
        _form = form
        timer = New Timer
    End Sub

    Private _ShowMessageAndWaitObject As Boolean
    ''' <summary>
    ''' Only when True is the Paint handler attached; otherwise the box shows just its background,
    ''' if it has one.
    ''' </summary>
    Public Property ShowMessageAndWaitObject() As Boolean
        Get
            Return _ShowMessageAndWaitObject
        End Get
        Set(ByVal Value As Boolean)
            _ShowMessageAndWaitObject = Value
        End Set
    End Property
    ''' <summary>
    ''' フォームを閉じられるようにするか
    ''' </summary>
    Private _FormEnabled As Boolean
    Public Property FormEnabled() As Boolean
        Get
            Return _FormEnabled
        End Get
        Set(ByVal Value As Boolean)
            _FormEnabled = Value
        End Set
    End Property
    Private _IsAllCovered As Boolean
    ''' <summary>
    ''' True makes the box fill the client area with the captured image as its background. False
    ''' centres a WaitBoxSize box with no image.
    ''' </summary>
    Public Property IsAllCovered() As Boolean
        Get
            Return _IsAllCovered
        End Get
        Set(ByVal Value As Boolean)
            _IsAllCovered = Value
        End Set
    End Property
    Private _WaitString As String
    Public Property WaitString() As String
        Get
            Return _WaitString
        End Get
        Set(ByVal Value As String)
            _WaitString = Value
        End Set
    End Property
    Private _BallSize As Single
    Public Property BallSize() As Single
        Get
            Return _BallSize
        End Get
        Set(ByVal Value As Single)
            _BallSize = Value
        End Set
    End Property
    Private _CircleSize As Single
    Public Property CircleSize() As Single
        Get
            Return _CircleSize
        End Get
        Set(ByVal Value As Single)
            _CircleSize = Value
        End Set
    End Property
    ''' <summary>
    ''' 表示範囲(※PictureBox)
    ''' </summary>
    Private _WaitBoxSize As Size
    Public Property WaitBoxSize() As Size
        Get
            Return _WaitBoxSize
        End Get
        Set(ByVal Value As Size)
            _WaitBoxSize = Value
        End Set
    End Property

    ''' <summary>
    ''' 起床中を表示する画面を作る（ビットマップをはっつけて、コントロールを追加）
    ''' </summary>
    Private Sub CreateWaitForm()

        ' A second Start replaces the box and the capture of the first.
        If pctbox IsNot Nothing Then pctbox.Dispose()
        If screen IsNot Nothing Then screen.Dispose()

        '画面をキャプチャする
        Dim toCaptureBitmap As New Bitmap(_form.Width, _form.Height)
        Dim g As Graphics = Graphics.FromImage(toCaptureBitmap)
        Dim hdc As IntPtr = g.GetHdc()
        PrintWindow(_form.Handle, hdc, &H0)
        g.ReleaseHdc(hdc)
        g.Dispose()

        'ウィンドウ全体とクライアント領域を取得する
        Dim winRect As Rectangle = _form.Bounds
        winRect.X = 0
        winRect.Y = 0
        ' Assumes equal frame widths on the left, right and bottom. Example: a 816x639 window with
        ' an 800x600 client area and a caption of 23 gives a source origin of x = 16/2 = 8 and y =
        ' (639-600-23)/2 + 23 = 31.
        Dim clientRect As Rectangle = _form.ClientRectangle
        'フレームとキャプションバーを計算し、クライアント領域原点をその分ずらす
        '※この方法には異論があるだろうが、現状ではこれに問題があると
        'は発見されていないこの方法を採用した
        Dim clientPointAsSysPoint As New Rectangle( _
            CInt((winRect.Width - clientRect.Width) / 2), _
            CInt((winRect.Height - clientRect.Height - SystemInformation.CaptionHeight) / 2 + _
            SystemInformation.CaptionHeight), _
            clientRect.Width, clientRect.Height)

        'クライアント領域画像を作る
        screen = New Bitmap(_form.ClientSize.Width, _
            _form.ClientSize.Height)
        g = Graphics.FromImage(screen)
        ' Copies the client part of the capture into screen at its origin.
        g.DrawImage(toCaptureBitmap, clientRect, clientPointAsSysPoint, _
            GraphicsUnit.Pixel)
        g.Dispose()
        toCaptureBitmap.Dispose()

        pctbox = New PictureBox

        If Me._ShowMessageAndWaitObject = True Then
            '描画するたびに呼ばれる
            AddHandler pctbox.Paint, AddressOf PictureBox_Paint
        End If

        If Me.IsAllCovered Then
            pctbox.Bounds = _form.ClientRectangle
            pctbox.BackgroundImage = screen
        Else
            pctbox.Size = Me._WaitBoxSize
            pctbox.Bounds = New Rectangle(_form.ClientSize.Width \ 2 - pctbox.Width \ 2, _
                _form.ClientSize.Height \ 2 - pctbox.Height \ 2, _
                pctbox.Width, pctbox.Height)
        End If

        ' Adding the box to the form and bringing it to the front puts it above the form's other
        ' controls.
        _form.Controls.Add(pctbox)
        pctbox.BringToFront()

        ''1秒間に10回PictureBoxコントロールを更新する
        RemoveHandler timer.Tick, AddressOf Timer_Tick
        ' Removing the handler before adding it keeps a single Tick handler across repeated
        ' Starts. The timer is stopped and the box hidden here, and Start shows them both again.
        AddHandler timer.Tick, AddressOf Timer_Tick
        timer.Interval = 100
        timer.Stop()
        pctbox.Visible = False
    End Sub

    Private Sub PictureBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        '次の位置に移動
        animcount += 1
        If animcount = 8 Then animcount = 0

        '滑らかにする
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias

        '背景を描く
        Dim backColor As New SolidBrush( _
            Color.FromArgb(128, Color.White))
        ' Half-transparent white over the box dims whatever lies underneath, such as the captured
        ' image.
        g.FillRectangle(backColor, pctbox.ClientRectangle)
        backColor.Dispose()

        '影を青に
        Dim myBrush As New System.Drawing.SolidBrush(Color.Blue)
        ' Offsets that centre a CircleSize square inside the box.
        Dim w As Single = (pctbox.Width - CircleSize) / 2.0F
        Dim h As Single = (pctbox.Height - CircleSize) / 2.0F

        Dim i As Integer
        For i = 1 To 8
            ' Radius grows with i: for i=1 it is about 0.31 times BallSize, and for i=8 about 1.11
            ' times BallSize.
            Dim radius As Single = BallSize * (i * (0.8F / 7.0F) + 0.2F)
            Dim myMatrix As New System.Drawing.Drawing2D.Matrix()
            ' Transforms apply in order: move out by CircleSize/3, rotate by 45 degrees times (i +
            ' animcount), then move to the box centre, since CircleSize/2 + w equals half the
            ' width. This places eight circles 45 degrees apart, and as animcount advances the
            ' sizes rotate around the ring.
            myMatrix.Translate(CircleSize / 3, 0, _
            MatrixOrder.Append)
            myMatrix.Rotate(45 * (i + animcount), _
            MatrixOrder.Append)
            myMatrix.Translate((CircleSize / 2) + w, _
                                (CircleSize / 2) + h, _
            MatrixOrder.Append)

            g.Transform = myMatrix
            myMatrix.Dispose()
            g.FillEllipse(myBrush, _
            (-radius), (-radius), _
            (radius * 2), (radius * 2))
        Next i
        ' Reset so the text band is drawn without the rotation.
        g.ResetTransform()
        myBrush.Dispose()

        'StringFormatオブジェクトの作成
        Dim drawFont As New Font("MS Pゴシック", 9, FontStyle.Bold)

        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center

        ' The band is grey, centred horizontally with its top 30 pixels below the box centre, and
        ' 30 pixels wider and 10 pixels taller than the measured text. The text is centred on x
        ' and starts 5 pixels into the band.
        Dim textSize = g.MeasureString(WaitString, drawFont, 1000, sf)
        Dim paddingText = 30.0F
        Dim bandHeight = 10.0F
        Dim bandY As Single = 30.0F

        g.FillRectangle(Brushes.Gray, (pctbox.Width \ 2 - (textSize.Width + paddingText) / 2), (pctbox.Height \ 2 + bandY), textSize.Width + paddingText, textSize.Height + bandHeight)
        g.DrawString(WaitString, drawFont, Brushes.White, pctbox.Width \ 2, pctbox.Height \ 2 + bandY + bandHeight / 2, sf)
        drawFont.Dispose()
        sf.Dispose()
    End Sub

    ''' <summary>
    ''' Covers the form given to New, which CreateWaitForm captures.
    ''' </summary>
    Public Function Start() As Boolean
        CreateWaitForm()

        ' False hides the caption buttons while the overlay is shown.
        _form.ControlBox = FormEnabled
        _form.MinimizeBox = FormEnabled

        pctbox.Visible = True
        timer.Start()
    End Function
    Public Function [Stop]() As Boolean
        ' Both buttons are set back to True, whatever they were before Start.
        _form.ControlBox = True
        _form.MinimizeBox = True

        ' Guards a Stop that comes before any Start.
        If pctbox IsNot Nothing Then
            pctbox.Visible = False
        End If
        timer.Stop()
    End Function

    ''' <summary>
    ''' Each tick forces a repaint, which advances the animation.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        'PictureBoxを再描画
        pctbox.Invalidate()
    End Sub

#Region "IDisposable Support"
    ' 重複する呼び出しを検出するには
    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' The picture box, its captured bitmap and the timer are released. disposedValue is set
        ' even when disposing is False.
        If Not Me.disposedValue Then
            If disposing Then
                If Me.pctbox IsNot Nothing Then
                    Me.pctbox.Dispose()
                    Me.pctbox = Nothing
                End If
                If Me.screen IsNot Nothing Then
                    Me.screen.Dispose()
                    Me.screen = Nothing
                End If
                If Me.timer IsNot Nothing Then
                    Me.timer.Dispose()
                    Me.timer = Nothing
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

#End Region

#Region "IDisposable Support"
    'このコードは、破棄可能パターンを正しく実装できるように Visual Basic によって追加されました。
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' From user32; the returned Boolean is not checked by the caller.
    ''' </summary>
    <DllImport("user32")> _
    Private Shared Function PrintWindow( _
            ByVal hwnd As IntPtr, _
            ByVal hdcBlt As IntPtr, _
            ByVal nFlags As UInt32) As Boolean
    End Function
End Class
