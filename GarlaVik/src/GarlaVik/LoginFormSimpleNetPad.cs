/*
 * A COM-visible Windows Forms dialog that either logs a user in against a network service or, in
 * lock mode, unlocks the screen by re-checking the name and password held by the current identity.
 * The caller builds it, sets Locking and CanUnlineLogin before showing it, and reads DialogResult:
 * OK on success, No after repeated or offline failures, Cancel when dismissed. All submission
 * paths meet in sbOk_Click, whether from the OK button, Enter in the password box or a successful
 * password change. After a successful online login it can write a local record to LoginConfig, and
 * when the network fails that record allows an offline login for up to two days. The static
 * ErrorCount is shared by every instance in the process.
 */
using System;
using System.Windows.Forms;
using System.Runtime.InteropServices;

using Microsoft.Win32;
using System.ServiceModel;
using System.ServiceModel.Channels;
using WCFNet;
using ZalvaNo.BaseForm.PubTool;

namespace GarlaVik
{
    /// <summary>
    /// 网络授权登录界面
    /// </summary>
    [Guid("A7F1628C-29AD-4b29-BF43-6F1F21EBB4EF")]
    [ComVisible(true)]
    [ProgId("FENBEVO.LoginFormSimpleNetPad")]
    public partial class LoginFormSimpleNetPad : Form, IDogType
    {
        /// <summary>
        /// 登录状态文件的路径---是否在线登录，没有在线登录过是不能离线登录的
        /// </summary>
        public static string LoginConfig = Application.StartupPath + "\\Login.bin";
        /// <summary>
        /// 错误次数
        /// </summary>
        private static int ErrorCount = 0;

        /// <summary>
        /// iDogType is cast straight to the DogType enum. Locking and CanUnlineLogin start false,
        /// so a caller must set Locking after construction but before the form loads, because
        /// LoginForm_Load reads it.
        /// </summary>
        public LoginFormSimpleNetPad(int iDogType, int iSoftwareType, string mSubSoftVersion)
        {
            InitializeComponent();
            Locking = false;
            // Lock mode depends on this handler: it stops the dialog from closing until an unlock
            // succeeds.
            this.FormClosing += new FormClosingEventHandler(LoginForm_FormClosing);
            DogType = (ZalvaNo.Platform.Security.DogType)iDogType;
            SoftwareType = iSoftwareType;
            SubSoftVersion = mSubSoftVersion;
            remind = new ZalvaNo.BaseForm.PubTool.TextBoxRemind();
            InitTextBoxRemind();
            CanUnlineLogin = false;
        }

        /// <summary>
        /// 是否允许离线登录
        /// </summary>
        public bool CanUnlineLogin { get; set; }

        /// <summary>
        /// 狗的类型
        /// </summary>
        public ZalvaNo.Platform.Security.DogType DogType { get; set; }

        /// <summary>
        /// 软件名称类型
        /// </summary>
        public int SoftwareType { get; set; }

        /// <summary>
        /// 模块的类型
        /// </summary>
        public string SubSoftVersion { get; set; }

        /// <summary>
        /// 用于判断是锁定屏幕还是正常登录
        /// </summary>
        public bool Locking { get; set; }

        /// <summary>
        /// Logout
        /// </summary>
        [DispId(1)]
        public void Logout()
        {
            ZalvaNo.Platform.Security.CPrincipal.Logout();
        }

        [DispId(2)]
        public bool IsAuthenticated
        {
            get
            {
                // Reads the shared application identity rather than any state of this form, so it
                // stays true after the dialog closes.
                return WCFNet.ApplicationContext.User.Identity.IsAuthenticated;
            }
        }

        /// <summary>
        /// 初始化用户名文本框下拉列表的内容
        /// </summary>
        private void InitTextBoxRemind()
        {
            // Re-run after a successful login so that the address just passed to remind.Remind can
            // appear in Edit_URL's suggestions, since the designer makes the box use a custom
            // autocomplete source.
            remind.InitAutoCompleteCustomSource(this.Edit_URL, "Edit_URLV:");
        }

