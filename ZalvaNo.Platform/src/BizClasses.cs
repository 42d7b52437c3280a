using System;
using WCFNet;
using ZalvaNo.Core;

namespace ZalvaNo.Platform
{
    /// <summary>调用上下文: the user and the function an action is done for (written to the log).</summary>
    [Serializable]
    public class MyContext
    {
        public UserInfo CurrUserInfo { get; set; }
        public FunctionInfo CurrFunction { get; set; }
    }

    /// <summary>功能节点: a function of the program (T_E_Sys_FunNode), by id and name.</summary>
    [Serializable]
    public sealed class FunctionInfo : CustomCodeInfo<FunctionInfo>
    {
    }

    /// <summary>工程: a project of a department (T_E_Project).</summary>
    [Serializable]
    public class ProjectByDeptBiz : BaseInfoBiz<ProjectByDeptBiz>
    {
        public string DeptID { get; set; }
        public string TWBS { get; set; }
        public string ProjectName { get; set; }
        public string PrjType { get; set; }
        public string ProjectMngr { get; set; }
        public string ManagerPhone { get; set; }
        public string MajorType { get; set; }
        public SmartDate PrjStartDate { get; set; }
        public string PrjAddress { get; set; }
        public string DepConstruct { get; set; }
        public string DepDesign { get; set; }
        public string DepCheck { get; set; }
        public string ConArea { get; set; }
        public string Remark { get; set; }
    }

    /// <summary>序列号: a serial number for a software, with its time limit.</summary>
    [Serializable]
    public class SerialNumBiz : BaseInfoBiz<SerialNumBiz>
    {
        public string SerialNum { get; set; }
        public string SoftwareType { get; set; }
        public string TimeLimit { get; set; }
        public bool Used { get; set; }
        public string UserName { get; set; }
        public DateTime ModifyDate { get; set; }
        public string Remark { get; set; }
    }

    public static class SoftCommon
    {
        /// <summary>
        /// Key under which a software is stored: its number, or "number@name" for a named
        /// licence ("2400" or "2400@B" for the name "X@B"), as the key rights are read.
        /// </summary>
        public static string GetSoftKeyName(string softwareName, int softNo)
        {
            int at = (softwareName ?? string.Empty).IndexOf('@');
            return at < 0 ? softNo.ToString() : softNo + "@" + softwareName.Substring(at + 1);
        }
    }
}

namespace ZalvaNo.Platform.Permission
{
    /// <summary>软件授权列表 of one employee.</summary>
    [Serializable]
    public class SoftByEmployeeList : ConChildBizList<SoftByEmployeeList, SoftByEmployeeBiz>
    {
        public string EmployeeID { get; set; }
    }
}
