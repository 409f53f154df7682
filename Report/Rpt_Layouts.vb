Imports DataDynamics.ActiveReports

' RptPrint の 13 レイアウト。どれもタイトル (クラス名) と渡されたデータの行を印刷する。
Public Class Rpt_Uriage
    Inherits ActiveReport
End Class

''' <summary>
''' Like every layout class here, it declares no members, so all its behavior comes from
''' ActiveReport; RptPrint creates it for PrintInfo.HtShiire.
''' </summary>
Public Class Rpt_Shiire
    Inherits ActiveReport
End Class

Public Class Rpt_Furikae
    Inherits ActiveReport
End Class

Public Class Rpt_Tana
    Inherits ActiveReport
End Class

Public Class Rpt_Itaku
    Inherits ActiveReport
End Class

Public Class Rpt_Barcode
    Inherits ActiveReport
End Class

Public Class Rpt_LabelBarcode3
    Inherits ActiveReport
End Class

Public Class Rpt_LabelBarcode5
    Inherits ActiveReport
End Class

Public Class Rpt_BarCodeA4
    Inherits ActiveReport
End Class

Public Class Rpt_ItakuNouhin
    Inherits ActiveReport
End Class

''' <summary>
''' Chosen for PrintInfo.Barcode2, while Barcode1 maps to Rpt_Barcode, so class names do not pair
''' with enum names one to one.
''' </summary>
Public Class Rpt_LabelBarcode
    Inherits ActiveReport
End Class

Public Class Rpt_ItakuNouhinList
    Inherits ActiveReport
End Class

Public Class Rpt_ItakuMeiList
    Inherits ActiveReport
End Class
