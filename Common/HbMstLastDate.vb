''' <summary>
''' Records a last-update date for each master kind, one Date field per master, and persists them as
''' XML through SettingsBase. Setting returns the cached copy or creates one, Load replaces that
''' copy from the file, and Save writes it.
''' </summary>
<Serializable()> _
Public Class HbMstLastDate
    Inherits SettingsBase(Of HbMstLastDate)

    ''' <summary>
    ''' Any field never assigned holds Date's default of midnight, January 1 of year 1. This
    ''' includes every field of the fresh instance returned when the file is missing.
    ''' </summary>
    Public SyoMstLastDate As Date                      '　商品マスタ最終更新日付
    Public SyoBun1LastDate As Date                      '　商品１マスタ最終更新日付
    Public SyoBun2LastDate As Date                     '　商品２マスタ最終更新日付
    Public SyoBun3LastDate As Date                     '　商品３マスタ最終更新日付
    Public SyoBun4LastDate As Date                      '　商品４マスタ最終更新日付
    Public SyoBun5LastDate As Date                      '　商品５マスタ最終更新日付
    Public ShiMstLastDate As Date                     '　仕入マスタ最終更新日付
    ''' <summary>
    ''' The shiire category fields are spelled MstLasDate. XmlSerializer uses field names as element
    ''' names, so renaming these fields changes the file layout, and existing files would no longer
    ''' fill them.
    ''' </summary>
    Public ShiBun1MstLasDate As Date                      '　仕入１マスタ最終更新日付
    Public ShiBun2MstLasDate As Date                     '　仕入２マスタ最終更新日付
    Public ShiBun3MstLasDate As Date                      '　仕入３マスタ最終更新日付
    Public ShiBun4MstLasDate As Date                     '　仕入４マスタ最終更新日付
    Public ShiBun5MstLasDate As Date                    '　仕入５マスタ最終更新日付
    Public TokMstLastDate As Date                     '　得意先マスタ最終更新日付
    Public TokBun1MstLastDate As Date                    '　得意先１マスタ最終更新日付
    Public TokBun2MstLastDate As Date                    '　得意先２マスタ最終更新日付
    Public TokBun3MstLastDate As Date                    '　得意先３マスタ最終更新日付
    Public TokBun4MstLastDate As Date                   '　得意先４マスタ最終更新日付
    Public TokBun5MstLastDate As Date                    '　得意先５マスタ最終更新日付
    Public TanMstLastDate As Date                      '　担当者マスタ最終日付
    Public TanBun1LastDate As Date                   '　担当分類マスタ最終更新日付
    Public Bumon1MstLastDate As Date                    '　部門１マスタ最終日付
    Public Bumon2MstLastDate As Date                    '　部門２マスタ最終日付
    Public Bumon3MstLastDate As Date                    '　部門３マスタ最終日付
    Public Bumon4MstLastDate As Date                    '　部門４マスタ最終日付
    Public Bumon5MstLastDate As Date                    '　部門５マスタ最終日付
    Public TankRirekiMstLastDate As Date          '　単価履歴マスタ最終日付
    Public NouMstLastDate As Date                        '　納入マスタ最終日付
    Public ZaikoMstLastDate As Date                  '　現在庫マスタ最終更新日付
    Public SoukoMstLastDate As Date                     '　倉庫マスタ最終日付

    <NonSerialized()> _
    Private Shared instance As HbMstLastDate = Nothing

    Public Overloads Shared Function Setting() As HbMstLastDate

        If instance Is Nothing Then

            instance = New HbMstLastDate

        End If

        Return instance

    End Function

    Public Shared Sub Load()

        instance = LoadSettings()

    End Sub

    Public Shared Sub Save()

        ' Setting or Load must have run first so that instance refers to an object.
        SaveSettings(instance)

    End Sub
End Class
