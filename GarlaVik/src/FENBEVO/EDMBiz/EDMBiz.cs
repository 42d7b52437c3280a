using System;
using ZalvaNo.Core;

namespace FENBEVO.EDMBiz
{
    /// <summary>
    /// 工程资料目录项 (ID, Name, SN, PSN, PrjID, Flag, Remark). The table that holds them is not
    /// part of this program, so saving uses the base class's data methods.
    /// </summary>
    [Serializable]
    public class EDMDirBiz : BaseInfoBiz<EDMDirBiz>
    {
        public string Name { get; set; }
        public string SN { get; set; }
        public string PSN { get; set; }
        public string PrjID { get; set; }
        public int Flag { get; set; }
        public string Remark { get; set; }
    }

    /// <summary>The directory items of one project, saved together.</summary>
    [Serializable]
    public class EDMDirList : ConChildBizList<EDMDirList, EDMDirBiz>
    {
        public string PrjID { get; set; }
    }

    /// <summary>工程资料表: one data table file of a project directory.</summary>
    [Serializable]
    public class EDTableBiz : BaseInfoBiz<EDTableBiz>
    {
        public string TableID { get; set; }
        public string XcgID { get; set; }
        public string Name { get; set; }
        public string SN { get; set; }
        public string PID { get; set; }
        public string PrjID { get; set; }
        public byte[] File { get; set; }
        public string UserId { get; set; }
        public DateTime CreateDate { get; set; }
        public DateTime UploadDate { get; set; }
        public DateTime ModifyDate { get; set; }
        public string Remark { get; set; }
    }
}
