/*
 * Runs a SQL query that joins employees, their department links, their roles and the department
 * record, and turns each returned row into an OrgPersonItem held in the query object's ResultList.
 * The caller supplies a criteria object whose PrjId holds the department ID. DataPortal_Fetch
 * copies that ID onto the query object, binds it as @DeptID, reads the rows in order and builds
 * one item per row. OrgPersonItem stores each row's values in plain fields with no checks. Its
 * PropertyBind attributes give a header text, a width and an index for each property shown as a
 * column, and DN_Sex derives display text from Sex.
 */
namespace ZalvaNo.Platform.User
{
    using Microsoft.Practices.EnterpriseLibrary.Data;
    using Database = Microsoft.Practices.EnterpriseLibrary.Data.Database;
    using ZalvaNo.Core;
    using ZalvaNo.Core.Interface;
    using ZalvaNo.Platform.Security;
    using System;
    using System.Data;
    using System.Data.Common;
    using WCFNet.Data;

    /// <summary>
    /// This is a report query that lists the visible, non-deleted staff of one department, with
    /// their roles and personal details.
    /// </summary>
    [Serializable]
    public class OrgPersonQueryListBiz : SavableListReportQueryBiz<OrgPersonQueryListBiz, OrgPersonItem>, IProject
    {
        /// <summary>
        /// Of PrjCode, PrjId and PrjName, only PrjId is written by the fetch. PrjCode and PrjName
        /// keep whatever a caller assigns.
        /// </summary>
        protected string _PrjCode;
        private string _PrjID;
        private string _PRJName;

        /// <summary>
        /// Reads and writes go through the base class's CanReadProperty and CanWriteProperty checks
        /// with the property name. PropertyHasChanged then reports the name to the base class after
        /// a real change.
        /// </summary>
        public virtual string PrjCode
        {
            get
            {
                // Read permission is checked on every get.
                base.CanReadProperty("PrjCode", true);
                return this._PrjCode;
            }
            set
            {
                base.CanWriteProperty("PrjCode", true);
                // A change notification is raised only when the value differs, so assigning the
                // same value raises none.
                if (this._PrjCode != value)
                {
                    this._PrjCode = value;
                    this.PropertyHasChanged("PrjCode");
                }
            }
        }

        /// <summary>
        /// The query object uses PrjId as its department ID. The fetch reads it from the criteria
        /// object, stores it here, and copies it into every item's DeptID.
        /// </summary>
        public virtual string PrjId
        {
            get
            {
                base.CanReadProperty("PrjId", true);
                return this._PrjID;
            }
            set
            {
                base.CanWriteProperty("PrjId", true);
                if (this._PrjID != value)
                {
                    this._PrjID = value;
                    this.PropertyHasChanged("PrjId");
                }
            }
        }

        public virtual string PrjName
        {
            get
            {
                base.CanReadProperty("PrjName", true);
                return this._PRJName;
            }
            set
            {
                base.CanWriteProperty("PrjName", true);
                if (this._PRJName != value)
                {
                    this._PRJName = value;
                    this.PropertyHasChanged("PrjName");
                }
            }
        }

