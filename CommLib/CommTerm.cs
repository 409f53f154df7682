namespace CommLib
{
    /// <summary>
    /// ハンディ端末通信の基本クラス
    /// </summary>
    public abstract class CommTerm
    {
        /// <summary>
        /// 送信ファイルのフォルダ（PutFile の送信元ファイル名はこのフォルダからの相対）
        /// </summary>
        public string SendFolder { get; set; }
    }
}
