/*
 * Keeps the newest client version listed in the PSYS_Client_Version table. Fetch reads every row
 * and keeps the highest version by CompareVersion, so GetVersion returns that newest row. Create
 * gives a new object a fresh Guid Id, and Save goes through DataPortal_Update, which first fetches
 * the newest stored version and inserts this one only when the stored one is not strictly newer.
 */
using System;
using WCFNet;
using WCFNet.Data;

namespace ZalvaNo.Core
{
    /// <summary>
    /// 客户端可下载版本
    /// </summary>
    [Serializable]
    public class ClientCanDownloadVersion : BaseVersion<ClientCanDownloadVersion>
    {
        private ClientCanDownloadVersion()
        { }

        protected override void DataPortal_Fetch(SingleCriteria<ClientCanDownloadVersion, string> Criteria)
        {
            Microsoft.Practices.EnterpriseLibrary.Data.Database myDataBase = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase("DBConnect");
            string sqlstr = "Select S_ID,S_ClientVersion,S_UpdateDate,S_UpdateLog,S_Remo FROM PSYS_Client_Version ORDER BY S_ClientVersion DESC";
            SafeDataReader dr = new SafeDataReader(myDataBase.ExecuteReader(System.Data.CommandType.Text, sqlstr));
            // Every row is read and the greatest version is kept; with an empty table the fields
            // keep their defaults and Version stays null.
            while (dr.Read())
            {
                // The SQL sorts the version column as text, so the order is not trusted and each
                // row is compared numerically. A row equal to the kept version still overwrites
                // it, so among equal versions the last row read wins.
                if (BaseVersion<ClientCanDownloadVersion>.CompareVersion(this.Version, dr.GetString("S_ClientVersion")))
                    continue;
                this.Id = dr.GetString("S_ID");
                this.Version = dr.GetString("S_ClientVersion");
                this.VerUpdateDate = dr.GetSmartDate("S_UpdateDate");
                this.VerLog = dr.GetString("S_UpdateLog");
            }
            dr.Close();
        }

        public static ClientCanDownloadVersion Create()
        {
            return DataPortal.Create<ClientCanDownloadVersion>();
        }

        protected void DataPortal_Create()
        {
            this.Id = Guid.NewGuid().ToString();
        }

        public ClientCanDownloadVersion Save()
        {
            return DataPortal.Update<ClientCanDownloadVersion>(this);
        }

        protected void DataPortal_Update()
        {
            ClientCanDownloadVersion cdv = BaseVersion<ClientCanDownloadVersion>.GetVersion();
            // Inserts when the stored version is equal, older or absent: stored "2.1.0" and saving
            // "2.1.0" inserts, while stored "2.2.0" and saving "2.1.5" skips the insert without
            // any error.
            if (!BaseVersion<ClientCanDownloadVersion>.CompareVersion(cdv.Version, this.Version))
            {
                string[] paramNames = { "S_ID", "S_ClientVersion", "S_UpdateDate", "S_UpdateLog", "S_Remo" };
                // The update date is the time of saving, not VerUpdateDate, and the remark column
                // is always written as an empty string.
                object[] paramValues = { this.Id, this.Version, DateTime.Now, this.VerLog, "" };
                string strinsert = Database.GetInsertSQLString("PSYS_Client_Version", paramNames);
                Database.ExecuteNonQuery("DBConnect", strinsert, paramNames, paramValues);
            }
        }

    }
}
