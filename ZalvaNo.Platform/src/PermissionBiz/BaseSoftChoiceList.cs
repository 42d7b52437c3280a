/*
 * Base list of software-choice items, adding a static fetch typed to the deriving list.
 */
using System;

using ZalvaNo.Core;
using WCFNet;

namespace ZalvaNo.Platform.PermissionBiz {
    [Serializable]
    public class BaseSoftChoiceList<T, C> : ConChildBizList<T, C>
        where T : BaseSoftChoiceList<T, C>
        where C :BaseSoftwareChoiceBiz<C> {
        /// <summary>
        /// T is the subclass itself, so callers get their concrete list type.
        /// </summary>
        public static T Get() {
            return DataPortal.Fetch<T>();
        }
    }
}
