''' <summary>
''' キャンセル時の例外
''' </summary>
''' <remarks></remarks>
Public Class CancelException
    Inherits System.Exception

    ''' <summary>
    ''' Only a message constructor exists, so no inner exception can be attached. Keeping a separate
    ''' type for each case lets callers catch cancel, no-data, master and handheld-data errors
    ''' apart.
    ''' </summary>
    Public Sub New(ByVal msg As String)
        MyBase.New(msg)
    End Sub

End Class

''' <summary>
''' データなし時の例外
''' </summary>
''' <remarks></remarks>
Public Class NothingDataException
    Inherits System.Exception

    Public Sub New(ByVal msg As String)
        MyBase.New(msg)
    End Sub

End Class

''' <summary>
''' マスタ関連の例外
''' </summary>
''' <remarks></remarks>
Public Class MasterException
    Inherits System.Exception

    Public Sub New(ByVal msg As String)
        MyBase.New(msg)
    End Sub

End Class

''' <summary>
''' ハンディーデータ関連の例外
''' </summary>
''' <remarks></remarks>
Public Class HandyDataException
    Inherits System.Exception

    Public Sub New(ByVal msg As String)
        MyBase.New(msg)
    End Sub

End Class
