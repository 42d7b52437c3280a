/*
 * Saves one document record per call, with the file content passed as a Base64 string. SaveItem
 * decodes the file, fills a business object, and sets it as new or existing from NewItem. It then
 * saves the object at once and reports success as true or false. TestByteString lets a caller
 * check that a Base64 string survives decoding and re-encoding. The instance keeps no state
 * between calls.
 */
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;
using FENBEVO.EDMBiz;

namespace GarlaVik
{
    /// <summary>
    ///  类名：comEDTable
    ///  描述：組件服建设工程资料管理Table对象小档接口
    ///  功能：接收建设工程资料小档的添加/更新
    ///        提供格式：Base64码和流类型
    /// </summary>
    /// 
    #region 接口 InteropEDMTableInterface
    /// <summary> 
    /// ComVisible属性控制单个组件、类、接口、结构、枚举或托管程序集（.NET Framework）公开给 COM。 
    /// </summary> 
    [ComVisible(true)]
    /// <summary> 
    /// 用于强制更好保护二进制兼容性的类接口类型，这可能会因添加公共成员而中断。 
    /// </summary> 
    [ClassInterface(ClassInterfaceType.None)]
    /// <summary> 
    /// GuidAttribute使用提供的 GUID 设置类型库的 GUID。 
    /// </summary> 
    /// 
    [Guid("D3E1168C-AC0E-4CCF-8461-8640925C9BE8")]
    public class comEDTable : ServicedComponent, InteropEDMTableInterface
    {
        public comEDTable()
        {
        }

        public string TestByteString(string base64String)
        {
            // Input that is not valid Base64 throws FormatException. Valid input comes back
            // re-encoded in standard form.
            byte[] bytes = Convert.FromBase64String(base64String);
            return Convert.ToBase64String(bytes);
        }

        public bool SaveItem(string XcgID, string TableID, string Name, string SN, string dirID, string PrjID, string sFile, string UserID,
                         DateTime CreateDate, DateTime UploadDate, DateTime ModifyDate, bool NewItem, string Remark)
        {
            // The Base64 decoding runs here, outside the try block below. An invalid sFile
            // therefore throws to the caller instead of returning false, and a null sFile throws
            // ArgumentNullException.
            EDTableBiz biz = new EDTableBiz()
            {
                TableID = TableID,
                XcgID = XcgID,
                Name = Name,
                SN = SN,
                PID = dirID,
                PrjID = PrjID,
                File = Convert.FromBase64String(sFile),
                UserId = UserID,
                CreateDate = CreateDate,
                UploadDate = UploadDate,
                ModifyDate = ModifyDate,
                Remark = Remark,
            };
            // Only new items get a generated GUID as their Id, so a caller can never supply its
            // own Id through this method.
            if (NewItem == true)
            {
                biz.Id = System.Guid.NewGuid().ToString();
                biz.DoMarkAsNew();
            }
            else
            {
                biz.Id = "";
                biz.DoMarkAsOld();
            }
            // This runs after either branch, so both new and existing items reach Save marked
            // dirty.
            biz.DoMarkDirty();

            try
            {
                biz.Save();
            }
            catch (Exception)
            {
                // A save failure comes back only as false, and the exception details are lost.
                return false;
            }
            return true;
        }
    }
}
#endregion
