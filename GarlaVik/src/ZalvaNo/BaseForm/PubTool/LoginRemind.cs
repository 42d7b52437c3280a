/*
 * Remembers past logins in an XML file beside the executable and refills login controls from it.
 * Remind writes a LastLogin element and Edit_URL elements. Each Edit_URL holds Edit_LOGINNAME
 * children whose MD attribute keeps the password passed through Crypt.EncryptStr, or is empty when
 * the password is not remembered. InitAutoCompleteCustomSource loads the file, fills the URL
 * control and calls ChangeNameForUrl, which fills the name control and calls ChangeForName.
 * NameList is shared state: it maps each URL to a name-to-MD hashtable, and also holds the last
 * login's URL and name under two fixed keys.
 */
using System;

using ZalvaNo.Platform;
using System.Windows.Forms;
using System.Xml.Serialization;
using System.Xml;
using System.Collections;
using System.Security.Cryptography.X509Certificates;



namespace ZalvaNo.BaseForm.PubTool
{
    /// <summary>
    /// 登陆提醒，将曾经登陆的信息以XML格式记录在本地磁盘，以便下次使用来提醒操作员。
    /// </summary>
    public class LoginRemind
    {
        //操作员登陆Url的集合
        private ArrayList UrlArray;
        //操作员登陆Name的集合
        private Hashtable NameList;
        //提醒存储文件
        private string RemindFile = System.Windows.Forms.Application.StartupPath + @"\Remind.00";
        /// <summary>
        /// Names the root element of a newly created remind file.
        /// </summary>
        private string CharactRoot = string.Empty;
        /// <summary>
        /// These keys sit in NameList beside the URL keys and map to plain strings, not hashtables.
        /// </summary>
        private string LastLoginUrl = "LastLoginUrl";
        private string LastLoginName = "LastLoginName";

        /// <summary>
        /// Both last-login keys start as empty strings, so lookups before any file is read return
        /// "" rather than null.
        /// </summary>
        public LoginRemind(string strCharactRoot)
        {
            UrlArray = new ArrayList();
            NameList = new Hashtable();
            CharactRoot = strCharactRoot;
            NameList.Add(LastLoginUrl,"");
            NameList.Add(LastLoginName, "");
        }

        /// <summary>
        /// This is the only public method that loads the file. ckRemberPsw changes only if the call
        /// chain reaches ChangeForName with a non-empty name.
        /// </summary>
        public void InitAutoCompleteCustomSource(System.Windows.Forms.Control UrlBox, System.Windows.Forms.Control NameBox, System.Windows.Forms.Control PswBox, ref bool ckRemberPsw)
        {
            ReadTxt();
            // With no remembered URLs, the controls stay as they are and no name lookup runs.
            if (UrlArray == null || UrlArray.Count <= 0)
                return;

            //初始化登陆地址联想集
            System.Windows.Forms.AutoCompleteStringCollection Urlcoll = new System.Windows.Forms.AutoCompleteStringCollection();
            // The URL matching the last login, ignoring case, is selected; otherwise the last
            // entry is. For example, with URLs a, b, c and a last login of B, the match at i=1
            // shows b; with no match the index stays 2 and c is shown.
            int nLastIndex = UrlArray.Count - 1;
            int i = 0;
            string lastLoginUrl = NameList[LastLoginUrl] as string;
            foreach (string s in UrlArray)
            {
                Urlcoll.Add(s);

                if (lastLoginUrl != null && !string.IsNullOrEmpty(lastLoginUrl) && lastLoginUrl.Equals(s, StringComparison.InvariantCultureIgnoreCase))
                {
                    nLastIndex = i;
                }

                i++;
            }
            //登陆地址显示登陆地址联想集
            if (UrlBox is System.Windows.Forms.TextBox)
            {
                ((System.Windows.Forms.TextBox)UrlBox).AutoCompleteCustomSource = Urlcoll;
            }
            else if (UrlBox is System.Windows.Forms.ComboBox)
            {
                ((System.Windows.Forms.ComboBox)UrlBox).DataSource = Urlcoll;
            }
            // The early return guarantees at least one entry, so nLastIndex is in range.
            UrlBox.Text = Urlcoll[nLastIndex];
            //根据登陆地址找到对应的登陆名联想集
            ChangeNameForUrl(UrlBox.Text, NameBox, PswBox, ref ckRemberPsw);
        }

