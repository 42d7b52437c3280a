/*
 * Extends the editable base with Name and Code strings. Each setter raises PropertyHasChanged only
 * when the value really differs. ToString shows the name instead of the id.
 */
using System;
using WCFNet;

namespace ZalvaNo.Core
{
	/// <summary>
	/// 编辑状态的业务对象基础类
	/// </summary>
	/// <typeparam name="T"></typeparam>
	[Serializable]
	public class ModifyCodeInfo<T> : BaseInfoBiz<T> where T : ModifyCodeInfo<T>
	{
        /// <summary>
        /// The constructor is protected, so instances come from derived types or the New factory
        /// rather than from direct construction.
        /// </summary>
        protected ModifyCodeInfo()
        { }

		#region 变量
		/// <summary>
		/// 名称
		/// </summary>
		protected string _Name = "";
        /// <summary>
        /// The count summary formats its result with "{0:g} 条".
        /// </summary>
        [Summary(SummaryType.Count, "{0:g} 条")]
		[PropertyBind("名称", 180, true)]
		public virtual string Name
		{
			get {return _Name;}
			set
			{
				// Assigning the same value again raises no change notification and does not mark
				// the object dirty.
				if (_Name != value)
				{
					_Name = value;
                    this.PropertyHasChanged("Name");
				}
			}
		}

		/// <summary>
		/// 编码
		/// </summary>
		protected string _Code = "";
		[PropertyBind("编码", 120, true, 6)]
		public virtual string Code
		{
			get {return _Code;}
			set
			{
				if (_Code != value)
				{
					_Code = value;
					this.PropertyHasChanged("Code");
				}
			}
		}
		#endregion

		#region 标识ToString
		public override string ToString()
		{
			return _Name;
		}
		#endregion
	}
}
