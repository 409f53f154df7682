''' <summary>
''' Splash form that shows with a drop shadow without taking focus, displays the application version
''' when it loads, and lets callers push status text through ProgressMsg.
''' </summary>
Public NotInheritable Class frmSplashScreen

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Const CS_DROPSHADOW As Integer = &H20000
            Dim MyCP As Windows.Forms.CreateParams = MyBase.CreateParams
            ' OR keeps the existing class styles while adding the shadow bit.
            MyCP.ClassStyle = MyCP.ClassStyle Or CS_DROPSHADOW
            Return MyCP
        End Get
    End Property

    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            ' Showing without activation leaves keyboard focus on the current window.
            Return True
        End Get
    End Property

    Public WriteOnly Property ProgressMsg() As String
        Set(ByVal value As String)
            lblStatus.Text = value
        End Set
    End Property

    Private Sub SplashScreen_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub
End Class
