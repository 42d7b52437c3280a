namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 日志类型
    /// </summary>
    public enum LogType
    {
        /// <summary>
        /// 警告
        /// </summary>
        LmtWarn=0,
        /// <summary>
        /// 错误
        /// </summary>
        LmtError=1,
        /// <summary>
        /// 信息
        /// </summary>
        LmtInfo=2,
        /// <summary>
        /// 出错
        /// </summary>
        LmtException=3,
        /// <summary>
        /// 数据库
        /// </summary>
        LmtDb=4,
        
    }
}
