using System;
using System.Configuration;
using WCFNet;

namespace ZalvaNo.Core
{
    /// <summary>The server channels a business object can be sent through (named as DogRight.cs and Platform.cs call them).</summary>
    public enum ChannelType
    {
        MainChannel,
        ESPKPMPlatform4Spt
    }

    /// <summary>
    /// Channel to the business service: either a named channel at the data portal's address, or
    /// a fixed address given by the caller.
    /// </summary>
    [Serializable]
    public class ChanelFactory : IChannelFactory
    {
        /// <summary>Service path of the business objects under the server address (appSetting BizWCFServiceName).</summary>
        public static string BizWCFServiceName = ConfigurationManager.AppSettings["BizWCFServiceName"] ?? "WcfPortal";
        /// <summary>Service path of the file transfers under the server address (appSetting BizFileWCFName).</summary>
        public static string BizFileWCFName = ConfigurationManager.AppSettings["BizFileWCFName"] ?? "WcfFilePortal";

        private readonly ChannelType _type;
        private readonly string _address;

        public ChanelFactory(ChannelType type) { _type = type; }
        public ChanelFactory(string address) { _address = address; }

        public ChannelType Type { get { return _type; } }
        public string Address { get { return _address ?? DataPortal.Address; } }
    }
}
