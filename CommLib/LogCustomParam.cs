namespace CommLib
{
    /// <summary>
    /// ログの詳細を取捨選択するためのパラメータ（ビット論理和で）
    /// </summary>
    public enum LogCustomParam
    {
        /// <summary>
        /// すべてログを行います
        /// </summary>
        LOGFORMAT_DEL_NONE = 0x00000000,
        /// <summary>
        /// 専用の区切り文字たちの初期化タイミングをログしません
        /// </summary>
        LOGFORMAT_DEL_SEPARATOR = unchecked((int)0x80000000),
        /// <summary>
        /// 日付情報をログしません
        /// </summary>
        LOGFORMAT_DEL_DATE = 0x00000001,
        /// <summary>
        /// 時・分情報（HH:mm）をログしません
        /// </summary>
        LOGFORMAT_DEL_HOURMINUTE = 0x00000002,
        /// <summary>
        /// 秒・ミリ秒情報（ss.fff）をログしません
        /// </summary>
        LOGFORMAT_DEL_SECOND = 0x00000004,
        /// <summary>
        /// ID情報をログしません
        /// </summary>
        LOGFORMAT_DEL_ID = 0x00000008
    }
}
