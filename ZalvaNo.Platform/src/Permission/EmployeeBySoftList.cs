/*
 * Holds the assignments of one software package to employees, read from T_E_Sys_UserSoftlist with
 * the user name, employee name and sex joined in. Fetch takes the software name as its criteria
 * and stores it in SoftwareName. Update hands the list itself to its children, and each
 * EmployeeBySoftBiz reads SoftwareName from it when it saves its row. SoftwareName must therefore
 * be set before saving a list that was not fetched.
 */
using System;
using System.Text;
using System.Data;
using System.Data.Common;
using WCFNet;
using WCFNet.Data;
using ZalvaNo.Core;

namespace ZalvaNo.Platform.Permission
{
    [Serializable]
    public class EmployeeBySoftList : ConChildBizList<EmployeeBySoftList, EmployeeBySoftBiz>
    {
        string _SoftwareName;
        int _MaxCount;

        #region 属性
        public string SoftwareName
        {
            get { return _SoftwareName; }
            set { _SoftwareName = value; }
        }
        public int MaxCount
        {
            get { return _MaxCount; }
            set { _MaxCount = value; }
        }
        #endregion
        protected void DataPortal_Fetch(SingleCriteria<EmployeeBySoftList, string> mSoftwareName)
        {
            var db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase("DBConnect");
            // Both joins are LEFT OUTER, so an assignment whose T_UserID has no matching user or
            // employee row is still returned, with null in the joined columns.
            string strQuery = "SELECT A.T_ID, A.T_Software, A.T_Remark, B.UserName, C.EmployeeName, B.EmployeeID, C.Sex FROM T_E_Sys_UserSoftlist AS A LEFT OUTER JOIN T_E_Sys_User AS B ON A.T_UserID = B.EmployeeID LEFT OUTER JOIN T_E_Sys_Employee AS C ON A.T_UserID = C.EmployeeID WHERE (A.T_Software = @Software)";
            DbCommand command = db.GetSqlStringCommand(strQuery);
            db.AddInParameter(command, "@Software", DbType.String, mSoftwareName.Value);
            IDataReader reader = db.ExecuteReader(command);
            SafeDataReader Reader = new SafeDataReader(reader);
            RaiseListChangedEvents = false;
            this.SoftwareName = mSoftwareName.Value;
            while (Reader.Read())
            {
                EmployeeBySoftBiz pkpm = new EmployeeBySoftBiz();
                pkpm.Id = Reader.GetString("T_ID");
                // SoftName is taken from the criteria and not from the T_Software column. The
                // WHERE clause already makes the two equal.
                pkpm.SoftName = mSoftwareName.Value;
                pkpm.Sex = Reader.GetInt32("Sex");
                pkpm.EmployeeID= Reader.GetString("EmployeeID");
                pkpm.LoginName = Reader.GetString("UserName");
                pkpm.Name = Reader.GetString("EmployeeName");                
                pkpm.Remark = Reader.GetString("T_Remark");
                pkpm.DoMarkAsOld();
                pkpm.DoMarkAsChild();
                this.Add(pkpm);
            }

            RaiseListChangedEvents = true;
            Reader.Close();
        }
        [WCFNet.Transactional(WCFNet.TransactionalTypes.TransactionScope)]
        protected override void DataPortal_Update()
        {
            // The list passes itself as the parameter that EmployeeBySoftBiz.Child_InsertUpdate
            // reads as parameters[0].
            this.Child_Update(this);  
        }

    }


}
