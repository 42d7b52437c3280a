/*
 * Concrete list of SoftOnlineChoiceBiz items, inheriting its typed static Get from
 * BaseSoftChoiceList.
 */
using System;

using ZalvaNo.Core;
using ZalvaNo.Platform.PermissionBiz;
using WCFNet;

namespace ZalvaNo.Platform.SuperPower {
    [Serializable]
    public sealed class SoftOnlineChoiceList : BaseSoftChoiceList<SoftOnlineChoiceList, SoftOnlineChoiceBiz> {
    }
}