        /// <summary>
        /// The criteria object is a separate instance from the one being filled. Its PrjId is
        /// copied onto this instance before the loop, because every item's DeptID reads this.PrjId.
        /// Moving that assignment after the loop would leave DeptID on the items as whatever PrjId
        /// held before.
        /// </summary>
        protected override void DataPortal_Fetch(OrgPersonQueryListBiz biz)
        {
            Database database = DatabaseFactory.CreateDatabase("DBConnect");
            // The right outer joins keep employees that have no role, whose role columns come back
            // null. The WHERE on DeptID still drops employees with no department link. An employee
            // with three roles in the department yields three rows.
            string commandText = " SELECT " +
                 " A.EmployeeID, A.EmployeeName, A.Sex, A.Birthday, A.Nationality, A.Marriage," +
                 " A.IDcard, A.Address, A.City, A.ZipCode, A.Degree, A.TechTitle, A.Political, A.Picture, A.Homephone," +
                 " A.Cellphone, A.Officephone1, A.Officephone2, A.EnglishLevel, A.Speciality, A.Major, A.GraduateSchool," +
                 " A.Remark, A.OrderID, A.CreateDate, A.UserName,A.IsVisual,D.RoleID, D.RoleName, D.RoleState, D.RoleNotes, D.CatalogID, D.OrderID, D.CreateDate, D.UserName," +
                 " E.T_Name,E.T_WBS,E.T_PWBS,E.T_Catalog" +
                 " FROM T_E_Sys_Role D RIGHT OUTER JOIN" +
                 " T_E_Sys_RoleEmployee C ON D.RoleID=C.RoleID RIGHT OUTER JOIN" +
                 " T_E_Sys_DeptEmployee B ON B.EmployeeID = C.EmployeeID RIGHT OUTER JOIN" +
                 " T_E_Sys_Employee A  ON A.EmployeeID=B.EmployeeID" +
                 " LEFT JOIN T_E_Department E ON E.T_ID=B.DeptID" +
                 " WHERE DeptID = @DeptID and IsVisual=1 and A.IsDel=0";

            // PrjId carries the department ID used by this query. Writing it here goes through the
            // setter's write-permission check.
            PrjId = biz.PrjId;

            // The command text is fixed, and the department ID reaches the database only as a
            // bound parameter, never through string building.
            DbCommand command = database.GetSqlStringCommand(commandText);
            // A null PrjId is sent as an empty string rather than as a database null.
            database.AddInParameter(command, "@DeptID", DbType.String, biz.PrjId ?? string.Empty);

            SafeDataReader dataReader = new SafeDataReader(database.ExecuteReader(command));
            // Each row becomes one item. Rows for the same employee are not merged, so an employee
            // in two roles gives two items with the same EmployeeID and different Ids.
            while (dataReader.Read())
            {
                OrgPersonItem OGItem = new OrgPersonItem();

                // The item Id is the role ID, not the employee ID, so one employee can appear
                // under several Ids. For an employee without a role it comes from a null column.
                OGItem.Id = dataReader.GetString("RoleID");
                OGItem.RoleName = dataReader.GetString("RoleName");
                // EmployeeID is the value that stays the same across an employee's rows, so group
                // on it when one entry per person is needed.
                OGItem.EmployeeID = dataReader.GetString("EmployeeID");
                OGItem.EmployeeName = dataReader.GetString("EmployeeName");
                // Sex is stored as an integer code, and DN_Sex turns it into display text.
                OGItem.Sex = dataReader.GetInt32("Sex");
                // Assigning Birthday here replaces the creation-time default that OrgPersonItem
                // gives the field.
                OGItem.Birthday = dataReader.GetDateTime("Birthday");
                OGItem.Nationality = dataReader.GetString("Nationality");
                OGItem.Marriage = dataReader.GetString("Marriage");
                OGItem.IDcard = dataReader.GetString("IDcard"); ;
                OGItem.Address = dataReader.GetString("Address"); ;
                OGItem.City = dataReader.GetString("City"); ;
                OGItem.ZipCode = dataReader.GetString("ZipCode"); ;
                OGItem.Degree = dataReader.GetString("Degree"); ;
                OGItem.TechTitle = dataReader.GetString("TechTitle");
                OGItem.Political = dataReader.GetString("Political"); ;
                OGItem.Homephone = dataReader.GetString("Homephone"); ;
                OGItem.Cellphone = dataReader.GetString("Cellphone");
                OGItem.Officephone1 = dataReader.GetString("Officephone1"); ;
                OGItem.Officephone2 = dataReader.GetString("Officephone2"); ;
                OGItem.EnglishLevel = dataReader.GetString("EnglishLevel"); ;
                OGItem.Speciality = dataReader.GetString("Speciality"); ;
                OGItem.Major = dataReader.GetString("Major"); ;
                OGItem.GraduateSchool = dataReader.GetString("GraduateSchool"); ;
                OGItem.Remark = dataReader.GetString("Remark");
                // IsVisual is read from the row even though the WHERE clause already fixes it to
                // 1.
                OGItem.IsVisual = dataReader.GetInt32("IsVisual");
                // DeptID comes from the parameter instead of a column, since every returned row
                // matched it.
                OGItem.DeptID = PrjId;
                // T_Name, T_WBS and T_PWBS describe the department record matched through the
                // department link, not the role.
                OGItem.DeptName = dataReader.GetString("T_Name");
                OGItem.DeptWBS = dataReader.GetString("T_WBS");
                OGItem.DeptPWBS = dataReader.GetString("T_PWBS");
                // The department columns come from a left join and are null when no T_E_Department
                // row matches B.DeptID.
                OGItem.TypeID = dataReader.GetInt32("T_Catalog");

                // The query has no ORDER BY, so items follow whatever order the database returns
                // the rows in.
                ResultList.Add(OGItem);


            }

            dataReader.Close();

        }

    }

