/*
 * Adds a Wbs code and its parent Pwbs for tree-structured entities. Neither setter calls
 * PropertyHasChanged, so changing either one raises no change notification.
 */
using System;
using ZalvaNo.Core.Interface;

namespace ZalvaNo.Core
{
	[Serializable]
	public class ModifyTreeInfo<T> : ModifyCodeInfo<T>, IWbs where T : ModifyTreeInfo<T>
	{
		#region 变量
		
		[PropertyBind("WBS", 100, true, 9)]
		public virtual string Wbs
		{
			get { return wbs; }
			set
			{
				if (wbs != value)
				{
					wbs = value;
				}
			}
		}

		public virtual string Pwbs
		{
			get { return pwbs; }
			set
			{
				if (pwbs != value)
				{
					pwbs = value;
				}
			}
		}


		private string wbs = "";
		private string pwbs = "";
		#endregion
	}
}
