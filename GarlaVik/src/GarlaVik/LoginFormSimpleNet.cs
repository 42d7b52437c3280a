/*
 * Shows a login dialog that signs a user in against a typed service address, and can also act as
 * an unlock screen for a user who is already signed in. In normal mode the OK handler checks the
 * input, adds a scheme to the address and calls CPrincipal.Login. On success it may write a local
 * LoginBiz file and stores remembered credentials through LoginRemind. On a communication failure
 * it can instead check that file for an offline login within a two-day window. The register,
 * change-password and find-password actions first point the data portal at the typed address
 * through SetBaseAddress; register and change-password then rerun the OK handler. Locking and
 * CanUnlineLogin start false and are read when the form loads and when OK is clicked.
 */
using System;
using System.Windows.Forms;
using System.ServiceModel;
using ZalvaNo.BaseForm.PubTool;
using WCFNet;
using FENBEVO.EDMBiz;
using ZalvaNo.Platform.Security;
using ZalvaNo.BaseForm;
using ZalvaNo.Core;
using System.Runtime.InteropServices;
using System.Drawing;
using ApplicationContext = WCFNet.ApplicationContext;

namespace GarlaVik{
    /// <summary>
    /// Exposed to COM with a fixed GUID and ProgId, so COM clients that create the form by those
    /// values depend on them staying unchanged; the DispId attributes below fix the dispatch
    /// numbers of Logout and IsAuthenticated.
    /// </summary>
    [Guid("A7F1628C-29AD-4b29-BF43-6F1F21EBB4EC")]
    [ProgId("FENBEVO.LoginFormSimpleNet")]
    [ComVisible(true)]
    public class LoginFormSimpleNet : System.Windows.Forms.Form, IDogType
    {
        /// <summary>
        /// Path of the offline login file under the start-up folder. It is written after a
        /// successful online login when CanUnlineLogin is set, and read back when the server can't
        /// be reached.
        /// </summary>
        public static string LoginConfig = Application.StartupPath + @"\Login.bin";
        /// <summary>
        /// Failed-attempt counter. Because it is static, every instance in the process shares it,
        /// and it outlives any one form. Online failures close the form on the fourth attempt;
        /// lock-mode failures start the ten-minute lock on the fourth and reset the counter to
        /// zero.
        /// </summary>
        private static int ErrorCount = 0;
        /// <summary>
        /// Store of remembered addresses, names and passwords that feeds the combo boxes; created
        /// in the constructor and used by the selection handlers and after a successful login.
        /// </summary>
        LoginRemind remind;

        private System.ComponentModel.IContainer components;
        private System.Windows.Forms.ComboBox Edit_UserName;
        private System.Windows.Forms.TextBox Edit_Password;
        private System.Windows.Forms.Label labelControl1;
        private System.Windows.Forms.Label labelControl2;
        private System.Windows.Forms.Button BtnOk;
        private System.Windows.Forms.Button BtnCancel;
        private System.Windows.Forms.Label labelControl3;
        private System.Windows.Forms.ComboBox Edit_URL;
        private System.Windows.Forms.CheckBox chRemberPsw;
        private System.Windows.Forms.Button btnRegister;
        private System.Windows.Forms.PictureBox picHelp;
        private System.Windows.Forms.ToolTip toolTip1;
        private System.Windows.Forms.Label labChangePW;
        private System.Windows.Forms.Label labFindPW;
        private System.Windows.Forms.Button BtnTest;

        /// <summary>
        /// Takes the lock type as its integer value and casts it to DogType. The
        /// remembered-credentials store sets up the three input boxes and reports through the ref
        /// flag whether the remember box should start ticked.
        /// </summary>
        public LoginFormSimpleNet(int iDogType, int iSoftwareType, string mSubSoftVersion)
        {
            InitializeComponent();
            this.Locking = false;
            // Closing handler that keeps a locked form open, minimized, until it is unlocked.
            this.FormClosing += new FormClosingEventHandler(LoginForm_FormClosing);
            this.DogType = (DogType)iDogType;
            this.SoftwareType = iSoftwareType;
            this.SubSoftVersion = mSubSoftVersion;
            this.CanUnlineLogin = false;

            remind = new LoginRemind("LoginRemind");
            bool remember = false;
            remind.InitAutoCompleteCustomSource(this.Edit_URL, this.Edit_UserName, this.Edit_Password, ref remember);
            chRemberPsw.Checked = remember;
        }

        
        /// <summary>
        /// 是否能离线登录
        /// </summary>
        public bool CanUnlineLogin { get; set; }
        /// <summary>
        /// 加密锁类型
        /// </summary>
        public DogType DogType { get; set; }
        /// <summary>
        /// Both values are passed to CPrincipal.Login in network mode and to RegisterForm.
        /// </summary>
        public int SoftwareType { get; set; }
        public string SubSoftVersion { get; set; }
        /// <summary>
        /// 是否锁定
        /// </summary>
        public bool Locking { get; set; }

