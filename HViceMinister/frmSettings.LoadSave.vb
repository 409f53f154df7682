Option Strict On
Imports Common
Imports HViceMinister.MenuUtil
Imports CommLib
Imports System.Text
Imports System.IO
Imports System.Xml.Serialization


Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "設定値ロード関数"

    ''' <summary>
    ''' 設定値をコントロールにロードする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadSettings()

        ' The controls are filled tab by tab from SettingsMain.Setting, and SaveSettings writes
        ' the same controls back into the same fields. If AssociateChageEvents has already
        ' attached its handlers, each assignment below raises Value_Changed and enables Apply.
        Try

            ' This is the shared settings instance, not a copy. Saved integers go straight into
            ' SelectedIndex, so a value outside a combo's item range throws
            ' ArgumentOutOfRangeException, which is rethrown below.
            Dim settings As SettingsMain = SettingsMain.Setting

            ' バーコード入力種類
            cmbBarCode.SelectedIndex = settings.BarcodeType

            ' ラベル印刷品名オートサイジング
            cmbLabelMeisyo.SelectedIndex = settings.LabelAutoSizing

            ' 名称検索
            cmbSearch.SelectedIndex = settings.SearchTitle

            '-- コード桁数タブ --''

            ' 商品コード桁数
            NumSyohinKeta.Value = settings.Digit.Syohin
            ' 得意先コード桁数
            NumTokuiKeta.Value = settings.Digit.Tokui
            ' 仕入先コード桁数
            NumShiireKeta.Value = settings.Digit.Shiire
            ' 担当者コード桁数
            NumTantoKeta.Value = settings.Digit.Tanto
            ' 倉庫コード桁数
            NumSoukoKeta.Value = settings.Digit.Souko
            ' 商品コード変換
            cmbSyohinKeta.SelectedIndex = settings.DigitMethod.Syohin
            ' 得意先コード変換
            cmbTokuiKeta.SelectedIndex = settings.DigitMethod.Tokui
            ' 仕入先コード変換
            cmbShiireKeta.SelectedIndex = settings.DigitMethod.Shiire
            ' 担当者コード変換
            cmbTantoKeta.SelectedIndex = settings.DigitMethod.Tanto
            ' 倉庫コード変換
            cmbSoukoKeta.SelectedIndex = settings.DigitMethod.Souko

            ' コード種別
            If HbInfo.SyohinCodeType = HbInfo.CodeType.None Then
                ' These lines come after the loads above and override them: with no code type, the
                ' saved digit count and conversion are hidden as 0 and no selection, and the
                ' controls are locked.
                NumSyohinKeta.Value = 0
                ' NumericUpDown throws ArgumentOutOfRangeException when Value is set outside
                ' Minimum..Maximum, so the zero written just above needs a Minimum of 0 or less.
                NumSyohinKeta.Enabled = False
                ' Index -1 clears the selection. SaveSettings skips this code's digit and
                ' conversion when the code type is None, so the hidden 0 and -1 never overwrite
                ' the stored values.
                cmbSyohinKeta.SelectedIndex = -1
                cmbSyohinKeta.Enabled = False
            End If
            ' Each code type is checked on its own, so any mix of the three can be locked. Tanto
            ' and Souko have no such check and are always shown and editable.
            If HbInfo.ShiireCodeType = HbInfo.CodeType.None Then
                ' The same override as for Syohin, applied to the supplier count and conversion.
                NumShiireKeta.Value = 0
                NumShiireKeta.Enabled = False
                cmbShiireKeta.SelectedIndex = -1
                cmbShiireKeta.Enabled = False
            End If
            ' The same override as for Syohin, applied to the customer count and conversion.
            If HbInfo.TokuiCodeType = HbInfo.CodeType.None Then
                NumTokuiKeta.Value = 0
                NumTokuiKeta.Enabled = False
                cmbTokuiKeta.SelectedIndex = -1
                cmbTokuiKeta.Enabled = False
            End If

            ' 商品マスタ取得
            chkSyohin.Checked = settings.CanGetSyoMst
            ' 商品分類１マスタ取得
            chkSyoBun1.Checked = settings.CanGetSyoBun1Mst
            ' 商品分類２マスタ取得
            chkSyoBun2.Checked = settings.CanGetSyoBun2Mst
            ' 商品分類３マスタ取得
            chkSyoBun3.Checked = settings.CanGetSyoBun3Mst
            ' 商品分類４マスタ取得
            chkSyoBun4.Checked = settings.CanGetSyoBun4Mst
            ' 商品分類５マスタ取得
            chkSyoBun5.Checked = settings.CanGetSyoBun5Mst
            ' 得意先マスタ取得
            chkTokui.Checked = settings.CanGetTokuiMst
            ' 得意先分類１マスタ取得
            chkTokuiBun1.Checked = settings.CanGetTokuiBun1Mst
            ' 得意先分類２マスタ取得
            chkTokuiBun2.Checked = settings.CanGetTokuiBun2Mst
            ' 得意先分類３マスタ取得
            chkTokuiBun3.Checked = settings.CanGetTokuiBun3Mst
            ' 得意先分類４マスタ取得
            chkTokuiBun4.Checked = settings.CanGetTokuiBun4Mst
            ' 得意先分類５マスタ取得
            chkTokuiBun5.Checked = settings.CanGetTokuiBun5Mst
            ' 仕入先マスタ取得
            chkShiire.Checked = settings.CanGetShiireMst
            ' 仕入先分類１マスタ取得
            chkShiireBun1.Checked = settings.CanGetShiireBun1Mst
            ' 仕入先分類２マスタ取得
            chkShiireBun2.Checked = settings.CanGetShiireBun2Mst
            ' 仕入先分類３マスタ取得
            chkShiireBun3.Checked = settings.CanGetShiireBun3Mst
            ' 仕入先分類４マスタ取得
            chkShiireBun4.Checked = settings.CanGetShiireBun4Mst
            ' 仕入先分類５マスタ取得
            chkShiireBun5.Checked = settings.CanGetShiireBun5Mst
            ' 部門１マスタ取得
            chkBumon1.Checked = settings.CanGetBumon1Mst
            ' 部門２マスタ取得
            chkBumon2.Checked = settings.CanGetBumon2Mst
            ' 部門３マスタ取得
            chkBumon3.Checked = settings.CanGetBumon3Mst
            ' 部門４マスタ取得
            chkBumon4.Checked = settings.CanGetBumon4Mst
            ' 部門５マスタ取得
            chkBumon5.Checked = settings.CanGetBumon5Mst
            ' 倉庫マスタ取得
            chkSouko.Checked = settings.CanGetSoukoMst
            ' 担当者マスタ取得
            chkTanto.Checked = settings.CanGetTantoMst
            ' 担当者分類１マスタ取得
            chkTantoBun1.Checked = settings.CanGetTantoBun1Mst
            ' 単価履歴マスタ取得
            chkTankaRireki.Checked = settings.CanGetTankaRirekiMst
            ' 現在庫マスタ取得
            chkGenZaiko.Checked = settings.CanGetZaikoMst
            ' 納入先マスタ取得
            chkNounyu.Checked = settings.CanGetNounyusakiMst

            '-- 名称マスタ取得タブ --''

            'コードNUM取得
            chkGetNumeric.Checked = settings.CodeGetNumeric

            ' 登録商品
            chkShowSyoUseCode.Checked = settings.ShowMstSyoUseCode
            ' Each ShowMst flag maps one to one onto a checkbox, and SaveSettings writes the same
            ' pairs back.
            chkShowSyoCode.Checked = settings.ShowMstSyoCode
            chkShowSyoKensaku.Checked = settings.ShowMstSyoKensakuCode
            chkShowSyoBun1.Checked = settings.ShowMstSyoBun1
            chkShowSyoBun2.Checked = settings.ShowMstSyoBun2
            chkShowSyoName1.Checked = settings.ShowMstSyoName1
            chkShowSyoName2.Checked = settings.ShowMstSyoName2
            chkShowSyoName3.Checked = settings.ShowMstSyoName3
            chkShowSyoName4.Checked = settings.ShowMstSyoName4
            chkShowSyoName5.Checked = settings.ShowMstSyoName5
            chkShowSyoUseTanka.Checked = settings.ShowMstSyoUseTanka
            chkShowSyoTanka.Checked = settings.ShowMstSyoTanka
            chkShowSyoBaika1.Checked = settings.ShowMstSyoBaika1
            chkShowSyoBaika2.Checked = settings.ShowMstSyoBaika2
            chkShowSyoBaika3.Checked = settings.ShowMstSyoBaika3
            chkShowSyoBaika4.Checked = settings.ShowMstSyoBaika4
            chkShowSyoBaika5.Checked = settings.ShowMstSyoBaika5
            chkShowSyoGenka.Checked = settings.ShowMstSyoGenka
            chkShowSyoJisseki.Checked = settings.ShowMstSyoJisseki
            chkShowSyoZei.Checked = settings.ShowMstSyoZei
            chkShowSyoTani.Checked = settings.ShowMstSyoTani
            chkShowSyoIrisu.Checked = settings.ShowMstSyoIrisu
            chkShowSyoHasu.Checked = settings.ShowMstSyoHasu
            chkShowSyoEditDate.Checked = settings.ShowMstSyoEditDate

            ' 商品マスタ対象選択
            chkGetSyoMst.Checked = settings.GetSyoMstCheck
            ' The panel follows the checkbox. The restriction fields are only filled when it is
            ' checked; otherwise the radio buttons keep their designer state.
            pnlSyoLimited.Enabled = settings.GetSyoMstCheck
            ' The restriction radio buttons, combos and text boxes are filled only when the
            ' product restriction is on.
            If settings.GetSyoMstCheck Then
                ' GetSyoLimitType1 picks the restriction kind: 0 for item, 1 for code, 2 for
                ' regex. Any other value checks no radio button and loads no restriction fields.
                Select Case settings.GetSyoLimitType1
                    Case 0
                        ' 項目
                        rbtnSyoKoumoku.Checked = True
                        ' The item restriction uses three combo indexes (field, and two
                        ' conditions) plus the compared value, and each index must lie within its
                        ' combo's item range.
                        cmbSyoKoumoku.SelectedIndex = settings.GetSyoLimitIndex
                        cmbGetSyoMst1.SelectedIndex = settings.GetSyoLimitType2
                        cmbGetSyoMst2.SelectedIndex = settings.GetSyoLimitType3
                        txtChkSyohin.Text = settings.GetSyoLimitValue
                    Case 1
                        ' 商品コード
                        rbtnSyoCode.Checked = True
                        ' The code restriction keeps only a text value, so none of the item or
                        ' regex controls are touched in this case.
                        txtLimitedSyoCode.Text = settings.GetSyoCodeValue
                    Case 2
                        ' 正規表現
                        rbtnSyoRegex.Checked = True
                        ' The regex restriction keeps a field index, the pattern text and a
                        ' further combo index, all loaded into the regex group's own controls.
                        cmbRegexSyo.SelectedIndex = settings.GetSyoRegexLimitIndex
                        txtLimitedSyoRegex.Text = settings.GetSyoRegexLimitValue
                        cmbRegexSyoMst.SelectedIndex = settings.GetSyoRegexLimitType1
                End Select
            End If

            ' 得意先マスタ対象選択
            chkGetTokuiMst.Checked = settings.GetTokuiMstCheck
            ' This follows the product block above exactly, with the customer controls and the
            ' GetTokui fields.
            pnlTokuiLimited.Enabled = settings.GetTokuiMstCheck
            If settings.GetTokuiMstCheck Then
                ' The same 0/1/2 mapping as GetSyoLimitType1; any other value leaves every
                ' customer radio button as it was.
                Select Case settings.GetTokuiLimitType1
                    Case 0
                        ' 項目
                        rbtnTokuiKoumoku.Checked = True
                        ' These controls mirror the product item restriction, with customer-side
                        ' fields and combos.
                        cmbTokuiKoumoku.SelectedIndex = settings.GetTokuiLimitIndex
                        cmbGetTokuiMst1.SelectedIndex = settings.GetTokuiLimitType2
                        cmbGetTokuiMst2.SelectedIndex = settings.GetTokuiLimitType3
                        txtChkTokui.Text = settings.GetTokuiLimitValue
                    Case 1
                        ' 得意先コード
                        rbtnTokuiCode.Checked = True
                        ' This is the customer code restriction, holding only a text value.
                        txtLimitedTokuiCode.Text = settings.GetTokuiCodeValue
                    Case 2
                        ' 正規表現
                        rbtnTokuiRegex.Checked = True
                        ' This is the customer regex restriction: field index, pattern text and a
                        ' further combo index.
                        cmbRegexTokui.SelectedIndex = settings.GetTokuiRegexLimitIndex
                        txtLimitedTokuiRegex.Text = settings.GetTokuiRegexLimitValue
                        cmbRegexTokuiMst.SelectedIndex = settings.GetTokuiRegexLimitType1
                End Select
            End If

            '-- 登録タブ --''

            ' アプリタイプ
            cmbAppType.SelectedIndex = settings.AppType
            ' 売上日付
            cmbRegiSysDate.SelectedIndex = settings.RegiSysDate
            ' 売上時刻
            cmbRegiActualDate.SelectedIndex = settings.RegiActualDate
            ' フリガナ登録
            cmbRegiKana.SelectedIndex = settings.RegiKana
            ' 単価を使用
            cmbUseTank.SelectedIndex = settings.UseTanka
            ' 単価0の時
            cmbUseTankZero.SelectedIndex = settings.ZeroTanka
            ' 商品コードが数値の時
            cmbSyoCodeRep.SelectedIndex = settings.ReplaceSyoCode
            ' 仕入先コードが数値の時
            cmbShiireCodeRep.SelectedIndex = settings.ReplaceShiireCode
            ' 得意先コードが数値の時
            cmbTokuiCodeRep.SelectedIndex = settings.ReplaceTokuiCode

            ' Items are matched by Id, not by position, and the matching item's own Index is
            ' selected. If no Id matches, the selection stays unchanged; an Id that cannot convert
            ' to Int32 throws.
            For Each item As MyComboBoxItem In cmbSoukoCodeAdd.Items
                ' Convert.ToInt32 accepts the Id whatever its stored type converts from. For
                ' example, a saved SoukoDataAdd of 3 selects the item whose Id converts to 3,
                ' wherever that item sits in the list.
                If Convert.ToInt32(item.Id) = SettingsMain.Setting.SoukoDataAdd Then
                    ' SelectedIndex takes the item's own Index property, so that value has to
                    ' equal the item's position in Items for the matched row to be the one shown.
                    cmbSoukoCodeAdd.SelectedIndex = item.Index
                    ' Exit For stops at the first match, so with duplicate Ids the earliest item
                    ' in the list wins.
                    Exit For
                End If
            Next
            '倉庫コード取得
            For Each item As MyComboBoxItem In cmbGetZaikoSouko.Items
                ' The same Id matching as for cmbSoukoCodeAdd, applied to the stock warehouse
                ' setting ZaikoSouko.
                If Convert.ToInt32(item.Id) = SettingsMain.Setting.ZaikoSouko Then
                    cmbGetZaikoSouko.SelectedIndex = item.Index
                    Exit For
                End If
            Next
            ' 数量を送信
            cmbSendSuryo.SelectedIndex = settings.SendSuryo
            ' 送信時値引マスタ
            txtRegiUriTokui.Text = If(SettingsMain.Setting.SendRegiTokui = Nothing, "", SettingsMain.Setting.SendRegiTokui)
            ' 部門コードデータ追加
            If cmbBumonCodeAdd.Items.Count > 0 Then
                ' Setting an index on a combo with no items would throw, so it is only set when
                ' the list is filled.
                cmbBumonCodeAdd.SelectedIndex = settings.BumonDataAdd
            End If

            ' With index 0 the box is disabled and the saved value is not loaded into it.
            If cmbBumonCodeAdd.SelectedIndex = 0 Then
                ' Enabled is only ever set to False here and never back to True, so for other
                ' indexes the box keeps whatever state it had before this call.
                txtRegiUriBumon.Enabled = False
            Else
                ' 送信時値引部門
                txtRegiUriBumon.Text = If(SettingsMain.Setting.SendRegiBumon = Nothing, "", SettingsMain.Setting.SendRegiBumon)
            End If

            '数量（倍率）
            cmbMultiplier.SelectedIndex = settings.SuryoMultiply
            '売上取込優先
            cmbGetUriage.SelectedIndex = settings.UriageGet
            'マスタ変更時マスタ取込
            cmbGetMaster.SelectedIndex = settings.MasterGet
            ' 端数処理区分
            cmbHasuKbn.SelectedIndex = settings.HasuSyoriKbn
            '寄付金商品レシート番号
            cmbRegiReceiptNo.SelectedIndex = settings.RegiReceiptNo
            '登録伝票を送信
            cmbRegiNo.SelectedIndex = settings.SendRegiNo
            ' 未登録商品の単価を10円単価とする際の小数点以下の端数
            numDecimalDigit.Value = settings.UnRegistItemTankDecimalDigit
            ' Guarded for the same reason as cmbBumonCodeAdd.
            If cmbCredit.Items.Count > 0 Then
                ' SendCredit must lie within cmbCredit's item range, or the assignment throws and
                ' LoadSettings rethrows it.
                cmbCredit.SelectedIndex = settings.SendCredit
            End If
            ' The four payment names are plain text copies, and SaveSettings writes them back
            ' unchanged.
            txtCreditNm.Text = settings.CreditNm
            txtSyohinkenNm.Text = settings.SyohinKenNm
            txtCouponNm.Text = settings.CouponNm
            txtEMoneyNm.Text = settings.EMoneyNm
            ' The SendRegiMaster sub-object holds one text value per master, each shown in its own
            ' text box.
            txtSyoMst.Text = settings.SendRegiMaster.Syohin
            txtSyoBunMst.Text = settings.SendRegiMaster.Bunrui
            txtTokuiMst.Text = settings.SendRegiMaster.Tokui
            txtTokuiBunMst.Text = settings.SendRegiMaster.TokuiBunrui
            txtShiireMst.Text = settings.SendRegiMaster.Shiire
            txtTanto.Text = settings.SendRegiMaster.Tanto
            txtTokuiTankMst.Text = settings.SendRegiMaster.TokuiTank
            txtGenZaikoMst.Text = settings.SendRegiMaster.GenZaiko
            ' CreateNyukinData is an index into cmbNyukin, like the other register combos above.
            cmbNyukin.SelectedIndex = settings.CreateNyukinData

            '-- ユーザータブ --''
            cmbHbLogin.SelectedIndex = settings.HbLogin
            ' Only SpecifyUser shows the stored user. The real password is never put in the box;
            ' a fixed mask stands in when one is saved.
            If cmbHbLogin.SelectedIndex = SettingsMain.LoginProcess.SpecifyUser Then
                ' The mask is written only when a password is stored, so an empty stored password
                ' leaves the box as it was.
                If Not String.IsNullOrEmpty(SettingsHbUser.Setting.HbLoginPassword) Then
                    txtHbPassword.Text = "*********"
                End If
                ' The stored user name is shown only for SpecifyUser; for other login modes the
                ' user box is left untouched.
                txtHbUserName.Text = SettingsHbUser.Setting.HbLoginUser
            End If

            ' 起動時にデータ選択画面を表示
            cmbStartupSelectData.SelectedIndex = settings.IsStartUpSelectHbData
            ' トランザクションの使用
            cmbTransaction.SelectedIndex = settings.UseHbTransaction

            '-- バックアップタブ --''

            ' データの削除期間
            If settings.DataDelDate > 0 Then
                ' A stored value of 0 or less leaves numBackUpDate at its designer value.
                ' SaveSettings later demands 1 to 999 through DataCheck.
                Me.numBackUpDate.Value = settings.DataDelDate
            End If
            ' ごみ箱にも残さない
            If settings.SendToRecycle = FileIO.RecycleOption.DeletePermanently Then
                ' DeletePermanently selects the delete button. Any other stored RecycleOption
                ' falls to the trash button below.
                Me.rbtnDelete.Checked = True
            Else
                ' SaveSettings writes SendToRecycleBin back for this button, so after one save the
                ' value holds only these two options.
                Me.rbtnTrash.Checked = True
            End If

            ' プリンタコンボ初期化
            cmbLabel.Items.AddRange(CommonUtil.GetPrinterName.ToArray)
            ' AddRange appends to the list, so the printer names are added once per LoadSettings
            ' call. Each combo calls GetPrinterName separately to fill its own list.
            cmbReport.Items.AddRange(CommonUtil.GetPrinterName.ToArray)

            ' ラベルプリンタ
            If String.IsNullOrEmpty(SettingsMain.Setting.LabelPrinterName) Then
                ' With no printers listed, neither branch selects anything, and SaveSettings then
                ' stores an empty name.
                If cmbLabel.Items.Count > 0 Then
                    ' An empty saved name falls back to the first listed printer.
                    cmbLabel.SelectedIndex = 0
                End If
            Else
                ' The saved printer is picked by name; the first printer is the fallback only when
                ' no name is saved.
                cmbLabel.Text = SettingsMain.Setting.LabelPrinterName
            End If
            ' レポートプリンタ
            If String.IsNullOrEmpty(SettingsMain.Setting.ReportPrinterName) Then
                ' The report printer follows the same rules as the label printer above.
                If cmbReport.Items.Count > 0 Then
                    ' An empty saved name falls back to the first listed printer.
                    cmbReport.SelectedIndex = 0
                End If
            Else
                ' Setting Text selects the list item whose text matches the saved printer name.
                cmbReport.Text = SettingsMain.Setting.ReportPrinterName
            End If
            ' プリンタの設定ダイアログを表示するか
            chkPrtDialog.Checked = SettingsMain.Setting.PrtDialog

            '-- 一覧表示タブ --''
            chkListUseCode.Checked = settings.ShowListSyoUseCode
            ' Each list-view flag maps one to one onto a checkbox, and SaveSettings writes the
            ' same pairs back.
            chkListSyoCode.Checked = settings.ShowListSyoCode
            chkListKensaku.Checked = settings.ShowListSyoKensaku
            chkListName1.Checked = settings.ShowListSyoName1
            chkListName2.Checked = settings.ShowListSyoName2
            chkListName3.Checked = settings.ShowListSyoName3
            chkListName4.Checked = settings.ShowListSyoName4
            chkListName5.Checked = settings.ShowListSyoName5
            chkListShiire.Checked = settings.ShowListSyoShiire
            chkListUseTanka.Checked = settings.ShowListSyoUseTanka
            chkListEditDate.Checked = settings.ShowListSyoEditDate

            '-- フォルダタブ --''
            txtDbFolder.Text = settings.DBFolder
            ' The folders are shown as stored. SaveSettings adds a trailing separator when it
            ' writes them back.
            txtDbBkFolder.Text = settings.BkFolder
            txtHtBackup.Text = settings.HtBkFolder
            txtHtRecv.Text = settings.HtRecvFolder
            txtHtSend.Text = settings.HtSendFolder
            ' Only the Normal setting type reads the folder from the settings; every other type
            ' shows a fixed path.
            If CommonValue.ApplicationSettingType = CommonValue.SettingType.Normal Then   '標準設定
                ' Only in this branch does the box reflect a stored value, and SaveSettings stores
                ' txtRegiDb under the same condition.
                txtRegiDb.Text = settings.PosDbFolder
            Else
                ' For other setting types, SaveSettings never writes this box back, so PosDbFolder
                ' keeps its stored value.
                txtRegiDb.Text = "C:\IMP\@Regi\Database\"
            End If
            ' The register output and CSV master folders are loaded for every setting type.
            txtRegiTextData.Text = settings.PosDataOutPutFolder
            txtRegiTextMaster.Text = settings.PosCsvMasterFolder

            '-- ハンディタブ --''

            ' ハンディポート番号
            txtPorNo.Text = Convert.ToString(settings.HtPortNo)
            ' 伝票番号
            txtDenNo.Text = ""
            ' 送信マスタ
            ' 商品名
            txtSndMstSyohin.Text = settings.HtSendMaster.SyohinNm
            ' 得意先名
            txtSndMstTokui.Text = settings.HtSendMaster.TokuiNm
            ' 仕入先名
            txtSndMstShiire.Text = settings.HtSendMaster.ShiireNm
            ' 担当者名
            txtSndMstTanto.Text = settings.HtSendMaster.TantoNm
            ' 倉庫名
            txtSndMstSouko.Text = settings.HtSendMaster.SoukoNm
            ' 受信ファイル
            txtHtRcvUri.Text = settings.HtRecvFiles.Uri
            ' Each receive file name maps to its own text box, and SaveSettings writes them back
            ' in the same pairs.
            txtHtRcvShiire.Text = settings.HtRecvFiles.Shi
            txtHtRcvFurikae.Text = settings.HtRecvFiles.Furi
            txtHtRcvTana.Text = settings.HtRecvFiles.Tana
            txtHtRcvItaku.Text = settings.HtRecvFiles.Itaku
            ' 取込が完了した後の処理
            cmbHtAfterData.SelectedIndex = settings.HtAfterData
            ' 売上伝票種別コンボ
            For Each item As MyComboBoxItem In cmbHtUriDenSyu.Items
                ' The sales slip type is matched by Id, using the same loop as the warehouse
                ' combos.
                If Convert.ToInt32(item.Id) = SettingsMain.Setting.HtUriDenSyu Then
                    ' As with the warehouse combos, the item's Index must match its position in
                    ' the list.
                    cmbHtUriDenSyu.SelectedIndex = item.Index
                    Exit For
                End If
            Next
            ' 仕入伝票種別コンボ
            For Each item As MyComboBoxItem In cmbHtShiDenSyu.Items
                ' The purchase slip type is matched by Id in the same way as the sales slip type
                ' above.
                If Convert.ToInt32(item.Id) = SettingsMain.Setting.HtShiDenSyu Then
                    cmbHtShiDenSyu.SelectedIndex = item.Index
                    Exit For
                End If
            Next
            ' 受注残個数単価0円入力不可
            cmbHtInputTanka.SelectedIndex = settings.HtInputTankaZero
            '委託納品書_履歴
            txtItakuTitle.Text = settings.ItakuNouhinSyoTitle
            ' 単価0円項目目動作
            cmbTanka0Mei.SelectedIndex = settings.Tanka0ItemEdit
            'HB送信時の単価区分
            cmbHbSendTanka.SelectedIndex = settings.SendHbTankCategory
            'ヘッダー階段1
            txtItakuHeader1.Text = settings.ItakuHeaderMemo1
            'ヘッダー階段2
            txtItakuHeader2.Text = settings.ItakuHeaderMemo2
            'フッダー階段
            txtItakuFooter1.Text = settings.ItakuFooterMemo1

            ' This clears only the local reference; SettingsMain.Setting itself is unaffected.
            settings = Nothing

        Catch ex As Exception
            ' Rethrows with the original stack, so load errors go to the caller.
            Throw

        Finally

        End Try


    End Sub

