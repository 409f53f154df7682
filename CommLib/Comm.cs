using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace CommLib
{
    delegate void WindowProcHandler(event_type wParam, IntPtr lParam);

    #region イベントハンドラ
    /// <summary>
    /// 検索完了通知を受け取るためのイベントハンドラ
    /// </summary>
    /// <param name="sender">イベントを発生させたオブジェクト</param>
    /// <param name="e">イベント情報</param>
    public delegate void SearchedEventHandler(object sender, CommNumEventArgs e);

    /// <summary>
    /// 端末登録開始通知を受け取るためのイベントハンドラ
    /// </summary>
    /// <param name="sender">イベントを発生させたオブジェクト</param>
    public delegate void ListeningStartEventHandler(object sender);

    /// <summary>
    /// クライアント受付完了通知を受け取るためのイベントハンドラ
    /// </summary>
    /// <param name="sender">イベントを発生させたオブジェクト</param>
    public delegate void ListeningAcceptedEventHandler(object sender);

    /// <summary>
    /// 端末登録完了通知を受け取るためのイベントハンドラ
    /// </summary>
    /// <param name="sender">イベントを発生させたオブジェクト</param>
    /// <param name="e">イベント情報</param>
    public delegate void ListeningFinEventHandler(object sender, CommEventArgs e);

    /// <summary>
    /// 接続完了通知を受け取るためのイベントハンドラ
    /// </summary>
    /// <param name="sender">イベントを発生させたオブジェクト</param>
    /// <param name="e">イベント情報</param>
    public delegate void ConnectedEventHandler(object sender, CommEventArgs e);

    /// <summary>
    /// 切断完了通知を受け取るためのイベントハンドラ
    /// </summary>
    /// <param name="sender">イベントを発生させたオブジェクト</param>
    /// <param name="e">イベント情報</param>
    public delegate void DisconnectedEventHandler(object sender, CommEventArgs e);

    /// <summary>
    /// 送受信進捗通知を受け取るためのイベントハンドラ
    /// </summary>
    /// <param name="sender">イベントを発生させたオブジェクト</param>
    /// <param name="e">イベント情報</param>
    public delegate void FileTransProgressEventHandler(object sender, FileTransProgressEventArgs e);

    /// <summary>
    /// 一連の処理完了通知を受け取るためのイベントハンドラ
    /// </summary>
    /// <param name="sender">イベントを発生させたオブジェクト</param>
    /// <param name="e">イベント情報</param>
    public delegate void ProcedureCompletedEventHandler(object sender, CommEventArgs e);

    /// <summary>
    /// 特殊検索完了通知を受け取るためのイベントハンドラ
    /// </summary>
    /// <param name="sender">イベントを発生させたオブジェクト</param>
    /// <param name="e">イベント情報</param>
    public delegate void FileFoundEventHandler(object sender, CommNumEventArgs e);

    #endregion

    #region 列挙型
    /// <summary>
    /// 接続タイプ
    /// </summary>
    public enum Cradle_type
    {
        /// <summary>
        /// シリアル接続
        /// </summary>
        CRADLE_TYPE_COM = 1,
        /// <summary>
        /// USB接続
        /// </summary>
        CRADLE_TYPE_USB = 2,
        /// <summary>
        /// TCP/IP接続
        /// </summary>
        CRADLE_TYPE_LAN = 3,
        /// <summary>
        /// リモート接続
        /// </summary>
        CRADLE_TYPE_RF = 10,
        /// <summary>
        /// TCP/IPサーバー側の接続
        /// </summary>
        CRADLE_TYPE_SOCK_PASSIVE = 11,
        /// <summary>
        /// モデム経由の接続
        /// </summary>
        CRADLE_TYPE_MODEM = 6,
        /// <summary>
        /// 115kbpsモデム経由の接続
        /// </summary>
        CRADLE_TYPE_MODEM_115K = 12,
    }
    /// <summary>
    /// 特殊検索定義
    /// </summary>
    public enum Search_type
    {
        /// <summary>
        /// シリアル接続（ALL検索サーバー関連）
        /// </summary>
        SEARCH_CRADLE_COM_ALL = 0x0400,
        /// <summary>
        /// USB接続（ALL検索サーバー関連）
        /// </summary>
        SEARCH_CRADLE_USB_ALL = 0x0800,
        /// <summary>
        /// TCP/IP接続（ALL検索サーバー関連）
        /// </summary>
        SEARCH_CRADLE_LAN_ALL = 0x1000,
        /// <summary>
        /// TCP/IP端末接続設定
        /// </summary>
        SEARCH_TERM_WLAN_ALL = 0x2000
    }
    #endregion
    
    #region enum event_type
    /// <summary>
    /// イベント種類
    /// </summary>
    enum event_type
    {
        /// <summary>
        /// 検索完了
        /// </summary>
        EV_SEARCH_FIN,
        /// <summary>
        /// 端末登録開始
        /// </summary>
        EV_LISTENING_START,
        /// <summary>
        /// 端末受付完了
        /// </summary>
        EV_LISTENING_ACCEPTED,
        /// <summary>
        /// 端末登録完了
        /// </summary>
        EV_LISTENING_FIN,
        /// <summary>
        /// 端末接続完了
        /// </summary>
        EV_CONNECT_FIN,
        /// <summary>
        /// 端末切断完了
        /// </summary>
        EV_DISCONNECT_FIN,
        /// <summary>
        /// ファイル送受信中
        /// </summary>
        EV_FILE_TRANSPORTING,
        /// <summary>
        /// 一連の処理中
        /// </summary>
        EV_PROCEDURE_COMPLETE,
		/// <summary>
		/// 端末検索完了
		/// </summary>
        EV_FIND_FIN,
        /// <summary>
        /// 値未入力エラー（通知の抑制　画面ロックキー用）
        /// </summary>
        EV_INVALID_VALUE,
        /// <summary>
        /// ファイル送受信中（画面共有・Wake ON LAN進捗用）
        /// </summary>
        EV_FILE_TRANSPORTING2
    }
    #endregion

    #region struct BTCOMM_TransProgress
    /// <summary>
    /// ファイル送受信進捗構造体
    /// </summary>
    [StructLayout(LayoutKind.Sequential, Pack = 4, CharSet = CharSet.Ansi)]
    internal struct BTCOMM_TransProgress
    {
        /// <summary>
        /// 最大パス
        /// </summary>
        const int MAX_PATH = 260;
        /// <summary>状態</summary>
        public UInt32 dwStatus;          // 0:転送準備　1:転送中　2:転送完了　3:転送失敗
        /// <summary>ファイル名</summary>
        [MarshalAs(UnmanagedType.ByValTStr, SizeConst = MAX_PATH)] public string strFileName;    // フルパス名
        /// <summary>ファイルサイズ</summary>
        public UInt32 dwFileLen;
        /// <summary>送受信サイズ(bytes)</summary>
        public UInt32 dwTransLen;  //転送済みのファイルサイズ(bytes)
    }
    #endregion
}
