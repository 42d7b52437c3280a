/*
 * Holds one customer record, tracks edits through change-checking setters, checks required fields
 * and writes the record to the FENBEVO_ClientInfo table. Each setter stores a new value and calls
 * PropertyHasChanged only when the value differs, so assigning an equal value raises no change.
 * DoValidate throws when Name or Dept is null or empty. InsertOrUpdateData builds an UPDATE keyed
 * on T_ID when ExistRecord is true and an INSERT otherwise, runs it on the DBConnect connection,
 * then calls MarkOld.
 */
using System;
using ZalvaNo.Core;

namespace ZalvaNo.Platform
{
    /// <summary>
    /// Customer record saved to the FENBEVO_ClientInfo table; each setter reports a change and
    /// DoValidate requires Name and Dept.
    /// </summary>
    [Serializable]
    public class ClientInfoBiz : BaseInfoBiz<ClientInfoBiz>
    {
        #region 私有变量

        /// <summary>
        /// Backing fields for the properties below; in this class each is written only inside its
        /// property's setter, after the change check.
        /// </summary>
        private String _Name;
        private String _Dept;
        private String _Email;
        private String _Phone;
        private String _Telephone;
        private String _Address;
        private String _VerityType;
        private String _SoftwareType;
        private String _Date;
        private String _Remark;

        #endregion

        #region 属性

        /// <summary>
        /// ID has no field of its own: it reads and writes the inherited Id, which also supplies
        /// the T_ID key value when saving.
        /// </summary>
        [PropertyBind("锁号", 100, true, 1)]
        public String ID
        {
            get { return Id; }
            set
            {
                // String != compares by value, so setting the same text again, or null over null,
                // skips PropertyHasChanged; every setter below follows the same rule.
                if (Id != value)
                {
                    Id = value;
                    PropertyHasChanged("ID");
                }
            }
        }

        [PropertyBind("姓名", 100, true, 1)]
        public String Name
        {
            get { return _Name; }
            set
            {
                if (_Name != value)
                {
                    _Name = value;
                    PropertyHasChanged("Name");
                }
            }
        }

        /// <summary>
        /// Dept is saved to the T_Department column, so property and column names do not match one
        /// to one here.
        /// </summary>
        [PropertyBind("单位", 100, true, 2)]
        public String Dept
        {
            get { return _Dept; }
            set
            {
                if (_Dept != value)
                {
                    _Dept = value;
                    PropertyHasChanged("Dept");
                }
            }
        }

        [PropertyBind("邮箱地址", 100, true, 2)]
        public String Email
        {
            get { return _Email; }
            set
            {
                if (_Email != value)
                {
                    _Email = value;
                    PropertyHasChanged("Email");
                }
            }
        }

        [PropertyBind("手机", 100, true, 2)]
        public String Phone
        {
            get { return _Phone; }
            set
            {
                if (_Phone != value)
                {
                    _Phone = value;
                    PropertyHasChanged("Phone");
                }
            }
        }

        [PropertyBind("座机", 100, true, 2)]
        public String Telephone
        {
            get { return _Telephone; }
            set
            {
                if (_Telephone != value)
                {
                    _Telephone = value;
                    PropertyHasChanged("Telephone");
                }
            }
        }

        [PropertyBind("地址", 100, true, 2)]
        public String Address
        {
            get { return _Address; }
            set
            {
                if (_Address != value)
                {
                    _Address = value;
                    PropertyHasChanged("Address");
                }
            }
        }

        [PropertyBind("验证方式", 100, true, 2)]
        public String VerityType
        {
            get { return _VerityType; }
            set
            {
                if (_VerityType != value)
                {
                    _VerityType = value;
                    PropertyHasChanged("VerityType");
                }
            }
        }

        [PropertyBind("软件类型", 100, true, 2)]
        public String SoftwareType
        {
            get { return _SoftwareType; }
            set
            {
                if (_SoftwareType != value)
                {
                    _SoftwareType = value;
                    PropertyHasChanged("SoftwareType");
                }
            }
        }

        /// <summary>
        /// Date is kept as plain text; nothing here checks or converts its format before it is
        /// written to T_Date.
        /// </summary>
        [PropertyBind("升级时间", 100, true, 2)]
        public String Date
        {
            get { return _Date; }
            set
            {
                if (_Date != value)
                {
                    _Date = value;
                    PropertyHasChanged("Date");
                }
            }
        }

        [PropertyBind("备注", 100, true, 2)]
        public String Remark
        {
            get { return _Remark; }
            set
            {
                if (_Remark != value)
                {
                    _Remark = value;
                    PropertyHasChanged("Remark");
                }
            }
        }

        #endregion

        #region 数据操作杂项

        /// <summary>
        /// 数据合法校检
        /// </summary>
        public override Boolean DoValidate()
        {
            // Missing field names are appended in order, each followed by a full-width comma, so
            // one message lists every gap at once.
            String ExMessage = String.Empty;

            if (String.IsNullOrEmpty(this.Name))
                ExMessage += "姓名，";
            if (String.IsNullOrEmpty(this.Dept))
                ExMessage += "单位，";

            // For example, an empty Name with Dept "Sales" gives "姓名，为必填项。", and both empty gives
            // "姓名，单位，为必填项。". The method never returns false: failure is reported only by the
            // thrown Exception.
            if (ExMessage != String.Empty)
            {
                ExMessage += "为必填项。";
                throw new Exception(ExMessage);
            }

            return true;
        }

        #endregion

        #region 数据更新操作

        /// <summary>
        /// 新增或更新数据库记录
        /// </summary>
        protected override void InsertOrUpdateData(Boolean ExistRecord)
        {
            // Columns and Values are matched by index, so adding, removing or reordering an entry
            // in one array needs the same change in the other. Columns[0] must stay T_ID because
            // the update uses it as the key column.
            String[] Columns = new String[] {
                "T_ID"
                ,"T_Name"
                ,"T_Department"
                ,"T_Email"
                ,"T_Phone"
                ,"T_Telephone"
                ,"T_Address"
                ,"T_VerityType"
                ,"T_SoftwareType"
                ,"T_Date"
                , "T_Remark"
            };
            Object[] Values = new Object[] {
                this.Id
                ,this.Name
                ,this.Dept
                ,this.Email
                ,this.Phone
                ,this.Telephone
                ,this.Address
                ,this.VerityType
                ,this.SoftwareType
                ,this.Date
                ,this.Remark
            };

            String SqlString = String.Empty;
            if (ExistRecord)
            {
                // The key value is Values[0], which is Id cast to String. T_ID itself stays in
                // Columns, so it is also part of the update's column list.
                SqlString = Database.GetUpdateSQLString(
                    "[FENBEVO_ClientInfo]",        //表名
                    Columns,                    //更新字段
                    Columns[0],     //关键字
                    (String)Values[0]);       //关键字值
            }
            else
                SqlString = Database.GetInsertSQLString(
                    "[FENBEVO_ClientInfo]",        //表名
                    Columns);                   //更新字段
            // The same Columns and Values arrays go with the SQL text in both the insert and the
            // update case.
            Database.ExecuteNonQuery(
                "DBConnect",
                SqlString,
                Columns,
                Values);
            // MarkOld is reached only after ExecuteNonQuery returns, so if the statement throws,
            // the object is left unmarked.
            MarkOld();
        }

        #endregion
    }
}
