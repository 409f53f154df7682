<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each Friend WithEvents field lets a method in this class handle the control's events through
    ''' a Handles clause; assigning a different control to the field moves those handlers to it, and
    ''' setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents chkListName3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkListName2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkListName1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkListKensaku As System.Windows.Forms.CheckBox
    Friend WithEvents chkListShiire As System.Windows.Forms.CheckBox
    Friend WithEvents chkListEditDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkListUseTanka As System.Windows.Forms.CheckBox
    Friend WithEvents chkListSyoCode As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TabPage shows only once it is in a TabControl's TabPages collection, and it becomes the
    ''' parent of the controls placed on it, so hiding or removing the page takes its checkboxes and
    ''' group boxes with it.
    ''' </summary>
    Friend WithEvents pageMasterList As System.Windows.Forms.TabPage
    ''' <summary>
    ''' A GroupBox is a parent container, so radio buttons placed in different group boxes are
    ''' exclusive only within their own box, while checkboxes inside stay independent of one
    ''' another.
    ''' </summary>
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These checkboxes each keep their own Checked value, so checking one never clears another,
    ''' unlike the radio buttons further down.
    ''' </summary>
    Friend WithEvents chkShowSyoName1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoUseTanka As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoUseCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoName5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoName4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoName3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoName2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoBun2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoBun1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoKensaku As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoCode As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoEditDate As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoZei As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoJisseki As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoGenka As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoBaika5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoBaika4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoBaika3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoBaika2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoBaika1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoTanka As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoIrisu As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowSyoTani As System.Windows.Forms.CheckBox
    Friend WithEvents chkListUseCode As System.Windows.Forms.CheckBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' cmbSearch is typed as ComboboxEx rather than as a System.Windows.Forms control, so the
    ''' events a Handles clause can name on it are the ones ComboboxEx exposes.
    ''' </summary>
    Friend WithEvents cmbSearch As ComboboxEx
    Friend WithEvents chkShowSyoHasu As System.Windows.Forms.CheckBox
    Friend WithEvents pageHosyu As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Button.Click fires on a mouse click and also on Enter or Space while the button has focus,
    ''' so a handler bound to any of these buttons runs for keyboard use as well.
    ''' </summary>
    Friend WithEvents btnDbEdit As System.Windows.Forms.Button
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents btnDelData As System.Windows.Forms.Button
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents btnLinkedTable As System.Windows.Forms.Button
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents btnHbOddsKill As System.Windows.Forms.Button
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents btnDbOptimize As System.Windows.Forms.Button
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents btnDbBackup As System.Windows.Forms.Button
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnConfigBackup As System.Windows.Forms.Button
    Friend WithEvents Label77 As System.Windows.Forms.Label
    ''' <summary>
    ''' rbtnConfig1 to rbtnConfig6 act as one exclusive choice only while all six share one parent
    ''' container. As with the other radio sets, each change of selection raises CheckedChanged
    ''' twice, once for the button turned off and once for the button turned on.
    ''' </summary>
    Friend WithEvents rbtnConfig1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnConfig2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnConfig4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnConfig3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnConfig6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbtnConfig5 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A disabled button raises no Click, so turning Enabled off is enough to keep its handler from
    ''' running.
    ''' </summary>
    Friend WithEvents btnDelConfig As System.Windows.Forms.Button

    ''' <summary>
    ''' These flags are per-instance, not Shared, and start as False whenever a form instance is
    ''' created. Two settings forms open at the same time do not share them.
    ''' </summary>
    Private _IsCancelled As Boolean
    Private IsMasterCodeEdit As Boolean
    ''' <summary>
    ''' If SendFileInfo is a class, SendFile holds Nothing until it is assigned and any member
    ''' access before then throws NullReferenceException; if it is a structure, SendFile starts with
    ''' every member at its default value.
    ''' </summary>
    Private SendFile As SendFileInfo

End Class
