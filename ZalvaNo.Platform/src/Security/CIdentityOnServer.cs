/*
 * Identity created on the server side that adds an organization WBS string to the inherited
 * CIdentity.
 */
using System;
using System.Security.Principal;

namespace ZalvaNo.Platform.Security
{
	/// <summary>
	/// 定义CIdentity为该类的基类，用于从服务器端创建CIdentity，从中传入接口参数
	/// </summary>
	[Serializable]
	public class CIdentityOnServer : CIdentity
	{
		private string _OrgWBS;
		public string OrgWBS { get => _OrgWBS; set => _OrgWBS = value; }
	}
}
