/*
 * Builds the online-user list from the hashtable returned by CIdentity.GetUserList, turning each
 * CIdentity value into a LoginUserBiz.
 */
using System;
using System.Collections;
using ZalvaNo.Core;
using ZalvaNo.Platform.Security;
using WCFNet;

namespace ZalvaNo.Platform.SuperPower
{
    [Serializable]
    public class LoginUserList : ConChildBizList<LoginUserList, LoginUserBiz>
    {
        protected override void DataPortal_Fetch(object criteria)
        {
            Hashtable ht = CIdentity.GetUserList();
            // With no user table, the list is left empty.
            if (ht == null)
                return;

            // List-changed events are turned off during the bulk add and back on afterwards, so
            // the individual adds raise none.
            this.RaiseListChangedEvents = false;
            LoginUserBiz item;
            foreach (CIdentity user in ht.Values)
            {
                item = new LoginUserBiz();
                item.LoginName = user.LoginId;
                item.MacAddress = user.MacAddress;
                item.KeyNum = user.ISoftwareType;
                item.ActiveTime = (SmartDate)user.CheckTime;
                // Each item is marked clean after loading, so the values set above do not count as
                // edits.
                item.DoMarkClean();
                this.Add(item);
            }
            this.RaiseListChangedEvents = true;
        }
    }
}