        #region IAuthentication 成员
        /// <summary>
        /// Signs the current principal out through CPrincipal; COM dispatch member 1.
        /// </summary>
        [DispId(1)]
        public void Logout()
        {
            CPrincipal.Logout();
        }


        [DispId(2)]
        public bool IsAuthenticated
        {
            get
            {
                return ApplicationContext.User.Identity.IsAuthenticated;
            }
        }

        #endregion

        /// <summary>
        /// Keeps the form on top and focuses the name box. In lock mode it disables the address
        /// box, Cancel and the change-password label, and relabels OK as the unlock button.
        /// </summary>
        private void LoginForm_Load(object sender, EventArgs e)
        {
            this.TopMost = true;
            Edit_UserName.Focus();
            if (this.Locking)
            {
                this.Edit_URL.Enabled = false;
                this.BtnCancel.Enabled = false;
                this.labChangePW.Enabled = false;
                this.BtnOk.Text = "解锁";
            }
        }

        public LoginBiz BizObject { get; set; }

        /// <summary>
        /// Runs for the OK button, for Enter in the password box, and again after a registration or
        /// password change succeeds. In normal mode it validates the input, logs in online, falls
        /// back to offline login on a CommunicationException, and counts failures. In lock mode it
        /// only compares the typed name and password with the identity already signed in.
        /// </summary>
        private void sbOk_Click(object sender, EventArgs e)
        {
            if (!this.Locking)
            {
                string err = string.Empty;

                // An empty address stops here, and a blank name is checked next, so at most one
                // message shows per click.
                if (String.IsNullOrEmpty(this.Edit_URL.Text))
                {
                    err = "服务器地址,";
                    MessageBox.Show(err + "不能为空!");
                    return;
                }



                string url = this.Edit_URL.Text;
                if (url.IndexOf("://") < 1)
                {
                    this.Edit_URL.Text = "http://" + url;
                }
                if (string.IsNullOrEmpty(this.Edit_UserName.Text))
                {
                    err += "登录名";
                    MessageBox.Show(err + "不能为空!");
                    return;
                }
                else
                {

                    if (!String.IsNullOrEmpty(err))
                    {
                        err += "不能为空!";
                        MessageBox.Show(err);
                        return;
                    }

                    // Saved so that every exit path, the exception handler included, can restore
                    // the cursor.
                    Cursor cur = Cursor.Current;

                    Cursor.Current = Cursors.WaitCursor;
                    // The CPU ID is read before logging in because both the offline check and the
                    // offline file need it.
                    string CupID = SystemHardware.GetCpuID();
                    bool bLoginSuccess = false;
                    try
                    {
                        // Network mode also sends the first MAC address, the lock type, the
                        // sub-version and the software type; other modes send only name, password
                        // and address. The password is trimmed but the name is not.
                        if (this.DogType == DogType.NETWORKMODE)
                        {
                            string mac = SystemHardware.GetFirstNetworkMac();
                            bLoginSuccess = CPrincipal.Login(this.Edit_UserName.Text, this.Edit_Password.Text.Trim(), mac, (int)this.DogType, this.SubSoftVersion, this.SoftwareType, this.Edit_URL.Text.Trim());
                        }
                        else
                        {
                            bLoginSuccess = CPrincipal.Login(this.Edit_UserName.Text, this.Edit_Password.Text.Trim(), this.Edit_URL.Text.Trim());
                        }

                    }
                    catch (CommunicationException)
                    {
                        // Only a CommunicationException leads here; other exceptions propagate out
                        // of the handler. When offline login is not allowed, the user gets a
                        // network warning and the form stays open.
                        Cursor.Current = cur;
                        if (this.CanUnlineLogin)
                        {
                            // Reads the saved login. Null means no online login has been stored,
                            // so offline login is refused without closing the form.
                            LoginBiz obj = LoginBiz.GetLoginBiz(LoginConfig);
                            bool blnOk = true;
                            string mess = string.Empty;
                            if (obj == null)
                            {
                                blnOk = false;
                                mess = "未在线成功登录过，不能离线登录！";
                                MessageBox.Show(mess);
                            }
                            else
                            {
                                // Name, password and CPU ID are checked in that order, and the
                                // else-if chain stops at the first mismatch, which sets the
                                // message.
                                if (obj.LoginName != this.Edit_UserName.Text)
                                {
                                    blnOk = false;
                                    mess = "用户名输入错误";
                                }
                                else if (blnOk && obj.PassWord != this.Edit_Password.Text.Trim())
                                {
                                    blnOk = false;
                                    mess = "密码输入错误！";
                                }
                                else if (blnOk && obj.CpuID != CupID)
                                {
                                    blnOk = false;
                                    mess = "不是在本机上成功登录！";
                                }
                                SmartDate currentTime = new SmartDate(DateTime.Now);
                                // A stored offline time later than now means the clock has been
                                // set back, so the login is refused.
                                if (blnOk && (obj.UnlineTime > currentTime))
                                {
                                    blnOk = false;
                                    mess = "本机时间不正常！";
                                }
                                else
                                {
                                    //（1）最后成功的在线登录时间，不超过2天，否则必须在线上登录才行。（2）工作时间不超过7天，离线情况下可以延期。
                                    if (blnOk && obj.LoginTime < currentTime.Date.AddDays(-2))
                                    {
                                        obj.UnlineTime = currentTime;
                                        LoginBiz.CreateLoginBizFile(obj, LoginConfig);
                                        blnOk = false;
                                        mess = "超过可离线工作的时间，请检查本机与公司服务器是否处于正常连接状态！";
                                        
                                    }
                                    else if (obj.UnlineTime != currentTime)
                                    {
                                        obj.UnlineTime = currentTime;
                                        LoginBiz.CreateLoginBizFile(obj, LoginConfig);
                                    }
                                }
                                if (blnOk)
                                {
                                    // Remaining time runs to midnight two days after the last
                                    // online login. It is built from dates only, so it is always a
                                    // multiple of 24 hours, and 36,000,000,000 ticks make one
                                    // hour. Example: a last online login on the 9th with today the
                                    // 10th leaves one day, shown as 24 hours.
                                    TimeSpan ts = obj.LoginTime.Date.AddDays(2) - currentTime.Date;
                                    long workHours = ts.Ticks / 36000000000;
                                    Common.MessageBoxInfo(string.Format("离线登录成功！还可以使用{0}小时", workHours));
                                    this.DialogResult = DialogResult.OK;
                                }
                                else
                                {
                                    MessageBox.Show(mess);
                                    // No tells the caller the offline login failed; the form
                                    // closes on both outcomes.
                                    this.DialogResult = DialogResult.No;
                                }
                                this.Close();
                            }
                        }
                        else
                        {
                            Common.MessageBoxWarning("请检查网络是否连通，或者服务地址填写是否正确！");
                        }
                        // Every offline path returns here and never reaches the online-result code
                        // below.
                        return;

                    }
                    Cursor.Current = cur;
                    // Success needs both Login's return value and the context identity reporting
                    // that it is authenticated.
                    if (bLoginSuccess && ApplicationContext.User.Identity.IsAuthenticated)
                    {
                        if (this.CanUnlineLogin)
                        {
                            // Caches address, name, password and CPU ID, with the server's check
                            // time stored as both the login time and the offline time; the offline
                            // branch later compares against these values.
                            LoginBiz obj = new LoginBiz();
                            obj.LoginAddress = this.Edit_URL.Text.Trim();
                            obj.LoginName = this.Edit_UserName.Text;
                            obj.PassWord = this.Edit_Password.Text.Trim();
                            obj.UserName = ApplicationContext.User.Identity.Name;
                            obj.CpuID = CupID;
                            CIdentity identity = ApplicationContext.User.Identity as CIdentity;
                            obj.LoginTime = (SmartDate)identity.CheckTime;
                            obj.UnlineTime = (SmartDate)identity.CheckTime;
                            LoginBiz.CreateLoginBizFile(obj, LoginConfig);
                        }

                        // Credentials are remembered only when an address is set, and the
                        // remember-box state is passed along with them.
                        if (this.Edit_URL.Text.Trim() != "")
                            remind.Remind(this.Edit_URL, this.Edit_UserName, this.Edit_Password, this.chRemberPsw.Checked);

                        Common.MessageBoxInfo("登录成功");
                        this.DialogResult = DialogResult.OK;
                        this.Close();
                    }
                    else
                    {
                        // On failure the identity's reason is shown when there is an identity; on
                        // the fourth failure the form closes with No.
                        ErrorCount++;
                        if (ApplicationContext.User.Identity != null)
                        {
                            string msg = (ApplicationContext.User.Identity as CIdentity).UnAuthenticatedReson;
                            Common.MessageBoxError(msg);
                        }
                        else
                        {
                            Common.MessageBoxWarning("登录名或密码错误");
                        }

                        if (ErrorCount > 3)
                        {
                            this.DialogResult = DialogResult.No;
                            this.Close();
                        }
                    }
                }
            }
            else
            {
                // Lock mode: the typed name and password must match the identity already signed
                // in, and no server call is made.
                if( (ApplicationContext.User.Identity as CIdentity).LoginId==this.Edit_UserName.Text
                    &&(ApplicationContext.User.Identity as CIdentity).Password == this.Edit_Password.Text.Trim())
                {
                    this.DialogResult = DialogResult.OK;
                }
                else
                {
                    ErrorCount++;
                    // The fourth wrong entry disables the whole form and starts a 600,000 ms
                    // (ten-minute) timer. The counter is reset so that four more tries are allowed
                    // once the lock ends.
                    if (ErrorCount > 3)
                    {
                        this.Enabled = false;
                        Common.MessageBoxWarning("登录名或密码错误! 系统会锁定十分钟不能操作。十分钟后请重新输入!");
                        ErrorCount = 0;
                        Timer tmr = new Timer();
                        tmr.Interval = 600000;
                        tmr.Tick += new EventHandler(LockInputState);
                        tmr.Start();
                    }
                    else
                    {
                        Common.MessageBoxWarning("登录名或密码错误");
                    }
                }
            }

        }

