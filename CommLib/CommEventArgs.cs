/*
 * Carries the outcome of handheld-terminal operations to event subscribers. Each event has a
 * result code, and a search event also has the port number that answered. The constructors are
 * internal, so only the library creates these objects and subscribers only read them.
 */
using System;

namespace CommLib
{
    /// <summary>
    /// 通信結果
    /// </summary>
    public enum BTCOMM_RESULT
    {
        /// <summary>正常終了</summary>
        OK = 0,
        /// <summary>応答する端末がない</summary>
        ERR_NOT_FOUND = 1,
        /// <summary>端末に接続できない</summary>
        ERR_CONNECT = 2,
        /// <summary>ファイルを送信できない</summary>
        ERR_FILE = 3
    }

    /// <summary>
    /// 通信イベント情報
    /// </summary>
    public class CommEventArgs : EventArgs
    {
        internal CommEventArgs(BTCOMM_RESULT result)
        {
            this.result = result;
        }

        /// <summary>通信結果</summary>
        public BTCOMM_RESULT result { get; }
    }

    /// <summary>
    /// 検索完了イベント情報
    /// </summary>
    public class CommNumEventArgs : CommEventArgs
    {
        /// <summary>
        /// The search result and the port number are passed in separately. KeyenceHandy derives the
        /// result from the port number, so a num of 0 comes with ERR_NOT_FOUND.
        /// </summary>
        internal CommNumEventArgs(BTCOMM_RESULT result, int num) : base(result)
        {
            this.num = num;
        }

        /// <summary>端末が応答したポート番号（応答がなければ 0）</summary>
        public int num { get; }
    }

    /// <summary>
    /// 送受信進捗イベント情報
    /// </summary>
    public class FileTransProgressEventArgs : EventArgs
    {
    }
}
