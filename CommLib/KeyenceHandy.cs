/*
 * Drives a handheld terminal through a native communication library. Search, connect, disconnect
 * and file send each start a native call that takes one shared callback delegate and return
 * without a result. The callback turns the library's event code and value into one of four events.
 * If the instance was created on a thread that has a SynchronizationContext, such as a UI thread,
 * the events are posted to that thread. Otherwise they fire on whatever thread the library calls
 * back on. For this reason the object must be constructed on the thread that should receive the
 * events.
 */
using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Threading;
using Common;

namespace CommLib
{
    /// <summary>
    /// キーエンス製ハンディ端末との通信。通信ライブラリの結果は WindowProc で受け、
    /// 各イベントを生成したスレッド（画面のスレッド）で発生させる。
    /// </summary>
    public class KeyenceHandy : CommTerm
    {
        const string CommDll = "HtComm";

        [DllImport(CommDll, CharSet = CharSet.Ansi)]
        static extern void HtSearch(int searchType, WindowProcHandler handler);
        [DllImport(CommDll, CharSet = CharSet.Ansi)]
        static extern void HtConnect(int port, WindowProcHandler handler);
        [DllImport(CommDll, CharSet = CharSet.Ansi)]
        static extern void HtDisconnect(WindowProcHandler handler);
        [DllImport(CommDll, CharSet = CharSet.Ansi)]
        static extern void HtPutFile(string localFile, string remoteFile, WindowProcHandler handler);

        /// <summary>検索完了</summary>
        public event SearchedEventHandler OnSearched;
        /// <summary>接続完了</summary>
        public event ConnectedEventHandler OnConnected;
        /// <summary>切断完了</summary>
        public event DisconnectedEventHandler OnDisconnected;
        /// <summary>一連の処理（ファイル送信）完了</summary>
        public event ProcedureCompletedEventHandler OnProcedureCompleted;

        /// <summary>
        /// Captured once in the constructor. It is null on a thread without a context, and then
        /// Raise calls subscribers directly.
        /// </summary>
        readonly SynchronizationContext context;
        // 通信ライブラリが呼び返す間、回収されないよう保持する
        readonly WindowProcHandler handler;

        public KeyenceHandy()
        {
            context = SynchronizationContext.Current;
            // Every native call receives this same delegate instance, so all callbacks from the
            // library go through WindowProc.
            handler = WindowProc;
        }

        /// <summary>
        /// 端末を検索する。結果は OnSearched で通知する。
        /// </summary>
        public void SearchHT(Search_type type)
        {
            HtSearch((int)type, handler);
        }

        /// <summary>接続するポート番号（null なら設定の SettingsMain.HtPortNo）</summary>
        public int? PortNo { get; set; }

        /// <summary>
        /// True で PortNo のポート番号に接続を開始し、False で切断する。
        /// 結果は OnConnected / OnDisconnected で通知する。
        /// </summary>
        public bool Connect
        {
            set
            {
                // The port is resolved at the moment of each connect. For example, PortNo = 3
                // connects to port 3, and a null PortNo reads the value from the settings instead.
                if (value)
                    HtConnect(PortNo ?? SettingsMain.Setting().HtPortNo, handler);
                else
                    HtDisconnect(handler);
            }
        }

        /// <summary>
        /// ファイルを端末に送信する。結果は OnProcedureCompleted で通知する。
        /// </summary>
        /// <param name="localFile">送信するファイル（SendFolder からの相対）</param>
        /// <param name="remoteFile">端末側のファイル名（例 "1:denpyo.txt"）</param>
        public void PutFile(string localFile, string remoteFile)
        {
            // A null SendFolder is treated as empty, so localFile is used as given. Path.Combine
            // also returns localFile unchanged when it is an absolute path.
            HtPutFile(Path.Combine(SendFolder ?? "", localFile), remoteFile, handler);
        }

        /// <summary>
        /// 通信結果のエラーメッセージ
        /// </summary>
        public string ErrResult(CommEventArgs e)
        {
            switch (e.result)
            {
                case BTCOMM_RESULT.OK:
                    return "正常に終了しました。";
                case BTCOMM_RESULT.ERR_NOT_FOUND:
                    return "ハンディ端末が見つかりません。端末・通信ユニットの接続を確認して下さい。";
                case BTCOMM_RESULT.ERR_CONNECT:
                    return "ハンディ端末に接続できません。ポート番号と端末の接続を確認して下さい。";
                case BTCOMM_RESULT.ERR_FILE:
                    return "ファイルを送信できませんでした。";
                default:
                    // Covers codes outside the four named values. WindowProc casts the library's
                    // raw value into the enum, so a value of 7 produces "通信エラー（7）".
                    return "通信エラー（" + e.result + "）";
            }
        }

        void WindowProc(event_type wParam, IntPtr lParam)
        {
            // The meaning of the value depends on the event: it is a port number for a search and
            // a result code for the other three events.
            int value = lParam.ToInt32();
            switch (wParam)
            {
                case event_type.EV_SEARCH_FIN:
                    // Any positive value is taken as the answering port and reported as OK. For
                    // example, 4 gives OK with num 4, while 0 or a negative value gives
                    // ERR_NOT_FOUND with that same value.
                    Raise(() => OnSearched?.Invoke(this, new CommNumEventArgs(
                        value > 0 ? BTCOMM_RESULT.OK : BTCOMM_RESULT.ERR_NOT_FOUND, value)));
                    break;
                case event_type.EV_CONNECT_FIN:
                    Raise(() => OnConnected?.Invoke(this, new CommEventArgs((BTCOMM_RESULT)value)));
                    break;
                case event_type.EV_DISCONNECT_FIN:
                    Raise(() => OnDisconnected?.Invoke(this, new CommEventArgs((BTCOMM_RESULT)value)));
                    break;
                case event_type.EV_PROCEDURE_COMPLETE:
                    Raise(() => OnProcedureCompleted?.Invoke(this, new CommEventArgs((BTCOMM_RESULT)value)));
                    // Event codes other than these four are ignored and raise nothing.
                    break;
            }
        }

        void Raise(Action raise)
        {
            if (context != null)
                context.Post(_ => raise(), null);
            else
                raise();
        }
    }
}
