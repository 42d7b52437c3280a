/*
 * Runs a one-time grant for an authenticated caller, driven by whether a DogSoft.bin file sits in
 * the assembly's directory. InitServerFun builds a criteria string from the caller's message and
 * login id and sends it through DataPortal.Fetch, which reaches DataPortal_Fetch. If the file
 * exists, DataPortal_Fetch deletes it, logs the criteria text, calls CIdentity.DoSpeedGetDogRight
 * and sets IsSuccess; otherwise IsSuccess is false. The static MannualAddress must be set before
 * an instance is constructed for that instance to get a channel factory.
 */
using System;
using System.IO;
using WCFNet;
using WCFNet.Data;
using ZalvaNo.Core;
using ZalvaNo.Platform.Security;

namespace ZalvaNo.Platform.FENBEVO
{
    [Serializable]
    public class SubServerFunction : BusinessBase<SubServerFunction>, IMannualChannel
    {
        private const string DogSoftBinFile = @"DogSoft.bin";

        protected const int EventID = 1234;
        #region 常量与字段
        /// <summary>
        /// 手工调用时由调用程序先赋予地址值。否则，采用缺省的
        /// </summary>
        public static string MannualAddress;
        #endregion
        private bool _IsSuccess = false;
        private IChannelFactory _ChannelFactory;
        public SubServerFunction()
        {
            // The static address is read only here, so changing it later does not affect existing
            // instances; a null or empty address leaves ChannelFactory null.
            if (!string.IsNullOrEmpty(SubServerFunction.MannualAddress))
                ChannelFactory = new ChanelFactory(SubServerFunction.MannualAddress);
            else
                ChannelFactory = null;
        }
        public IChannelFactory ChannelFactory
        {
            get { return _ChannelFactory; }
            set { _ChannelFactory = value; }
        }
        public bool IsSuccess
        {
            get { return _IsSuccess; }
            set
            {
                // Returning early on an equal value means PropertyHasChanged fires only on a real
                // change.
                if (_IsSuccess == value)
                    return;
                _IsSuccess = value;
                PropertyHasChanged("IsSuccess");
            }
        }
        public SubServerFunction InitServerFun(string mMessage)
        {
            // A null identity or an unauthenticated user gets null back, and no fetch or file
            // check happens.
            if ((ApplicationContext.User.Identity == null))
                return null;

            if (ApplicationContext.User.Identity.IsAuthenticated)
            {
                string mLoginId = (ApplicationContext.User.Identity as CIdentity).LoginId;
                // The criteria text is the message, then "By ", then the login id, with no space
                // added before "By": "Reset" and "admin" give "ResetBy admin". This text becomes
                // the event-log message in DataPortal_Fetch.
                SubServerFunction subFunction = DataPortal.Fetch<SubServerFunction>(new SingleCriteria<SubServerFunction, string>(mMessage + "By " + mLoginId));
                return subFunction;
            }
            else
                return null;
        }
        private void DataPortal_Fetch(SingleCriteria<SubServerFunction, string> Criteria)
        {
            string guideInfo = Criteria.Value;
            string AssemblyPath1 = Path.GetDirectoryName((this.GetType().Assembly).CodeBase);
            if (AssemblyPath1.StartsWith(@"file:\"))
                AssemblyPath1 = AssemblyPath1.Substring(6, AssemblyPath1.Length - 6);
            //若功能锁存在,删除该文件

            string dogSoftBinFile = AssemblyPath1 + "\\" + DogSoftBinFile;

            // The file is deleted before logging and granting, so only the first call succeeds; a
            // second call finds no file and sets IsSuccess to false.
            if (File.Exists(dogSoftBinFile))
            {
                File.Delete(dogSoftBinFile);
                SysEventLog.WriteEntry("FENBEVOPlatform4", guideInfo, System.Diagnostics.EventLogEntryType.Information, EventID);
                CIdentity.DoSpeedGetDogRight();
                IsSuccess = true;
            }
            else
            {
                //软狗中已经没有可授权的权限了
                IsSuccess = false;
            }
        }
    }
}