        /// <summary>
        /// Timer callback that re-enables the form after the lock period and stops the timer, so it
        /// fires only once.
        /// </summary>
        void LockInputState(object sender, System.EventArgs e)
        {
            this.Enabled = true;
            ((Timer)sender).Stop();
        }
        /// <summary>
        /// Does nothing in lock mode. Otherwise the form closes at once for a signed-in user, and
        /// in every case DialogResult becomes Cancel, which also ends a modal dialog.
        /// </summary>
        private void sbCancel_Click(object sender, EventArgs e)
        {
            if (!this.Locking)
            {
                if (WCFNet.ApplicationContext.User.Identity.IsAuthenticated)
                {
                    this.Close();
                }
                this.DialogResult = DialogResult.Cancel;
            }
        }
        /// <summary>
        /// Fills fixed trial credentials into the boxes and runs the same online login as OK. There
        /// is no offline fallback, no offline file and no remembered credentials, and failures
        /// count toward the same static limit.
        /// </summary>
        private void BtnTest_Click(object sender, EventArgs e)
        {
            if (!this.Locking)
            {
                String err = String.Empty;
                this.Edit_URL.Text = "http://license.example";
                this.Edit_UserName.Text = "trialuser";
                this.Edit_Password.Text = "<TRIAL_PASSWORD>";
                Cursor cur = Cursor.Current;

                Cursor.Current = Cursors.WaitCursor;
                string CupID = SystemHardware.GetCpuID();
                bool bLoginSuccess = false;
                try
                {
                    if (this.DogType == DogType.NETWORKMODE)
                    {
                        string mac = SystemHardware.GetFirstNetworkMac();
                        bLoginSuccess = CPrincipal.Login(this.Edit_UserName.Text, this.Edit_Password.Text.Trim(), mac, (int)this.DogType, this.SubSoftVersion, this.SoftwareType, this.Edit_URL.Text.Trim());
                    }
                    else
                    {
                        bLoginSuccess = CPrincipal.Login(this.Edit_UserName.Text, this.Edit_Password.Text.Trim(), this.Edit_URL.Text.Trim());
                    }

                }
                catch (CommunicationException)
                {
                    Cursor.Current = cur;
                    if (this.CanUnlineLogin)
                    {
                        Common.MessageBoxWarning("请检查网络是否连通，或者地址是否正确！");
                        return;
                    }
                    else
                    {
                        Common.MessageBoxWarning("请检查网络是否连通，或者地址是否正确！");
                    }
                    return;

                }
                Cursor.Current = cur;
                if (bLoginSuccess && ApplicationContext.User.Identity.IsAuthenticated)
                {
                    Common.MessageBoxInfo("登录成功");
                    this.DialogResult = DialogResult.OK;
                    this.Close();
                }
                else
                {
                    ErrorCount++;
                    if (ApplicationContext.User.Identity != null)
                    {
                        string msg = (ApplicationContext.User.Identity as CIdentity).UnAuthenticatedReson;
                        Common.MessageBoxError(msg);
                    }
                    else
                    {
                        Common.MessageBoxWarning("登录名或密码错误");
                    }

                    if (ErrorCount > 3)
                    {
                        this.DialogResult = DialogResult.No;
                        this.Close();
                    }
                }
            }
        }
        private void LoginForm_KeyDown(object sender, KeyEventArgs e)
        {
        }

