/*
 * Display record for one online session: login name, verification time, lock number and MAC
 * address. The PropertyBind attributes place them in grid columns 1 to 4. The setters assign
 * directly and raise no change notices, so LoginUserList fills them and then marks each item clean
 * itself.
 */
using System;
using ZalvaNo.Core;
using ZalvaNo.Platform.Security;
using WCFNet;

namespace ZalvaNo.Platform.SuperPower
{
    [Serializable]
    public class LoginUserBiz : BaseInfoBiz<LoginUserBiz>
    {
        private string _LoginName;
        private SmartDate _ActiveTime;
        /// <summary>
        /// LoginUserList fills this from the session identity's ISoftwareType value.
        /// </summary>
        private int _KeyNum;
        private string _MacAddress;

        /// <summary>
        /// 登入名
        /// </summary>
        [PropertyBind("登录名", 50, true, 1)]
        public string LoginName
        {
            get { return _LoginName; }
            set { _LoginName = value; }
        }
        /// <summary>
        /// 验证时间
        /// </summary>
        [PropertyBind("验证时间", 60, true, 2)]
        public SmartDate ActiveTime
        {
            get { return _ActiveTime; }
            set
            {
                _ActiveTime = value;
            }
        }
        /// <summary>
        /// 锁号
        /// </summary>
        [PropertyBind("锁号", 40, true, 3)]
        public int KeyNum
        {
            get { return _KeyNum; }
            set
            {
                _KeyNum = value;
            }
        }

        /// <summary>
        /// 登录Mac地址
        /// </summary>
        [PropertyBind("登录Mac地址", 80, true, 4)]
        public string MacAddress
        {
            get { return _MacAddress; }
            set { _MacAddress = value; }
        }

        public LoginUserBiz()
        {
        }
    }


}
