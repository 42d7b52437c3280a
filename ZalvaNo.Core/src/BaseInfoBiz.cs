/*
 * Base for editable business objects keyed by a string Id. New goes through DataPortal.Create,
 * which gives the object a fresh GUID id and marks it new but clean. GetById fetches through a
 * single-value criteria. Saving a root object routes both insert and update into
 * InsertOrUpdateData and then InsertOrUpdateChildData, with a flag that tells whether the record
 * already exists. Child saves route into Child_InsertUpdate the same way. The DoMark methods make
 * the protected state changes callable from outside the class hierarchy.
 */
using System;
using WCFNet;
using System.ComponentModel;
using WCFNet.Core;

namespace ZalvaNo.Core
{
	/// <summary>
	/// 编辑状态的业务对象基础类
	/// </summary>
	/// <typeparam name="T"></typeparam>
	[Serializable]
	public class BaseInfoBiz<T> : BusinessBase<T>, ZalvaNo.Core.Interface.IId, ZalvaNo.Core.Interface.IValidate where T : BaseInfoBiz<T>
	{
		#region 标识

		/// <summary>
		/// 获取标识
		/// </summary>
		/// <param name="ObjectId"></param>
		/// <returns></returns>
		new static public T GetById(string ObjectId)
		{
			return DataPortal.Fetch<T>(new SingleCriteria<T, string>(ObjectId));
		}

        private string id = "";
        [PropertyBind("ID", 160, false, 50 ,false)]
        public virtual string Id
        {
            get {
                CanReadProperty("Id", true);
                return id;
            }
            set
            {
                CanWriteProperty("Id", true);
                // This setter does not call PropertyHasChanged, so changing Id alone does not mark
                // the object dirty here.
                if (this.id != value)
                {
                    this.id = value;
                }
            }
        }
		#endregion
		#region 標識ToString
		public override string ToString()
		{
			return id;
		}
		#endregion

		#region 列表、子項、自Business中一定要處理的事件
        /// <summary>
        /// Both handlers mark the object dirty when a sub-list or child object changes, so edits
        /// below the parent show up on the parent.
        /// </summary>
        protected virtual void OnSubListChanged(object sender, ListChangedEventArgs e)
        {
            MarkDirty(true);
        }

        protected virtual void OnChildChanged(object sender, ChildChangedEventArgs e)
        {
            MarkDirty(true);
        }
		#endregion

		#region 业务方法、校验规则

		/// <summary>
		/// 取得默认的标识（用于模糊查找）
		/// </summary>
		/// <returns></returns>
		protected virtual string GetDefaultKeyWord()
		{
			return id;
		}

        /// <summary>
        /// This is a plain counter with no permission check or dirty marking.
        /// </summary>
        private int attachFileCount = 0;
        public int AttachFileCount
        {
            get { return attachFileCount; }
            set { attachFileCount = value; }
        }

		/// <summary>
		/// Gives the base class the id as the object's identity value, matching ToString.
		/// </summary>
		protected override object GetIdValue()
		{
			return id;
		}
		#endregion

		#region Factory Methods

		/// <summary>
		/// 生成一个新的实体对象
		/// </summary>
		/// <returns></returns>
		new public static T New()
		{
			T bus = DataPortal.Create<T>();
			return bus;
		}

		/// <summary>
		/// 验证方法
		/// </summary>
		/// <returns></returns>
		public virtual bool DoValidate()
		{
			return true;
		}
		#endregion

		#region Core Data Access
		/// <summary>
		/// 执行创建对象
		/// </summary>
		[RunLocal()]
		protected override void DataPortal_Create()
		{
			// Id is set through the property, so the read and write checks run. MarkClean after
			// MarkNew leaves a brand-new object that has no pending edits, even though its id was
			// just assigned.
			Id = Guid.NewGuid().ToString();
			MarkNew();
			MarkClean();
		}

		/// <summary>
		/// 插入或更新对象
		/// </summary>
		/// <param name="ExistRecord">是否存在记录</param>
		protected virtual void InsertOrUpdateData(bool ExistRecord)
		{
			throw new Exception("InsertOrUpdateData Not Finished");
		}
		/// <summary>
		/// Empty by default, so objects without children save only their own data.
		/// </summary>
		protected virtual void InsertOrUpdateChildData(bool ExistRecord)
		{ 
		}

		/// <summary>
		/// 插入或更新对象
		/// </summary>
		/// <param name="Exist">是否存在记录</param>
		protected virtual void Child_InsertUpdate(bool Exist, params object[] parameters)
		{ 
		}

		/// <summary>
		/// 执行新增操作
		/// </summary>
		[Transactional(TransactionalTypes.TransactionScope)]
		protected void Child_Insert(params object[] parameters)
		{
			// false means insert and true means update. The caller's parameters pass through
			// unchanged to the single hook.
			Child_InsertUpdate(false, parameters);
		}

		/// <summary>
		/// 执行更新操作
		/// </summary>
		[Transactional(TransactionalTypes.TransactionScope)]
		protected void Child_Update(params object[] parameters)
		{
			Child_InsertUpdate(true, parameters);
		}
		/// <summary>
		/// 执行新增操作
		/// </summary>
		[Transactional(TransactionalTypes.TransactionScope)]
		protected override void DataPortal_Insert()
		{
			// The object's own record is written before its children, inside one TransactionScope.
			// For example, Insert calls InsertOrUpdateData(false) and then
			// InsertOrUpdateChildData(false).
			InsertOrUpdateData(false);
			InsertOrUpdateChildData(false);
		}

		/// <summary>
		/// 执行更新操作
		/// </summary>
		[Transactional(TransactionalTypes.TransactionScope)]
		protected override void DataPortal_Update()
		{
			InsertOrUpdateData(true);
			InsertOrUpdateChildData(true);
		}
		#endregion

		#region 对象编辑控制
		/// <summary>
		/// 设置当前对象状态为子项状态
		/// </summary>
		public void DoMarkAsChild()
		{
			// These public wrappers only forward to the protected state methods and add no checks
			// of their own.
			MarkAsChild();
		}
		/// <summary>
		/// 设置当前对象状态为新增状态
		/// </summary>
		public void DoMarkAsNew()
		{
			MarkNew();
		}
		/// <summary>
		/// 设置当前对象状态为有数据状态
		/// </summary>
		public void DoMarkAsOld()
		{
			MarkOld();
		}
		/// <summary>
		/// 设置当前对象状态为清除状态
		/// </summary>
		public void DoMarkClean()
		{
			MarkClean();
		}
		/// <summary>
		/// 设置当前对象状态为删除状态
		/// </summary>
		public void DoMarkDeleted()
		{
			MarkDeleted();
		}
		/// <summary>
		/// 设置当前对象状态为脏状态
		/// </summary>
		public void DoMarkDirty()
		{
			MarkDirty();
		}
		#endregion
	}
}
