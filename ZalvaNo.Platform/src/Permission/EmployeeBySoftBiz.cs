/*
 * Represents one row of T_E_Sys_UserSoftlist that links an employee to a software package, and
 * writes or deletes that row as a child of EmployeeBySoftList. The owning list supplies the
 * software name when the row is saved. The Exist flag chooses between an UPDATE keyed on T_ID and
 * an INSERT.
 */
using System;
using ZalvaNo.Core;
using ZalvaNo.Platform.PermissionBiz;

namespace ZalvaNo.Platform.Permission
{
    [Serializable]
    public class EmployeeBySoftBiz : BaseEmployeeBiz<EmployeeBySoftBiz>
    {
        private int _Sex;
        private string _SoftName;
        public EmployeeBySoftBiz()
            : base()
        {
            // A new item gets a fresh GUID string as its key. EmployeeBySoftList's fetch
            // overwrites it with the stored T_ID.
            this.Id = Guid.NewGuid().ToString();

        }
        [PropertyBind("性别",100,true,SerachGridType.Combox1)]
        public string CSex
        {
            get
            {
                // Casts the numeric Sex to EnumClass.HSex and returns the EnumInfo text of that
                // value.
                return EnumInfoAttribute.GetText((EnumClass.HSex)this.Sex);
            }
        }
        public int Sex
        {
            get { return _Sex; }
            set { _Sex = value; }
        }
        public string SoftName
        {
            get { return _SoftName; }
            set { _SoftName = value; }
        }

        private string _EmployeeID="";
        public string EmployeeID
        {
            get
            {
                return this._EmployeeID;
            }
            set
            {
                // PropertyHasChanged is called only when the value actually differs. Assigning the
                // same id, including the initial empty string, raises nothing.
                if (this._EmployeeID != value)
                {
                    this._EmployeeID = value;
                    PropertyHasChanged("EmployeeID");

                }
            }
        }
        protected override void Child_InsertUpdate(bool Exist, params object[] parameters)
        {
            // parameters[0] must be the owning EmployeeBySoftList. Any other object makes the as
            // cast null, and this line then throws NullReferenceException.
            this.SoftName = (parameters[0] as EmployeeBySoftList).SoftwareName;
            string[] fields = new string[] { "T_ID", "T_Software", "T_UserID", "T_Remark" };
            // The values line up by index with fields, so T_UserID receives EmployeeID. That is
            // the column the list's fetch joins users and employees on.
            object[] fieldValues = new object[] { this.Id, SoftName, this.EmployeeID, this.Remark };
            string sqlString = "";
            if (Exist)
                sqlString = Database.GetUpdateSQLString("[T_E_Sys_UserSoftlist]", fields, fields[0], (string)fieldValues[0]);
            else
                sqlString = Database.GetInsertSQLString("[T_E_Sys_UserSoftlist]", fields);
            Database.ExecuteNonQuery("DBConnect", sqlString, fields, fieldValues);
            this.DoMarkAsOld();
        }

        [WCFNet.Transactional(WCFNet.TransactionalTypes.TransactionScope)]
        protected void Child_DeleteSelf()
        {
            var db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase("DBConnect");
            string strQuery = " Delete From [T_E_Sys_UserSoftlist] where T_ID=@T_ID";
            System.Data.Common.DbCommand command = db.GetSqlStringCommand(strQuery);
            db.AddInParameter(command, "@T_ID", System.Data.DbType.String, this.Id);
            db.ExecuteNonQuery(command);
            this.DoMarkAsOld();
        }


    }


}
