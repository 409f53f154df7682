' Supplies XML persistence for settings classes. Each derived type T is stored whole in its own
' file named after the type, inside the folder given by SettingsMain.Setting.SettingsFolder.
' LoadSettings and SaveSettings deserialize and serialize the full object. EditToXmlFile and
' ReadToXmlFile open the same file and change or read one element directly, leaving any instance
' already in memory unchanged, so a later SaveSettings of that instance overwrites such an edit.
Imports System
Imports System.IO
Imports System.Xml
Imports System.Xml.Serialization

Public MustInherit Class SettingsBase(Of T As {New, Class})

    ''' <summary>
    ''' A generic class has one copy of each shared field per type argument, so this lock only
    ''' orders loads of the same settings type.
    ''' </summary>
    Private Shared lockObj As New Object()


    ''' <summary>
    ''' ローカルPC設定値をXMLファイルから読込
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Shared Function LoadSettings() As T

        Try

            SyncLock lockObj

                ' A missing file raises FileNotFoundException, which the Catch below answers with
                ' a default instance. Other I/O and XML errors reach the caller.
                Using fileStream As FileStream = New FileStream(GetSettingFilePath(), FileMode.Open, FileAccess.Read)

                    fileStream.Position = 0
                    Dim serializer As XmlSerializer = New XmlSerializer(GetType(T))

                    Return CType(serializer.Deserialize(fileStream), T)

                End Using

            End SyncLock

        Catch ex As FileNotFoundException

            ''既定値を返す
            Return New T

        End Try

    End Function

    ''' <summary>
    ''' ローカルPC設定値をXMLファイルへ保存
    ''' </summary>
    ''' <remarks></remarks>
    Protected Shared Sub SaveSettings(ByVal Instance As T)

        Dim path As String = GetSettingFilePath()

        ' FileMode.Create truncates an existing file, so the whole object is rewritten each time.
        Using fileStream As FileStream = New FileStream(path, FileMode.Create)

            fileStream.Position = 0

            Dim serializer As XmlSerializer = New XmlSerializer(GetType(T))

            serializer.Serialize(fileStream, Instance)

            fileStream.Flush()
            fileStream.Close()

        End Using

    End Sub

    ''' <summary>
    ''' XmlFileの任意コードを修正
    ''' </summary>
    ''' <param name="targetElement"></param>
    ''' <param name="editString"></param>
    ''' <remarks></remarks>
    Public Shared Sub EditToXmlFile(ByVal targetElement As String, ByVal editString As String)

        Dim doc As New XmlDocument()
        doc.XmlResolver = Nothing
        Dim path As String = GetSettingFilePath()
        doc.Load(path)
        Dim docElm As XmlElement = doc.DocumentElement
        Dim valueNodes As XmlNodeList = docElm.GetElementsByTagName(targetElement)
        ' Changes the first element with that tag anywhere under the root. If no such element
        ' exists, Item(0) is Nothing and the assignment throws.
        valueNodes.Item(0).InnerText = editString
        doc.Save(path)

    End Sub

    ''' <summary>
    ''' Xmlファイル読み込み処理
    ''' </summary>
    ''' <param name="targetElement"></param>
    ''' <remarks></remarks>
    Public Shared Function ReadToXmlFile(ByVal targetElement As String) As Object

        Dim doc As New XmlDocument()
        doc.XmlResolver = Nothing
        Dim path As String = GetSettingFilePath()
        doc.Load(path)
        Dim docElm As XmlElement = doc.DocumentElement
        Dim valueNodes As XmlNodeList = docElm.GetElementsByTagName(targetElement)
        Return valueNodes.Item(0).InnerText()

    End Function

    ''' <summary>
    ''' XmlFileの任意コードを修正
    ''' </summary>
    ''' <param name="targetElement"></param>
    ''' <param name="editdate"></param>
    ''' <remarks></remarks>
    Public Shared Sub EditToXmlFile(ByVal targetElement As String, ByVal editdate As Date)

        Dim doc As New XmlDocument()
        doc.XmlResolver = Nothing
        Dim path As String = GetSettingFilePath()
        doc.Load(path)
        Dim docElm As XmlElement = doc.DocumentElement
        Dim valueNodes As XmlNodeList = docElm.GetElementsByTagName(targetElement)
        ' Date.ToString formats the date using the current culture.
        valueNodes.Item(0).InnerText = editdate.ToString()
        doc.Save(path)

    End Sub

    ''' <summary>
    ''' パスの名前を取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetSettingFilePath() As String

        ' For T = SettingsHbVer, this gives SettingsHbVer.xml in the settings folder.
        Return Path.Combine(SettingsMain.Setting.SettingsFolder, GetType(T).Name + ".xml")

    End Function

End Class
