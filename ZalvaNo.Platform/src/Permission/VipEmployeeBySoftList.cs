/*
 * Loads the employee assignments for one software name and limits them to what the signed-in user
 * may see in the department WBS tree. Fetch first resolves the current user's id and department
 * WBS. It then reads every T_E_Sys_UserSoftlist row for that software, joined to user and employee
 * details, and rates each row with an NTier value. Only rows rated 0 or 1 are added. Each child
 * copies the list's SoftwareName when it is saved, and DataPortal_Update saves all children inside
 * a transaction scope.
 */
using System;
using System.Text;
using ZalvaNo.Core;
using WCFNet;
using WCFNet.Data;
using ZalvaNo.Platform.Security;
using ZalvaNo.Platform.PermissionBiz;

namespace ZalvaNo.Platform.Permission
{
    [Serializable]
    public class VipEmployeeBySoftList : ConChildBizList<VipEmployeeBySoftList, VipEmployeeBySoftBiz>
    {

        public string SoftwareName
        {
            get;
            set;
        }
        public int MaxConnect
        {
            get;
            set;
        }
        public int GradeConnect { get; set; }
        public decimal Multiple
        {
            get;
            set;
        }
        public string SignedUserWBS { get; set; }
        public string SignedUserID { get; set; }
        /// <summary>
        /// The criteria value is the software name; it filters the query and becomes this list's
        /// SoftwareName.
        /// </summary>
        protected void DataPortal_Fetch(SingleCriteria<VipEmployeeBySoftList, string> mSoftwareName)
        {
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase("DBConnect");
            string sql =
                "SELECT A.T_ID, A.T_Software, A.T_Remark, A.T_SoftGrade,A.T_SignedUserWBS, A.T_SignedUserID, B.UserName, C.EmployeeName, B.EmployeeID,C.Sex " +
                "FROM T_E_Sys_UserSoftlist AS A LEFT OUTER JOIN " +
                "T_E_Sys_User AS B ON A.T_UserID = B.EmployeeID LEFT OUTER JOIN " +
                "T_E_Sys_Employee AS C ON A.T_UserID = C.EmployeeID " +
                "WHERE (A.T_Software = @Software)";
            // The current identity must be a CIdentity; its Id is compared with each row's
            // T_SignedUserID, and its LoginId is used for the admin check.
            this.SignedUserID = (ApplicationContext.User.Identity as CIdentity).Id;
              var loginName = (ApplicationContext.User.Identity as CIdentity).LoginId;
              string sql2 = "SELECT [T_WBS] FROM [T_E_Department] a Left Join T_E_Sys_DeptEmployee b ON a.T_ID=b.[DeptID] where EmployeeID=@EmployeeID ";
            System.Data.Common.DbCommand cmd2 = db.GetSqlStringCommand(sql2);
            db.AddInParameter(cmd2, "@EmployeeID", System.Data.DbType.String, SignedUserID);
            // ExecuteScalar takes the first WBS found for the user's department; if there is none,
            // SignedUserWBS stays null and every row not signed by the user falls into the
            // superior branch, rated -1.
            this.SignedUserWBS =   db.ExecuteScalar(cmd2) as string;

            System.Data.Common.DbCommand cmd = db.GetSqlStringCommand(sql);
            db.AddInParameter(cmd, "@Software", System.Data.DbType.String, mSoftwareName.Value);
            SafeDataReader dr = new SafeDataReader(db.ExecuteReader(cmd));
            // List-change events stay off while items are added in bulk and are turned back on
            // after the read loop.
            this.RaiseListChangedEvents = false;
            this.SoftwareName = mSoftwareName.Value;
            while (dr.Read())
            {
                VipEmployeeBySoftBiz item = new VipEmployeeBySoftBiz();
                item.Id = dr.GetString("T_ID");
                item.SoftGrade = (UserGrade)dr.GetInt32("T_SoftGrade");
                item.SoftName = mSoftwareName.Value;
                item.Sex = dr.GetInt32("Sex");
                item.EmployeeID = dr.GetString("EmployeeID");
                item.SignedUserWBS = dr.GetString("T_SignedUserWBS");
                item.SignedUserID = dr.GetString("T_SignedUserID");

                //该layout中，越小权利越大中
                if (loginName.Equals("admin") && string.IsNullOrEmpty(item.SignedUserID) && string.IsNullOrEmpty(item.SignedUserWBS))
                    item.NTier = 0;
                else if (this.SignedUserID.Equals(item.SignedUserID))
                    item.NTier = 0;
                //本身
                else if (this.SignedUserWBS == null || (this.SignedUserWBS.Length > item.SignedUserWBS.Length && this.SignedUserWBS.StartsWith(item.SignedUserWBS)))
                    item.NTier = -1;//组织上级
                else if (this.SignedUserWBS.Length < item.SignedUserWBS.Length && item.SignedUserWBS.StartsWith(this.SignedUserWBS))
                    item.NTier = 1;//组织下级
                else
                    item.NTier = -1;

                item.LoginName = dr.GetString("UserName");
                item.Name = dr.GetString("EmployeeName"); 
                item.Remark = dr.GetString("T_Remark");
                // Marking items old and child means a later save updates their rows through
                // Child_InsertUpdate and does not insert duplicates.
                item.DoMarkAsOld();
                item.DoMarkAsChild();
                // Worked example with the viewer's WBS "0102": a row signed at "01" is a superior,
                // rated -1, and dropped; a row at "010203" is a subordinate, rated 1, and kept; a
                // row at "0103" or an equal-length WBS from another signer is rated -1 and
                // dropped; the viewer's own rows are rated 0 and kept.
                if(item.NTier>-1){
                this.Add(item);
                }
                
                
            }
            this.RaiseListChangedEvents = true;
            dr.Close();
        }

        [Transactional(TransactionalTypes.TransactionScope)]
        protected override void DataPortal_Update()
        {
            // Saves the whole list as the parent of its children, so each child's insert, update
            // or delete runs in the same transaction.
            this.Child_Update(this);
        }
    }
}
