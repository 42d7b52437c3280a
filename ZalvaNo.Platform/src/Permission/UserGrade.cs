using System.Data.Common;
using WCFNet;
using WCFNet.Data;
using ZalvaNo.Core;
namespace ZalvaNo.Platform.Permission
{
    /// <summary>
    /// 用户级别——用户敏感性控制
    /// </summary>
    public enum UserGrade
    {
        /// <summary>
        /// 低级
        /// </summary>
        [EnumInfo("初级")]
        Junior = 0,
        /// <summary>
        /// 一般
        /// </summary>
        [EnumInfo("正常")]
        Normal = 1,
        /// <summary>
        /// 高级
        /// </summary>
        [EnumInfo("高级")]
        Senior = 2,
        /// <summary>
        /// 超级
        /// </summary>
        [EnumInfo("超级")]
        Super = 3,
    }
}
