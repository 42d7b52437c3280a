/*
 * Builds a log entry that records the acting user and function, then writes itself to the
 * [T_E_Sys_Logs] table through the base class's InsertOrUpdateData hook. The constructor fills
 * identity from the given context, or from the ambient ApplicationContext user when the context is
 * null, and always assigns a new Guid Id. Saving sends every field in one parameterized insert or
 * update.
 */
using System;
using System.ServiceModel;

using ZalvaNo.Core;
using ZalvaNo.Platform.Security;

using WCFNet;

namespace ZalvaNo.Platform
{
    [Serializable]
    public class RecordLog : BaseInfoBiz<RecordLog>
    {
        public RecordLog(MyContext Context)
        {
            // With a non-null context, user and function fields are copied only when the matching
            // context member is non-null; otherwise they stay null.
            if (Context != null)
            {
                if (Context.CurrUserInfo != null)
                {
                    UserID = Context.CurrUserInfo.Id;
                    UserName = Context.CurrUserInfo.Name;
                }
                if (Context.CurrFunction != null)
                {
                    FunctionID = Context.CurrFunction.Id;
                    FunctionNode = Context.CurrFunction.Name;
                }
            }
            else
            {
                
                // With no context, identity comes from ApplicationContext.User cast as CIdentity;
                // if the identity is not a CIdentity, the cast yields null and this line throws.
                UserID = (ApplicationContext.User.Identity as CIdentity).LoginId;
                UserName = (ApplicationContext.User.Identity as CIdentity).Name;
            }
            // Every construction gets a fresh Guid string as Id, including the parameterless
            // constructor, which passes a null context to this one.
            this.Id   = Guid.NewGuid().ToString();
        }
        public RecordLog()
            : this(null)
        {


        }
        private string _UserName;

        public string UserName
        {
            get { return _UserName; }
            set { _UserName = value; }
        }
        private string _UserID;

        public string UserID
        {
            get { return _UserID; }
            set { _UserID = value; }
        }
        private string _FunctionNode;
        public string FunctionNode
        {
            get { return _FunctionNode; }
            set { _FunctionNode = value; }
        }

        private string _FunctionID;
        public string FunctionID
        {
            get { return _FunctionID; }
            set { _FunctionID = value; }
        }

        private string _Message;
        public string Message
        {
            get { return _Message; }
            set { _Message = value; }
        }
         private LogType _LogLevel;

        public LogType LogLevel
        {
            get { return _LogLevel; }
            set { _LogLevel = value; }
        }

        private string _Remark;
        public string Remark
        {
            get { return _Remark; }
            set { _Remark = value; }
        } protected override void InsertOrUpdateData(bool ExistRecord)
        {
            // paraName and paraValue are parallel arrays, so the i-th name binds the i-th value
            // and their orders must match. LogLevel is stored as its int value, and T_LogDate is
            // the local time of the write, not of construction.
            string[] paraName = { "T_Id", "T_UserName", "T_UserId", "T_FunctionNode", "T_FunctionId", "T_Message", "T_LogLevel", "T_Remark", "T_LogDate" };
            object[] paraValue = { this.Id, UserName, UserID, FunctionNode, FunctionID, Message, (int)LogLevel, Remark, DateTime.Now };
            string strSql = "";
            if (ExistRecord)
            {
                // The update is keyed on the first pair, T_Id with this.Id.
                strSql = Database.GetUpdateSQLString("[T_E_Sys_Logs]", paraName, paraName[0], (string)paraValue[0]);
            }
            else
                strSql = Database.GetInsertSQLString("[T_E_Sys_Logs]", paraName);
            Database.ExecuteNonQuery("DBConnect", strSql, paraName, paraValue);
            this.MarkOld();
        }
    }
}
