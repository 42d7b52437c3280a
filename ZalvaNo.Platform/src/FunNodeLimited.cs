/*
 * Read-only record of whether one user may read, create, modify or delete under one function code.
 * Each static Get overload builds an instance holding the ids and passes it to DataPortal.Fetch as
 * the criteria. DataPortal_Fetch then queries the role tables and sets the four flags from fixed
 * character positions of FunLimit. An empty function code skips the database and grants all four
 * rights. The four-bool constructor builds a fixed result directly.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Data.Odbc;
using System.Text;
using WCFNet;
using WCFNet.Data;
using Microsoft.Practices.EnterpriseLibrary.Data;
using Microsoft.Practices.EnterpriseLibrary.Data.Sql;
using ZalvaNo.Core;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;

namespace ZalvaNo.Platform
{
    [Serializable()]
    public sealed class FunNodeLimited : ReadOnlyBase<FunNodeLimited>
    {
        //公司部门
        string DeptId = "";

        //待判断的员工ID
        string UserId = "";

        //待判断功能编码
        string FunId = "";

        /// <summary>
        /// All four flags start false, and the fetch can only turn them true, so a user with no
        /// matching role row gets no rights.
        /// </summary>
        bool _CanRead = false;

        bool _CanNew = false;

        bool _CanModify = false;

        bool _CanDelete = false;

        public FunNodeLimited() 
        {
            //空权限
        }
        //增加部门标识，考虑兼任情况
        public FunNodeLimited(string deptId, string userId, string funId)
        {
            this.DeptId = deptId;
            this.UserId = userId;
            this.FunId = funId;
        }
        public FunNodeLimited(string userId, string funId)
        {
            this.UserId = userId;
            this.FunId = funId;
        }

        public FunNodeLimited(bool bCanRead, bool bCanNew, bool bCanModify, bool bCanDelete)
        {
            this._CanRead = bCanRead;
            this._CanNew = bCanNew;
            this._CanModify = bCanModify;
            this._CanDelete = bCanDelete;
        }		
		
        public bool CanRead
        {
            get
            {
                return _CanRead;
            }
        }

        public bool CanNew
        {
            get
            {
                return _CanNew;
            }
        }
        public bool CanModify
        {
            get
            {
                return _CanModify;
            }
        }
        public bool CanDelete
        {
            get
            {
                return _CanDelete;
            }
        }
        public static FunNodeLimited Get(string deptId, string userId, string funId)
        {
            // This instance only carries the ids as criteria; the flags are set on the object the
            // fetch fills, which reads the ids from it.
            FunNodeLimited w = new FunNodeLimited(deptId, userId, funId);
            return DataPortal.Fetch<FunNodeLimited>(w);
        }
        public static FunNodeLimited Get(string userId, string funId)
        {
            // A null or empty function code returns full rights with UserId kept and no query.
            if (string.IsNullOrEmpty(funId))
            {
                FunNodeLimited bFunc = new FunNodeLimited(true, true, true, true);
                bFunc.UserId = userId;
                return bFunc;
            }
            else
            {
                FunNodeLimited w = new FunNodeLimited(userId, funId);
                return DataPortal.Fetch<FunNodeLimited>(w);
            }
        }
        
        void DataPortal_Fetch(FunNodeLimited criteria)
        {
            Database db = DatabaseFactory.CreateDatabase("DBConnect");

            string query = "";

            // On Access the function is SubSTR, and " AND " replaces the second " ON ". The role
            // condition then joins the earlier ON clause, giving "ON c.EmployeeID =d.EmployeeID
            // AND b.RoleID = c.RoleID".
            string SubString = "SubString";
            string ON = " ON ";
            if (Core.Database.DataBaseType == DataBaseType.Access)
            {                
                SubString = "SubSTR";
                ON = " AND ";
            }
            DbCommand command;
            // DeptId is "" unless the three-argument constructor set it. A non-empty value picks
            // the query that joins the department-employee table and filters on @DeptId, which
            // supports a person who holds posts in more than one department.
            if (criteria.DeptId != string.Empty)
            {
                // Each column is MAX over the user's roles of one character of FunLimit: position
                // 1 is read, 2 new, 3 modify and 4 delete. Roles holding "1000" and "0110" give
                // "1","1","1","0", so the user can read, create and modify but not delete.
                query = " SELECT b.FunID, MAX({0}(b.FunLimit, 1, 1)) AS canRead, MAX({0}(b.FunLimit, 2, 1)) AS canNew, MAX({0}(b.FunLimit, 3, 1))   AS canModify, MAX({0}(b.FunLimit, 4, 1)) AS canDelete FROM T_E_Sys_RoleLimit AS b INNER JOIN   T_E_Sys_RoleEmployee as c Inner Join T_E_SYs_DeptEmployee as d ON c.EmployeeID =d.EmployeeID  {1} b.RoleID = c.RoleID "
                + "WHERE  (d.DeptID = @DeptId) AND (d.EmployeeID = @UserId) AND  (b.FunID = @FunId) GROUP BY b.FunID ---)abc";

                query = string.Format(query, SubString, ON);
                command = db.GetSqlStringCommand(query);
                db.AddInParameter(command, "@DeptId", DbType.String, criteria.DeptId ?? string.Empty);
            }
            else
            {
                query = " Select b.FunID,Max({0}(b.FunLimit,1,1)) as CanRead ,Max({0}(b.FunLimit,2,1)) as CanNew, Max({0}(b.FunLimit,3,1))  As CanModify,Max({0}(b.Funlimit,4,1)) as CanDelete  From T_E_Sys_RoleLimit As b Inner Join T_E_Sys_User as c Inner Join T_E_Sys_RoleEmployee as d On c.EmployeeID=d.EmployeeID  {1} b.RoleID= d.RoleID  where d.EmployeeID=@UserId And b.FunID=@FunId Group By b.FunID";
                query = string.Format(query, SubString,ON);
                command = db.GetSqlStringCommand(query);
            }
            // Null ids are sent as empty strings, so no parameter value is null.
            db.AddInParameter(command, "@UserId", DbType.String, criteria.UserId ?? string.Empty);
            db.AddInParameter(command, "@FunId", DbType.String, criteria.FunId ?? string.Empty);

            SafeDataReader reader = new SafeDataReader(db.ExecuteReader(command));
            // The query filters one FunID and groups by it, so it returns at most one row; the
            // loop reads that row and stops. Only the character "1" counts as a grant.
            while (reader.Read())
            {
                _CanRead = (_CanRead || reader.GetString("canRead") == "1") ? true : false;
                _CanNew = (_CanNew || reader.GetString("canNew") == "1") ? true : false;
                _CanModify = (_CanModify || reader.GetString("canModify") == "1") ? true : false;
                _CanDelete = (_CanDelete || reader.GetString("canDelete") == "1") ? true : false;

                break;
            }
            reader.Close();

        }


    }


}
