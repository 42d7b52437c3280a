/*
 * Lazily loads and caches two department lists in static fields: a full list (Flag 0) and a
 * contained list (Flag 1) that is padded with the missing ancestors of its entries. Building the
 * contained list reads the full list, so its first access loads both. ResetDeptList clears both
 * caches so the next read reloads them.
 */
using System;
using System.Collections.Generic;
using System.Linq;

namespace ZalvaNo.Platform
{
	public static class GloableBiz
	{
		private static DeptQueryList _ContainerBizList = null;
		public static DeptQueryList DeptQueryList
		{
			get
			{
				if (_ContainerBizList == null)
				{
					DeptQueryList biz = new DeptQueryList() { Flag = 1 };
					var ContainDept = DeptQueryList.Get(biz);

					// A contained list larger than the full list throws, and equal counts skip the
					// padding.
					if (AllDeptBiz.Count < ContainDept.Count)
						throw new Exception(string.Format("All ={0}, Contain={1},出错",AllDeptBiz.Count,ContainDept.Count));
					else if (AllDeptBiz.Count > ContainDept.Count)
					{
						//找出不包含的项目完整信息
						List<DeptDirInfo> noContainDept = (from c in ContainDept
														   where !(from a in ContainDept select a.Wbs).Contains(c.Pwbs)
														   select c).ToList();
						// Starting from each contained entry whose parent is not itself contained,
						// climb the parent links through the full list and add each missing
						// ancestor, marked unauthorized. The climb stops at an empty parent, at a
						// parent not found in the full list, or at an ancestor already present.
						foreach (DeptDirInfo info in noContainDept)
						{
							//找出No.1 项目
							DeptDirInfo item = info.Clone();

							if (AllDeptBiz.Count < 1)
							{
								continue;
							}

							while (item.Pwbs != string.Empty)
							{
								var noContainDeptList = AllDeptBiz.Where(a => a.Wbs == item.Pwbs).FirstOrDefault();
								if (noContainDeptList != null)
								{
									var contain = ContainDept.Where(a => a.Id == noContainDeptList.Id).FirstOrDefault();
									if (contain != null)
									{
										break;
									}
									else
									{
										noContainDeptList.IsAuthorize = false;
                                        ContainDept.Add(noContainDeptList);
										item.Pwbs = noContainDeptList.Pwbs;
									}
								}
								else
									break;
							}
						}
					}

					_ContainerBizList = ContainDept;
				}
				return _ContainerBizList;
			}
			set
			{
				_ContainerBizList = value;
			}
		}

		private static DeptQueryList _AllOrgBiz = null;
		public static DeptQueryList AllDeptBiz
		{
			get
			{
				if (_AllOrgBiz == null)
				{
					_AllOrgBiz = DeptQueryList.Get(new DeptQueryList { Flag = 0 });
				}
				return _AllOrgBiz;
			}
			set
			{
				_AllOrgBiz = value;
			}
		}

		public static void ResetDeptList()
		{
			_AllOrgBiz = null;
			_ContainerBizList = null;
			GC.Collect();
		}
	}
}