#End Region

#Region "設定値保存関数"

    ''' <summary>
    ''' コントロールの値を設定に書き戻して保存する（LoadSettings の逆）
    ''' </summary>
    ''' <returns>保存できたら True。値が範囲外なら警告して False</returns>
    Private Function SaveSettings() As Boolean

        ' Validation runs before any field is written, so a rejected save leaves
        ' SettingsMain.Setting exactly as it was.
        If Not DataCheck() Then
            ' The message states the range DataCheck enforces, 1 to 999 days for the deletion
            ' period.
            MessageBoxEx.Show(Me, "データの削除期間は1～999日の範囲で指定して下さい。", "警告", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ' Switching to the backup tab brings the rejected control into view before it is
            ' focused.
            TabControl.SelectedTab = pageBackUp
            numBackUpDate.Select()
            ' False keeps the dialog open in btnOK_Click and leaves Apply enabled in
            ' btnApply_Click.
            Return False
        End If

        ' Any exception from the writes or the saves below is shown to the user and turned into
        ' False. Fields already written to the shared instance stay changed in memory.
        Try
            ' Writes go straight into the shared instance, so other readers of
            ' SettingsMain.Setting see the new values at once, even before Save runs.
            Dim settings As SettingsMain = SettingsMain.Setting

            ' CType only reinterprets the index, so no selection (-1) becomes the enum value -1
            ' rather than failing.
            settings.BarcodeType = CType(cmbBarCode.SelectedIndex, SettingsMain.Barcode)
            ' Plain combo settings are stored as their raw index, the reverse of how LoadSettings
            ' applied them.
            settings.LabelAutoSizing = cmbLabelMeisyo.SelectedIndex
            settings.SearchTitle = cmbSearch.SelectedIndex

            '-- コード桁数タブ --''
            ' コード種別がない項目は LoadSettings が値を隠しているので保存しない
            If HbInfo.SyohinCodeType <> HbInfo.CodeType.None Then
                ' CInt converts the Decimal Value to Integer. This block and the two after it are
                ' skipped for a code type of None, matching what LoadSettings hides.
                settings.Digit.Syohin = CInt(NumSyohinKeta.Value)
                ' The conversion method index is saved together with its digit count, under the
                ' same code-type condition.
                settings.DigitMethod.Syohin = cmbSyohinKeta.SelectedIndex
            End If
            If HbInfo.TokuiCodeType <> HbInfo.CodeType.None Then
                ' The customer count and method are saved only when the customer code type is not
                ' None.
                settings.Digit.Tokui = CInt(NumTokuiKeta.Value)
                settings.DigitMethod.Tokui = cmbTokuiKeta.SelectedIndex
            End If
            If HbInfo.ShiireCodeType <> HbInfo.CodeType.None Then
                ' The supplier count and method are saved only when the supplier code type is not
                ' None.
                settings.Digit.Shiire = CInt(NumShiireKeta.Value)
                settings.DigitMethod.Shiire = cmbShiireKeta.SelectedIndex
            End If
            ' The Tanto and Souko digits have no code-type check on either load or save, so they
            ' are always written.
            settings.Digit.Tanto = CInt(NumTantoKeta.Value)
            settings.Digit.Souko = CInt(NumSoukoKeta.Value)
            settings.DigitMethod.Tanto = cmbTantoKeta.SelectedIndex
            settings.DigitMethod.Souko = cmbSoukoKeta.SelectedIndex

            ' マスタ取得
            settings.CanGetSyoMst = chkSyohin.Checked
            ' Each master-fetch flag is written from the checkbox LoadSettings filled it into.
            settings.CanGetSyoBun1Mst = chkSyoBun1.Checked
            settings.CanGetSyoBun2Mst = chkSyoBun2.Checked
            settings.CanGetSyoBun3Mst = chkSyoBun3.Checked
            settings.CanGetSyoBun4Mst = chkSyoBun4.Checked
            settings.CanGetSyoBun5Mst = chkSyoBun5.Checked
            settings.CanGetTokuiMst = chkTokui.Checked
            settings.CanGetTokuiBun1Mst = chkTokuiBun1.Checked
            settings.CanGetTokuiBun2Mst = chkTokuiBun2.Checked
            settings.CanGetTokuiBun3Mst = chkTokuiBun3.Checked
            settings.CanGetTokuiBun4Mst = chkTokuiBun4.Checked
            settings.CanGetTokuiBun5Mst = chkTokuiBun5.Checked
            settings.CanGetShiireMst = chkShiire.Checked
            settings.CanGetShiireBun1Mst = chkShiireBun1.Checked
            settings.CanGetShiireBun2Mst = chkShiireBun2.Checked
            settings.CanGetShiireBun3Mst = chkShiireBun3.Checked
            settings.CanGetShiireBun4Mst = chkShiireBun4.Checked
            settings.CanGetShiireBun5Mst = chkShiireBun5.Checked
            settings.CanGetBumon1Mst = chkBumon1.Checked
            settings.CanGetBumon2Mst = chkBumon2.Checked
            settings.CanGetBumon3Mst = chkBumon3.Checked
            settings.CanGetBumon4Mst = chkBumon4.Checked
            settings.CanGetBumon5Mst = chkBumon5.Checked
            settings.CanGetSoukoMst = chkSouko.Checked
            settings.CanGetTantoMst = chkTanto.Checked
            settings.CanGetTantoBun1Mst = chkTantoBun1.Checked
            settings.CanGetTankaRirekiMst = chkTankaRireki.Checked
            settings.CanGetZaikoMst = chkGenZaiko.Checked
            settings.CanGetNounyusakiMst = chkNounyu.Checked

            '-- 名称マスタ取得タブ --''
            settings.CodeGetNumeric = chkGetNumeric.Checked
            ' The display flags mirror the LoadSettings assignments one for one.
            settings.ShowMstSyoUseCode = chkShowSyoUseCode.Checked
            settings.ShowMstSyoCode = chkShowSyoCode.Checked
            settings.ShowMstSyoKensakuCode = chkShowSyoKensaku.Checked
            settings.ShowMstSyoBun1 = chkShowSyoBun1.Checked
            settings.ShowMstSyoBun2 = chkShowSyoBun2.Checked
            settings.ShowMstSyoName1 = chkShowSyoName1.Checked
            settings.ShowMstSyoName2 = chkShowSyoName2.Checked
            settings.ShowMstSyoName3 = chkShowSyoName3.Checked
            settings.ShowMstSyoName4 = chkShowSyoName4.Checked
            settings.ShowMstSyoName5 = chkShowSyoName5.Checked
            settings.ShowMstSyoUseTanka = chkShowSyoUseTanka.Checked
            settings.ShowMstSyoTanka = chkShowSyoTanka.Checked
            settings.ShowMstSyoBaika1 = chkShowSyoBaika1.Checked
            settings.ShowMstSyoBaika2 = chkShowSyoBaika2.Checked
            settings.ShowMstSyoBaika3 = chkShowSyoBaika3.Checked
            settings.ShowMstSyoBaika4 = chkShowSyoBaika4.Checked
            settings.ShowMstSyoBaika5 = chkShowSyoBaika5.Checked
            settings.ShowMstSyoGenka = chkShowSyoGenka.Checked
            settings.ShowMstSyoJisseki = chkShowSyoJisseki.Checked
            settings.ShowMstSyoZei = chkShowSyoZei.Checked
            settings.ShowMstSyoTani = chkShowSyoTani.Checked
            settings.ShowMstSyoIrisu = chkShowSyoIrisu.Checked
            settings.ShowMstSyoHasu = chkShowSyoHasu.Checked
            settings.ShowMstSyoEditDate = chkShowSyoEditDate.Checked

            ' 商品マスタ対象選択（LoadSettings と同じく、チェック時のみ条件を持つ）
            settings.GetSyoMstCheck = chkGetSyoMst.Checked
            ' When unchecked, only the flag changes and the previous restriction values stay
            ' stored, ready to reload if it is checked again.
            If chkGetSyoMst.Checked Then
                ' The radio buttons are tested in order item, code, regex. If none is checked,
                ' GetSyoLimitType1 keeps its old value.
                If rbtnSyoKoumoku.Checked Then
                    ' The numbers 0, 1 and 2 written here are the ones LoadSettings' Select Case
                    ' expects.
                    settings.GetSyoLimitType1 = 0
                    ' Only the active kind's fields are written, so the other kinds keep their
                    ' earlier stored values.
                    settings.GetSyoLimitIndex = cmbSyoKoumoku.SelectedIndex
                    settings.GetSyoLimitType2 = cmbGetSyoMst1.SelectedIndex
                    settings.GetSyoLimitType3 = cmbGetSyoMst2.SelectedIndex
                    settings.GetSyoLimitValue = txtChkSyohin.Text
                ElseIf rbtnSyoCode.Checked Then
                    settings.GetSyoLimitType1 = 1
                    settings.GetSyoCodeValue = txtLimitedSyoCode.Text
                ElseIf rbtnSyoRegex.Checked Then
                    settings.GetSyoLimitType1 = 2
                    settings.GetSyoRegexLimitIndex = cmbRegexSyo.SelectedIndex
                    settings.GetSyoRegexLimitValue = txtLimitedSyoRegex.Text
                    settings.GetSyoRegexLimitType1 = cmbRegexSyoMst.SelectedIndex
                End If
            End If

            ' 得意先マスタ対象選択
            settings.GetTokuiMstCheck = chkGetTokuiMst.Checked
            ' This follows the product block, with the customer controls and fields.
            If chkGetTokuiMst.Checked Then
                If rbtnTokuiKoumoku.Checked Then
                    ' The same 0/1/2 coding as the product restriction.
                    settings.GetTokuiLimitType1 = 0
                    settings.GetTokuiLimitIndex = cmbTokuiKoumoku.SelectedIndex
                    settings.GetTokuiLimitType2 = cmbGetTokuiMst1.SelectedIndex
                    settings.GetTokuiLimitType3 = cmbGetTokuiMst2.SelectedIndex
                    settings.GetTokuiLimitValue = txtChkTokui.Text
                ElseIf rbtnTokuiCode.Checked Then
                    settings.GetTokuiLimitType1 = 1
                    settings.GetTokuiCodeValue = txtLimitedTokuiCode.Text
                ElseIf rbtnTokuiRegex.Checked Then
                    settings.GetTokuiLimitType1 = 2
                    settings.GetTokuiRegexLimitIndex = cmbRegexTokui.SelectedIndex
                    settings.GetTokuiRegexLimitValue = txtLimitedTokuiRegex.Text
                    settings.GetTokuiRegexLimitType1 = cmbRegexTokuiMst.SelectedIndex
                End If
            End If

            '-- 登録タブ --''
            settings.AppType = CType(cmbAppType.SelectedIndex, SettingsMain.ApplicationType)
            ' The register combos are stored as raw indexes, the reverse of the loads.
            settings.RegiSysDate = cmbRegiSysDate.SelectedIndex
            settings.RegiActualDate = cmbRegiActualDate.SelectedIndex
            settings.RegiKana = cmbRegiKana.SelectedIndex
            settings.UseTanka = cmbUseTank.SelectedIndex
            settings.ZeroTanka = cmbUseTankZero.SelectedIndex
            settings.ReplaceSyoCode = cmbSyoCodeRep.SelectedIndex
            settings.ReplaceShiireCode = cmbShiireCodeRep.SelectedIndex
            settings.ReplaceTokuiCode = cmbTokuiCodeRep.SelectedIndex
            ' 倉庫は位置ではなく項目の Id を保存する
            If cmbSoukoCodeAdd.SelectedItem IsNot Nothing Then
                ' The item's Id is stored rather than its position, so the load loop can find the
                ' item even if the list order changes. The null check keeps a combo with no
                ' selection from overwriting the stored value.
                settings.SoukoDataAdd = Convert.ToInt32(CType(cmbSoukoCodeAdd.SelectedItem, MyComboBoxItem).Id)
            End If
            If cmbGetZaikoSouko.SelectedItem IsNot Nothing Then
                ' The same Id storage applies to the stock warehouse combo.
                settings.ZaikoSouko = Convert.ToInt32(CType(cmbGetZaikoSouko.SelectedItem, MyComboBoxItem).Id)
            End If
            settings.SendSuryo = cmbSendSuryo.SelectedIndex
            ' Any text, including an empty string, is stored for the customer value.
            settings.SendRegiTokui = txtRegiUriTokui.Text
            ' Index -1, meaning an empty list or no selection, keeps the stored BumonDataAdd.
            If cmbBumonCodeAdd.SelectedIndex >= 0 Then
                settings.BumonDataAdd = cmbBumonCodeAdd.SelectedIndex
            End If
            ' 「送らない」の時は LoadSettings と同じく部門の値に触れない
            If cmbBumonCodeAdd.SelectedIndex <> 0 Then
                ' Any index other than 0, including -1, stores the text, so with no selection the
                ' box's current text is saved.
                settings.SendRegiBumon = txtRegiUriBumon.Text
            End If
            settings.SuryoMultiply = cmbMultiplier.SelectedIndex
            ' Both data-type combos are cast to SettingsMain.DataType, just as AppType is cast to
            ' its own enum.
            settings.UriageGet = CType(cmbGetUriage.SelectedIndex, SettingsMain.DataType)
            settings.MasterGet = CType(cmbGetMaster.SelectedIndex, SettingsMain.DataType)
            settings.HasuSyoriKbn = cmbHasuKbn.SelectedIndex
            settings.RegiReceiptNo = cmbRegiReceiptNo.SelectedIndex
            settings.SendRegiNo = cmbRegiNo.SelectedIndex
            ' CInt turns the Decimal Value of the digit-count control into Integer.
            settings.UnRegistItemTankDecimalDigit = CInt(numDecimalDigit.Value)
            ' As with cmbBumonCodeAdd, -1 keeps the stored SendCredit value.
            If cmbCredit.SelectedIndex >= 0 Then
                settings.SendCredit = cmbCredit.SelectedIndex
            End If
            settings.CreditNm = txtCreditNm.Text
            settings.SyohinKenNm = txtSyohinkenNm.Text
            settings.CouponNm = txtCouponNm.Text
            settings.EMoneyNm = txtEMoneyNm.Text
            settings.SendRegiMaster.Syohin = txtSyoMst.Text
            settings.SendRegiMaster.Bunrui = txtSyoBunMst.Text
            settings.SendRegiMaster.Tokui = txtTokuiMst.Text
            settings.SendRegiMaster.TokuiBunrui = txtTokuiBunMst.Text
            settings.SendRegiMaster.Shiire = txtShiireMst.Text
            settings.SendRegiMaster.Tanto = txtTanto.Text
            settings.SendRegiMaster.TokuiTank = txtTokuiTankMst.Text
            settings.SendRegiMaster.GenZaiko = txtGenZaikoMst.Text
            ' The nyukin combo is stored as a raw index like the other register combos.
            settings.CreateNyukinData = cmbNyukin.SelectedIndex

            '-- ユーザータブ --''
            settings.HbLogin = CType(cmbHbLogin.SelectedIndex, SettingsMain.LoginProcess)
            ' 指定ユーザーの時だけユーザーとパスワードを持つ。パスワードは入力し直した時だけ暗号化して保存する
            If cmbHbLogin.SelectedIndex = SettingsMain.LoginProcess.SpecifyUser Then
                ' The user name is written to SettingsHbUser.Setting, which is stored separately
                ' from SettingsMain and saved below.
                SettingsHbUser.Setting.HbLoginUser = txtHbUserName.Text
                ' IsChangingPassword decides whether the box holds a newly typed password or still
                ' the mask, which must not be stored.
                If IsChangingPassword Then
                    ' Both the plain and the encrypted forms are placed on the user settings, with
                    ' EncryptPassword producing the stored one.
                    SettingsHbUser.Setting.HbLoginDecryptPassword = txtHbPassword.Text
                    SettingsHbUser.Setting.HbLoginPassword = SettingsHbUser.EncryptPassword(txtHbPassword.Text)
                    ' Resetting the flag means a later Apply keeps the stored password unless the
                    ' box is edited again.
                    IsChangingPassword = False
                End If
            End If
            ' The startup and transaction choices are stored as raw indexes.
            settings.IsStartUpSelectHbData = cmbStartupSelectData.SelectedIndex
            settings.UseHbTransaction = cmbTransaction.SelectedIndex

            '-- バックアップタブ --''
            settings.DataDelDate = CInt(numBackUpDate.Value)
            ' Only the delete button maps to DeletePermanently, and everything else saves
            ' SendToRecycleBin.
            settings.SendToRecycle = If(rbtnDelete.Checked, FileIO.RecycleOption.DeletePermanently, FileIO.RecycleOption.SendToRecycleBin)

            '-- プリンタ --''
            settings.LabelPrinterName = cmbLabel.Text
            ' The printer names are taken from the combo text, so an empty printer list saves an
            ' empty name.
            settings.ReportPrinterName = cmbReport.Text
            settings.PrtDialog = chkPrtDialog.Checked

            '-- 一覧表示タブ --''
            settings.ShowListSyoUseCode = chkListUseCode.Checked
            ' The list flags are the reverse of the LoadSettings assignments.
            settings.ShowListSyoCode = chkListSyoCode.Checked
            settings.ShowListSyoKensaku = chkListKensaku.Checked
            settings.ShowListSyoName1 = chkListName1.Checked
            settings.ShowListSyoName2 = chkListName2.Checked
            settings.ShowListSyoName3 = chkListName3.Checked
            settings.ShowListSyoName4 = chkListName4.Checked
            settings.ShowListSyoName5 = chkListName5.Checked
            settings.ShowListSyoShiire = chkListShiire.Checked
            settings.ShowListSyoUseTanka = chkListUseTanka.Checked
            settings.ShowListSyoEditDate = chkListEditDate.Checked

            '-- フォルダタブ --''
            ' フォルダにはファイル名をそのまま続けるので、参照ボタンが返す末尾の区切りのないパスには区切りを付ける
            Dim folder As Func(Of String, String) = Function(path As String) _
                If(path = "" OrElse path.EndsWith("\") OrElse path.EndsWith("/"), path, path & System.IO.Path.DirectorySeparatorChar)
            ' For example, "D:\Data" becomes "D:\Data\", while "D:\Data\" and "" are stored
            ' unchanged. The trailing separator is what lets btnSendDen_Click join file names
            ' directly.
            settings.DBFolder = folder(txtDbFolder.Text)
            settings.BkFolder = folder(txtDbBkFolder.Text)
            settings.HtBkFolder = folder(txtHtBackup.Text)
            settings.HtRecvFolder = folder(txtHtRecv.Text)
            settings.HtSendFolder = folder(txtHtSend.Text)
            ' 標準設定以外は固定のパスを表示しているだけなので保存しない
            If CommonValue.ApplicationSettingType = CommonValue.SettingType.Normal Then
                ' The Regi database folder is saved only in Normal mode, matching LoadSettings,
                ' which shows a fixed path otherwise.
                settings.PosDbFolder = folder(txtRegiDb.Text)
            End If
            ' The two register folders are normalised for every setting type.
            settings.PosDataOutPutFolder = folder(txtRegiTextData.Text)
            settings.PosCsvMasterFolder = folder(txtRegiTextMaster.Text)

            '-- ハンディタブ --''
            If IsNumeric(txtPorNo.Text) Then
                ' Text that fails IsNumeric keeps the stored port. Text that IsNumeric accepts but
                ' Convert.ToInt32 cannot parse, such as a decimal, throws into the Catch below.
                settings.HtPortNo = Convert.ToInt32(txtPorNo.Text)
            End If
            ' The HtSendMaster and HtRecvFiles text fields are copied back one to one, matching
            ' the loads.
            settings.HtSendMaster.SyohinNm = txtSndMstSyohin.Text
            settings.HtSendMaster.TokuiNm = txtSndMstTokui.Text
            settings.HtSendMaster.ShiireNm = txtSndMstShiire.Text
            settings.HtSendMaster.TantoNm = txtSndMstTanto.Text
            settings.HtSendMaster.SoukoNm = txtSndMstSouko.Text
            settings.HtRecvFiles.Uri = txtHtRcvUri.Text
            settings.HtRecvFiles.Shi = txtHtRcvShiire.Text
            settings.HtRecvFiles.Furi = txtHtRcvFurikae.Text
            settings.HtRecvFiles.Tana = txtHtRcvTana.Text
            settings.HtRecvFiles.Itaku = txtHtRcvItaku.Text
            settings.HtAfterData = cmbHtAfterData.SelectedIndex
            If cmbHtUriDenSyu.SelectedItem IsNot Nothing Then
                ' The slip types store the item Id, as the warehouse combos do, and only when an
                ' item is selected.
                settings.HtUriDenSyu = Convert.ToInt32(CType(cmbHtUriDenSyu.SelectedItem, MyComboBoxItem).Id)
            End If
            If cmbHtShiDenSyu.SelectedItem IsNot Nothing Then
                ' The purchase slip type is stored the same way as the sales slip type.
                settings.HtShiDenSyu = Convert.ToInt32(CType(cmbHtShiDenSyu.SelectedItem, MyComboBoxItem).Id)
            End If
            ' The remaining handy settings are stored as raw indexes or text.
            settings.HtInputTankaZero = cmbHtInputTanka.SelectedIndex
            settings.ItakuNouhinSyoTitle = txtItakuTitle.Text
            settings.Tanka0ItemEdit = cmbTanka0Mei.SelectedIndex
            settings.SendHbTankCategory = cmbHbSendTanka.SelectedIndex
            settings.ItakuHeaderMemo1 = txtItakuHeader1.Text
            settings.ItakuHeaderMemo2 = txtItakuHeader2.Text
            settings.ItakuFooterMemo1 = txtItakuFooter1.Text

            ' Main settings are saved first. If this throws, SettingsHbUser.Save and
            ' SetConnections are skipped and the Catch reports the error.
            SettingsMain.Save()
            ' User settings are saved separately, so a password change is persisted only once this
            ' call succeeds.
            SettingsHbUser.Save()
            ' 接続先（strConnectPos など）を保存したフォルダに合わせる
            My.MyApplication.SetConnections()
            ' True is returned only after both saves and SetConnections finish without throwing.
            Return True

        Catch ex As Exception
            ' The exception text is appended to the message, so the user sees the underlying
            ' cause.
            MessageBoxEx.Show(Me, "設定を保存できませんでした。" & vbCrLf & ex.Message, "エラー", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            ' False leaves the form open, or Apply enabled, just as a validation failure does.
            Return False
        End Try

    End Function

#End Region

    ''' <summary>
    ''' OK saves through the same path as Apply, but closes the form only on success.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnOK.Click
        ' The dialog closes only after a successful save; on failure it stays open with the user's
        ' input.
        If SaveSettings() Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Cancel writes nothing. Edits already applied with Apply stay in SettingsMain.Setting.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The flag is set before Close, so it is already set when closing runs.
        Me.IsCancelled = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Apply saves without closing the form.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnApply.Click
        ' On failure SaveSettings has already shown its message, and Apply stays enabled so the
        ' save can be retried.
        If SaveSettings() Then
            ' Apply stays disabled until Value_Changed sees another edit.
            Me.btnApply.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Sansyo_Click has no Handles clause of its own and is reached only through
    ''' btnBrowseFolder_Click, which passes its sender through.
    ''' </summary>
    Private Sub Sansyo_Click(sender As System.Object, e As System.EventArgs)
        ' The Using block disposes the dialog when the browse ends.
        Using frm As New FolderBrowserDialog

            'フォルダ参照ダイアログのタイトル設定
            frm.Description = "フォルダを指定してください。"
            'ルートフォルダを指定する
            '省略（デスクトップ）してもよい
            frm.RootFolder = System.Environment.SpecialFolder.Desktop

            ' If the sender matches no button, this unattached box takes the result and no field
            ' on the form changes.
            Dim selectText As New TextBox
            ' Select Case True runs the first Case whose expression is True. Is compares object
            ' identity, so only the exact button instance matches.
            Select Case True
                ' Each button is paired with the text box that receives its chosen folder.
                Case sender Is btnDb
                    selectText = txtDbFolder
                Case sender Is btnDbBk
                    selectText = txtDbBkFolder
                Case sender Is btnHtRecv
                    selectText = txtHtRecv
                Case sender Is btnHtSend
                    selectText = txtHtSend
                Case sender Is btnHtBackUp
                    selectText = txtHtBackup
                Case sender Is btnRegiDb
                    selectText = txtRegiDb
                Case sender Is btnRegiTextData
                    selectText = txtRegiTextData
                Case sender Is btnRegiTextMaster
                    selectText = txtRegiTextMaster
            End Select
            ' The dialog opens at the folder already entered.
            frm.SelectedPath = selectText.Text

            'ダイアログを表示する
            If frm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
                ' SelectedPath comes without a trailing separator. SaveSettings' folder lambda
                ' adds one when the value is stored.
                selectText.Text = frm.SelectedPath
            End If

            ' Moving the caret to the end keeps the tail of a long path in view.
            selectText.SelectionStart = selectText.Text.Length

        End Using
    End Sub

#Region "各コントロールの「変更イベント」を「Value_Changed」に関連付け"
    ''' <summary>
    ''' These handlers are attached in code. Each one enables Apply on any edit.
    ''' </summary>
    Private Sub AssociateChageEvents()
        'バックアップ
        AddHandler numBackUpDate.ValueChanged, AddressOf Value_Changed
        ' Switching between the two radio buttons raises CheckedChanged on both, which does no
        ' harm because Value_Changed only enables Apply.
        AddHandler rbtnDelete.CheckedChanged, AddressOf Value_Changed
        AddHandler rbtnTrash.CheckedChanged, AddressOf Value_Changed
        'プリンタ設定
        AddHandler cmbLabel.SelectedValueChanged, AddressOf Value_Changed
        ' The combos use SelectedValueChanged, which also fires when LoadSettings sets
        ' SelectedIndex or Text.
        AddHandler cmbReport.SelectedValueChanged, AddressOf Value_Changed
        AddHandler chkPrtDialog.CheckedChanged, AddressOf Value_Changed
        '環境設定
        AddHandler txtDbBkFolder.TextChanged, AddressOf Value_Changed
        ' Folder text boxes fire on every change, including text set by the browse dialog.
        AddHandler txtDbFolder.TextChanged, AddressOf Value_Changed
        AddHandler txtHtRecv.TextChanged, AddressOf Value_Changed
        AddHandler txtHtSend.TextChanged, AddressOf Value_Changed
        AddHandler txtHtBackup.TextChanged, AddressOf Value_Changed
        AddHandler txtRegiDb.TextChanged, AddressOf Value_Changed
        AddHandler txtRegiTextData.TextChanged, AddressOf Value_Changed
        ' The port number box also fires when HtComm_OnSearched writes a found port, so a search
        ' alone enables Apply.
        AddHandler txtPorNo.TextChanged, AddressOf Value_Changed
        AddHandler txtDenNo.TextChanged, AddressOf Value_Changed
        ' Register tab combos are hooked to the same handler.
        AddHandler cmbAppType.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbRegiSysDate.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbRegiActualDate.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbRegiKana.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbUseTank.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbUseTankZero.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbSyoCodeRep.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbShiireCodeRep.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbTokuiCodeRep.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbSoukoCodeAdd.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbBumonCodeAdd.SelectedValueChanged, AddressOf Value_Changed
        AddHandler txtRegiUriBumon.TextChanged, AddressOf Value_Changed
        AddHandler cmbGetZaikoSouko.SelectedValueChanged, AddressOf Value_Changed
        AddHandler txtRegiUriTokui.TextChanged, AddressOf Value_Changed
        AddHandler cmbSendSuryo.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbMultiplier.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbGetUriage.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbGetMaster.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbHasuKbn.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbRegiReceiptNo.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbRegiNo.SelectedValueChanged, AddressOf Value_Changed
        AddHandler cmbNyukin.SelectedValueChanged, AddressOf Value_Changed
        AddHandler numDecimalDigit.ValueChanged, AddressOf Value_Changed
        ' The login combo and both credential boxes count as edits.
        AddHandler cmbHbLogin.SelectedValueChanged, AddressOf Value_Changed
        AddHandler txtHbUserName.TextChanged, AddressOf Value_Changed
        AddHandler txtHbPassword.TextChanged, AddressOf Value_Changed
        AddHandler cmbStartupSelectData.SelectedValueChanged, AddressOf Value_Changed
        ' cmbTransaction is the only control here hooked through SelectedIndexChanged instead of
        ' SelectedValueChanged.
        AddHandler cmbTransaction.SelectedIndexChanged, AddressOf Value_Changed

        '取得期間
        AddHandler chkGetTokuiMst.CheckedChanged, AddressOf Checkbox_CheckedChanged
        ' These two checkboxes go to Checkbox_CheckedChanged, not to Value_Changed.
        AddHandler chkGetSyoMst.CheckedChanged, AddressOf Checkbox_CheckedChanged
        '商品の取得の対象選択
        AddHandler rbtnSyoKoumoku.CheckedChanged, AddressOf Checkbox_CheckedChanged
        ' The product restriction radio buttons share the checkbox handler.
        AddHandler rbtnSyoCode.CheckedChanged, AddressOf Checkbox_CheckedChanged
        AddHandler rbtnSyoRegex.CheckedChanged, AddressOf Checkbox_CheckedChanged

        ' The customer restriction radio buttons share the checkbox handler too.
        AddHandler rbtnTokuiKoumoku.CheckedChanged, AddressOf Checkbox_CheckedChanged
        AddHandler rbtnTokuiCode.CheckedChanged, AddressOf Checkbox_CheckedChanged
        AddHandler rbtnTokuiRegex.CheckedChanged, AddressOf Checkbox_CheckedChanged

        ' txtHbPassword has two TextChanged handlers, and both run on each change.
        AddHandler txtHbPassword.TextChanged, AddressOf txtHbPassword_TextChanged

    End Sub

    ''' <summary>
    ''' The handler ignores sender and e, so any control event with the EventArgs signature can be
    ''' routed to it.
    ''' </summary>
    Private Sub Value_Changed(ByVal sender As System.Object, _
            ByVal e As System.EventArgs)
        ' Once Apply is enabled, later edits change nothing until a successful Apply disables it
        ' again.
        If Not Me.btnApply.Enabled Then
            Me.btnApply.Enabled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' One handler serves all eight folder buttons, and Sansyo_Click tells them apart by the
    ''' sender.
    ''' </summary>
    Private Sub btnBrowseFolder_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnHtSend.Click, btnHtRecv.Click, _
        btnHtBackUp.Click, btnDb.Click, btnDbBk.Click, btnRegiDb.Click, btnRegiTextData.Click, _
        btnRegiTextMaster.Click

        ' All folder buttons share one browse routine, which picks the text box from the sender.
        Sansyo_Click(sender, e)

    End Sub

    ''' <summary>
    ''' ラベルと適用ボタン以外のコントロールの操作可否を切り替える
    ''' </summary>
    ''' <param name="flg"></param>
    ''' <remarks></remarks>
    Private Sub ControlEnabled(ByVal flg As Boolean)
        ' Labels are skipped, and so is btnApply, so the Apply state stays as Value_Changed or a
        ' save left it. The sending flag is always set to the opposite of flg.
        For Each ctrl As Control In CommonUtil.GetAllControls(Me)
            ' The control name is compared as a string, so renaming btnApply would include it in
            ' the toggle.
            If Not TypeOf ctrl Is Label AndAlso ctrl.Name <> "btnApply" Then
                ' GetAllControls supplies every control on the form, including those on tabs and
                ' panels, and each one is toggled to the same state.
                ctrl.Enabled = flg
            End If
        Next
        ' The sending flag is kept opposite to the enabled state, so disabling the form marks a
        ' transfer as running.
        CommonValue.IsHandySendingAndReceiving = Not flg
    End Sub

#Region " ハンディオンライン関連"

    ''' <summary>
    ''' ハンディのポート検索を行う。
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnPortSearch_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnPortSearch.Click
        ' Cancelling returns before any control is disabled or the search starts.
        If MessageBoxEx.Show(Me, "端末・通信ユニットを検索します。", "検索", _
                MessageBoxButtons.OKCancel, MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button1) <> DialogResult.OK Then
            ' Only OK goes on. Closing the box counts as cancel.
            Exit Sub
        End If
        ' 操作不可
        Me.Cursor = Cursors.WaitCursor
        ' Controls are disabled before the search starts, so nothing can be changed while the
        ' search runs.
        ControlEnabled(False)
        ' SearchHT starts the search, and its result comes back through HtComm_OnSearched, which
        ' restores the controls.
        HtComm.SearchHT(Search_type.SEARCH_CRADLE_COM_ALL)

        ' 通信中表示
        StatusToolStrip("ハンディ端末を検索中です....", True, Me.ParentForm, False)
        ' ControlEnabled(False) has already set this flag. It stays True until OnSearched calls
        ' ControlEnabled(True).
        CommonValue.IsHandySendingAndReceiving = True
    End Sub

    Private Sub btnSendDen_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnSendDen.Click

        ' Cases below are chosen by the sender's Name. Only btnSendDen appears in this handler's
        ' Handles clause.
        Dim btn As Button = CType(sender, Button)
        ' Both strings start empty, so a sender name that matches no case ends in the warning
        ' branch.
        Dim tmpFile As String = ""
        Dim dat As String = ""

        ' Each case sets the local file name, its content and SendFile, which HtComm_OnConnected
        ' uses to pick the file to put.
        Select Case btn.Name
            Case "btnSendDen"	'伝票番号
                ' The folder setting is joined to the file name with no separator, so it must end
                ' with "\", e.g. "C:\Send\" & "denpyo.txt".
                tmpFile = SettingsMain.Setting.HtSendFolder & "denpyo.txt"
                ' Only a numeric slip number is sent. It is padded to at least five characters,
                ' e.g. "12" becomes "12   " plus CRLF, and longer input is not cut. A non-numeric
                ' entry leaves dat empty and shows the warning below.
                dat = If(IsNumeric(txtDenNo.Text), txtDenNo.Text.PadRight(5, " "c) & vbCrLf, "")
                ' SendFile must be set before Connect, because OnConnected reads it to choose the
                ' file.
                SendFile = SendFileInfo.DenpyoNo
            ' The tax category list has three fixed lines of the form "code,name" with CRLF
            ' endings.
            Case "btnSendZeikbn"      '課税区分
                tmpFile = SettingsMain.Setting.HtSendFolder & "zeikbn.txt"
                dat = "1,課税" & vbCrLf
                dat += "2,非課税" & vbCrLf
                dat += "3,不課税" & vbCrLf
                SendFile = SendFileInfo.ZeiKbn
            ' The sales slip type list has two fixed lines.
            Case "btnSendUriSyu"		'売上伝票種別
                tmpFile = SettingsMain.Setting.HtSendFolder & "urisyu.txt"
                dat = "1,現金売上" & vbCrLf
                dat += "2,掛売上" & vbCrLf
                SendFile = SendFileInfo.UriDensyu
            ' The purchase slip type list has two fixed lines.
            Case "btnSendShiSyu"		'仕入伝票種別
                tmpFile = SettingsMain.Setting.HtSendFolder & "shisyu.txt"
                dat = "1,現金仕入" & vbCrLf
                dat += "2,掛仕入" & vbCrLf
                SendFile = SendFileInfo.ShiDenSyu
        End Select
        ' The fixed lists above are never empty, so only an invalid slip number reaches the
        ' warning branch.
        If Not String.IsNullOrEmpty(dat) Then
            ' Written as Shift-JIS (code page 932), replacing any file of the same name left from
            ' an earlier send.
            File.WriteAllText(tmpFile, dat, Encoding.GetEncoding(932))

            'ハンディにファイル送信
            RecvKEYENCE()
            ' 操作不可
            Me.Cursor = Cursors.WaitCursor
            ' The form is disabled for the whole send and re-enabled in HtComm_OnDisconnected or
            ' on a connect failure.
            ControlEnabled(False)
            ' The status text stays until OnDisconnected clears it.
            StatusToolStrip("伝票番号ファイルを送信中....", True, Me.ParentForm, False)

            ' The send folder is set from the stored setting, not from txtHtSend, so unsaved
            ' folder edits are not used here.
            HtComm.SendFolder = SettingsMain.Setting.HtSendFolder
            ' Setting Connect starts the send sequence: OnConnected puts the file,
            ' OnProcedureCompleted asks to disconnect, and OnDisconnected restores the
            ' cursor and the controls.
            HtComm.Connect = True
        Else
            ' This warning is shown only when the slip number is not numeric.
            MessageBoxEx.Show(Me, "伝票番号を指定して下さい。", "警告", MessageBoxButtons.OK, _
            MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            ' Focus returns to the slip number box so it can be corrected.
            txtDenNo.Select()
        End If
    End Sub

    ''' <summary>
    ''' OnConnected is the first step after Connect is set to True, and it branches on the
    ''' connection result.
    ''' </summary>
    Private Sub HtComm_OnConnected(sender As Object, e As CommLib.CommEventArgs)
        If e.result = CommLib.BTCOMM_RESULT.OK Then
            ' The file name starts empty and is filled by the Select Case below.
            Dim file As String = ""
            ' SendFile, set by the button handler before connecting, picks the file to put. These
            ' names must match the ones btnSendDen_Click writes; if SendFile matches no case, file
            ' stays empty.
            Select Case SendFile
                ' Each case must use the same file name that btnSendDen_Click wrote for that
                ' SendFile value.
                Case SendFileInfo.DenpyoNo
                    file = "denpyo.txt"
                Case SendFileInfo.ZeiKbn
                    file = "zeikbn.txt"
                Case SendFileInfo.UriDensyu
                    file = "urisyu.txt"
                Case SendFileInfo.ShiDenSyu
                    file = "shisyu.txt"
            End Select
            ' The file is read from the send folder set before connecting; the remote name is the
            ' same file name prefixed with "1:".
            HtComm.PutFile(file, "1:" & file)

        Else
            ' 切断する
            HtComm.Connect = False
            ' On a connect failure the controls are restored here, before the error message shows.
            ControlEnabled(True)
            ' ErrResult turns the failed event into the message text.
            MessageBoxEx.Show(Me, HtComm.ErrResult(e), "ハンディ通信エラー", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If

    End Sub

    ''' <summary>
    ''' OnDisconnected closes the send sequence whether the put succeeded or failed.
    ''' </summary>
    Private Sub HtComm_OnDisconnected(sender As Object, e As CommLib.CommEventArgs)
        ' Every session ends here, so this also clears IsHandySendingAndReceiving through
        ' ControlEnabled(True).
        Me.Cursor = Cursors.Default
        ' This is the step that re-enables the form after a send.
        ControlEnabled(True)
        ' 送信開始時のステータス表示（待機カーソル）を戻す
        StatusToolStrip("", False, Me.ParentForm, False)
    End Sub

    ''' <summary>
    ''' OnProcedureCompleted follows the put and disconnects in every case.
    ''' </summary>
    Private Sub HtComm_OnProcedureCompleted(sender As Object, e As CommLib.CommEventArgs)

        ' Only OK skips the error message. Every other result shows it after asking to disconnect.
        Select Case e.result
            Case CommLib.BTCOMM_RESULT.OK
                ' 切断する
                HtComm.Connect = False
            ' The disconnect is requested before the message box is shown.
            Case Else
                ' 失敗でも切断し、OnDisconnected で操作を戻す
                HtComm.Connect = False
                MessageBoxEx.Show(Me, HtComm.ErrResult(e), "ハンディ通信エラー", _
                        MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Select
    End Sub

    ''' <summary>
    ''' The search result arrives here, and the form is restored before the result is looked at.
    ''' </summary>
    Private Sub HtComm_OnSearched(sender As Object, e As CommLib.CommNumEventArgs)
        ' 検索の終わり：操作を戻し、見つかったポート番号を表示する
        Me.Cursor = Cursors.Default
        ' ControlEnabled(True) also clears IsHandySendingAndReceiving, set when the search
        ' started.
        ControlEnabled(True)
        StatusToolStrip("", False, Me.ParentForm, False)
        ' Only an OK result writes the port. On failure txtPorNo keeps its previous text.
        If e.result = CommLib.BTCOMM_RESULT.OK Then
            ' Writing the port raises TextChanged, which enables Apply.
            ' SettingsMain.Setting.HtPortNo changes only on OK or Apply.
            txtPorNo.Text = Convert.ToString(e.num)
        Else
            ' The search error is reported with the same message box as send errors.
            MessageBoxEx.Show(Me, HtComm.ErrResult(e), "ハンディ通信エラー", _
                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
    End Sub

    ''' <summary>
    ''' 画面のポート番号で接続する（設定のポート番号は OK・適用の時だけ変わる）
    ''' </summary>
    Private Sub RecvKEYENCE()
        ' Non-numeric text leaves HtComm.PortNo unchanged, so the previous port is used for the
        ' connection.
        If IsNumeric(txtPorNo.Text) Then
            ' The port is taken from the on-screen text, not from the stored HtPortNo.
            HtComm.PortNo = Convert.ToInt32(txtPorNo.Text)
        End If
    End Sub

#End Region

End Class
