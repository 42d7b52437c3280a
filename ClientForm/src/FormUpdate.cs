/*
 * Reads a semicolon-separated first argument into a check flag, a dongle number and a software
 * type code, then builds its update panels from that type: two stacked UpdateControl panels for
 * EDMS and one for every other type. If no panel reports a new version the form closes. Otherwise
 * CheckNewVersion may ask the user first, and UserInfoLoad overlays the user-info control when the
 * web service says this dongle has no stored user info. Both panels raise DownloadFinish and
 * UpdateFinish. These handlers check that the process named SGJS is not running before InstallAll,
 * then report completion.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using System.Diagnostics;
using System.Timers;
using System.Security.Cryptography;
using System.Net.NetworkInformation;
using System.Web.Services;
using System.Web;
using AutoUpdate.UpdateCommon;


namespace ClientForm
{
    /// <summary>
    /// 更新窗体
    /// </summary>
    public partial class FormUpdate : Form
    {
        /// <summary>
        /// 工程软件类型
        /// </summary>
        public struct SOFTWARETYPE
        {
            /// <summary>
            /// 施工（正版）
            /// </summary>
            public static string PKPMSOFT   = "PKPMSOFT";
            /// <summary>
            /// 施工（PKPM安全监理）
            /// </summary>
            public static string AQJS       = "AQJS";
            /// <summary>
            /// 电子资料
            /// </summary>
            public static string EDMS       = "EDMS";
            /// <summary>
            /// 服务器端
            /// </summary>
            public static string PKPMSERVICE="PKPMSERVICE";
            /// <summary>
            /// 客户端
            /// </summary>
            public static string PKPMCLIENT = "PKPMCLIENT";
            /// <summary>
            /// 预定
            /// </summary>
            public static string OBTEREL = "OBTEREL";
        }
        
        /// <summary>
        /// 升级类对象
        /// </summary>
        public UpdateControl updateAll = null;
        /// <summary>
        /// 升级类对象
        /// </summary>
        public UpdateControl updateSingle = null;
        /// <summary>
        /// 当前工程资料窗口高度
        /// </summary>
        public int FormHeightEDMS;
    
        /// <summary>
        /// 是否检查为新版本，即非强制升级
        /// </summary>
        public string CheckFlag = string.Empty;
        /// <summary>
        /// 加密狗锁
        /// </summary>
        public string DogNum = string.Empty;
        /// <summary>
        /// 工程软件类型
        /// </summary>
        public string SoftwareType = SOFTWARETYPE.PKPMSOFT;

        /// <summary>
        /// 默认的弹出升级窗体
        /// </summary>
        /// <param name="args"></param>
        public FormUpdate(string[] args)
        {
            // InitializeComponent must run first so the height captured here is the designer
            // layout. The Load methods resize the client area afterwards, and
            // userInfoCollectCtrl1_ValidatedSuccess restores this height for EDMS.
            InitializeComponent();
            FormHeightEDMS = this.Height;

            // Example: "check;D01;23;x" gives CheckFlag "check", DogNum "D01" and SoftwareType
            // EDMS. A three-field argument such as "check;D01;23" sets only CheckFlag, because
            // DogNum and the type are read only when there are more than three fields.
            if (args.Length > 0)
            {
                string[] arry = args[0].Split(';');
                // Split returns at least one element, so the first field always becomes CheckFlag,
                // even when it is empty.
                if (arry.GetLength(0) > 0)
                {
                    CheckFlag = arry[0];
                }
                if (arry.GetLength(0) > 3)
                {
                    DogNum = arry[1];
                    // Any code not listed, including an empty field, falls back to PKPMSOFT.
                    switch (arry[2])
                    {
                        case "22":
                            SoftwareType = SOFTWARETYPE.AQJS;
                            break;
                        case "23":
                            SoftwareType = SOFTWARETYPE.EDMS;
                            break;
                        case "27":
                            SoftwareType = SOFTWARETYPE.OBTEREL;
                            break;
                        case "100":
                            SoftwareType = SOFTWARETYPE.PKPMSERVICE;
                            break;
                        case "101":
                            SoftwareType = SOFTWARETYPE.PKPMCLIENT;
                            break;
                        default:
                            SoftwareType = SOFTWARETYPE.PKPMSOFT;
                            break;
                    }
                }
            }

            // SoftwareType holds one of the SOFTWARETYPE strings, so EDMS is told apart by plain
            // string equality.
            if (SoftwareType == SOFTWARETYPE.EDMS)
            {
                LoadEDMSUpdate();
            }
            else
            {
                LoadDefaultUpdate();
            }
        }

        /// <summary>
        /// The upper panel is built with false and the lower one with true plus the names
        /// "UpdateSingleXML" and "VersionSingle". Both panels share the same two handlers, so each
        /// handler must look at the state of both panels.
        /// </summary>
        private void LoadEDMSUpdate()
        {
            this.Text = "PKPM工程资料自动升级";
            updateAll = new UpdateControl(false);
            updateAll.Location = new System.Drawing.Point(12, 10);
            updateAll.Size = new System.Drawing.Size(688, 277);
            updateAll.btnNext.Location = new System.Drawing.Point(564, 20);
            updateAll.FinishDownloadALL += new UpdateControl.DownFileEventHandler(DownloadFinish);
            updateAll.FinishUpdateALL += new UpdateControl.UpdateAllHandler(UpdateFinish);

            this.Controls.Add(updateAll);

            updateSingle = new UpdateControl(true, "UpdateSingleXML", "VersionSingle");
            updateSingle.Location = new System.Drawing.Point(12, 293);
            updateSingle.Size = new System.Drawing.Size(688, 277);
            updateSingle.btnNext.Location = new System.Drawing.Point(564, 20);
            updateSingle.btnNext.Text = "资料库全部下载";
            updateSingle.groupBox1.Text = "资料库升级列表如下：";
            updateSingle.FinishDownloadALL += new UpdateControl.DownFileEventHandler(DownloadFinish);
            updateSingle.FinishUpdateALL += new UpdateControl.UpdateAllHandler(UpdateFinish);

            this.Controls.Add(updateSingle);  
       
            // The form closes only when neither panel has a new version; one panel with updates is
            // enough to continue.
            if (!(updateAll.HasNewVersion || updateSingle.HasNewVersion))
            {
                Close();
                return;
            }
            CheckNewVersion(CheckFlag);
        }

        private void LoadDefaultUpdate()
        {
            // The title comes from the "FormTitle" config value and falls back to the designer
            // title when that value is missing or empty.
            string Title = AppSetingKey.GetConfigValue("FormTitle");
            if (!string.IsNullOrEmpty(Title))
                this.Text = Title;
            else
                this.Text = "PKPM施工软件自动升级";
            updateAll = new UpdateControl(false);
            updateAll.Location = new System.Drawing.Point(12,10);
            // With only one panel, the list and its group box are made taller to fill the space
            // used by two panels in EDMS mode.
            updateAll.lvUpdateList.Height = 253;
            updateAll.groupBox1.Height = 324;  
            updateAll.FinishDownloadALL += new UpdateControl.DownFileEventHandler(DownloadFinish);
            updateAll.FinishUpdateALL += new UpdateControl.UpdateAllHandler(UpdateFinish);

            this.Controls.Add(updateAll);
            // The client height is fitted to the single panel plus a 10-pixel margin.
            this.ClientSize = new System.Drawing.Size(this.ClientSize.Width, updateAll.Height + 10);
            if (!updateAll.HasNewVersion)
            {
                // Only the server and client types tell the user that no update is needed; every
                // other type closes silently.
                if (SoftwareType == SOFTWARETYPE.PKPMSERVICE || SoftwareType == SOFTWARETYPE.PKPMCLIENT)
                {
                    MessageBox.Show("当前为最新版本，无需更新！", "更新提示", MessageBoxButtons.OKCancel);
                }
                Close();
                return;
            }
            CheckNewVersion(CheckFlag);
        }

        /// <summary>
        /// 检查为新的版本判断是否需要提示框
        /// </summary>
        /// <param name="checkArg"></param>
        private void CheckNewVersion(string checkArg)
        {
            // The check is case-insensitive, so "CHECK" also matches. Any other flag, including
            // empty, skips the prompt and shows the form at once.
            if (checkArg.ToLower() == "check")
            {
                // The form is hidden while the yes/no prompt is up. After Yes it also needs
                // IsMainAppRun to return true, meaning SGJS is not running or the user retried
                // until it was gone, before the form becomes visible.
                Visible = false;
                DialogResult result = MessageBox.Show("有新版本是否更新？", "更新提示", MessageBoxButtons.YesNo);
                if (result == DialogResult.No)
                {
                    Close();
                    return;
                }
                if (!IsMainAppRun())
                {
                    Close();
                    return;
                }
            }
            Visible = true;
            UserInfoLoad();
        }

        /// <summary>
        /// 载入用户信息
        /// </summary>
        private void UserInfoLoad()
        {
            // When collection is needed, the overlay is shown and the client area shrinks to the
            // overlay's height. Its success handler is attached here, so it is attached once per
            // call.
            if (NeedCollectUserInfo(DogNum))
            {
                userInfoCollectCtrl1.Visible = true;
                userInfoCollectCtrl1.ValidatedSuccess += new UserInfoCollectCtrl.ValidatedEventHandler(userInfoCollectCtrl1_ValidatedSuccess);
                this.ClientSize = new System.Drawing.Size(this.ClientSize.Width, userInfoCollectCtrl1.Height);
            }
        }
        
        /// <summary>
        /// Cancel is passed on to each panel that exists first; updateSingle is null except in EDMS
        /// mode.
        /// </summary>
        private void btnCancel_Click(object sender, EventArgs e)
        {
            if (updateAll!=null)
                 updateAll.btnCancel_Click(sender, new EventArgs());
            if (updateSingle!=null)
                updateSingle.btnCancel_Click(sender, new EventArgs());
             Close();
        }

        /// <summary>
        /// Runs when a panel finishes downloading. Installation starts only if IsMainAppRun returns
        /// true; if the user cancels that prompt the form closes.
        /// </summary>
        private void DownloadFinish(DownFileEventArgs e)
        {
            if (SoftwareType == SOFTWARETYPE.EDMS)
            {
                // In EDMS mode the install waits until one panel has reached its Update state (or
                // SingleUpdate for the lower panel) while the other is not still downloading. Both
                // panels then install together.
                if ((updateAll.NextState == UpdateControl.FormState.Update && updateSingle.NextState != UpdateControl.FormState.Downing && updateSingle.SingleNextState != UpdateControl.SingleFormState.SingleDowning) ||
                    (updateSingle.NextState == UpdateControl.FormState.Update && updateAll.NextState != UpdateControl.FormState.Downing) ||
                    (updateSingle.SingleNextState == UpdateControl.SingleFormState.SingleUpdate && updateAll.NextState != UpdateControl.FormState.Downing))
                {
                    if (IsMainAppRun())
                    {
                        updateAll.InstallAll();
                        updateSingle.InstallAll();
                    }
                    else
                    {
                        Close();
                    }
                }
            }
            else
            {
                if (IsMainAppRun())
                {
                    updateAll.InstallAll();
                }
                else
                {
                    Close();
                }
            }
        }

        /// <summary>
        /// Runs when a panel finishes installing. In EDMS mode the message appears only once
        /// neither panel is still in an Update or Updating state, so it shows after the last panel
        /// finishes.
        /// </summary>
        private void UpdateFinish()
        {
            if (SoftwareType == SOFTWARETYPE.EDMS)
            {
                if (!(updateAll.NextState == UpdateControl.FormState.Update || updateAll.NextState == UpdateControl.FormState.Updating
                    || updateSingle.NextState == UpdateControl.FormState.Update || updateSingle.NextState == UpdateControl.FormState.Updating
                     || updateSingle.SingleNextState == UpdateControl.SingleFormState.SingleUpdate || updateSingle.SingleNextState == UpdateControl.SingleFormState.SingleUpdating))
                {
                    MessageBox.Show("PKPM软件升级完成，请退出！", "PKPM软件升级");
                }
            }
            else
            {
                MessageBox.Show("PKPM软件升级完成，请退出！", "PKPM软件升级");
                // Clicking Cancel in code goes through btnCancel_Click, which cancels the panel
                // and closes the form after the message.
                btnCancel.PerformClick();
            }
        }

        /// <summary>
        /// 是否为施工进程，如果是请先关闭再安装更新
        /// </summary>
        /// <returns></returns>
        public bool IsMainAppRun()
        {
            // Returns true when no process named SGJS is found, so true means installing may go
            // ahead. ProcessName has no extension and is upper-cased, so any casing of sgjs
            // matches "SGJS" + ".exe".
            string tName = "SGJS.exe";
            bool retry = true;
            while (retry == true)
            {
                Process[] pArry = Process.GetProcesses();
                foreach (Process p in pArry)
                {
                    string processName;
                    try
                    {
                        // Reading ProcessName throws InvalidOperationException once the process
                        // has exited, so such entries are skipped.
                        processName = p.ProcessName.ToUpper() + ".exe";
                    }
                    catch (InvalidOperationException)
                    {
                        // the process ended after the list was taken
                        continue;
                    }
                    if (processName == tName)
                    {
                        // A match asks the user to close the program. Retry rescans the whole
                        // process list, and Cancel returns false. Each matching process in one
                        // scan brings its own prompt.
                        retry = false;
                        string message = "施工程序正在运行，请退出施工程序，才能继续安装更新！";
                        DialogResult isRetry = MessageBox.Show(message, "PKPM自动升级提示", MessageBoxButtons.RetryCancel, MessageBoxIcon.Asterisk);
                        if (isRetry == DialogResult.Cancel)
                        {
                            return false;
                        }
                    }
                }
                // Reaching this point with retry still true means the scan found no match, so
                // installing may proceed. Otherwise the flag is reset and the loop scans again.
                if(retry == true)
                    return true;
                retry = true;
            }
            return true;
        }

        /// <summary>
        /// 是否需要采集用户信息
        /// </summary>
        /// <param name="dogNum"></param>
        /// <returns></returns>
        public bool NeedCollectUserInfo(string dogNum)
        {
            // result starts as "user info exists". An empty dongle number therefore never asks for
            // collection, and a failed service call only logs and also skips collection.
            bool result = true;
            if (!string.IsNullOrEmpty(dogNum))
            {
                MethodInvoker dInvokeFunction = null;
                UpdateReference.UpdateService ser = new UpdateReference.UpdateService();
                // The proxy goes through UpdateControl.InitWebServiceProxy before use, the same
                // way the save path below does.
                UpdateControl.InitWebServiceProxy(ser);

                // Invoke runs the delegate on the UI thread and waits for it, so the captured
                // result is set before the return below.
                if (this.InvokeRequired)
                {
                    if (dInvokeFunction == null)
                        dInvokeFunction = delegate()
                        {
                            try
                            {
                                result = ser.HaveUserInfo(dogNum);
                            }
                            catch (Exception)
                            {
                                WCFNet.SysEventLog.WriteEntry("FENBEVO ClientForm", "NeedCollectUserInfo Fail. ", EventLogEntryType.Error, 1230);
                            }
                        };
                    this.Invoke(dInvokeFunction);
                }
                else
                {
                    try
                    {
                        result = ser.HaveUserInfo(dogNum);
                    }
                    catch (Exception)
                    {
                        WCFNet.SysEventLog.WriteEntry("FENBEVO ClientForm", "NeedCollectUserInfo Fail. ", EventLogEntryType.Error, 1230);
                    }
                }   
            }
            // The service reports whether info exists, so the answer is negated: true means the
            // form must collect it.
            return !result;
        }

        /// <summary>
        /// 验证成功回调
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void userInfoCollectCtrl1_ValidatedSuccess(object sender, UserInfoEventArgs e)
        {
            MethodInvoker dInvokeFunction = null;
            // Without a dongle number there is no key to save under, so the submitted info is
            // dropped.
            if (string.IsNullOrEmpty(this.DogNum))
                return;

            bool result = false;
            UpdateReference.UpdateService ser = new UpdateReference.UpdateService();
            UpdateControl.InitWebServiceProxy(ser);

            UpdateReference.ClientUserInfo user = new UpdateReference.ClientUserInfo();
            user.Address = e.UserInfo.Address;
            user.Department = e.UserInfo.Department;
            user.DepartmentSM = e.UserInfo.DepartmentSM;
            user.Email = e.UserInfo.Email;
            user.Phone = e.UserInfo.Phone;
            user.Telephone = e.UserInfo.Telephone;
            user.UserName = e.UserInfo.UserName;
            user.UserNameSM = e.UserInfo.UserNameSM;
            user.VerifyType = e.UserInfo.VerifyType;
            user.SoftwareType = this.SoftwareType;
            // The time is stored with the default DateTime.ToString format, which depends on the
            // current culture.
            user.Date = DateTime.Now.ToString();
            if (this.InvokeRequired)
            {
                if (dInvokeFunction == null)
                    dInvokeFunction = delegate()
                    {
                        try
                        {
                            result = ser.SaveUserInfo(this.DogNum, user);
                        }
                        catch (Exception ex)
                        {
                            WCFNet.SysEventLog.WriteEntry("FENBEVO ClientForm", "userInfoCollectCtrl1_ValidatedSuccess Fail. ", EventLogEntryType.Error, 1230);
                            MessageBox.Show(ex.Message);
                        }
                    };
                this.Invoke(dInvokeFunction);
            }
            else
            {
                try
                {
                    result = ser.SaveUserInfo(this.DogNum, user);
                }
                catch (Exception ex)
                {
                    WCFNet.SysEventLog.WriteEntry("FENBEVO ClientForm", "userInfoCollectCtrl1_ValidatedSuccess Fail. ", EventLogEntryType.Error, 1230);
                    MessageBox.Show(ex.Message);
                }
            }   
            
            // On failure the overlay stays visible so the user can submit again. Errors show the
            // exception text after logging.
            if (result)
            {
                userInfoCollectCtrl1.Visible = false;
                if (SoftwareType == SOFTWARETYPE.EDMS)
                {
                    // Only EDMS restores the height captured in the constructor. Other types keep
                    // the height UserInfoLoad set.
                    this.Height = FormHeightEDMS;
                }
            }
        }
    }
}
