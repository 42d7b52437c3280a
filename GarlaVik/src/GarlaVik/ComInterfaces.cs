using System;
using System.Runtime.InteropServices;

namespace GarlaVik
{
    /// <summary>COM interface of comEDMDir: directory items of the engineering data, saved as one batch.</summary>
    [ComVisible(true)]
    [Guid("5A4E3B5C-1D7E-4E0A-9B8C-2F6D1C3E7A01")]
    public interface InteropEDMDirInterface
    {
        void SetItemValue(string ID, string Name, string SN, string PSN, string PrjID, int Flag, string Remark);
        bool Save();
    }

    /// <summary>COM interface of comEDTable: one data table file (Base64) of the engineering data.</summary>
    [ComVisible(true)]
    [Guid("5A4E3B5C-1D7E-4E0A-9B8C-2F6D1C3E7A02")]
    public interface InteropEDMTableInterface
    {
        string TestByteString(string base64String);
        bool SaveItem(string XcgID, string TableID, string Name, string SN, string dirID, string PrjID, string sFile, string UserID,
                      DateTime CreateDate, DateTime UploadDate, DateTime ModifyDate, bool NewItem, string Remark);
    }

    /// <summary>COM interface of comProjectList: the project list as XML.</summary>
    [ComVisible(true)]
    [Guid("5A4E3B5C-1D7E-4E0A-9B8C-2F6D1C3E7A03")]
    public interface InteropEDMProjectList
    {
        string GetPrjList();
    }
}
