/*
 * Represents one row of T_E_Sys_UserSoftlist, which assigns an employee a grade for one software
 * and records who signed the assignment and at which organisational WBS. VipEmployeeBySoftList's
 * fetch creates and fills these items, and the child-save path writes them back with the owning
 * list passed as the first parameter. The Exist flag passed to Child_InsertUpdate decides between
 * insert and update, and Child_DeleteSelf removes the row by T_ID. After each write or delete,
 * CIdentity.RefreshVipUserTable is called so the authorised-user table follows the database.
 */
using System;
using ZalvaNo.Core;
using WCFNet;
using WCFNet.Data;
using ZalvaNo.Platform.PermissionBiz;
using ZalvaNo.Platform.Security;

namespace ZalvaNo.Platform.Permission
{
    [Serializable]
    public class VipEmployeeBySoftBiz : BaseEmployeeBiz<VipEmployeeBySoftBiz>
    {
        private string _EmployeeID = "";
        private UserGrade _SoftGrade;

        /// <summary>
        /// A new item gets a fresh GUID string as its Id, which becomes T_ID on insert; the list's
        /// fetch overwrites it with the stored value.
        /// </summary>
        public VipEmployeeBySoftBiz()
        {

            this.Id = Guid.NewGuid().ToString();
        }


        [PropertyBindAttribute("性别", 100, true, 4)]
        public string CSex
        {
            get
            {
                // Casts the stored integer to EnumClass.HSex and returns that member's display
                // text through its EnumInfoAttribute.
                return EnumInfoAttribute.GetText((EnumClass.HSex)this.Sex); 
            }
        }
        public int Sex
        {
            get;
            set;
        }




        public UserGrade SoftGrade
        {
            get
            {
                return this._SoftGrade;
            }
            set
            {
                // PropertyHasChanged is raised only when the grade actually differs, so assigning
                // the same grade again reports no change.
                if (this._SoftGrade != value)
                {
                    this._SoftGrade = value;
                    this.PropertyHasChanged("SoftGrade");
                }
            }
        }

        /// <summary>
        /// The list's fetch assigns this: 0 for rows the viewer signed or may manage as admin, and
        /// 1 for rows signed within a subordinate WBS; rows rated -1 never reach the list.
        /// </summary>
        [PropertyBindAttribute("可操作", 40, true, 5)]
        public int NTier
        {
            get;
            set;
        }

        [PropertyBindAttribute("级别", 100, true, 4)]
        public string CSoftGrade
        {
            get
            {
                return EnumInfoAttribute.GetText(this._SoftGrade); 
            }
        }
        public string SoftName
        {
            get;
            set;
        }

        public string EmployeeID
        {
            get
            {
                return this._EmployeeID;
            }
            set
            {
                // The same changed-value check as SoftGrade applies here, so only a real change
                // raises PropertyHasChanged.
                if (this._EmployeeID != value)
                {
                    this._EmployeeID = value;
                    this.PropertyHasChanged("EmployeeID");
                }
            }
        }

        [PropertyBindAttribute("组织WBS", 100, true, 4)]
        public string SignedUserWBS { get; set; }
        public string SignedUserID { get; set; }
        /// <summary>
        /// parameters[0] must be the owning VipEmployeeBySoftList; the row always takes its
        /// software name from that list rather than from its own SoftName.
        /// </summary>
        protected override void Child_InsertUpdate(bool Exist, params object[] parameters)
        {
            
            this.SoftName = (parameters[0] as VipEmployeeBySoftList).SoftwareName;
            string[] columns = { 
                "T_ID", 
                "T_Software", 
                "T_UserID", 
                "T_SoftGrade",
                "T_SignedUserWBS", 
                "T_SignedUserID", 
                "T_Remark" 
            };
            // These values must stay in the same order as the columns array, since the two are
            // passed together; the grade is stored as its integer value.
            object[] values = {
                this.Id,
                this.SoftName ,
                this.EmployeeID ,
                (int)this.SoftGrade ,
                this.SignedUserWBS,
                this.SignedUserID ,
                this.Remark  
            };
            string sql = "";
            if (!Exist)
                sql = Database.GetInsertSQLString("[T_E_Sys_UserSoftlist]", columns);
            else
                sql = Database.GetUpdateSQLString("[T_E_Sys_UserSoftlist]", columns, columns[0], (string)values[0]);
            Database.ExecuteNonQuery("DBConnect", sql, columns, values);
            // After a successful write the item is marked old, so a later save issues an UPDATE
            // instead of a second INSERT.
            this.DoMarkAsOld();

            //刷新授权用户表
            CIdentity.RefreshVipUserTable();





        }
        [Transactional(TransactionalTypes.TransactionScope)]
        protected  void Child_DeleteSelf()
        {
            // Deletes straight through the DBConnect database, keyed only on this item's Id.
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase("DBConnect");
            string sql = " Delete From [T_E_Sys_UserSoftlist] where T_ID=@T_ID";
            System.Data.Common.DbCommand cmd = db.GetSqlStringCommand(sql);
            db.AddInParameter(cmd, "@T_ID", System.Data.DbType.String, Id);
            db.ExecuteNonQuery(cmd);
             this.DoMarkAsOld();
           

             // The authorised-user table is refreshed after a delete just as after an insert or
             // update.
             CIdentity.RefreshVipUserTable();
        }


    }
}
