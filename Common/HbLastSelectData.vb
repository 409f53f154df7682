''' <summary>
''' Persists a single data path between runs. Setting hands out one shared instance and creates a
''' default if none exists; Load replaces that instance with the copy read from this type's XML file
''' through SettingsBase; Save writes the current instance back.
''' </summary>
<Serializable()> _
Public Class HbLastSelectData
    Inherits SettingsBase(Of HbLastSelectData)

    '***ユーザーデータファイル名*****************************************************
    Public DataPath As String = ""                      '  ユーザーデータファイル名

    <NonSerialized()> _
    Private Shared instance As HbLastSelectData = Nothing

    ''' <summary>
    ''' Settingデータ取得処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function Setting() As HbLastSelectData

        If instance Is Nothing Then

            instance = New HbLastSelectData

        End If

        Return instance

    End Function

    ''' <summary>
    ''' Load処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub Load()

        instance = LoadSettings()

    End Sub

    ''' <summary>
    ''' Save処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Sub Save()

        SaveSettings(instance)

    End Sub


End Class
