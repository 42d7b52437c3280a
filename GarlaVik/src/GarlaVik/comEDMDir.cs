/*
 * Collects directory rows from COM callers and saves them as one batch. Callers first call
 * SetItemValue once per row, which adds each row to a list the instance keeps, and then call Save,
 * which writes that whole list in one operation. Save does not empty the list. Failures are
 * reported to the caller as a boolean rather than as an exception.
 */
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;
using FENBEVO.EDMBiz;

namespace GarlaVik
{
    /// <summary>
    ///  类名：comEDMDir
    ///  描述：組件服建设工程资料管理Table属性目录接口
    ///  功能：接收建设工程资料属性表目录结构的添加/更新
    ///        提供格式：ID,Name,SN,PSN,PrjID,Flag,remark
    /// </summary>
    /// 
    #region 接口 InteropEDMDirInterface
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
    [Guid("87796E96-EC28-5970-91C3-A395F4F4A7D9")]
    public class comEDMDir : ServicedComponent, InteropEDMDirInterface
    {
        /// <summary>
        /// Holds the rows added by SetItemValue until Save writes them. It is created once in the
        /// constructor, so every call on the same instance adds to this same list.
        /// </summary>
        EDMDirList dirListBiz;
        public comEDMDir()
        {
            dirListBiz = new EDMDirList();
        }

        /// <summary>
        ///  方法名：SetItemValue
        ///  描述：实现组件COM传入表属性目录结构数据
        ///  参数：目录表结构字段数据
        ///  返回值：无
        ///  其它：无
        /// </summary>
        #region SetItemValue
        public void SetItemValue(string ID, string Name, string SN, string PSN, string PrjID, int Flag, string Remark)
        {

            EDMDirBiz item = new EDMDirBiz() 
            {
                Id = ID,
                Name = Name,
                SN = SN,
                PSN = PSN,
                PrjID = PrjID,
                Flag = Flag,
                Remark = Remark,               
            };
            // Each row is marked as a new child before it joins the list, so its state is already
            // set when the list's Save runs.
            item.DoMarkAsChild();
            item.DoMarkAsNew();
            dirListBiz.Add(item);
        }
        #endregion

        /// <summary>
        ///  方法名：Save
        ///  描述：实现表属性目录结构信息的添加更新
        ///  参数：无
        ///  返回值：返回更新结果
        ///  其它：无
        /// </summary>
        #region Save
        public bool Save()
        {
            bool flag;
            // When there are no rows, nothing is written and Save still returns true.
            if (dirListBiz.Count > 0)
            {
                try
                {
                    // The list's project comes from the first row only. For example, rows with
                    // PrjID P1 and then P2 give the list P1.
                    dirListBiz.PrjID = dirListBiz[0].PrjID;
                    dirListBiz.Save();
                    flag = true;
                }
                catch
                {
                    // Any exception from the batch save is caught here, and the COM caller only
                    // sees false.
                    flag = false;
                }
            }
            else
                flag = true;
            return flag;
        }
        #endregion
    }
}
#endregion