        private void LoginForm_Load(object sender, EventArgs e)
        {
            Edit_UserName.Focus();
            // In lock mode the address and cancel are frozen, and OK becomes an unlock action that
            // never contacts the server.
            if (Locking)
            {
                Edit_URL.Enabled = false;
                BtnCancel.Enabled = false;
                this.btnChangePasswd.Enabled = false; //lock状态 不能修改密码  只能解锁
                BtnOk.Text = "解锁";
            }
        }

        public LoginBiz BizObject { get; set; }

        private void sbOk_Click(object sender, EventArgs e)
        {
            if (!Locking)
            {
                string strErr1 = string.Empty; //错误信息
                // Empty fields are collected into one message; with both the address and the login
                // name empty, both names are joined before the "cannot be empty" suffix.
                if (string.IsNullOrEmpty(this.Edit_URL.Text))
                {
                    strErr1 = "服务器地址,";
                }
                else
                {
                    string UrlStr = this.Edit_URL.Text;
                    if (UrlStr.IndexOf("://") < 1)
                        this.Edit_URL.Text = "http://" + UrlStr;
                }
                //用户名
                if (string.IsNullOrEmpty(this.Edit_UserName.Text))
                {
                    strErr1 += "登录名";
                }


                if (!string.IsNullOrEmpty(strErr1))
                {
                    if (!string.IsNullOrEmpty(strErr1))
                        strErr1 += "不能为空!";

                    MessageBox.Show(strErr1);
                    return;
                }

                Cursor cursorBack = Cursor.Current;
                Cursor.Current = Cursors.WaitCursor;
                //先获取本机的CpuId
                string CpuId = ZalvaNo.Core.SystemHardware.GetCpuID();//本台机器的CpuId
                //登录系统
                bool result = false;
                try
                {
                    // Without a dog type the call also sends the first network MAC, the dog type,
                    // SubSoftVersion and SoftwareType.
                    if (DogType != ZalvaNo.Platform.Security.DogType.None)
                    {
                        result = ZalvaNo.Platform.Security.CPrincipal.Login(this.Edit_UserName.Text, Edit_Password.Text.Trim(), Edit_URL.Text.Trim());
                    }
                    else
                    {
                        string mac = ZalvaNo.Core.SystemHardware.GetFirstNetworkMac();//取得网卡的Mac
                        result = ZalvaNo.Platform.Security.CPrincipal.Login(this.Edit_UserName.Text, Edit_Password.Text.Trim(), mac, (int)DogType, SubSoftVersion, SoftwareType, Edit_URL.Text.Trim());
                    }
                }
                catch (CommunicationException)
                {
                    // Only CommunicationException is caught here; any other exception from the
                    // login propagates with the wait cursor still set.
                    Cursor.Current = cursorBack;
                    if (CanUnlineLogin)
                    {
                        //登录失败 网络可能断了  看下之前是不是有在线登录过的信息
                        LoginBiz BizObject = LoginBiz.GetLoginBiz(LoginConfig);
                        bool OK = true;
                        string strErrInfo = string.Empty;
                        if (BizObject == null)
                        {
                            OK = false;
                            strErrInfo = "未在线成功登录过，不能离线登录！";
                        }
                        else
                        {
                            // The checks run in order: name, then password, then CPU ID, and only
                            // the first mismatch sets the message. The clock checks below still
                            // run but are gated by OK.
                            if (BizObject.LoginName != Edit_UserName.Text)
                            {
                                OK = false;
                                strErrInfo = "用户名输入错误";
                            }
                            else if (OK && BizObject.PassWord != Edit_Password.Text.Trim())
                            {
                                OK = false;
                                strErrInfo = "密码输入错误！";
                            }
                            else if (OK && BizObject.CpuID != CpuId)
                            {
                                OK = false;
                                strErrInfo = "不是在本机上成功登录！";
                            }
                            //判断本机时间 是否倒流。。。  离线登录超过2天以后不让离线登录
                            SmartDate Now = new SmartDate(DateTime.Now);
                            // A stored offline time later than now means the clock went backwards
                            // since the last offline use.
                            if (OK && BizObject.UnlineTime > Now)
                            {
                                OK = false;
                                strErrInfo = "本机时间不正常！";
                            }
                            else
                            {
                                // Expiry is measured from the date of the last online login. If
                                // today is day 10, a login time before midnight starting day 8 is
                                // rejected, and the current time is still stamped into the file.
                                if (OK && BizObject.LoginTime < Now.Date.AddDays(-2))
                                {
                                    BizObject.UnlineTime = Now;
                                    LoginBiz.CreateLoginBizFile(BizObject, LoginConfig);
                                    OK = false;
                                    strErrInfo = "超过可离线工作的时间！";
                                }
                                else if (BizObject.UnlineTime != Now)
                                {
                                    BizObject.UnlineTime = Now;
                                    LoginBiz.CreateLoginBizFile(BizObject, LoginConfig);
                                }
                            }
                        }

                        if (OK)
                        {
                            SmartDate Now = new SmartDate(DateTime.Now);
                            // Both sides are whole dates, so the span is a whole number of days. A
                            // login yesterday gives 2 − 1 = 1 day.
                            TimeSpan span = BizObject.LoginTime.Date.AddDays(2) - Now.Date;
                            // 36 × 10e8 = 3.6e10 ticks, which is one hour at 100 ns per tick, so
                            // one day shows as 24 hours.
                            long time = span.Ticks / Convert.ToInt64(36 * 10e8);

                            MessageBox.Show(string.Format("离线登录成功！还可以使用{0}小时", time));
                            this.DialogResult = DialogResult.OK;
                        }
                        else
                        {
                            MessageBox.Show(strErrInfo);
                            this.DialogResult = DialogResult.No;
                        }
                        this.Close();
                    }
                    else
                    {
                        MessageBox.Show("请检查网络是否连通，或者地址是否正确！");
                    }
                    return;

                }

                Cursor.Current = cursorBack;
                //运用身份验证
                if (result && WCFNet.ApplicationContext.User.Identity.IsAuthenticated)
                {
                    // The record keeps the password as typed and the server's CheckTime as both
                    // login and offline time. Later offline logins are measured against these
                    // values.
                    if (CanUnlineLogin)
                    {
                        //记录当前登录用户名、密码、cpuid
                        LoginBiz addLoginBiz = new LoginBiz();
                        addLoginBiz.LoginAddress = Edit_URL.Text.Trim();
                        addLoginBiz.LoginName = Edit_UserName.Text;
                        addLoginBiz.PassWord = this.Edit_Password.Text.Trim();
                        addLoginBiz.UserName = WCFNet.ApplicationContext.User.Identity.Name;
                        addLoginBiz.CpuID = CpuId;
                        ZalvaNo.Platform.Security.CIdentity cid = (ZalvaNo.Platform.Security.CIdentity)WCFNet.ApplicationContext.User.Identity;

                        addLoginBiz.LoginTime = (SmartDate)cid.CheckTime;
                        addLoginBiz.UnlineTime = (SmartDate)cid.CheckTime;

                        LoginBiz.CreateLoginBizFile(addLoginBiz, LoginConfig);
                    }
                    if (Edit_URL.Text.Trim() != "")
                    {
                        remind.Remind(this.Edit_URL, this.Edit_URL.Text.Trim());
                        this.InitTextBoxRemind();
                    }
                    MessageBox.Show("登录成功");
                    this.DialogResult = DialogResult.OK;
                    Close();
                    return;
                }
                else
                {
                    //表示登录错误次数
                    ErrorCount++;
                    //这里判断登录失败的原因
                    if (WCFNet.ApplicationContext.User.Identity != null)
                    {
                        string strUnAuthenticatedReson = ((ZalvaNo.Platform.Security.CIdentity)WCFNet.ApplicationContext.User.Identity).UnAuthenticatedReson;
                        MessageBox.Show(strUnAuthenticatedReson);
                    }
                    else
                    {
                        MessageBox.Show("登录名或密码错误");
                    }
                    if (ErrorCount > 3)
                    {
                        //输入错误次数大于3次关闭登录界面
                        this.DialogResult = DialogResult.No;
                        this.Close();
                        return;
                    }
                }
            }
            else//解锁状态 不用与服务端交互 直接验证输入的用户名和密码
            {
                // Unlocking compares against the LoginId and Password already held by the
                // authenticated identity. Setting DialogResult to OK then lets FormClosing allow
                // the close.
                string mlogid = ((ZalvaNo.Platform.Security.CIdentity)WCFNet.ApplicationContext.User.Identity).LoginId;
                string mpassword = ((ZalvaNo.Platform.Security.CIdentity)WCFNet.ApplicationContext.User.Identity).Password;
                if ((mlogid == this.Edit_UserName.Text) && (mpassword == this.Edit_Password.Text.Trim()))
                {
                    this.DialogResult = DialogResult.OK;
                    return;
                }
                //表示登录错误次数
                ErrorCount++;
                if (ErrorCount > 3)
                {
                    // On the fourth wrong unlock the form is disabled for 600000 ms (10 minutes)
                    // and the counter restarts at 0. This is a Windows Forms timer, so its Tick
                    // runs on the UI thread.
                    this.Enabled = false;
                    MessageBox.Show("登录名或密码错误! 系统会锁定十分钟不能操作。十分钟后请重新输入!");
                    ErrorCount = 0;
                    //启动一个锁定10分钟的计算器 
                    Timer tm = new Timer();
                    tm.Interval = 600000; //设置定时间隔为 10分钟
                    tm.Tick += new EventHandler(LockInputState);
                    tm.Start();//启动定时器
                    return;
                }
                MessageBox.Show("登录名或密码错误");
            }
        }