        /// <summary>
        /// Requires an address and a name. It points the data portal at the address first so the
        /// password form works against that server; on success it puts the new password in the box
        /// and logs in with it.
        /// </summary>
        private void btnChangePasswd_Click(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(this.Edit_URL.Text))
            {
                Common.MessageBoxWarning("请先输入 服务器的URL地址！");
                return;
            }
            SetBaseAddress(this.Edit_URL.Text);
            string LoginName = this.Edit_UserName.Text;
            if (string.IsNullOrEmpty(LoginName))
            {
                Common.MessageBoxWarning("请先输入登录名 ! ");
                return;
            }

            ModifyPasswordForm frm = new ModifyPasswordForm();
            frm.LoginId = LoginName;
            frm.OldPawwword = this.Edit_Password.Text;
            if (frm.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                this.Edit_Password.Text = frm.NewPassword;
                Common.MessageBoxInfo("密码修改成功！");
                this.sbOk_Click(this.BtnOk,null);
            }
        }

       

        /// <summary>
        /// Registration also needs the data-portal address set first. On success the returned name
        /// and password fill the boxes and OK runs to log in.
        /// </summary>
        private void btnRegister_Click(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(this.Edit_URL.Text))
            {
                Common.MessageBoxWarning("请先输入 服务器的URL地址！");
                return;
            }
            SetBaseAddress(this.Edit_URL.Text);

