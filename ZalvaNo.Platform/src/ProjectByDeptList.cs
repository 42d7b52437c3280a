/*
 * Loads project rows from table T_E_Project into ProjectByDeptBiz children and saves the list
 * back. The fetch takes another ProjectByDeptList as its criteria, and that object's Flag chooses
 * the query. Flag 0 selects the projects whose T_MID equals the criteria's MID. Flag 1 selects the
 * projects of every department the current user is linked to in T_E_Sys_DeptEmployee. The update
 * hands the whole list to Child_Update inside a transaction scope.
 */
using System;
using System.Text;
using Microsoft.Practices.EnterpriseLibrary.Data;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;
using System.Data;
using System.Data.Common;

using WCFNet;
using WCFNet.Data;
using ZalvaNo.Core;
using ZalvaNo.Platform.Security;
using ZalvaNo.Platform.Permission;

namespace ZalvaNo.Platform
{
    /// <summary>
    /// 项目列表
    /// </summary>
    [Serializable]
    public class ProjectByDeptList : ConChildBizList<ProjectByDeptList, ProjectByDeptBiz>
    {
        #region Business Methods


        /// <summary>
        /// Chooses the fetch query: 0 filters by MID, 1 by the current user's departments, and any
        /// other value leaves the SQL text empty.
        /// </summary>
        private int flag = 0;

        public int Flag
        {
            get { return flag; }
            set
            {

                // Assigns only when the value differs, and raises no change notification.
                if (!flag.Equals(value))
                {
                    flag = value;

                }
            }
        }

        private string departWBS;

        public string DepartWBS
        {
            get { return departWBS; }
            set { departWBS = value; }
        }



        /// <summary>
        /// 通过父对象MID查询项目列表
        /// </summary>
        protected void DataPortal_Fetch(ProjectByDeptList Biz)
        {
            // Uses the connection configured under the name "DBConnect".
            Database db = DatabaseFactory.CreateDatabase("DBConnect");


            string strsql = string.Empty;
            object paramValue = null;
            // The branch is read from the criteria object's Flag, not from this list's own Flag.
            if (Biz.Flag == 0)
            {
                strsql = "SELECT  T_ID, T_MID, T_WBS, T_PrjName, T_Address, T_StartDate, T_PrjManager,T_MngrPhone,T_MajorType, T_PrjType, T_Remark,T_DepConstruct, T_DepDesign, T_DepCheck, T_ConArea FROM T_E_Project WHERE (T_MID = @Param)";
                paramValue = Biz.MID;
            }
            else if (Biz.Flag == 1)
            {
                // This branch selects every column and ignores MID as a filter, so a user in two
                // departments gets the projects of both.
                strsql = "SELECT * FROM T_E_Project WHERE T_MID in (SELECT DeptID FROM T_E_Sys_DeptEmployee WHERE EmployeeID= @Param)";
                paramValue = (ApplicationContext.User.Identity as CIdentity).Id;
            }

            DbCommand cmd = db.GetSqlStringCommand(strsql);
            // Both queries bind one string parameter; a null paramValue (Flag neither 0 nor 1)
            // becomes an empty string through Convert.ToString.
            db.AddInParameter(cmd, "@Param", DbType.String, Convert.ToString(paramValue));

            SafeDataReader dr = new SafeDataReader(db.ExecuteReader(cmd));
            // Copies MID and DepartWBS from the criteria so the loaded list keeps them for later
            // use.
            this.MID = Biz.MID;
            this.DepartWBS = Biz.DepartWBS;
            // Turns off list-changed events during the bulk add; they are turned back on after the
            // loop.
            this.RaiseListChangedEvents = false;
            while (dr.Read())
            {
                ProjectByDeptBiz itemBiz = new ProjectByDeptBiz();
                itemBiz.Id = dr.GetString("T_ID");
                itemBiz.DeptID = dr.GetString("T_MID");
                itemBiz.TWBS = dr.GetString("T_WBS");//编码
                itemBiz.ProjectName = dr.GetString("T_PrjName");//名称
                itemBiz.PrjType = dr.GetString("T_PrjType");//项目类型
                itemBiz.ProjectMngr = dr.GetString("T_PrjManager");//负责人

                itemBiz.ManagerPhone = dr.GetString("T_MngrPhone");//负责人电话

                itemBiz.MajorType = dr.GetString("T_MajorType");//类型
                itemBiz.PrjStartDate = dr.GetSmartDate("T_StartDate");//开工日期
                itemBiz.PrjAddress = dr.GetString("T_Address");//项目地址
                itemBiz.DepConstruct = dr.GetString("T_DepConstruct");//施工单位
                itemBiz.DepDesign = dr.GetString("T_DepDesign");//设计单位
                itemBiz.DepCheck = dr.GetString("T_DepCheck");//监理单位
                itemBiz.ConArea = dr.GetString("T_ConArea");//建筑面积
                itemBiz.Remark = dr.GetString("T_Remark");//备注
                itemBiz.DoMarkAsOld();
                this.Add(itemBiz);
            }
            this.RaiseListChangedEvents = true;
            dr.Close();

        }

        /// <summary>
        /// 持久化项目列表到数据库
        /// </summary>
        [Transactional(TransactionalTypes.TransactionScope)]
        protected override void DataPortal_Update()
        {
            // Passes this list as the only argument to Child_Update, so all children save in one
            // transaction scope.
            this.Child_Update(new object[] { this });
        }

        #endregion

    }
}
