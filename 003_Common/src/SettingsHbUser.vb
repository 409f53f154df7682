<Serializable()> _
Public Class SettingsHbUser
    Inherits SettingsBase(Of SettingsHbUser)

    '***ハンディーログインユーザー設定項目（暗号化したユーザーパスワードで保持）
    Public HbLoginUser As String = ""               'ログインユーザー
    Public HbLoginPassword As String = ""           '暗号化したユーザーパスワード
    <NonSerialized()> _
    Public HbLoginDecryptPassword As String = ""

    <NonSerialized()> _
    Private Shared instance As SettingsHbUser = Nothing

    ''' <summary>
    ''' Returns empty login fields until Load runs.
    ''' </summary>
    Public Overloads Shared Function Setting() As SettingsHbUser

        If instance Is Nothing Then

            instance = New SettingsHbUser

        End If

        Return instance

    End Function

    ''' <summary>
    ''' Replaces the cached instance; a missing file yields empty user and password fields.
    ''' </summary>
    Public Shared Sub Load()

        instance = LoadSettings()

    End Sub

    ''' <summary>
    ''' Overwrites SettingsHbUser.xml with the current instance.
    ''' </summary>
    Public Shared Sub Save()

        SaveSettings(instance)

    End Sub


End Class
