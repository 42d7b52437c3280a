using System;
using System.Collections.Generic;
using WCFNet;

namespace ZalvaNo.Core
{
    /// <summary>
    /// 子项业务列表: an editable list of child objects, fetched by its own DataPortal_Fetch and
    /// saved by writing its children (Child_Insert/Child_Update/Child_DeleteSelf of each child).
    /// </summary>
    [Serializable]
    public class ConChildBizList<T, C> : BusinessListBase<T, C> where T : ConChildBizList<T, C>
    {
        /// <summary>Id of the parent (master) object whose children the list holds.</summary>
        public string MID { get; set; }

        /// <summary>The item with this id, or null.</summary>
        public C GetRcdItem(string id)
        {
            foreach (C item in this)
            {
                Interface.IId i = item as Interface.IId;
                if (i != null && i.Id == id) return item;
            }
            return default(C);
        }

        /// <summary>Fetches the list; the criteria goes to its DataPortal_Fetch.</summary>
        public static T GetChildList(object criteria)
        {
            return DataPortal.Fetch<T>(criteria);
        }

        protected override void DataPortal_Update()
        {
            Child_Update(this);
        }
    }

    /// <summary>
    /// 树形编辑列表: a ConChildBizList whose items form a tree through their Wbs/Pwbs codes.
    /// </summary>
    [Serializable]
    public class EditTreeList<T, C> : ConChildBizList<T, C> where T : EditTreeList<T, C>
    {
    }

    /// <summary>
    /// 树形子项: a node of an EditTreeList, fetched alone by its id and deleted by its list.
    /// </summary>
    [Serializable]
    public class EditTreeChildItem<T> : ModifyTreeInfo<T> where T : EditTreeChildItem<T>
    {
        /// <summary>A new node under the parent whose WBS is the criteria.</summary>
        protected virtual void DataPortal_Create(SingleCriteria<T, string> criteria)
        {
            Id = Guid.NewGuid().ToString();
        }

        protected virtual void DataPortal_Fetch(string criteria)
        {
            throw new NotSupportedException("DataPortal_Fetch is not implemented");
        }

        /// <summary>Deletes this child's row; called when its list is saved after it was removed.</summary>
        protected virtual void Child_DeleteSelf(params object[] parameters)
        {
            throw new NotSupportedException("Child_DeleteSelf is not implemented");
        }
    }

    /// <summary>自定义编码信息: an entity with a code and a name.</summary>
    [Serializable]
    public class CustomCodeInfo<T> : ModifyCodeInfo<T> where T : CustomCodeInfo<T>
    {
    }

    /// <summary>
    /// 报表查询: a query object whose own fields are the conditions; fetching it with itself as
    /// criteria fills ResultList with the matching rows.
    /// </summary>
    [Serializable]
    public class SavableListReportQueryBiz<T, C> : BusinessBase<T> where T : SavableListReportQueryBiz<T, C>
    {
        private List<C> _ResultList = new List<C>();
        public List<C> ResultList { get { return _ResultList; } }

        /// <summary>Runs the query given by this object's conditions.</summary>
        public T Query()
        {
            return DataPortal.Fetch<T>(this);
        }

        protected virtual void DataPortal_Fetch(T criteria)
        {
            throw new NotSupportedException("DataPortal_Fetch is not implemented");
        }
    }

    public static class PubTools
    {
        /// <summary>
        /// True when two lists separated by ';' or ',' hold the same items, in any order
        /// ("a,b" and "b,a"); empty items are ignored.
        /// </summary>
        public static bool CompareSpliteString(string first, string second)
        {
            HashSet<string> a = new HashSet<string>((first ?? string.Empty).Split(new[] { ';', ',' }, StringSplitOptions.RemoveEmptyEntries));
            HashSet<string> b = new HashSet<string>((second ?? string.Empty).Split(new[] { ';', ',' }, StringSplitOptions.RemoveEmptyEntries));
            return a.SetEquals(b);
        }
    }
}
