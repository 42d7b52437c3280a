/*
 * Loads the server's version string from the ServerVersion app setting; Version is null when that
 * setting is absent.
 */
using System;
using WCFNet;
using System.Configuration;

namespace ZalvaNo.Core
{
    /// <summary>
    /// 服务器版本
    /// </summary>
    [Serializable]
    public class ServerVersion : BaseVersion<ServerVersion>
    {
        private ServerVersion()
        { }

        protected override void DataPortal_Fetch(SingleCriteria<ServerVersion, string> Criteria)
        {
            this.Version = ConfigurationManager.AppSettings["ServerVersion"];
        }
    }
}
