namespace ZalvaNo.Platform.Security
{
    /// <summary>
    /// 加密锁种类
    /// </summary>
    public enum DogType
    {
        /// <summary>
        /// 本地锁
        /// </summary>
        LocalDog = 126,
        /// <summary>
        /// 网络锁（局域网）
        /// </summary>
        NetworkDog = 255,
        /// <summary>
        /// 网络锁（互联网）
        /// </summary>
        InternetDog = 100,
        /// <summary>
        /// 无锁
        /// </summary>
        None = 0,
        /// <summary>
        /// 网络授权（云授权登录，同InternetDog）
        /// </summary>
        NETWORKMODE = 100
    }
}
