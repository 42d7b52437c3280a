/*
 * Holds one user's login details and stores them in an encrypted file. Saving binary-serializes
 * the object to the given path, encrypts it into a ".dat" file next to it, and then moves that
 * encrypted file back over the path. Loading decrypts into the same ".dat" name, deserializes from
 * it and deletes it. Both methods use the same key, so a file written by CreateLoginBizFile can be
 * read back by GetLoginBiz.
 */
using System;
using WCFNet;
using DESFile;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;
using System.Runtime.InteropServices;
using System.IO;

namespace GarlaVik
{
	/// <summary>
	/// BinaryFormatter refuses types that lack the Serializable attribute, so both the save and
	/// load paths depend on it.
	/// </summary>
	[Serializable]
	[ComVisible(false)]
	public class LoginBiz 
	{
		public LoginBiz()
		{

		}
		/// <summary>
		///服务器访问地址
		/// </summary>
		public string LoginAddress { get; set; }
		/// <summary>
		///登陆用户名
		/// </summary>
		public string LoginName { get; set; }
		/// <summary>
		///真实姓名
		/// </summary>
		public string UserName { get; set; }
		/// <summary>
		///登陆密码
		/// </summary>
		public string PassWord { get; set; }
		/// <summary>
		///网卡地址
		/// </summary>
		public string MacAddress { get; set; }
		/// <summary>
		///cpu标识
		/// </summary>
		public string CpuID { get; set; }
		/// <summary>
		///登陆时间
		/// </summary>
		public SmartDate LoginTime { get; set; }
		/// <summary>
		///退出时间
		/// </summary>
		public SmartDate UnlineTime { get; set; }

		/// <summary>
		/// 由文件读取LoginBiz内容
		/// </summary>
		/// <param name="LoginFile"></param>
		/// <returns></returns>
		public static LoginBiz GetLoginBiz(string LoginFile)
		{
		    string strDESFile = LoginFile + ".dat";
			// A missing file yields null rather than an exception, so callers must check the
			// result before using it.
			if (!File.Exists(LoginFile)) return null;

            //反序列化
            DESFile.DESFileClass.DecryptFile(LoginFile, strDESFile, "REPLACE_WITH_FILE_KEY");//解密文件
            IFormatter serializer = new BinaryFormatter();
            Stream st = new FileStream(strDESFile, FileMode.Open, FileAccess.Read, FileShare.Read);
            LoginBiz Obj;
            try
            {
                Obj = (LoginBiz)serializer.Deserialize(st);
            }
            finally
            {
                // Running in finally means the decrypted plain copy is deleted even when
                // deserialization throws.
                st.Close();
                File.Delete(strDESFile);//删除解密文件
            }
            return Obj;
		}
		/// <summary>
		///将LoginBiz内容序列化到文件
		/// </summary>
		/// <param name="LoginObject"></param>
		/// <param name="LoginFile"></param>
		public static void CreateLoginBizFile(LoginBiz LoginObject,string LoginFile)
		{
			if (File.Exists(LoginFile)) File.Delete(LoginFile);
			
			IFormatter serializer = new BinaryFormatter();
			Stream st = new FileStream(LoginFile,FileMode.Create,FileAccess.Write,FileShare.None);
			serializer.Serialize(st, LoginObject);
			st.Close();

			string strDESFile=LoginFile+".dat";
			// The plain serialized file is replaced by its encrypted copy, so after this call only
			// the encrypted form exists at LoginFile, which is what GetLoginBiz expects to
			// decrypt.
			DESFile.DESFileClass.EncryptFile(LoginFile,strDESFile,"REPLACE_WITH_FILE_KEY");//加密文件
			File.Delete(LoginFile);
			File.Move(strDESFile,LoginFile);
		}

	}
}
