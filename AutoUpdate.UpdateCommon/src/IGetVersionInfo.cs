using System;

namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 获取版本信息类
    /// </summary>
    public interface IGetVersionInfo //读取数据库版本信息的抽象类
    {
        /// <summary>
        /// 判断指定项目是否需要升级
        /// </summary>
        /// <param name="time">判断日期</param>
        /// <param name="ProgramName">应用程序名字</param>
        /// <returns>是否需要升级，true：需要，false：不需要</returns>
        bool ShouldUpdate(DateTime time, string ProgramName);
        /// <summary>
        /// 获取最新版本的信息
        /// </summary>
        /// <param name="time">判断时间</param>
        /// <param name="ProgramName">应用程序名字</param>
        /// <returns>返回信息</returns>
        VersionInfo GetUpdateInfo(DateTime time, string ProgramName);
        /// <summary>
        /// 发布文件到数据库/共享盘
        /// </summary>
        /// <param name="versionInfo">包含需要发布文件的版本信息</param>
        /// <param name="ProgramName">应用程序名字</param>
        /// <returns>成功返回true</returns>
        bool PublishVersion(VersionInfo versionInfo, string ProgramName);
    }
}
