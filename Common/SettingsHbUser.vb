' Keeps the handy login user and password, with the password stored only in encrypted form. Load
' decrypts it into HbLoginDecryptPassword, which XmlIgnore keeps out of the file, and callers must
' put EncryptPassword output into HbLoginPassword before Save. Both directions build AES from
' CommonValue.PasswordKey, so encrypted text can only be read back with the same key.
Imports System.Security.Cryptography
Imports System.Text

<Serializable()> _
Public Class SettingsHbUser
    Inherits SettingsBase(Of SettingsHbUser)

    '***ハンディーログインユーザー設定項目（暗号化したユーザーパスワードで保持）
    Public HbLoginUser As String = ""               'ログインユーザー
    Public HbLoginPassword As String = ""           '暗号化したユーザーパスワード
    ' 復号したパスワードはファイルに書かない（XmlSerializer は NonSerialized を見ないので XmlIgnore）
    <NonSerialized(), Xml.Serialization.XmlIgnore()> _
    Public HbLoginDecryptPassword As String = ""

    <NonSerialized()> _
    Private Shared instance As SettingsHbUser = Nothing

    Public Overloads Shared Function Setting() As SettingsHbUser

        If instance Is Nothing Then

            instance = New SettingsHbUser

        End If

        Return instance

    End Function

    Public Shared Sub Load()

        instance = LoadSettings()
        ' If the stored text is not valid Base64, DecryptPassword throws here, after instance has
        ' already been replaced.
        instance.HbLoginDecryptPassword = DecryptPassword(instance.HbLoginPassword)

    End Sub

    Public Shared Sub Save()

        SaveSettings(instance)

    End Sub

    ''' <summary>
    ''' パスワードを CommonValue.PasswordKey で暗号化し、Base64 文字列にする（空はそのまま）
    ''' </summary>
    Public Shared Function EncryptPassword(ByVal plainText As String) As String
        ' Empty input returns empty output, so an unset password stays empty through a save and
        ' load.
        If String.IsNullOrEmpty(plainText) Then Return ""
        Using aes As Aes = CreateAes(), enc As ICryptoTransform = aes.CreateEncryptor()
            Dim data As Byte() = Encoding.UTF8.GetBytes(plainText)
            Return Convert.ToBase64String(enc.TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    ''' <summary>
    ''' EncryptPassword で暗号化したパスワードを元に戻す（空はそのまま）
    ''' </summary>
    Public Shared Function DecryptPassword(ByVal cipherText As String) As String
        If String.IsNullOrEmpty(cipherText) Then Return ""
        Using aes As Aes = CreateAes(), dec As ICryptoTransform = aes.CreateDecryptor()
            Dim data As Byte() = Convert.FromBase64String(cipherText)
            Return Encoding.UTF8.GetString(dec.TransformFinalBlock(data, 0, data.Length))
        End Using
    End Function

    Private Shared Function CreateAes() As Aes
        Dim aes As Aes = Aes.Create()
        ' PBKDF2 with this salt and iteration count yields the same bytes for the same key on each
        ' call. The first 32 bytes become the key and the next 16 the IV, so encrypt and decrypt
        ' stay in step only while this order holds.
        Using key As New Rfc2898DeriveBytes(CommonValue.PasswordKey, Encoding.UTF8.GetBytes("SettingsHbUser"), 1000)
            aes.Key = key.GetBytes(32)
            aes.IV = key.GetBytes(16)
        End Using
        Return aes
    End Function

End Class
