using System.Data.Sql;
using WCFNet;
using ZalvaNo.Core;


namespace ZalvaNo.Platform.PermissionBiz
{
    /// <summary>
    /// 帐户信息接口
    /// </summary>
    public interface IAccount
    {
     

        /// <summary>
        /// 登录名
        /// </summary>
        string LoginName { get; set; }
        /// <summary>
        /// 是否为试用账户标识（测试账户标识）；
        /// </summary>
        bool TestAccount { get; set; }
        /// <summary>
        /// 登录密码
        /// </summary>
        string PassWord { get; set; }
        /// <summary>
        /// 是否锁定
        /// </summary>
        int IsLock { get; set; }
        /// <summary>
        /// 是否删除
        /// </summary>
        bool IsDel { get; set; }
        /// <summary>
        /// 是否允许多人登录 -1 所有方式登录
        /// </summary>
        int MultiLogin { get; set; }
    }


    /// <summary>
    /// 员工抽象通用属性
    /// </summary>
    public interface IEmployee
    {
        #region IEmployee 成员

        /// <summary>
        /// 姓名
        /// </summary>
        string Name { get; set; }
     
        /// <summary>
        /// 国籍
        /// </summary>
        string Nationality { get; set; }
        /// <summary>
        /// 性别
        /// </summary>
        int Sex { get; set; }
        /// <summary>
        /// 出生日期
        /// </summary>
        SmartDate? Birthday { get; set; }
       /// <summary>
        /// 地址
        /// </summary>
        string Address { get; set; }
        /// <summary>
        /// 移动电话
        /// </summary>
        string MobilePhone { get; set; }
        /// <summary>
        /// 身份证号码
        /// </summary>
        string IDNumber { get; set; }

        #endregion
    }
}
