using System;
using ZalvaNo.Core;

namespace ZalvaNo.Platform
{
    /// <summary>
    /// 部门目录
    /// </summary>
    [Serializable]
    public enum DepartmentCatalog
    {
        /// <summary>
        /// 集团公司
        /// </summary>
        [EnumInfo("集团公司")]
        Corporation = 1,
        /// <summary>
        /// 子分公司
        /// </summary>
        [EnumInfo("子分公司")]
        Company = 10,
        /// <summary>
        /// 项目组
        /// </summary>
        [EnumInfo("项目组")]
        ProjectDept = 20,
        /// <summary>
        /// 项目管理部
        /// </summary>
        [EnumInfo("项目管理部")]
        ProjectMngDept = 30,
        /// <summary>
        /// 项目
        /// </summary>
        [EnumInfo("项目")]
        ProjectEng = 40,
        /// <summary>
        /// 职能部门
        /// </summary>
        [EnumInfo("职能部门")]
        FunDepartments = 50,
        /// <summary>
        /// 未知
        /// </summary>
        [EnumInfo("未知")]
        UnKnown = 111,
    }

    /// <summary>
    /// 重要性
    /// </summary>
    public enum Important
    {
        /// <summary>
        /// 普通
        /// </summary>
        [EnumInfo("普通消息")]
        Normal = 0,
        /// <summary>
        /// 重要
        /// </summary>
        [EnumInfo("重要消息")]
        Important = 1,
        /// <summary>
        /// 非常重要
        /// </summary>
        [EnumInfo("紧急重要消息")]
        VeryImportant = 2
    }

    /// <summary>
    /// 消息种类
    /// </summary>
    public enum NewsCategory
    {
        /// <summary>
        /// 通用消息
        /// </summary>
        [EnumInfo("通用消息")]
        Normal = 0,
        /// <summary>
        /// 安全计算
        /// </summary>
        [EnumInfo("安全计算消息")]
        AnQuanJiSuan = 1,
        /// <summary>
        /// 资料
        /// </summary>
        [EnumInfo("资料消息")]
        ZiLiao = 2,
        /// <summary>
        /// 网络计划
        /// </summary>
        [EnumInfo("网络计划消息")]
        WangluoJihua = 3,
        /// <summary>
        /// 招投标
        /// </summary>
        [EnumInfo("招投标消息")]
        ZhaoTouBiao = 4
    }




}
