''' <summary>
''' コンボボックスの項目：値(Id)・表示文字列・コンボ内の位置(Index)を持つ
''' </summary>
Public Class MyComboBoxItem

    ''' <summary>
    ''' Set only by the constructor and never changed afterwards.
    ''' </summary>
    Private ReadOnly _Id As Object
    Private ReadOnly _Text As String
    Private ReadOnly _Index As Integer

    ''' <summary>
    ''' Index is stored as given; nothing checks it against the item's real position in the combo.
    ''' </summary>
    Public Sub New(ByVal id As Object, ByVal text As String, ByVal index As Integer)
        _Id = id
        _Text = text
        _Index = index
    End Sub

    ''' <summary>値（数値または文字列）</summary>
    Public ReadOnly Property Id As Object
        Get
            Return _Id
        End Get
    End Property

    ''' <summary>コンボ内の位置</summary>
    Public ReadOnly Property Index As Integer
        Get
            Return _Index
        End Get
    End Property

    ''' <summary>
    ''' A ComboBox shows each item's ToString, so only the text appears; Id and Index stay hidden.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return _Text
    End Function

End Class
