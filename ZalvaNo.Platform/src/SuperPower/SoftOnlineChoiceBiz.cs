/*
 * Concrete selectable software row. It adds a concurrent-online count to the checkbox, lock
 * number, catalog flag and remark inherited from BaseSoftwareChoiceBiz.
 */
using System;
using System.Data.Common;
using System.Xml.Serialization;
using ZalvaNo.Core;
using ZalvaNo.Platform.PermissionBiz;
using Microsoft.Practices.EnterpriseLibrary.Data;
using WCFNet;
using WCFNet.Data;

namespace ZalvaNo.Platform.SuperPower
{
    [Serializable]
    public sealed class SoftOnlineChoiceBiz : BaseSoftwareChoiceBiz<SoftOnlineChoiceBiz>
    {
        private int _Online = 0;

        /// <summary>
        /// 同时在线
        /// </summary>
        [PropertyBind("同时在线", 120, true, 4,true)]
        public int Online
        {
            get { return _Online; }
            set
            {
                // A change notice is raised only when the count actually changes.
                if (_Online != value)
                {
                    _Online = value;
                    PropertyHasChanged("Online");
                }
            }
        }


    }
}