            RegisterForm frm = new RegisterForm(this.SoftwareType,this.SubSoftVersion);
            if (frm.ShowDialog() == DialogResult.OK)
            {
                this.Edit_UserName.Text = frm.UserName;
                this.Edit_Password.Text = frm.Password;
                Common.MessageBoxInfo("注册/激活 操作成功！");
                this.sbOk_Click(this.BtnOk,null);
            }
        }

        private static void SetBaseAddress(string mBaseAddress)
        {
            if (!string.IsNullOrEmpty(mBaseAddress))
            {
                if (string.IsNullOrEmpty(ChanelFactory.BizWCFServiceName))
                {
                    throw new Exception(@"CPrincipal.BizWCFServiceName is NULL");
                }
                mBaseAddress = mBaseAddress.Trim();
                if (mBaseAddress.IndexOf("://") < 1)
                {
                    mBaseAddress = "http://" + mBaseAddress;
                }
                if (mBaseAddress.EndsWith("/"))
                {
                    mBaseAddress = mBaseAddress.Substring(0, mBaseAddress.Length - 1);
                }
                var svrAddr = string.Format(mBaseAddress + @"/{0}/", ChanelFactory.BizWCFServiceName);

                var svrFileAddr = string.Format(mBaseAddress + @"/{0}/", ChanelFactory.BizFileWCFName);
                DataPortal.Address = svrAddr;
                DataPortal.TFileAddress = svrFileAddr;
                ApplicationContext.DataPortalProxy = "WCFNet.DataPortalClient.WcfProxy, WCFNet";
            }
        }
        /// <summary>
        /// In lock mode any close without an OK result is cancelled and the window is minimized
        /// instead.
        /// </summary>
        private void LoginForm_FormClosing(object sender, FormClosingEventArgs e)
        {
            if (this.DialogResult != DialogResult.OK && this.Locking)
            {
                e.Cancel = true;
                this.WindowState = FormWindowState.Minimized;
            }
        }

        /// <summary>
        /// Choosing a saved address lets the store refill the name and password for it and set the
        /// remember box.
        /// </summary>
        private void Edit_URL_SelectedIndexChanged(object sender, EventArgs e)
        {
            string url = this.Edit_URL.Text;
             bool remember = false;
             remind.ChangeNameForUrl(url, this.Edit_UserName, this.Edit_Password, ref remember);
             chRemberPsw.Checked = remember;
        }

        /// <summary>
        /// Choosing a saved name lets the store refill the password for that address and name and
        /// set the remember box.
        /// </summary>
        private void Edit_UserName_SelectedIndexChanged(object sender, EventArgs e)
        {
           
            bool remember = false;
            remind.ChangeForName(this.Edit_URL.Text, this.Edit_UserName, this.Edit_Password, ref remember);
            chRemberPsw.Checked = remember;

        }

        private void chRemberPsw_CheckedChanged(object sender, EventArgs e)
        {

        }

        /// <summary>
        /// Enter moves focus from the address to the name and then to the password; Enter in the
        /// password box runs OK.
        /// </summary>
        private void Edit_URL_KeyUp(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.Return)
                this.Edit_UserName.Focus();
        }

        private void Edit_UserName_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                this.Edit_Password.Focus();
        }

        private void Edit_Password_KeyPress(object sender, KeyPressEventArgs e)
        {
            if (e.KeyChar == '\r')
                this.sbOk_Click(this, null);
        }

        /// <summary>
        /// Same steps as btnChangePasswd_Click. The label starts hidden and is disabled in lock
        /// mode.
        /// </summary>
        private void labChangePW_Click(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(this.Edit_URL.Text))
            {
                Common.MessageBoxWarning("请先输入 服务器的URL地址！");
                return;
            }
            SetBaseAddress(this.Edit_URL.Text);
            string LoginName = this.Edit_UserName.Text;
            if (string.IsNullOrEmpty(LoginName))
            {
                Common.MessageBoxWarning("请先输入登录名 ! ");
                return;
            }

            ModifyPasswordForm frm = new ModifyPasswordForm();
            frm.LoginId = LoginName;
            frm.OldPawwword = this.Edit_Password.Text;
            if (frm.ShowDialog() == System.Windows.Forms.DialogResult.OK)
            {
                this.Edit_Password.Text = frm.NewPassword;
                Common.MessageBoxInfo("密码修改成功！");
                this.sbOk_Click(this.BtnOk, null);
            }
        }

        /// <summary>
        /// Opens a help file from the start-up folder with the shell's default handler.
        /// </summary>
        private void picHelp_Click(object sender, EventArgs e)
        {
            string path = System.Windows.Forms.Application.StartupPath.ToString();

            System.Diagnostics.Process.Start(path+"\\PKPM施工软件云授权版注册说明.chm");
        }

        /// <summary>
        /// Asks the server for the password of the typed name and shows whatever comes back. An
        /// empty result or any exception is reported as a message rather than thrown.
        /// </summary>
        private void labFindPW_Click(object sender, EventArgs e)
        {
            if (string.IsNullOrEmpty(this.Edit_URL.Text))
            {
                Common.MessageBoxWarning("请先输入 服务器的URL地址！");
                return;
            }
            SetBaseAddress(this.Edit_URL.Text);
            string loginName = this.Edit_UserName.Text;
            if (string.IsNullOrEmpty(loginName))
            {
                Common.MessageBoxWarning("请先输入登录名 ! ");
                return;
            }
            try
            {
                string pawd = CIdentity.FindPassword(loginName);
                if (!string.IsNullOrEmpty(pawd))
                {
                    Common.MessageBoxInfo(pawd);
                }
                else
                {
                    Common.MessageBoxWarning("找回密码失败，请确认注册时已填写正确邮箱！");
                }
            }
            catch (Exception exp)
            {
                Common.MessageBoxError(exp.Message);
            }
        }

        /// <summary>
        /// Disposes designer components such as the tooltip before the base form.
        /// </summary>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        /// <summary>
        /// Designer layout: both link labels start hidden, Cancel is the form's cancel button with
        /// result Cancel, and KeyPreview is on so the form's key events fire before those of its
        /// controls.
        /// </summary>
        private void InitializeComponent()
        {
            this.components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(LoginFormSimpleNet));
            this.Edit_URL = new System.Windows.Forms.ComboBox();
            this.Edit_UserName = new System.Windows.Forms.ComboBox();
            this.Edit_Password = new System.Windows.Forms.TextBox();
            this.labelControl1 = new System.Windows.Forms.Label();
            this.labelControl2 = new System.Windows.Forms.Label();
            this.BtnOk = new System.Windows.Forms.Button();
            this.BtnCancel = new System.Windows.Forms.Button();
            this.labelControl3 = new System.Windows.Forms.Label();
            this.chRemberPsw = new System.Windows.Forms.CheckBox();
            this.btnRegister = new System.Windows.Forms.Button();
            this.picHelp = new System.Windows.Forms.PictureBox();
            this.toolTip1 = new System.Windows.Forms.ToolTip(this.components);
            this.labChangePW = new System.Windows.Forms.Label();
            this.labFindPW = new System.Windows.Forms.Label();
            this.BtnTest = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)(this.picHelp)).BeginInit();
            this.SuspendLayout();
            // 
            // Edit_URL
            // 
            this.Edit_URL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.Edit_URL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource;
            this.Edit_URL.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.Edit_URL.ImeMode = System.Windows.Forms.ImeMode.Off;
            this.Edit_URL.Location = new System.Drawing.Point(85, 19);
            this.Edit_URL.Name = "Edit_URL";
            this.Edit_URL.Size = new System.Drawing.Size(282, 20);
            this.Edit_URL.TabIndex = 0;
            this.Edit_URL.SelectedIndexChanged += new System.EventHandler(this.Edit_URL_SelectedIndexChanged);
            this.Edit_URL.KeyUp += new System.Windows.Forms.KeyEventHandler(this.Edit_URL_KeyUp);
            // 
            // Edit_UserName
            // 
            this.Edit_UserName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.Edit_UserName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource;
            this.Edit_UserName.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.Edit_UserName.ImeMode = System.Windows.Forms.ImeMode.Off;
            this.Edit_UserName.Location = new System.Drawing.Point(85, 58);
            this.Edit_UserName.Name = "Edit_UserName";
            this.Edit_UserName.Size = new System.Drawing.Size(172, 20);
            this.Edit_UserName.TabIndex = 0;
            this.Edit_UserName.SelectedIndexChanged += new System.EventHandler(this.Edit_UserName_SelectedIndexChanged);
            this.Edit_UserName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Edit_UserName_KeyPress);
            // 
            // Edit_Password
            // 
            this.Edit_Password.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.Edit_Password.ImeMode = System.Windows.Forms.ImeMode.Off;
            this.Edit_Password.Location = new System.Drawing.Point(85, 97);
            this.Edit_Password.Name = "Edit_Password";
            this.Edit_Password.PasswordChar = '*';
            this.Edit_Password.Size = new System.Drawing.Size(172, 21);
            this.Edit_Password.TabIndex = 1;
            this.Edit_Password.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Edit_Password_KeyPress);
            // 
            // labelControl1
            // 
            this.labelControl1.AutoSize = true;
            this.labelControl1.BackColor = System.Drawing.Color.Transparent;
            this.labelControl1.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.labelControl1.Location = new System.Drawing.Point(15, 22);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(65, 12);
            this.labelControl1.TabIndex = 2;
            this.labelControl1.Text = "服务地址：";
            // 
            // labelControl2
            // 
            this.labelControl2.AutoSize = true;
            this.labelControl2.BackColor = System.Drawing.Color.Transparent;
            this.labelControl2.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.labelControl2.Location = new System.Drawing.Point(15, 100);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(53, 12);
            this.labelControl2.TabIndex = 3;
            this.labelControl2.Text = "密  码：";
            // 
            // BtnOk
            // 
            this.BtnOk.BackColor = System.Drawing.SystemColors.Menu;
            this.BtnOk.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.BtnOk.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(50)))), ((int)(((byte)(50)))), ((int)(((byte)(50)))));
            this.BtnOk.Location = new System.Drawing.Point(113, 138);
            this.BtnOk.Name = "BtnOk";
            this.BtnOk.Size = new System.Drawing.Size(75, 25);
            this.BtnOk.TabIndex = 2;
            this.BtnOk.Text = "确定(&O)";
            this.BtnOk.UseVisualStyleBackColor = false;
            this.BtnOk.Click += new System.EventHandler(this.sbOk_Click);
            // 
            // BtnCancel
            // 
            this.BtnCancel.BackColor = System.Drawing.SystemColors.Menu;
            this.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.BtnCancel.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.BtnCancel.Location = new System.Drawing.Point(194, 138);
            this.BtnCancel.Name = "BtnCancel";
            this.BtnCancel.Size = new System.Drawing.Size(75, 25);
            this.BtnCancel.TabIndex = 3;
            this.BtnCancel.Text = "取消(&C)";
            this.BtnCancel.UseVisualStyleBackColor = false;
            this.BtnCancel.Click += new System.EventHandler(this.sbCancel_Click);
            // 
            // labelControl3
            // 
            this.labelControl3.AutoSize = true;
            this.labelControl3.BackColor = System.Drawing.Color.Transparent;
            this.labelControl3.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.labelControl3.Location = new System.Drawing.Point(15, 61);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(53, 12);
            this.labelControl3.TabIndex = 2;
            this.labelControl3.Text = "登录名：";
            // 
            // chRemberPsw
            // 
            this.chRemberPsw.AutoSize = true;
            this.chRemberPsw.BackColor = System.Drawing.Color.Transparent;
            this.chRemberPsw.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.chRemberPsw.Location = new System.Drawing.Point(41, 138);
            this.chRemberPsw.Name = "chRemberPsw";
            this.chRemberPsw.Size = new System.Drawing.Size(72, 16);
            this.chRemberPsw.TabIndex = 5;
            this.chRemberPsw.Text = "记住密码";
            this.chRemberPsw.UseVisualStyleBackColor = false;
            this.chRemberPsw.CheckedChanged += new System.EventHandler(this.chRemberPsw_CheckedChanged);
            // 
            // btnRegister
            // 
            this.btnRegister.BackColor = System.Drawing.SystemColors.Menu;
            this.btnRegister.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.btnRegister.Location = new System.Drawing.Point(276, 59);
            this.btnRegister.Name = "btnRegister";
            this.btnRegister.Size = new System.Drawing.Size(95, 25);
            this.btnRegister.TabIndex = 6;
            this.btnRegister.Text = "注册/激活";
            this.toolTip1.SetToolTip(this.btnRegister, "新用户注册或老用户激活其它软件");
            this.btnRegister.UseVisualStyleBackColor = false;
            this.btnRegister.Click += new System.EventHandler(this.btnRegister_Click);
            // 
            // picHelp
            // 
            this.picHelp.Image = ((System.Drawing.Image)(resources.GetObject("picHelp.Image")));
            this.picHelp.Location = new System.Drawing.Point(354, 150);
            this.picHelp.Name = "picHelp";
            this.picHelp.Size = new System.Drawing.Size(16, 16);
            this.picHelp.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize;
            this.picHelp.TabIndex = 7;
            this.picHelp.TabStop = false;
            this.picHelp.Tag = "";
            this.toolTip1.SetToolTip(this.picHelp, "注册说明");
            this.picHelp.Click += new System.EventHandler(this.picHelp_Click);
            // 
            // labChangePW
            // 
            this.labChangePW.AutoSize = true;
            this.labChangePW.BackColor = System.Drawing.Color.Transparent;
            this.labChangePW.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.labChangePW.Location = new System.Drawing.Point(268, 101);
            this.labChangePW.Name = "labChangePW";
            this.labChangePW.Size = new System.Drawing.Size(53, 12);
            this.labChangePW.TabIndex = 8;
            this.labChangePW.Text = "修改密码";
            this.labChangePW.Visible = false;
            this.labChangePW.Click += new System.EventHandler(this.labChangePW_Click);
            // 
            // labFindPW
            // 
            this.labFindPW.AutoSize = true;
            this.labFindPW.BackColor = System.Drawing.Color.Transparent;
            this.labFindPW.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.labFindPW.Location = new System.Drawing.Point(326, 101);
            this.labFindPW.Name = "labFindPW";
            this.labFindPW.Size = new System.Drawing.Size(53, 12);
            this.labFindPW.TabIndex = 9;
            this.labFindPW.Text = "找回密码";
            this.labFindPW.Visible = false;
            this.labFindPW.Click += new System.EventHandler(this.labFindPW_Click);
            // 
            // BtnTest
            // 
            this.BtnTest.BackColor = System.Drawing.SystemColors.Menu;
            this.BtnTest.Font = new System.Drawing.Font("宋体", 9F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.BtnTest.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(50)))), ((int)(((byte)(50)))), ((int)(((byte)(50)))));
            this.BtnTest.Location = new System.Drawing.Point(275, 138);
            this.BtnTest.Name = "BtnTest";
            this.BtnTest.Size = new System.Drawing.Size(75, 25);
            this.BtnTest.TabIndex = 10;
            this.BtnTest.Text = "试用(&T)";
            this.BtnTest.UseVisualStyleBackColor = false;
            this.BtnTest.Click += new System.EventHandler(this.BtnTest_Click);
            // 
            // LoginFormSimpleNet
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;
            this.BackColor = System.Drawing.SystemColors.Menu;
            this.BackgroundImage = global::GarlaVik.Properties.Resources.login_small;
            this.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.CancelButton = this.BtnCancel;
            this.ClientSize = new System.Drawing.Size(389, 180);
            this.Controls.Add(this.BtnTest);
            this.Controls.Add(this.labFindPW);
            this.Controls.Add(this.labChangePW);
            this.Controls.Add(this.picHelp);
            this.Controls.Add(this.btnRegister);
            this.Controls.Add(this.chRemberPsw);
            this.Controls.Add(this.Edit_URL);
            this.Controls.Add(this.Edit_Password);
            this.Controls.Add(this.Edit_UserName);
            this.Controls.Add(this.BtnCancel);
            this.Controls.Add(this.BtnOk);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl1);
            this.Font = new System.Drawing.Font("宋体", 10.5F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow;
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "LoginFormSimpleNet";
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "网络授权系统登录";
            this.TopMost = true;
            this.Load += new System.EventHandler(this.LoginForm_Load);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.LoginForm_KeyDown);
            ((System.ComponentModel.ISupportInitialize)(this.picHelp)).EndInit();
            this.ResumeLayout(false);
            this.PerformLayout();
        }
    }
}