    /// <summary>
    /// This is one row of the staff report. Across the bound properties, the last PropertyBind
    /// argument runs from 0 to 12 without repeats.
    /// </summary>
    [Serializable]
    public class OrgPersonItem : BaseInfoBiz<OrgPersonItem>
    {
        /// <summary>
        /// EmployeeName has PropertyBind index 0 and the only Summary attribute, a count with the
        /// format "({0})". The fetch makes one item per role, so an employee with two roles is
        /// counted twice. For example, three people where one holds two roles give a count of four.
        /// </summary>
        private string _EmployeeName = "";
        [PropertyBind("人员名称", 120, true, 0)]
        [Summary(SummaryType.Count, "({0})")]
        public string EmployeeName
        {
            get { return _EmployeeName; }
            set
            {
                _EmployeeName = value;

            }
        }

        /// <summary>
        /// RoleName comes from the role joined through the employee's role link. For an employee
        /// with several roles, each item shows a different one.
        /// </summary>
        private string _RoleName = "";
        [PropertyBind("岗位", 120, true, 2)]
        public string RoleName
        {
            get { return _RoleName; }
            set
            {
                _RoleName = value;

            }
        }

        /// <summary>
        /// The fetch does not assign RoleState, so loaded items hold 0.
        /// </summary>
        private int _RoleState = 0;
        public int RoleState
        {
            get { return _RoleState; }
            set
            {
                _RoleState = value;

            }
        }

        /// <summary>
        /// _index starts at 0 and changes only through the index getter.
        /// </summary>
        private int _index = 0;
        public int index
        {
            // The getter returns the current value and then adds one. The first read gives 0, the
            // second 1, the third 2. Any code that reads index, including data binding, moves it
            // forward.
            get { return _index++; }
        }

        private string _IDcard = "";
        public string IDcard
        {
            get { return _IDcard; }
            set
            {
                _IDcard = value;

            }
        }

        /// <summary>
        /// Address, City and TechTitle hold indexes 10, 11 and 12, the last bound columns.
        /// </summary>
        private string _Address = "";
        [PropertyBind("地址", 120, true, 10)]
        public string Address
        {
            get { return _Address; }
            set
            {
                _Address = value;

            }
        }

        private string _City = "";
        [PropertyBind("城市", 120, true, 11)]
        public string City
        {
            get { return _City; }
            set
            {
                _City = value;

            }
        }

        private string _ZipCode = "";
        public string ZipCode
        {
            get { return _ZipCode; }
            set
            {
                _ZipCode = value;

            }
        }

        private string _TechTitle = "";
        [PropertyBind("技术职称", 120, true, 12)]
        public string TechTitle
        {
            get { return _TechTitle; }
            set
            {
                _TechTitle = value;

            }
        }

        private string _Political = "";
        public string Political
        {
            get { return _Political; }
            set
            {
                _Political = value;

            }
        }

        /// <summary>
        /// Picture defaults to null, while the string fields default to "". The fetch does not
        /// assign it.
        /// </summary>
        private byte[] _Picture = null;
        public byte[] Picture
        {
            get { return _Picture; }
            set
            {
                _Picture = value;

            }
        }

        private string _Homephone = "";
        public string Homephone
        {
            get { return _Homephone; }
            set
            {
                _Homephone = value;

            }
        }

        /// <summary>
        /// Cellphone is the only phone number with a PropertyBind attribute. Homephone and both
        /// office phones are loaded but carry no column binding.
        /// </summary>
        private string _Cellphone = "";
        [PropertyBind("电话", 120, true, 4)]
        public string Cellphone
        {
            get { return _Cellphone; }
            set
            {
                _Cellphone = value;

            }
        }

        private string _Officephone1 = "";
        public string Officephone1
        {
            get { return _Officephone1; }
            set
            {
                _Officephone1 = value;

            }
        }

        private string _Officephone2 = "";
        public string Officephone2
        {
            get { return _Officephone2; }
            set
            {
                _Officephone2 = value;

            }
        }

        private string _Speciality = "";
        [PropertyBind("特长", 120, true, 5)]
        public string Speciality
        {
            get { return _Speciality; }
            set
            {
                _Speciality = value;

            }
        }

        private string _Major = "";
        [PropertyBind("专业", 120, true, 6)]
        public string Major
        {
            get { return _Major; }
            set
            {
                _Major = value;

            }
        }

        private string _GraduateSchool = "";
        [PropertyBind("毕业学校", 120, true, 7)]
        public string GraduateSchool
        {
            get { return _GraduateSchool; }
            set
            {
                _GraduateSchool = value;

            }
        }

        private string _Remark = "";
        public string Remark
        {
            get { return _Remark; }
            set
            {
                _Remark = value;

            }
        }

