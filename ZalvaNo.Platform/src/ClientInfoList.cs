/*
 * Loads every client record from the PKPM_ClientInfo table into the list and deletes a single
 * record by its T_ID. Fetch reads each row's columns as strings into a new ClientInfoBiz, while
 * Delete takes the id from a SingleCriteria and runs a parameterised DELETE.
 */
namespace ZalvaNo.Platform
{
    using ZalvaNo.Platform;
    using ZalvaNo.Core;
    using System;
    using System.Text;
    using Microsoft.Practices.EnterpriseLibrary.Data;
    using System.Data.Common;
    using System.Data;
    using WCFNet.Data;
    using WCFNet;


    [Serializable]
    public class ClientInfoList : ConChildBizList<ClientInfoList, ClientInfoBiz>
    {
        /// <summary>
        /// The criteria argument is not used. The query has no WHERE clause, so every row in the
        /// table is loaded, and an empty table leaves the list empty.
        /// </summary>
        protected override void DataPortal_Fetch(object criteria)
        {
            var db = DatabaseFactory.CreateDatabase("DBConnect");
            string strQuery = "SELECT T_ID,T_Name,T_Department,T_Email,T_Phone,T_Telephone,T_Address,T_VerityType, T_SoftwareType, T_Date,T_Remark FROM PKPM_ClientInfo";
            IDataReader reader = db.ExecuteReader(System.Data.CommandType.Text, strQuery);
            SafeDataReader Reader = new SafeDataReader(reader);
            // List change notifications are switched off while rows are added in bulk. They are
            // switched back on only after the reader is closed.
            RaiseListChangedEvents = false;
            while (Reader.Read())
            {
                ClientInfoBiz pkpm = new ClientInfoBiz();
                pkpm.Id = Reader.GetString("T_ID");
                pkpm.Name = Reader.GetString("T_Name");
                pkpm.Dept = Reader.GetString("T_Department");
                pkpm.Email = Reader.GetString("T_Email");
                pkpm.Phone = Reader.GetString("T_Phone");
                pkpm.Telephone = Reader.GetString("T_Telephone");
                pkpm.Address = Reader.GetString("T_Address");
                pkpm.VerityType = Reader.GetString("T_VerityType");
                pkpm.SoftwareType = Reader.GetString("T_SoftwareType");
                pkpm.Date = Reader.GetString("T_Date");
                pkpm.Remark = Reader.GetString("T_Remark");
                // Each item is marked old once its fields are filled from the row.
                // EmployeeBySoftBiz makes the same call after it writes its row.
                pkpm.DoMarkAsOld();
                this.Add(pkpm);
            }
            Reader.Close();
            RaiseListChangedEvents = true;
        }

        protected override void DataPortal_Delete(object criteria)
        {
            // If criteria is not a SingleCriteria<ClientInfoList, string>, the as cast yields null
            // and reading Value throws NullReferenceException.
            string id = (criteria as SingleCriteria<ClientInfoList, string>).Value;
            var db = DatabaseFactory.CreateDatabase("DBConnect");
            string strQuery = "DELETE FROM PKPM_ClientInfo WHERE T_ID=@T_ID";
            DbCommand command = db.GetSqlStringCommand(strQuery);
            db.AddInParameter(command, "@T_ID", DbType.String, id);
            db.ExecuteNonQuery(command);
        }


    }
}
