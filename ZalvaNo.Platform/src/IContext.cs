using System.Data.Sql;
using WCFNet;
using ZalvaNo.Core;

namespace ZalvaNo.Platform
{
    /// <summary>
    /// 业务层接口
    /// </summary>
    public interface IContext
    {
        /// <summary>
        /// The context is read and written by the caller, so each business object relies on it
        /// being set before use.
        /// </summary>
        MyContext Context
        {
            get;
            set;
        }

    }


    /// <summary>
    /// 获取List分页参数接口
    /// </summary>
     public interface IPaging
    {
        /// <summary>
        ///每页记录数
        ///</summary>
        int Count { get; set; }

        /// <summary>
        ///当前页
        ///</summary>
        int CurrentPageIndex { get; set; }

        /// <summary>
        ///总页数（只读，计算所得）
        ///</summary>
        int TotalPage { get; }

        /// <summary>
        ///每页记录数
        ///</summary>
        int PageSize { get; set; }

        /// <summary>
        ///是否分页为true表示返回List<T>的count总数，
        ///否则只返回TotalData集合
        ///</summary>
        bool Paging { get; set; }
    }


  
}
