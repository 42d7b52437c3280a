/*
 * Defines business objects for a VIP login record: login name, verification time, key number,
 * software, sub-software, MAC address, grade, remark and online state. The generic base passes its
 * own concrete type to BaseInfoBiz<T>. VipLoginUserBiz closes that generic, and VipLoginUserExBiz
 * adds an OrgWBS value.
 */
namespace ZalvaNo.Platform.SuperPower
{
    using Microsoft.Practices.EnterpriseLibrary.Data;
    using ZalvaNo.Core;
    using ZalvaNo.Platform.Permission;
    using ZalvaNo.Platform.Security;
    using System;
    using System.Data.Common;
    using WCFNet.Data;

    [Serializable]
    public class BaseVipLoginUserBiz<T> : BaseInfoBiz<T> where T: BaseVipLoginUserBiz<T>
    {
        private string loginName;
        private WCFNet.SmartDate activeTime;
        private int keyNum;
        private string softName;
        private string subSoft;
        private string macAddress;
        private UserGrade softGrade;
        private string remark;

        /// <summary>
        /// Each PropertyBind gives a caption, a number, a flag and a position; the bound properties
        /// are numbered 1 to 7.
        /// </summary>
        [PropertyBind("登录名", 50, true, 1)]
        public string LoginName { get => loginName; set => loginName = value; }
        [PropertyBind("验证时间", 60, true, 2)]
        public WCFNet.SmartDate ActiveTime { get => activeTime; set => activeTime = value; }
        [PropertyBind("锁号",40, true, 3)]
        public int KeyNum { get => keyNum; set => keyNum = value; }
        [PropertyBind("软件", 40, true, 4)]
        public string SoftName { get => softName; set => softName = value; }
        [PropertyBind("子软件", 40, true, 5)]
        public string SubSoft { get => subSoft; set => subSoft = value; }

        private bool _Online = false;
        public bool Online
        {
            get
            {
                return this._Online;
            }
            set
            {
                // Online is the only property that calls PropertyHasChanged, and it does so only
                // when the value really changes; the other setters just assign.
                if (!(this._Online == value))
                {
                    this._Online = value;
                    this.PropertyHasChanged("Online");	
                }
            }
        }
        [PropertyBind("登录Mac地址", 80, true, 6)]
        public string MacAddress { get => macAddress; set => macAddress = value; }
        /// <summary>
        /// The grade is bound as display text from EnumInfoAttribute.GetText, because the UserGrade
        /// property itself carries no PropertyBind.
        /// </summary>
        [PropertyBind("级别", 80, true, 7)]
        public string CSoftGrade { get {
                return EnumInfoAttribute.GetText(this.SoftGrade);
            } }
        public UserGrade SoftGrade { get => softGrade; set => softGrade = value; }
        public string Remark { get => remark; set => remark = value; }
    }
    [Serializable]
    public class VipLoginUserBiz : BaseVipLoginUserBiz<VipLoginUserBiz>
    {
    }
    /// <summary>
    /// Inherits VipLoginUserBiz, so its generic type argument is still VipLoginUserBiz.
    /// </summary>
    [Serializable]
    public class VipLoginUserExBiz : VipLoginUserBiz
    {
        private string orgWBS;

        /// <summary>
        /// OrgWBS has no PropertyBind attribute, unlike the bound fields of the base class.
        /// </summary>
        public string OrgWBS { get => orgWBS; set => orgWBS = value; }
    }

}