        /// <summary>
        /// The fetch returns only rows with IsVisual=1, so loaded items always hold 1 here.
        /// </summary>
        private int _IsVisual = 0;
        public int IsVisual
        {
            get { return _IsVisual; }
            set
            {
                _IsVisual = value;

            }
        }

        /// <summary>
        /// TypeID is loaded from the department's T_Catalog column, not from the employee or the
        /// role.
        /// </summary>
        private int _TypeID = 0;
        public int TypeID
        {
            get { return _TypeID; }
            set
            {
                _TypeID = value;

            }
        }

        private string _DeptID = "";
        public string DeptID
        {
            get { return _DeptID; }
            set
            {
                _DeptID = value;

            }
        }

        private string _DeptName = "";
        [PropertyBind("部门", 120, true, 1)]
        public string DeptName
        {
            get { return _DeptName; }
            set
            {
                _DeptName = value;

            }
        }

        /// <summary>
        /// DeptWBS and DeptPWBS are loaded from the department's T_WBS and T_PWBS columns.
        /// </summary>
        private string _DeptWBS = "";
        public string DeptWBS
        {
            get { return _DeptWBS; }
            set
            {
                _DeptWBS = value;

            }
        }

        private string _DeptPWBS = "";
        public string DeptPWBS
        {
            get { return _DeptPWBS; }
            set
            {
                _DeptPWBS = value;

            }
        }


        /// <summary>
        /// This is a read-only display value derived from Sex: 0 gives "女", 1 gives "男", and any
        /// other code gives null.
        /// </summary>
        [PropertyBind("性别", 120, true, 3)]
        public string DN_Sex
        {
            // DN_Sex has no setter and no field of its own. It reads _Sex on every get, so it
            // changes only when Sex is assigned.
            get
            {
                if (_Sex == 0)
                    return "女";
                else if (_Sex == 1)
                    return "男";
                else
                    return null;
            }
        }

        /// <summary>
        /// The default 0 maps to "女" in DN_Sex, so an item whose Sex is never assigned shows that
        /// text, not null.
        /// </summary>
        private int _Sex = 0;
        public int Sex
        {
            get { return _Sex; }
            set
            {
                _Sex = value;

            }
        }

        /// <summary>
        /// Birthday defaults to the time the item was created, not an empty date. An item whose
        /// Birthday is never assigned shows that moment.
        /// </summary>
        private DateTime _Birthday = DateTime.Now;
        /// <summary>
        /// Birthday is a non-nullable DateTime, so it cannot represent a missing date. A value is
        /// always present, whether loaded or defaulted.
        /// </summary>
        public DateTime Birthday
        {
            get { return _Birthday; }
            set
            {
                _Birthday = value;

            }
        }

        private string _Nationality = "";
        public string Nationality
        {
            get { return _Nationality; }
            set
            {
                _Nationality = value;

            }
        }

        private string _Marriage = "";
        public string Marriage
        {
            get { return _Marriage; }
            set
            {
                _Marriage = value;

            }
        }

        private string _Degree = "";
        [PropertyBind("学历", 120, true, 8)]
        public string Degree
        {
            get { return _Degree; }
            set
            {
                _Degree = value;

            }
        }

        private string _EnglishLevel = "";
        [PropertyBind("英语水平", 120, true, 9)]
        public string EnglishLevel
        {
            get { return _EnglishLevel; }
            set
            {
                _EnglishLevel = value;

            }
        }


        /// <summary>
        /// EmployeeID has no PropertyBind attribute, so it is loaded but carries no column binding.
        /// </summary>
        private string _EmployeeID = "";
        public string EmployeeID
        {
            get { return _EmployeeID; }
            set
            {
                _EmployeeID = value;

            }
        }

        /// <summary>
        /// The item's PrjId is separate from the query object's PrjId. The fetch does not set it,
        /// and the department ID goes into DeptID instead.
        /// </summary>
        private string _PrjId = "";
        public string PrjId
        {
            get { return _PrjId; }
            set
            {
                _PrjId = value;

            }
        }

        /// <summary>
        /// Loaded items keep the default 0, which agrees with the fetch filter A.IsDel=0.
        /// </summary>
        private int _IsDel = 0;
        public int IsDel
        {
            get { return _IsDel; }
            set
            {
                _IsDel = value;

            }
        }

        /// <summary>
        /// The query selects both A.OrderID and D.OrderID, but neither is copied into this
        /// property, so loaded items hold 0.
        /// </summary>
        private int _OrderID = 0;
        public int OrderID
        {
            get { return _OrderID; }
            set
            {
                _OrderID = value;

            }
        }
    }
}