        /// <summary>
        /// An unknown Url, or one with no names, leaves the name control, the password control and
        /// RemberPsw unchanged.
        /// </summary>
        public void ChangeNameForUrl(string Url, System.Windows.Forms.Control NameBox, System.Windows.Forms.Control PswBox, ref bool RemberPsw)
        {
            //初始化登陆名及密码
            System.Windows.Forms.AutoCompleteStringCollection Namecoll = new System.Windows.Forms.AutoCompleteStringCollection();
            // Hashtable keys compare with default string equality, so this lookup is
            // case-sensitive.
            Hashtable Namehash = (Hashtable)NameList[Url];
            string lastLoginName = NameList[LastLoginName] as string;
            if (Namehash != null && Namehash.Count > 0)
            {
                // Hashtable enumeration order is not file order, so the fallback Count - 1 is the
                // last name enumerated, not the last name saved. A match on the last login name,
                // ignoring case, overrides it.
                int nLastIndex = Namehash.Count - 1;
                int i = 0;
                foreach (string s in Namehash.Keys)
                {
                    Namecoll.Add(s);

                    if (lastLoginName != null && !string.IsNullOrEmpty(lastLoginName) && lastLoginName.Equals(s, StringComparison.InvariantCultureIgnoreCase))
                    {
                        nLastIndex = i;
                    }

                    i++;
                }
                //登陆名显示登陆名联想集
                if (NameBox is System.Windows.Forms.TextBox)
                {
                    ((System.Windows.Forms.TextBox)NameBox).AutoCompleteCustomSource = Namecoll;
                }
                else if (NameBox is System.Windows.Forms.ComboBox)
                {
                    ((System.Windows.Forms.ComboBox)NameBox).AutoCompleteCustomSource = Namecoll;
                    ((System.Windows.Forms.ComboBox)NameBox).DataSource = Namecoll;
                }
                NameBox.Text = Namecoll[nLastIndex];
                //根据登陆名找对应的登陆密码
                ChangeForName(Url, NameBox, PswBox, ref RemberPsw);
            }
        }

        /// <summary>
        /// An empty name changes nothing. A name with no entry, or with an empty MD, clears the
        /// password and sets RemberPsw to false.
        /// </summary>
        public void ChangeForName(string URL, System.Windows.Forms.Control NameBox, System.Windows.Forms.Control PswBox, ref bool RemberPsw)
        {
            Hashtable Namehash = (Hashtable)NameList[URL];
            if (!string.IsNullOrEmpty(NameBox.Text))
            {
                //如果登陆名集合里包含选定的登陆名，显示其对应的密码。
                if (!string.IsNullOrEmpty(NameBox.Text) && Namehash != null && !string.IsNullOrEmpty((string)Namehash[NameBox.Text]))
                {
                    // MD holds what Remind produced with Crypt.EncryptStr, so it goes back through
                    // Crypt.DecryptStr. This name lookup is case-sensitive.
                    PswBox.Text = Crypt.DecryptStr((string)Namehash[NameBox.Text]);
                    RemberPsw = true;
                }
                else
                {
                    PswBox.Text = "";
                    RemberPsw = false;
                }
            }
        }