        /// <summary>
        /// 计时器事件 恢复登录界面的输入状态
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void LockInputState(object sender, EventArgs e)
        {
            // Runs once: the timer stops itself after re-enabling input.
            this.Enabled = true;
            (sender as Timer).Stop();

        }

        private void sbCancel_Click(object sender, EventArgs e)
        {
            // In lock mode this does nothing, and the button is disabled anyway. Otherwise,
            // setting DialogResult to Cancel ends a modal dialog even when Close is not called.
            if (!Locking)
            {
                if (WCFNet.ApplicationContext.User.Identity.IsAuthenticated)
                {
                    Close();
                }
                DialogResult = DialogResult.Cancel;
            }
        }

        private void LoginForm_KeyDown(object sender, KeyEventArgs e)
        {
           
        }

        private void btnChangePasswd_Click(object sender, EventArgs e)
        {
            // Changing a password needs a login name, and the current password box text is passed
            // on as the old password.
            string a = this.Edit_UserName.Text;
            if (string.IsNullOrEmpty(a))
            {
                MessageBox.Show("请先输入登录名 ! ");
                return;
            }
            ModifyPasswordFormPad f = new ModifyPasswordFormPad();
            f.LoginId = a;
            f.OldPawwword = this.Edit_Password.Text;
            if (f.ShowDialog() == DialogResult.OK)//如果修改密码成功
            {
                this.Edit_Password.Text = f.NewPassword;
                MessageBox.Show("密码修改成功！");
                // After a successful change the new password is submitted at once through the
                // normal login path.
                sbOk_Click(BtnOk, null);
            }
            
        }

        private void LoginForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            // When locked, any close that is not an unlock is turned into a minimize, so the lock
            // screen cannot be dismissed.
            if (this.DialogResult != DialogResult.OK)
            {
                if (Locking)
                {
                    e.Cancel = true;
                    WindowState = FormWindowState.Minimized;
                }
            }
        }

        private void Edit_URL_KeyPress(object sender, KeyPressEventArgs e)
        {
            // Enter (char 13) moves focus from address to login name to password; Enter in the
            // password box submits.
            if (e.KeyChar == (char)13)
            {
                this.Edit_UserName.Focus();
            }
        }

        private void Edit_UserName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                this.Edit_Password.Focus();
            }
        }

        private void Edit_Password_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == (char)13)
            {
                this.sbOk_Click(this, null);
            }
        }

       
    }
}
