using System;

namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 升级相关的委托
    /// </summary>
    public delegate VersionInfo GetUpdateInfoHandler(DateTime CheckDate); //取HTTP更新对象的委托

    /// <summary>
    /// 判断更新的委托
    /// </summary>
    /// <param name="CheckDate">更新时间</param>
    /// <param name="xmlName">要更新的程序名称</param>
    /// <returns></returns>
    public delegate bool ShouldUpdateHandler(DateTime CheckDate,string xmlName); //是否需要更新的委托定义
}
