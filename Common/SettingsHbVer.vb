''' <summary>
''' Persists a single integer HbVersion, 0 until set, through SettingsBase, using the same Setting,
''' Load and Save shared-instance pattern as the other settings classes.
''' </summary>
<Serializable()> _
Public Class SettingsHbVer
    Inherits SettingsBase(Of SettingsHbVer)

    'Hbバージョン
    Public HbVersion As Integer = 0

    <NonSerialized()> _
    Private Shared instance As SettingsHbVer = Nothing

    Public Overloads Shared Function Setting() As SettingsHbVer

        If instance Is Nothing Then

            instance = New SettingsHbVer

        End If

        Return instance

    End Function

    Public Shared Sub Load()

        instance = LoadSettings()

    End Sub

    Public Shared Sub Save()

        SaveSettings(instance)

    End Sub

End Class
