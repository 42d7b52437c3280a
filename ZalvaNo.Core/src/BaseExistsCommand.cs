/*
 * Asks the server whether an entity with a given id exists. Exists builds a command of the derived
 * type T, sets Id, sends it through DataPortal.Execute, and reads _IsExists from the command that
 * comes back. This class never assigns _IsExists, so a derived command must set it while it runs.
 */
using System;
using WCFNet;

namespace ZalvaNo.Core
{
	[Serializable]
    public class BaseExistsCommand<T> : CommandBase where T : BaseExistsCommand<T>
	{
		#region 参数
		private string _id;

		/// <summary>
		/// 标识
		/// </summary>
		public string Id
		{
			get { return _id; }
			set { _id = value; }
		}

		protected bool _IsExists;

		/// <summary>
		/// 是否存在
		/// </summary>
		public bool IsExists
		{
            get { return this._IsExists; }
		}
		#endregion

		#region 构造
		/// <summary>
		/// 查询是否在服务器端存在指定的实体
		/// </summary>
		/// <param name="id"></param>
		/// <returns></returns>
		static public bool Exists(string id)
		{
            // Activator.CreateInstance<T> needs a public parameterless constructor on T.
            T cmd = Activator.CreateInstance<T>();
			cmd.Id = id;
			// The returned instance replaces cmd, so the flag is read from the executed copy.
			cmd = DataPortal.Execute(cmd);
			return cmd._IsExists;
		}

        public BaseExistsCommand() { }

		/// <summary>
		/// 构造
		/// </summary>
		/// <param name="id"></param>
        public BaseExistsCommand(string id)
		{
			_id = id;
		}
		#endregion
	}
}
