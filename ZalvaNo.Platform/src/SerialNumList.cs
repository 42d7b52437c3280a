/*
 * Loads every serial-number record from PKPM_SerialNum into the list and deletes one record by its
 * ID. Serial numbers are passed through Crypt.DecryptStr as they are read, so the items hold the
 * decrypted text rather than the stored value.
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
    public class SerialNumList : ConChildBizList<SerialNumList, SerialNumBiz>
    {        
        /// <summary>
        /// The criteria argument is ignored, and the unfiltered SELECT loads all rows. List change
        /// events stay off until the reader has been closed.
        /// </summary>
        protected override void DataPortal_Fetch(object criteria)
        {
            var db = DatabaseFactory.CreateDatabase("DBConnect");
            string strQuery = "SELECT ID,SerialNum,SoftwareType,TimeLimit,Used,UserName,ModifyDate,Remark FROM PKPM_SerialNum";
            IDataReader reader = db.ExecuteReader(System.Data.CommandType.Text, strQuery);
            SafeDataReader Reader = new SafeDataReader(reader);
            RaiseListChangedEvents = false;
            while (Reader.Read())
            {
                SerialNumBiz pkpm = new SerialNumBiz();
                pkpm.Id = Reader.GetString("ID");
                pkpm.SerialNum = Crypt.DecryptStr(Reader.GetString("SerialNum"), "", "");
                pkpm.SoftwareType = Reader.GetString("SoftwareType");
                pkpm.TimeLimit = Reader.GetString("TimeLimit");
                // Used and ModifyDate are read with typed getters, while TimeLimit is kept as a
                // string.
                pkpm.Used = Reader.GetBoolean("Used");
                pkpm.UserName = Reader.GetString("UserName");
                pkpm.ModifyDate = Reader.GetDateTime("ModifyDate");
                pkpm.Remark = Reader.GetString("Remark");
                pkpm.DoMarkAsOld();
                this.Add(pkpm);
            }
            Reader.Close();
            RaiseListChangedEvents = true;
        }

        protected override void DataPortal_Delete(object criteria)
        {
            // A criteria object of any type other than SingleCriteria<SerialNumList, string> makes
            // the cast null, and reading Value then throws NullReferenceException.
            string id = (criteria as SingleCriteria<SerialNumList, string>).Value;
            var db = DatabaseFactory.CreateDatabase("DBConnect");
            string strQuery = "DELETE FROM PKPM_SerialNum WHERE ID=@ID";
            DbCommand command = db.GetSqlStringCommand(strQuery);
            db.AddInParameter(command, "@ID", DbType.String, id);
            db.ExecuteNonQuery(command);
        }


    }
}
