/*
 * A serializable business object for a lock record: a lock number, four K values, a software name,
 * a WBS and parent WBS, and a remark, with setters that report changes through PropertyHasChanged.
 * DoValidate rejects missing required values. InsertOrUpdateData joins the lock number and K
 * values into an encrypted lock code and saves it with the other fields to T_E_SoftwareList.
 */
using System;
using WCFNet;
using ZalvaNo.Core;

namespace ZalvaNo.Platform
{
	[Serializable()]
	public class SoftKeyBiz:BaseInfoBiz<SoftKeyBiz>
	{
		private int _KK;
		/// <summary>
		/// 锁号
		/// </summary>
		[PropertyBind("锁号", 40, true, 1)]
		public int KK
		{
			get { return _KK; }
			set
			{
				if (_KK != value)
				{
					_KK = value;
					PropertyHasChanged("KK");
				}
			}
		}
		/// <summary>
		/// K1 to K4 carry no PropertyBind attribute and are not saved as columns; they reach the
		/// database only inside the encrypted KKString.
		/// </summary>
		private int _K1;
		public int K1
		{
			get { return _K1; }
			set
			{
				if (_K1 != value)
				{
					_K1 = value;
					PropertyHasChanged("K1");
				}
			}
		}

		private int _K2;
		public int K2
		{
			get { return _K2; }
			set
			{
				if (_K2 != value)
				{
					_K2 = value;
					PropertyHasChanged("K2");
				}
			}
		}

		private int _K3;
		public int K3
		{
			get { return _K3; }
			set
			{
				if (_K3 != value)
				{
					_K3 = value;
					PropertyHasChanged("K3");
				}
			}
		}

		private int _K4;
		public int K4
		{
			get { return _K4; }
			set
			{
				if (_K4 != value)
				{
					_K4 = value;
					PropertyHasChanged("K4");
				}
			}
		}

		private string _SoftwareName;
		/// <summary>
		/// 软件名
		/// </summary>
		[PropertyBind("软件名", 70, true, 3)]
		public string SoftwareName
		{
			get { return _SoftwareName; }
			set
			{
				if (_SoftwareName != value)
				{
					_SoftwareName = value;
					PropertyHasChanged("SoftwareName");
				}
			}
		}

		private string wbs = "";

		/// <summary>
		/// WBS
		/// </summary>
		[PropertyBind("WBS", 70, true, 5)]
		public string Wbs
		{
			get { return wbs; }
			set
			{
				if (wbs != value)
				{
					PropertyHasChanged("Wbs");
					wbs = value;
				}
			}
		}

		private String _Pwbs = "";

		public String Pwbs
		{
			get { return _Pwbs; }
			set
			{
				if (_Pwbs != value)
				{
					PropertyHasChanged("Pwbs");
					_Pwbs = value;
				}
			}
		}

		private string _KKString;
		/// <summary>
		/// 锁码
		/// </summary>
		[PropertyBind("锁码", 80, true, 11)]
		public string KKString
		{
			get { return _KKString; }
			set
			{
				if (_KKString != value)
				{
					_KKString = value;
					PropertyHasChanged("KKString");
				}
			}
		}

		private string _Remark;

		public string Remark
		{
			get { return _Remark; }
			set
			{
				if (_Remark != value)
				{
					_Remark = value;
					PropertyHasChanged("Remark");
				}
			}
		}

		/// <summary>
		/// A plain field with no change notification, left out of validation and of the saved
		/// columns.
		/// </summary>
		public int CanLogin;


		/// <summary>
		/// //验证数据 是否符合数据库要求
		/// </summary>
		/// <returns></returns>
		public override bool DoValidate()
		{
			// Every failed check appends its field name, so one exception lists them all; for
			// example, KK = 0 with an empty SoftwareName gives "锁号值,软件名, 为必填项。". Zero or negative
			// values fail the integer checks.
			string ExMessage = string.Empty;

			if (!(KK > 0))
				ExMessage += "锁号值,";
			if (string.IsNullOrEmpty(SoftwareName))
				ExMessage += "软件名,";

			if (!(K1 > 0))
				ExMessage += "K1值,";
			if (!(K2 > 0))
				ExMessage += "K2值,";
			if (!(K3 > 0))
				ExMessage += "K3值,";
			if (!(K4 > 0))
				ExMessage += "K4值,";

			if (string.IsNullOrEmpty(wbs))
				ExMessage += "WBS,";

			if (ExMessage != string.Empty)
			{
				ExMessage += " 为必填项。";
				throw new Exception(ExMessage);
			}
			return true;
		}


		/// <summary>
				/// 数据插入或更新
				/// </summary>
				/// <param name="ExistRecord">true为更新，false为插入</param>
		protected override void InsertOrUpdateData(bool ExistRecord)
		{
			// Column names here and values in objPam are matched by position, so both arrays must
			// keep the same order and length.
			string[] strPam = new string[]{"T_ID",                
				"KK",                
				"KKey",                
				"T_SoftwareName",
				"T_WBS",  
				"T_PWBS",                 
				"T_Remark"
				};
			// For KK = 5 and K1 to K4 = 1, 2, 3, 4, this gives "5#1#2#3#4", which is encrypted
			// into KKString, so any stored lock code is replaced by one rebuilt from the current
			// values.
			string param =
				KK.ToString() + "#" + K1.ToString()
			 + "#" + K2.ToString() + "#" + K3.ToString() + "#" + K4.ToString(); ;
			KKString = Crypt.EncryptStr(param, "");
			object[] objPam = new object[]{
				 Id,                 
				KK,                 
				KKString,                
				SoftwareName,                
				Wbs, 
				Pwbs,                
				Remark
			};
			string strSql = string.Empty;
			// An update keys on T_ID using Id cast to string, while an insert writes all seven
			// columns.
			if (ExistRecord)
				strSql = Database.GetUpdateSQLString("[T_E_SoftwareList]", strPam, strPam[0], (string)objPam[0]);
			else
				strSql = Database.GetInsertSQLString("[T_E_SoftwareList]", strPam); // 增加
			Database.ExecuteNonQuery("DBConnect", strSql, strPam, objPam);
			// If the statement throws, this is not reached and the object stays unmarked.
			MarkOld();
		}

	}
}
