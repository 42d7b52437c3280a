/*
 * Base for version records that a subclass loads through the data portal. GetVersion asks
 * DataPortal.Fetch for a T with an empty string criterion, and the subclass's DataPortal_Fetch
 * fills Id, Version, VerLog and VerUpdateDate. CompareVersion is the shared numeric check that
 * subclasses use both to pick the newest row and to decide whether a save goes ahead. The
 * self-referencing constraint on T lets the static GetVersion return the concrete subclass type.
 */
using System;
using WCFNet;

namespace ZalvaNo.Core
{
    /// <summary>
    /// 基础版本信息
    /// </summary>
    [Serializable]
    public abstract class BaseVersion<T>
        where T : BaseVersion<T>
    {
        private string _Id;
        private string _Version;
        private string _VerLog;
        private SmartDate _VerUpdateDate;

        public string Id
        {
            get { return _Id; }
            set { _Id = value; }
        }

        /// <summary>
        /// 版本号，格式为2.1.0.5
        /// </summary>
        public string Version
        {
            get { return this._Version; }
            set
            {
                if (value == this._Version)
                    return;
                this._Version = value;
            }
        }
        public string VerLog
        {
            get { return _VerLog; }
            set { _VerLog = value; }
        }
        public SmartDate VerUpdateDate
        {
            get { return _VerUpdateDate; }
            set { _VerUpdateDate = value; }
        }

        /// <summary>
        /// 比较版本
        /// </summary>
        /// <param name="CanDownloadVersion"></param>
        /// <param name="CurrentVersion"></param>
        /// <returns>true:CanDownloadVersion大于CurrentVersion，false:CanDownloadVersion小于CurrentVersion</returns>
        public static bool CompareVersion(string CanDownloadVersion, string CurrentVersion)
        {
            // Null or empty on either side gives false, so a version that is still unset is never
            // reported as newer or older.
            if (string.IsNullOrEmpty(CanDownloadVersion) || string.IsNullOrEmpty(CurrentVersion))
                return false;
            string[] stemp1 = CanDownloadVersion.Trim().Split('.');
            string[] stemp2 = CurrentVersion.Trim().Split('.');
            if (stemp1.Length < 3 || stemp2.Length < 3)
                return false;
            if (Convert.ToInt32(stemp1[0]) > Convert.ToInt32(stemp2[0]))
                return true;
            else if (Convert.ToInt32(stemp1[0]) < Convert.ToInt32(stemp2[0]))
                return false;
            else
            {
                if (Convert.ToInt32(stemp1[1]) > Convert.ToInt32(stemp2[1]))
                    return true;
                else if (Convert.ToInt32(stemp1[1]) < Convert.ToInt32(stemp2[1]))
                    return false;
                else
                {
                    if (Convert.ToInt32(stemp1[2]) > Convert.ToInt32(stemp2[2]))
                        return true;
                    else
                        return false;
                }
            }
        }

        public static T GetVersion()
        {
            // The empty criterion carries no filter; the subclass's DataPortal_Fetch decides what
            // is loaded.
            return DataPortal.Fetch<T>(new SingleCriteria<T, string>(""));
        }

        protected abstract void DataPortal_Fetch(SingleCriteria<T, string> Criteria);
    }
}
