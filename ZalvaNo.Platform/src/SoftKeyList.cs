/*
 * Loads every row of T_E_SoftwareList into SoftKeyBiz items and deletes one row by id. During
 * fetch each KKey string is decrypted and split on '#', and K1 to K4 are filled from parts 1 to 4
 * only when there are exactly five parts. Part 0 is not read.
 */
using System;
using System.Text;
using WCFNet;
using WCFNet.Data;
using ZalvaNo.Core;

namespace ZalvaNo.Platform
{
    [Serializable]
    public class SoftKeyList : ConChildBizList<SoftKeyList, SoftKeyBiz>
    {
        protected override void DataPortal_Fetch(object criteria)
        {
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase("DBConnect");
            string sql = "SELECT T_ID, KK, K1, K2, K3, K4, KKey, T_SoftwareName, T_WBS, T_PWBS, T_Remark FROM T_E_SoftwareList";

            // No filter is applied, so the list holds every software row.
            SafeDataReader dr = new SafeDataReader(db.ExecuteReader(System.Data.CommandType.Text, sql));
            this.RaiseListChangedEvents = false;
            while (dr.Read())
            {
                SoftKeyBiz item = new SoftKeyBiz();
                item.Id = dr.GetString("T_ID");
                item.KK = dr.GetInt32("KK");
                item.KKString = dr.GetString("KKey");
                item.SoftwareName = dr.GetString("T_SoftwareName");
                item.Wbs = dr.GetString("T_WBS");
                item.Pwbs = dr.GetString("T_PWBS");
                item.Remark = dr.GetString("T_Remark");
                string sbase = Crypt.DecryptStr(item.KKString, "", "");
                // Any other part count leaves K1 to K4 at their defaults; with five parts, a
                // non-numeric part makes Convert.ToInt32 throw a FormatException and stops the
                // fetch.
                string[] arrStr = sbase.Split('#');
                if (arrStr.Length == 5)
                {
                    item.K1 = Convert.ToInt32(arrStr[1]);
                    item.K2 = Convert.ToInt32(arrStr[2]);
                    item.K3 = Convert.ToInt32(arrStr[3]);
                    item.K4 = Convert.ToInt32(arrStr[4]);
                }
                // Items are marked old so a later save updates them rather than inserting them
                // again.
                item.DoMarkAsOld();
                this.Add(item);

            }
            dr.Close();
            this.RaiseListChangedEvents = true;
        }

        protected override void DataPortal_Delete(object criteria)
        {
            // The criteria must be a SingleCriteria<SoftKeyList, string>; any other type makes the
            // cast yield null, and reading Value then throws.
            string id = (criteria as SingleCriteria<SoftKeyList, string>).Value;
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase("DBConnect");
            string sql = "DELETE FROM T_E_SoftwareList WHERE T_ID=@T_ID";
            System.Data.Common.DbCommand cmd = db.GetSqlStringCommand(sql);
            db.AddInParameter(cmd, "@T_ID", System.Data.DbType.String, id);
            db.ExecuteNonQuery(cmd);

        }
    }
}
