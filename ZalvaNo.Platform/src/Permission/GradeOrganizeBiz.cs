/*
 * Holds one department's allotted connection count for a software and writes it to the grade-node
 * table. The owning list sets the count from stored data and pushes the maximum into _MaxConnect,
 * from which PerConnect derives a percentage. On save, Child_InsertUpdate first checks that a
 * lowered count does not fall below what the direct child departments already hold. It then
 * inserts or updates the row keyed by Id, and Child_DeleteSelf removes that row.
 */
using System;
using System.Collections;
using System.Data;
using System.Data.Common;
using Microsoft.Practices.EnterpriseLibrary.Data;
using ZalvaNo.Core;
using ZalvaNo.Platform.Security;
using WCFNet;
using WCFNet.Core;
using WCFNet.Data;
using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;

namespace ZalvaNo.Platform.Permission
{
    [Serializable]
    public class GradeOrganizeBiz : BaseDeptDirInfo<GradeOrganizeBiz>
    {
        #region Properties
        /// <summary>
        /// 最大级数
        /// </summary>
        public int _MaxConnect = 0;

        private int _CanConnect = 0;
        /// <summary>
        /// 占比
        /// </summary>
        [PropertyBind("占比", 70, true, 6)]
        public int PerConnect { get { return _MaxConnect == 0 ? 0 : _CanConnect * 100 / _MaxConnect; } }
        /// <summary>
        /// 传递需要的依据
        /// </summary>
        object _Tag;
        public object Tag { get => _Tag; set => _Tag = value; }
        /// <summary>
        /// 分配连结
        /// </summary>
        [PropertyBind("分配连结", 80, true, 5)]
        public int CanConnect
        {
            get { return _CanConnect; }
            set
            {
                // Notification is raised only when the value actually differs.
                if (_CanConnect != value)
                {
                    _CanConnect = value;
                    PropertyHasChanged("CanConnect");
                }
            }
        }
        private string _SoftName = string.Empty;
        public string SoftName
        {
            get { return _SoftName; }
            set
            {
                if (_SoftName != value)
                {
                    PropertyHasChanged("SoftName");
                    _SoftName = value;
                }
            }
        }
        /// <summary>
        /// 机构ID
        /// </summary>
        private string _DeptID;
        public string DeptID { get => _DeptID; set => _DeptID = value; }
        #endregion

        #region Constructor

        public GradeOrganizeBiz()
            : base()
        {
            // Each new item gets a fresh GUID as its row key; the list's fetch replaces it with
            // the stored T_ID when a row exists.
            Id = Guid.NewGuid().ToString();
        }
        #endregion Constructor

        #region Internal methods
        /// <summary>
        /// 保存机构的授权数到数据库
        /// </summary>
        /// <param name="Exist">记录是否已存在</param>
        /// <param name="parameters"></param>
        protected override void Child_InsertUpdate(bool Exist, params object[] parameters)
        {
            string[]
            DBField = new string[] { "T_ID", "T_DeptID", "T_Software", "T_DeptWBS", "T_DeptPWBS", "T_GradeNode", "T_Remark" };
            // Values line up one-to-one with DBField, and the count is stored as encrypted text.
            object[] DataPara = new object[] { Id, DeptID, SoftName, Wbs, Pwbs, Crypt.EncryptStr(CanConnect.ToString(), ""), Remark };
            // grades maps department WBS strings to their current counts for this software; the
            // check below runs only when this department has an entry.
            Hashtable grades = CIdentity.GetOrgGradeList(SoftName);
            if (grades != null && grades[Wbs] != null)
            {
                int parentGrade = (int)grades[Wbs];
                // Only a decrease is checked.
                if (CanConnect < parentGrade)
                {
                    int childTotal = 0;
                    ArrayList sortKeys = new ArrayList(grades.Keys);
                    sortKeys.Sort();
                    foreach (string key in sortKeys)
                    {
                        // A direct child's WBS is this WBS plus five characters, a dot and four
                        // more, such as "0001" to "0001.0002"; deeper descendants are not counted.
                        if (key.StartsWith(Wbs) && Wbs.Length + 5 == key.Length) childTotal += (int)grades[key];
                    }

                    // Example: a stored 10 lowered to 6, with children holding 4 and 3, gives a
                    // total of 7 > 6, so the save throws naming the department; lowering to 7
                    // proceeds.
                    if (childTotal > CanConnect)
                    {
                        Database acc = DatabaseFactory.CreateDatabase("DBConnect");
                        DbCommand nameCmd = acc.GetSqlStringCommand("SELECT T_Name FROM T_E_Department WHERE T_ID=@DeptID");
                        acc.AddInParameter(nameCmd, "@DeptID", DbType.String, DeptID);
                        string deptName = (string)acc.ExecuteScalar(nameCmd);
                        throw new Exception(string.Format("{0}的授权数{1}不能比已授权子机构数{2}小。", deptName, CanConnect, childTotal));
                    }
                }
            }

            string sqlStr = string.Empty;
            // An existing row is updated where T_ID equals Id; otherwise a new row is inserted
            // with all seven fields.
            if (Exist)
            {
                sqlStr = ZalvaNo.Core.Database.GetUpdateSQLString("[T_E_Sys_DeptGradeNode]", DBField, DBField[0], (string)DataPara[0]);
            }
            else
            {
                sqlStr = ZalvaNo.Core.Database.GetInsertSQLString("[T_E_Sys_DeptGradeNode]", DBField);
            }

            ZalvaNo.Core.Database.ExecuteNonQuery("DBConnect", sqlStr, DBField, DataPara);
            // Marked old after the write so a later save updates this row instead of inserting it
            // again.
            MarkOld();

        }

        #endregion
        #region Child Data Access
        /// <summary>
        /// 删除
        /// </summary>
        /// <param name="parameters"></param>
        [Transactional(TransactionalTypes.TransactionScope)]
        protected override void Child_DeleteSelf(params object[] parameters)
        {
            // Deletes only the row whose T_ID equals this item's Id, inside the transaction scope
            // set by the attribute.
            Database acc = DatabaseFactory.CreateDatabase("DBConnect");
            string sPro = "DELETE FROM [T_E_Sys_DeptGradeNode] WHERE T_ID=@ID";
            DbCommand dbcmd = acc.GetSqlStringCommand(sPro);
            acc.AddInParameter(dbcmd, "@ID", DbType.String, Id);
            acc.ExecuteNonQuery(dbcmd);
        }
        #endregion
    }
}