        /// <summary>
        /// Refills UrlArray and NameList and returns UrlArray. A missing file is created with only
        /// a root element and gives an empty list. A document without a root returns null. NameList
        /// is not cleared, so URLs absent from the file keep their earlier entries.
        /// </summary>
        private ArrayList ReadTxt()
        {
            if (UrlArray != null)
            {
                UrlArray.Clear();
            } 
            try
            {
                if (!System.IO.File.Exists(RemindFile))
                {
                    CreateXMLRemindFile(RemindFile);
                    return UrlArray;
                }

                XmlDocument doc = new XmlDocument();
                // With a null resolver, the loader fetches no external DTDs or entities.
                doc.XmlResolver = null;
                doc.Load(RemindFile);
                XmlNode LogInfoNode = doc.DocumentElement;

                if (LogInfoNode == null)
                {
                    return null;
                }
                foreach (XmlNode URLNode in LogInfoNode.ChildNodes)
                {
                    if (URLNode.Name == "Edit_URL")
                    {
                        string url = URLNode.Attributes["URL"].Value;
                        // A repeated URL keeps only the names of its first element; this check is
                        // case-sensitive, and empty URLs are skipped.
                        if (!UrlArray.Contains(url) && !string.IsNullOrEmpty(url))
                        {
                            UrlArray.Add(url);

                            Hashtable Namehash = new Hashtable();
                            foreach (XmlNode loginNameNode in URLNode.ChildNodes)
                            {

                                if (loginNameNode.Name == "Edit_LOGINNAME")
                                {
                                    string loginName = loginNameNode.Attributes["Name"].Value;
                                    string md = loginNameNode.Attributes["MD"].Value;
                                    // Add throws on a repeated Name under one URL. The catch then
                                    // ends reading, so this URL stays in UrlArray without a
                                    // NameList entry, and later elements are not read.
                                    Namehash.Add(loginName, md);
                                }
                            }
                            NameList[url] = Namehash;

                        }
                    }
                    if (URLNode.Name == "LastLogin")
                    {
                        if (URLNode.Attributes["URL"] != null)
                        {
                            NameList[LastLoginUrl] = URLNode.Attributes["URL"].Value;
                        }
                        if (URLNode.Attributes["Name"] != null)
                        {
                            NameList[LastLoginName] = URLNode.Attributes["Name"].Value;
                        }
                    }
                }
            }
            catch (System.Exception ex)
            {
                // Any read or parse error ends the read quietly, and the caller gets the entries
                // added before it.
                string str = ex.Message;
            }
            return UrlArray;
        }


        /// <summary>
        /// 这个是生成提醒文件的基本结构，该文件也可加入系统的安装包中
        /// 另：虽然该函数是给登陆器用的，但由于读写文件等设置都是用的公用的方法，于是给放在这个公用的基础框架当中了
        /// </summary>
        /// <param name="FileName"></param>
        private void CreateXMLRemindFile(string FileName)
        {
            // The new file holds a declaration naming gb2312 and an empty root element named by
            // CharactRoot.
            XmlDocument xmlDoc = new XmlDocument();
            XmlDeclaration xmldecl = xmlDoc.CreateXmlDeclaration("1.0", "gb2312", null);
            xmlDoc.AppendChild(xmldecl);
            XmlElement Root_LogInfo = xmlDoc.CreateElement(CharactRoot);
            xmlDoc.AppendChild(Root_LogInfo);

            xmlDoc.Save(FileName);
        }

