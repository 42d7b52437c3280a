/*
 * Holds the global settings row (log level, registration number, global identifier, version
 * strings) of T_E_Sys_GlobalParam as one shared, lazily created instance. The first read of
 * Default calls New, which goes through DataPortal.Create into DataPortal_Create to load row
 * E_SN=1 from the database named "DBConnect". ResetConnectString rewrites that "DBConnect" entry
 * in the exe configuration. Once Default has built its instance, later reads return that cached
 * object without reloading it.
 */
using System;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Data.Common;
using System.Data;
using WCFNet.Data;
using WCFNet;
using ZalvaNo.Core.PubTool;
using System.Text;
using System.Configuration;

namespace ZalvaNo.Core
{
    [Serializable]
    public sealed class GlobalParam: BusinessBase<GlobalParam>
    {
        private static GlobalParam instance = null;
        public static GlobalParam Default
        {
            get
            {
                // Only the first access builds the instance; every later access returns the same
                // object, so values changed in the table afterwards are not seen.
                if (instance == null){
                    instance = New();
                }
                int ConnectResult = 0;
                if (InternetState.InternetGetConnectedState(out ConnectResult, 0))
                {

                }
                return instance;
            }
        }

       
        private LogType _LogLevel;
        private string _sGloableID;
        private string _VersionSub;
        private string _Version;
        private int _RegNum;

        /// <summary>
        /// Each row read overwrites the fields. If no row matches, the fields keep their defaults
        /// and the identifier stays empty, which leads into the branch below.
        /// </summary>
        protected override void DataPortal_Create()
        {
            Microsoft.Practices.EnterpriseLibrary.Data.Database db = DatabaseFactory.CreateDatabase("DBConnect");
            SafeDataReader objSafeReader;
            StringBuilder str = new StringBuilder();
            str.AppendFormat("SELECT  E_SN, E_LogLevel, E_RegNum,E_Global,E_Version,E_VersionSub FROM T_E_Sys_GlobalParam WHERE E_SN=1");
            DbCommand cmd = db.GetSqlStringCommand(str.ToString());
            objSafeReader = new SafeDataReader(db.ExecuteReader(cmd));
            while (objSafeReader.Read())
            {
                // Written to the field directly because LogLevel has no setter.
                _LogLevel = (LogType)objSafeReader.GetInt32("E_LogLevel");
                RegNum = objSafeReader.GetInt32("E_RegNum");
                SGloableID = objSafeReader.GetString("E_Global");
                Version = objSafeReader.GetString("E_Version");
                VersionSub = objSafeReader.GetString("E_VersionSub");
            }
            objSafeReader.Close();
            // An empty or missing identifier gets a new GUID that is written back, so later loads
            // read the same value instead of generating another.
            if(string.IsNullOrEmpty(SGloableID))
            {
                SGloableID= System.Guid.NewGuid().ToString();
                // Clears the SELECT text so the builder can be reused for the UPDATE.
                str.Remove(0, str.Length);
                str.Append("UPDATE T_E_Sys_GlobalParam SET E_Global=@Global WHERE E_SN=1");
                DbCommand updateCmd = db.GetSqlStringCommand(str.ToString());
                db.AddInParameter(updateCmd, "@Global", DbType.String, SGloableID);
                db.ExecuteNonQuery(updateCmd);
            }
        }

        private static GlobalParam New()
        {
            GlobalParam gp = DataPortal.Create<GlobalParam>();
            // Called after the fields are filled by DataPortal_Create.
            gp.MarkOld();
            return gp;
        }

      

        public LogType LogLevel { get {
            return this._LogLevel;
        } }

        public string SGloableID
        {
            get { return _sGloableID; }
            set { _sGloableID = value; }
        }

        public string VersionSub
        {
            get { return _VersionSub; }
            set { _VersionSub = value; }
        }

        public string Version {
            get { return this._Version; }
            set { this._Version = value; }
        }

        public int RegNum
        {
            get { return _RegNum; }
            set { _RegNum = value; }
        }

        public static void ResetConnectString(string StartupPath) {
            String name = "DBConnect";
            // A StartupPath of C:\App gives the file C:\App\FreezeHold.st.
            String connectString = String.Format("Data Source={0}\\FreezeHold.st;Version=3;Password=YOUR_DB_PASSWORD;", StartupPath);
            ConnectionStringSettings setting = new System.Configuration.ConnectionStringSettings(name, connectString, "System.Data.SQLite");
           
            Configuration config = System.Configuration.ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None);         
            // Removing before adding keeps a single entry named DBConnect.
            config.ConnectionStrings.ConnectionStrings.Remove(name);
            config.ConnectionStrings.ConnectionStrings.Add(setting);
            config.Save(ConfigurationSaveMode.Modified);
            // Drops the cached section so the next read of connection strings picks up the saved
            // file.
            System.Configuration.ConfigurationManager.RefreshSection("connectionStrings");
        }
    }

    
}
