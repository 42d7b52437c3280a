/*
 * Generic base for checkable tree rows used in permission and software selection. It adds a
 * checkbox state, a catalog flag and a remark on top of ModifyTreeInfo, and re-exposes Code with a
 * display binding. The self-referencing constraint on C lets derived rows such as
 * SoftOnlineChoiceBiz inherit these members typed to themselves. Setters raise PropertyHasChanged
 * only when the value differs, except IsCatalog, which raises nothing.
 */
using System;
using System.ComponentModel;
using ZalvaNo.Core;
using ZalvaNo.Platform.Security;
using WCFNet;
using WCFNet.Data;
using ZalvaNo.Core.Interface;
using ZalvaNo.Platform;
using Microsoft.Practices.EnterpriseLibrary.Data;
using System.Xml.Serialization;
using System.ComponentModel.DataAnnotations;
using ZalvaNo.Platform.PermissionBiz;

namespace ZalvaNo.Platform.PermissionBiz
{
    /// <summary>
    /// 按照角色进行权限设置
    /// </summary>
    [Serializable]
    public class BaseSoftwareChoiceBiz<C> : ModifyTreeInfo<C>, IChecked, ICatalog where C : BaseSoftwareChoiceBiz<C>
    {
        private bool _Checked = false;
        private bool _IsCatalog = false;
        private string _Remark;
        /// <summary>
        /// 复选框
        /// </summary>
        public bool Checked
        {
            get
            {
                return _Checked;
            }
            set
            {
                if (_Checked != value)
                {
                    _Checked = value;
                    PropertyHasChanged("Checked");
                }
            }
        }


        /// <summary>
        /// Code is overridden to attach the lock-number display binding. The setter forwards to the
        /// base value and raises a change notice only when the value differs.
        /// </summary>
        [PropertyBind("软件锁号", 120, true, 1, false)]
        public override string Code
        {
            get
            {
                return base.Code;
            }

            set
            {
                if (base.Code != value)
                {
                    base.Code = value;
                    PropertyHasChanged("Code");
                }
            }
        }
        /// <summary>
        /// 是否为业务单元
        /// </summary>
        public bool IsCatalog
        {
            get { return _IsCatalog; }
            // Unlike the other setters, this one never calls PropertyHasChanged, so changing the
            // catalog flag sends no property notification.
            set
            {
                if (_IsCatalog != value)
                    _IsCatalog = value;
            }
        }
        /// <summary>
        /// 备注
        /// </summary>
        [ReadOnly(true)]
        [PropertyBind("备注", 120, true, 30)]
        public string Remark
        {
            // The ReadOnly attribute affects editors that honour System.ComponentModel metadata;
            // code can still assign the remark through this setter.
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
    }
}