        //使用此方法可保存登陆的信息
        public void Remind(Control UrlTxtBox, System.Windows.Forms.Control NameBox, System.Windows.Forms.Control PswBox, bool NeedRemberPsw)
        {
            // Stores the trimmed URL and name, plus the encrypted password when NeedRemberPsw is
            // set. Unlike ReadTxt, a load error here is not caught and reaches the caller.
            XmlDocument doc = new XmlDocument();
            doc.XmlResolver = null;
            if (!System.IO.File.Exists(RemindFile))
            {
                CreateXMLRemindFile(RemindFile);
            }
            doc.Load(RemindFile);
            XmlNode logInfoNode = doc.DocumentElement;

            //保存最后登陆的信息
            bool dataChange = false;
            // Missing attributes are added empty first. The values are then compared ignoring
            // case, so only a real change marks the document as changed.
            XmlNode LastLoginnode = logInfoNode.SelectSingleNode("LastLogin");
            if (LastLoginnode != null)
            {
                if (LastLoginnode.Attributes["Name"] == null)
                {
                    XmlAttribute LastLoginnoderNameAttr = doc.CreateAttribute("Name");
                    LastLoginnode.Attributes.Append(LastLoginnoderNameAttr);
                }
                if (LastLoginnode.Attributes["URL"] == null)
                {
                    XmlAttribute LastLoginnodeURLAttr = doc.CreateAttribute("URL");
                    LastLoginnode.Attributes.Append(LastLoginnodeURLAttr);
                }
                if (!LastLoginnode.Attributes["Name"].Value.Equals(NameBox.Text.Trim(), StringComparison.CurrentCultureIgnoreCase))
                {
                    LastLoginnode.Attributes["Name"].Value = NameBox.Text.Trim();
                    dataChange = true;
                }
                if (!LastLoginnode.Attributes["URL"].Value.Equals(UrlTxtBox.Text.Trim(), StringComparison.CurrentCultureIgnoreCase))
                {
                    LastLoginnode.Attributes["URL"].Value = UrlTxtBox.Text.Trim();
                    dataChange = true;
                }
            }
            else
            {
                LastLoginnode = doc.CreateElement("LastLogin");
                XmlAttribute LastLoginnodeURLAttr = doc.CreateAttribute("URL");
                LastLoginnodeURLAttr.Value = UrlTxtBox.Text.Trim();
                XmlAttribute LastLoginnoderNameAttr = doc.CreateAttribute("Name");
                LastLoginnoderNameAttr.Value = NameBox.Text.Trim();
                LastLoginnode.Attributes.Append(LastLoginnodeURLAttr);
                LastLoginnode.Attributes.Append(LastLoginnoderNameAttr);
                logInfoNode.AppendChild(LastLoginnode);
                dataChange = true;
            }

            //保存登陆历史列表
            XmlNode URLNode = null;
            XmlNode loginNameNode = null;
            // Finds the first Edit_URL that matches the URL and, inside it, the first
            // Edit_LOGINNAME that matches the name, both ignoring case. An element without the
            // compared attribute throws here.
            foreach (XmlNode childNode in logInfoNode.ChildNodes)
            {
                if (childNode.Name == "Edit_URL" && childNode.Attributes["URL"].Value.Equals(UrlTxtBox.Text.Trim(), StringComparison.CurrentCultureIgnoreCase))
                {
                    URLNode = childNode;
                    foreach (XmlNode nd in childNode.ChildNodes)
                    {
                        if (nd.Name == "Edit_LOGINNAME" && nd.Attributes["Name"].Value.Equals(NameBox.Text.Trim(), StringComparison.CurrentCultureIgnoreCase))
                        {
                            loginNameNode = nd;
                            break;
                        }
                    }
                    break;
                }
            }
            // When both are found, only MD can change. Remembering re-encrypts the trimmed
            // password and marks a change if the result differs from the stored value. Not
            // remembering blanks a non-empty MD.
            if (URLNode != null && loginNameNode != null)
            {
                string loginNameNode_Md = loginNameNode.Attributes["MD"].Value;
                if (NeedRemberPsw)
                {
                    string loginNameNode_Md_New = Crypt.EncryptStr(PswBox.Text.Trim());
                    string ss = Crypt.DecryptStr(loginNameNode_Md_New);
                    if (!loginNameNode_Md.Equals(loginNameNode_Md_New))
                    {
                        loginNameNode.Attributes["MD"].Value = loginNameNode_Md_New;
                        dataChange = true;
                    }
                }
                else
                {
                    if (!string.IsNullOrEmpty(loginNameNode_Md))
                    {
                        loginNameNode.Attributes["MD"].Value = "";
                        dataChange = true;
                    }
                }
            }
            else
            {
                // If the URL was found but the name was not, only a name element is added under
                // that URL. If neither was found, a new Edit_URL is appended first and the name
                // element goes inside it.
                if (URLNode == null)
                {
                    URLNode = doc.CreateElement("Edit_URL");
                    XmlAttribute URLAttr = doc.CreateAttribute("URL");
                    URLAttr.Value = UrlTxtBox.Text.Trim();
                    URLNode.Attributes.Append(URLAttr);
                    logInfoNode.AppendChild(URLNode);
                    dataChange = true;
                }
                if (loginNameNode == null)
                {
                    loginNameNode = doc.CreateElement("Edit_LOGINNAME");
                    XmlAttribute loginNameAttr = doc.CreateAttribute("Name");
                    loginNameAttr.Value = NameBox.Text.Trim();
                    loginNameNode.Attributes.Append(loginNameAttr);
                    XmlAttribute md = doc.CreateAttribute("MD");

                    if (NeedRemberPsw)
                    {
                        //如果需要记住该密码，加密此密码
                        md.Value = Crypt.EncryptStr(PswBox.Text.Trim());
                    }
                    else
                    {
                        md.Value = "";
                    }
                    loginNameNode.Attributes.Append(md);
                    URLNode.AppendChild(loginNameNode);
                    dataChange = true;
                }
            }
            // A login that matches the stored data leaves the file unwritten.
            if (dataChange)
            {
                doc.Save(RemindFile);
            }
        }

    }
}
