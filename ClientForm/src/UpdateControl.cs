/*
 * Checks a remote update service for newer program files, lists them, then downloads and installs
 * them either all together or one file at a time, and records the installed update times in the
 * application config. The first read of HasNewVersion runs CheckNewVersion, which parses the
 * stored time under the Version key and lets AutoUpdateFile decide through the ShouldUpdate
 * callback, which calls the web service. When an update exists, Load builds the button column,
 * fills the list from GetUpdateInfo and subscribes to the events that AutoUpdateFile raises.
 * NextState drives the all-files flow and SingleNextState the per-file flow; button clicks and
 * those events advance them. FinishDownloadALL and FinishUpdateALL tell the host when downloading
 * or installing ends.
 */
using System;
using System.Threading;
using System.Windows.Forms;
using AutoUpdate.UpdateCommon;

namespace ClientForm
{
    public partial class UpdateControl : UserControl
    {
        /// <summary>
        /// Extender that draws the clickable button column; it is created in InitListViewBtn and
        /// must stay referenced for the column to keep working.
        /// </summary>
        ListViewExtender c_ex;
        /// <summary>
        /// The first read triggers a remote check through CheckNewVersion; once ShouldUpdate has
        /// run and set bHaveCheckNewVersion, later reads return the cached answer without
        /// contacting the service.
        /// </summary>
        public bool HasNewVersion
        {
            get
            {
                if (bHaveCheckNewVersion)
                    return _HasNewVersion;
                else
                {                    
                    _HasNewVersion = CheckNewVersion();
                    return _HasNewVersion;
                }
            }
            // Writing only replaces the cached value and does not mark the check as done, so if no
            // check has run yet, the next read still queries the service and overwrites what was
            // set.
            set { _HasNewVersion = value; }
        }
        /// <summary>
        /// 升级信息配置文件中的项目名称
        /// </summary>
        public string UpdateXMLName = "UpdateApplicationEntryAssembly";
        /// <summary>
        /// Name of the config key that holds the last installed update time in "yyyy.MM.dd
        /// HH:mm:ss" form; CheckNewVersion reads it and a finished install writes it.
        /// </summary>
        public string Version = "Version";
        private bool bHaveCheckNewVersion = false;
        private bool _HasNewVersion = false;
        /// <summary>
        /// Performs the downloads, installs and rollbacks for the entry assembly and raises the
        /// progress events handled below; it is built in InitFormUpdate.
        /// </summary>
        private AutoUpdateFile inf = null;
        /// <summary>
        /// State of the all-files flow; it normally moves Ready, Downing, Update, Updating, Finish,
        /// and ends in Cancel or Failed otherwise.
        /// </summary>
        public FormState NextState = FormState.Unstart;
        /// <summary>
        /// State of the per-file flow, which moves SingleReady, SingleDowning, SingleUpdate,
        /// SingleUpdating, SingleFinish.
        /// </summary>
        public SingleFormState SingleNextState = SingleFormState.SingleUnstart;
        private VersionInfo updateInfo = null;
        /// <summary>
        /// Starts at the default value, is set from config by CheckNewVersion, is then replaced
        /// with the server's UpdateTime in InitListViewData, and is written back plus one second
        /// after a full install.
        /// </summary>
        private DateTime updateTime = new DateTime();
        /// <summary>
        /// Files already installed: InitUpdateFlag counts those that are already current and
        /// InstallSingleFile adds one per success; reaching the list count advances the overall
        /// Version key.
        /// </summary>
        private int UpdatedFileCount = 0;
        /// <summary>
        /// Per-file downloads in progress, raised in inf_StartDownFile and lowered in
        /// inf_FinishDownFile; in single mode its return to zero ends the download phase.
        /// </summary>
        private int DowningFileCount = 0;
        private int UpdatingFileCount = 0;

        /// <summary>
        /// 单独更新文件标志
        /// </summary>
        public bool UpdateSingleFlag = false;        
        /// <summary>
        /// FinishDownloadALL is raised when the all-files download ends or the last single download
        /// finishes, and FinishUpdateALL is raised after installing ends.
        /// </summary>
        public delegate void DownFileEventHandler(DownFileEventArgs e);
        public event DownFileEventHandler FinishDownloadALL;
        public delegate void UpdateAllHandler();
        public event UpdateAllHandler FinishUpdateALL;
        /// <summary>
        /// These one-argument delegates let the event handlers call their own overloads through
        /// Invoke on the UI thread.
        /// </summary>
        public delegate void DownFileChangedEventHandler(DownFileChangedEventArgs e);
        public delegate void UpdateFileEventHandler(UpdateFileEventArgs e);
        //全部下载时的文件总和
        private int TotalFileValue = 0;

        /// <summary>
        /// Uses the field defaults as arguments, so xmlName is the config key
        /// "UpdateApplicationEntryAssembly" and version is the key "Version".
        /// </summary>
        public UpdateControl(bool SingleFlag)
        {
            InitFormUpdate(SingleFlag, UpdateXMLName, Version);
        }

        public UpdateControl(bool SingleFlag, string xmlName, string version)
        {
            InitFormUpdate(SingleFlag, xmlName, version);
        }

        /// <summary>
        /// xmlName is a config key that is resolved to the item name here. The UpdateXml setting
        /// overrides that name only when the default key was passed. InitializeComponent runs last,
        /// so no control exists before this method ends.
        /// </summary>
        public void InitFormUpdate(bool SingleFlag, string xmlName, string version)
        {
            this.UpdateSingleFlag = SingleFlag;
            this.UpdateXMLName = AppSetingKey.GetConfigValue(xmlName);
            this.Version = version;
            // For example, a startup folder C:\App and a config value Main.exe give
            // C:\App\Main.exe.
            string entryAssemblyPath = System.Windows.Forms.Application.StartupPath + "\\" + AppSetingKey.GetConfigValue("UpdateApplicationEntryAssembly");
            inf = new AutoUpdateFile(entryAssemblyPath);
            string tempXml =AppSetingKey.GetConfigValue( "UpdateXml");
            if (!string.IsNullOrEmpty(tempXml) && xmlName == "UpdateApplicationEntryAssembly")
            {
                UpdateXMLName = tempXml;
            }
            InitializeComponent();
        }

        private void FormUpload_Load(object sender, System.EventArgs e)
        {
            // Reading the property here is what starts the remote check.
            if (HasNewVersion)
            {
                this.InitListViewBtn();
                this.InitListViewData();
                // Events are subscribed only when an update exists; otherwise the download button
                // stays disabled.
                this.InitAutoUpdateEvent();
                NextState = FormState.Ready;
                SingleNextState = SingleFormState.SingleReady; 
            }
            else
            {
                this.lbNoUpdate.Text = "本项暂无更新，请查看其它列表！";
                this.btnNext.Enabled = false;
            }
        }

        /// <summary>
        /// Column index 4 is the fifth header (操作), because the columns are name, size,
        /// description, progress and action; the designer's ProgressColumIndex 3 matches the
        /// progress subitem.
        /// </summary>
        private void InitListViewBtn()
        {
            lvUpdateList.FullRowSelect = true;    //要选择就是一行
            lvUpdateList.GridLines = true;        //显示表格线
            //开始创建下载文件的列表按钮 列ID为4  
            c_ex = new ListViewExtender(lvUpdateList);
            ListViewButtonColumn VC = new ListViewButtonColumn(4);
            VC.FixedWidth = true;
            VC.Click += new EventHandler<ListViewColumnMouseEventArgs>(ListViewButton_Click);
            c_ex.AddColumn(VC);
        }

        private void InitListViewData()
        {
            // Passed to inf.GetUpdateInfo. The web call runs on the UI thread through Invoke and
            // the caller waits for it; any failure is logged and the delegate returns null.
            GetUpdateInfoHandler getUpdateInfoFromRemote = delegate(DateTime CheckDate)
           {
               VersionInfo result = null;
               this.Invoke(new MethodInvoker(delegate
               {
                   try
                   {
                       UpdateReference.UpdateService ser = new ClientForm.UpdateReference.UpdateService();
                       InitWebServiceProxy(ser);
                       string ret = ser.GetUpdateInfo(CheckDate, UpdateXMLName);
                       // The service returns a serialized string, and the as-cast gives null when
                       // the result is not a VersionInfo.
                       result = SerializableObject.DeserializeToObject(ret) as VersionInfo;
                   }
                   catch (Exception e)
                   {
                       WCFNet.SysEventLog.WriteEntry("FENBEVO ClientForm", "GetUpdateInfo Fail. ", System.Diagnostics.EventLogEntryType.Error, 1230);
                   }
               }));
               return result;
           };
            // Uses the updateTime that CheckNewVersion read from config before Load.
            this.updateInfo = this.inf.GetUpdateInfo(this.updateTime, getUpdateInfoFromRemote);
            if (updateInfo != null)
            {
                if (UpdateSingleFlag)
                {
                    // In single mode each file is first marked as already installed or pending,
                    // using its own stored version.
                    updateInfo = InitUpdateFlag(updateInfo);
                }
                ListViewItem block;
                foreach (VersionFileInfo info in updateInfo.UpdateFileList)
                {
                    block = this.CreateListViewItem(info);
                    lvUpdateList.Items.Add(block);
                }
                // Keeps the server's update time so that a full install can store it as the new
                // Version.
                this.updateTime = updateInfo.UpdateTime;
            }
        }
        /// <summary>
        /// Compares each file's server UploadTime with the time stored under
        /// "&lt;FileName&gt;_Version". InstallSingleFile stores UploadTime plus one second, so an
        /// upload at 10:00:00 that was installed stores 10:00:01; on the next run 10:00:00 &lt;
        /// 10:00:01 marks it done, while a later 10:05:00 upload stays pending.
        /// </summary>
        private VersionInfo InitUpdateFlag(VersionInfo Info)
        {
            DateTime nowTime;
            foreach (VersionFileInfo item in Info.UpdateFileList)
            {
                nowTime= Convert.ToDateTime(AppSetingKey.GetConfigValue(item.FileName + "_Version"));
                if (item.UploadTime<nowTime)
                {
                    item.HaveDownFlag = true;
                    item.HaveUpdateFlag = true;
                    // Replaces the server time with the stored time so the row shows the installed
                    // version.
                    item.UploadTime = nowTime;
                    UpdatedFileCount++;
                }
                else
                {
                    item.HaveDownFlag = false;
                    item.HaveUpdateFlag = false;
                } 
            }
            return Info;
        }

        /// <summary>
        /// Subitems follow the column order: name, size, description, progress and action. Only
        /// single mode writes "点击下载", which ListViewButton_Click requires before it starts a
        /// download; in all-files mode the action cell is empty and clicks do nothing.
        /// </summary>
        private ListViewItem CreateListViewItem(VersionFileInfo info)
        {
            ListViewItem item = new ListViewItem(info.FileName);
            item.SubItems.Add(info.FileSize.ToString());
            if (UpdateSingleFlag)
            {
                if (info.HaveUpdateFlag)
                {
                    item.SubItems.Add("当前版本:" + info.UploadTime.ToString());
                    item.SubItems.Add("100");
                    item.SubItems.Add("已更新");
                }
                else
                {
                    item.SubItems.Add(info.Description);
                    item.SubItems.Add("0");
                    item.SubItems.Add("点击下载");
                }
            }
            else
            {
                item.SubItems.Add(info.Description);
                item.SubItems.Add("0");
                item.SubItems.Add("");
            }
            return item;
        }

        /// <summary>
        /// Attaches a SOAP credential header, uses the ServerIP config value as the full service
        /// URL when one is present, and passes the process's default Windows credentials.
        /// </summary>
        public static void InitWebServiceProxy(ClientForm.UpdateReference.UpdateService ser)
        {
            // 增加用户登陆的安全凭证
            ClientForm.UpdateReference.CredentialSoapHeader header = new ClientForm.UpdateReference.CredentialSoapHeader();
            header.UserName = "YOUR_USERNAME";
            header.Password = "YOUR_PASSWORD";
            ser.CredentialSoapHeaderValue = header;
            string resultIP = AppSetingKey.GetConfigValue("ServerIP");
            if (resultIP != null)
                ser.Url = resultIP;
            ser.Credentials = System.Net.CredentialCache.DefaultCredentials;
        }

        private bool CheckNewVersion()
        {
            // ParseExact throws if the stored value is missing or in another format, and that
            // exception surfaces from the HasNewVersion getter.
            string updateTimeString = AppSetingKey.GetConfigValue(Version);
            this.updateTime = System.DateTime.ParseExact(updateTimeString, "yyyy.MM.dd HH:mm:ss", null);
            return this.inf.CheckShouldUpdate(this.updateTime, UpdateXMLName, new ShouldUpdateHandler(ShouldUpdate));
            
        }

        /// <summary>
        /// Callback for CheckShouldUpdate. Off the UI thread the service call is marshaled through
        /// Invoke. A failure is logged and leaves the result false, so an unreachable service reads
        /// as no update, and the check is marked done either way.
        /// </summary>
        private bool ShouldUpdate(DateTime CheckDate, string xmlName)
        {
            bool result = false;
            MethodInvoker m = null;
            UpdateReference.UpdateService ser = new ClientForm.UpdateReference.UpdateService();
            InitWebServiceProxy(ser);
            if (this.InvokeRequired)
            {
                if (m == null)
                    m = delegate
                    {
                        try
                        {
                            result = ser.ShouldUpdate(CheckDate, xmlName);
                        }
                        catch (Exception e)
                        {
                            WCFNet.SysEventLog.WriteEntry("FENBEVO ClientForm", "Get ShouldUpdate Fail. 2", System.Diagnostics.EventLogEntryType.Error, 1230);
                        }
                    };
                this.Invoke(m);
            }
            else
            {
                try
                {
                    result = ser.ShouldUpdate(CheckDate, UpdateXMLName);
                }
                catch (Exception e)
                {
                    WCFNet.SysEventLog.WriteEntry("FENBEVO ClientForm", "Get ShouldUpdate Fail. 2", System.Diagnostics.EventLogEntryType.Error, 1230);
                }
            }
            bHaveCheckNewVersion = true;
            return result;
        }

        public enum FormState
        {
            Unstart,
            Ready,
            Downing,
            Update,
            Updating,
            Finish,
            Cancel,
            Failed
        }
        public enum SingleFormState
        {
            SingleUnstart,
            SingleReady,
            SingleDowning,
            SingleUpdate,
            SingleUpdating,
            SingleFinish,
            SingleCancel,
            SingleFailed               
        }
        #region Events
        /// <summary>
        /// Refused while the all-files flow is downloading or installing. Each click on a "点击下载"
        /// row starts its own background download, so several can overlap; DowningFileCount tracks
        /// them, and only the last one to finish moves the flow to SingleUpdate.
        /// </summary>
        private void ListViewButton_Click(object sender, ListViewColumnMouseEventArgs e)
        {
            if (NextState == FormState.Downing || NextState == FormState.Updating)
            {
                MessageBox.Show("正在进行文件下载或安装更新，无法进行单独操作！");
                return;
            }
           
            int Index = e.Item.Index;
            ListViewItem li = lvUpdateList.Items[Index];
            if (li.SubItems[4].Text == "点击下载")
            {
                SingleNextState = SingleFormState.SingleDowning;
                this.lvUpdateList.SelectedItems.Clear();
                btnNext.Enabled = false;
                Thread thDown = new Thread(new ParameterizedThreadStart(DownLoadSingle));
                // A background thread does not keep the process alive after Application.Exit.
                thDown.IsBackground = true;
                thDown.Start(Index);

            }           
        }

        #region 软件升级步骤

        /// <summary>
        /// Acts on NextState. In Ready it starts the background download. In Update it installs
        /// synchronously on the calling thread and, on success, stores updateTime plus one second
        /// so the next check asks only for newer releases. Failed and Finish exit the application,
        /// and the other states do nothing.
        /// </summary>
        private void btnNext_Click(object sender, System.EventArgs e)
        {
            if (NextState == FormState.Unstart)
            {
            }
            else if (NextState == FormState.Ready)
            {
                btnNext.Enabled = false;
                NextState = FormState.Downing;
                btnDownload_Click(sender, e);
            }
            else if (NextState == FormState.Update)
            {
                if (updateInfo != null)
                {
                    btnNext.Enabled = false;
                    NextState = FormState.Updating;
                    if (this.inf.Install(this.updateInfo))
                    {
                        string updateTimeString = updateTime.AddSeconds(1).ToString("yyyy.MM.dd HH:mm:ss");
                        AppSetingKey.UpdateConfigValue(Version, updateTimeString);
                    }
                }
            }
            else if (NextState == FormState.Failed)
            {
                btnNext.Enabled = false;
                Application.Exit();
            }
            else if (NextState == FormState.Finish)
            {
                Application.Exit();
            }



        }

        private void btnDownload_Click(object sender, System.EventArgs e)
        {
            Thread thDown = new Thread(DownLoadALL);
            thDown.IsBackground = true;
            thDown.Start();
        }

        /// <summary>
        /// IsCancel is set on inf so a running download can see it before the application exits.
        /// </summary>
        public void btnCancel_Click(object sender, System.EventArgs e)
        {
            NextState = FormState.Cancel;
            this.inf.IsCancel = true;
            Application.Exit();
        }
        private void DownLoadALL()
        {
            if (updateInfo != null)
            {
                inf.Update(updateInfo);
            }
        }

        /// <summary>
        /// Called by the host after FinishDownloadALL. The all-files path reuses the Update branch
        /// of btnNext_Click. The single path installs every file that is downloaded but not yet
        /// installed. InstallSingleFile sets SingleUpdating, so FinishUpdateALL is raised only if
        /// at least one file was attempted.
        /// </summary>
        public void InstallAll()
        {
            if (NextState == FormState.Update)
            {
                lbState.Text = "开始更新文件...";
                btnNext_Click(btnNext, new EventArgs());
            }
            else if (SingleNextState == SingleFormState.SingleUpdate)
            {
                for (int valueIndex = 0; valueIndex < updateInfo.UpdateFileList.Count; valueIndex++)
                {
                    if (updateInfo.UpdateFileList[valueIndex].HaveDownFlag && (!updateInfo.UpdateFileList[valueIndex].HaveUpdateFlag))
                    {
                        this.InstallSingleFile(valueIndex);
                    }
                }
                if (SingleNextState == SingleFormState.SingleUpdating)
                {
                    SingleNextState = SingleFormState.SingleFinish;
                    btnNext.Enabled = true;
                    this.FinishUpdateALL();
                }
            }
        }

        /// <summary>
        /// Runs on a worker thread with the row index boxed as an object. UpdateSingle reports that
        /// same index in its events, so the handlers update the matching row.
        /// </summary>
        private void DownLoadSingle(object fileIndex)
        {
            VersionFileInfo info = this.updateInfo.UpdateFileList[(int)fileIndex];
            if (info != null)
            {
                this.inf.UpdateSingle(info, (int)fileIndex);
            }
        }

        /// <summary>
        /// On success it stores UploadTime plus one second under "&lt;FileName&gt;_Version", adding
        /// the key when absent, so InitUpdateFlag treats the file as installed next time. For
        /// example, with 3 files of which 1 was current at load, the count starts at 1 and two
        /// installs bring it to 3, which also advances the overall Version key.
        /// </summary>
        private void InstallSingleFile(int index)
        {
            SingleNextState = SingleFormState.SingleUpdating; 
            this.lvUpdateList.SelectedItems.Clear();
            btnNext.Enabled = false;
            VersionFileInfo info = this.updateInfo.UpdateFileList[index];
            if (info != null)
            {
                if (this.inf.InstallSingle(info, index))
                {
                    string updateTimeString = info.UploadTime.AddSeconds(1).ToString("yyyy.MM.dd HH:mm:ss");
                    string configKey = info.FileName + "_Version";
                    if (AppSetingKey.GetConfigValue(configKey) != null)
                    {
                        AppSetingKey.UpdateConfigValue(configKey, updateTimeString);
                    }
                    else
                    {
                        AppSetingKey.AddConfigKey(configKey, updateTimeString);
                    }
                    this.UpdatedFileCount++;
                    if (this.UpdatedFileCount == this.updateInfo.UpdateFileList.Count)
                    {
                        updateTimeString = updateTime.AddSeconds(1).ToString("yyyy.MM.dd HH:mm:ss");
                        AppSetingKey.UpdateConfigValue(Version, updateTimeString);
                        btnNext.Text = "更新完成";
                        btnNext.Enabled = false;
                    }
                }
            }
        }
        #endregion

        #region 升级事件处理
        /// <summary>
        /// AutoUpdateFile may raise these events from the download thread; each handler with a
        /// sender argument checks InvokeRequired and re-invokes its one-argument overload on the UI
        /// thread.
        /// </summary>
        private void InitAutoUpdateEvent()
        {
            this.inf.StartDownLoad += new AutoUpdateFile.DownFileChangedEventHandler(inf_StartDownLoad);
            this.inf.FinishDownLoad += new AutoUpdateFile.DownFileChangedEventHandler(inf_FinishDownLoad);
            this.inf.StartDownFile += new AutoUpdateFile.DownFileChangedEventHandler(inf_StartDownFile);
            this.inf.DownloadingProgressChanged += new AutoUpdateFile.DownFileChangedEventHandler(inf_DownloadingProgressChanged);
            this.inf.StartRollBack += new AutoUpdateFile.UpdateFileEventHandler(inf_StartRollBack);
            this.inf.FinishRollBack += new AutoUpdateFile.UpdateFileEventHandler(inf_FinishRollBack);
            this.inf.FinishRollBackFile += new AutoUpdateFile.DownFileChangedEventHandler(inf_FinishRollBackFile);
            this.inf.FinishDownFile += new AutoUpdateFile.DownFileChangedEventHandler(inf_FinishDownFile);
            this.inf.StartUpdateFile += new AutoUpdateFile.UpdateFileEventHandler(inf_StartUpdateFile);
            this.inf.FinishUpdateFile += new AutoUpdateFile.UpdateFileEventHandler(inf_FinishUpdateFile);
            this.inf.StartUpdate += new AutoUpdateFile.UpdateFileEventHandler(inf_StartUpdate);
            this.inf.FinishUpdate += new AutoUpdateFile.UpdateFileEventHandler(inf_FinishUpdate);
        }

        private void inf_StartDownLoad(object sender, DownFileChangedEventArgs e)
        {            
            if (this.InvokeRequired)
            {
                this.Invoke(new DownFileChangedEventHandler(inf_StartDownLoad), new object[] { e });
            }
            else
            {
                inf_StartDownLoad(e);
            }
        }
        private void inf_StartDownLoad(DownFileChangedEventArgs e)
        {
            pbDownFile.Value = 0;
            // The bar counts bytes, so the total size is cast to int.
            pbDownFile.Maximum = (int)e.TotleSize;
            lbState.Text = "开始下载...";            
            Log.Write("开始全部下载...");
        }
        
        private void inf_StartDownFile(object sender, DownFileChangedEventArgs e)
        {
            if (this.InvokeRequired)
            {
                this.Invoke(new DownFileChangedEventHandler(inf_StartDownFile), new object[] { e });
            }
            else
            {
                inf_StartDownFile(e);
            }
        }
        private void inf_StartDownFile(DownFileChangedEventArgs e)
        {
            DowningFileCount++;
            // The overall bar is moved only in the all-files flow; single downloads update just
            // their own row.
            if (NextState == FormState.Downing)
            {
                pbDownFile.Value = (int)e.UpdateSize;
            }
            ListViewItem li = lvUpdateList.Items[e.Index];
            li.SubItems[4].Text = "正在下载...";
            Log.Write("开始下载文件" + e.UpdateFileName);
        }

        private void inf_DownloadingProgressChanged(object sender, DownFileChangedEventArgs e)
        {
            if (this.InvokeRequired)
            {
                this.Invoke(new DownFileChangedEventHandler(inf_DownloadingProgressChanged), new object[] { e });
            }
            else
            {
                inf_DownloadingProgressChanged(e);
            }
        }

        /// <summary>
        /// The row shows a whole-number percentage, for example 512 of 2048 gives 25. The overall
        /// bar is TotalFileValue, the value recorded at the last finished file, plus the current
        /// file's bytes, clamped to Maximum because a ProgressBar rejects larger values.
        /// </summary>
        private void inf_DownloadingProgressChanged(DownFileChangedEventArgs e)
        {
            ListViewItem li = lvUpdateList.Items[e.Index];
            li.SubItems[3].Text = (e.UpdateSize * 100 / e.TotleSize).ToString();
            if (NextState == FormState.Downing)
            {
                if ((TotalFileValue + (int)e.UpdateSize) < pbDownFile.Maximum)
                    pbDownFile.Value = TotalFileValue + (int)e.UpdateSize;
                else pbDownFile.Value = pbDownFile.Maximum;
            }
        }

        private void inf_FinishDownFile(object sender, DownFileChangedEventArgs e)
        {
            if (this.InvokeRequired)
            {
                this.Invoke(new DownFileChangedEventHandler(inf_FinishDownFile), new object[] { e });
            }
            else
            {
                inf_FinishDownFile(e);
            }
        }

        /// <summary>
        /// In single mode the last download to finish moves the flow to SingleUpdate and raises
        /// FinishDownloadALL so the host can call InstallAll; in all-files mode it records the bar
        /// value for the progress sum.
        /// </summary>
        private void inf_FinishDownFile(DownFileChangedEventArgs e)
        {
            ListViewItem li = lvUpdateList.Items[e.Index];
            li.SubItems[4].Text = "下载完成";
            DowningFileCount--;
            if (SingleNextState == SingleFormState.SingleDowning)
            {
                if (DowningFileCount == 0)
                {
                    SingleNextState = SingleFormState.SingleUpdate;
                    this.FinishDownloadALL(e);
                }
            }
            else if (NextState == FormState.Downing)
            {
                pbDownFile.Value = (int)e.UpdateSize;
                TotalFileValue = pbDownFile.Value;
            }
            Log.Write("下载文件完成" + e.UpdateFileName);
        }

        private void inf_FinishDownLoad(object sender, DownFileChangedEventArgs e)
        {
            if (this.InvokeRequired)
            {
                this.Invoke(new DownFileChangedEventHandler(inf_FinishDownLoad), new object[] { e });
            }
            else
            {
                inf_FinishDownLoad(e);
            }
        }

        /// <summary>
        /// Fills the bar, then moves to Update so that the next btnNext_Click or InstallAll
        /// installs, and notifies the host.
        /// </summary>
        private void inf_FinishDownLoad(DownFileChangedEventArgs e)
        {
            if (!(pbDownFile.Value == pbDownFile.Maximum))
            {
                pbDownFile.Value = pbDownFile.Maximum;
            }
            NextState = FormState.Update;
            this.FinishDownloadALL(e);
        }

        /// <summary>
        /// These install handlers change controls without marshaling, so they rely on being raised
        /// on the UI thread, as they are when Install runs from btnNext_Click.
        /// </summary>
        private void inf_StartUpdate(object sender, UpdateFileEventArgs e)
        {
            Log.Write("开始全部更新...");

        }
        private void inf_StartUpdateFile(object sender, UpdateFileEventArgs e)
        {
            this.UpdatingFileCount++;
            ListViewItem li = lvUpdateList.Items[e.Index];
            li.SubItems[4].Text = "正在安装...";
            Log.Write("开始更新文件" + e.UpdateFileName);
        }

        private void inf_FinishUpdateFile(object sender, UpdateFileEventArgs e)
        {            
            ListViewItem li = lvUpdateList.Items[e.Index];
            li.SubItems[4].Text = "更新完成";
            this.UpdatingFileCount--;
            Log.Write("结束更新文件" + e.UpdateFileName);                  
        }

        /// <summary>
        /// Marks the flow finished, disables the button and notifies the host.
        /// </summary>
        private void inf_FinishUpdate(object sender, UpdateFileEventArgs e)
        {
            NextState = FormState.Finish;
            lbState.Text = "升级完成，请退出";
            btnNext.Text = "升级完成";
            btnNext.Enabled = false;
            this.FinishUpdateALL();
        }

        private void inf_StartRollBack(object sender, UpdateFileEventArgs e)
        {
            if (this.InvokeRequired)
            {
                this.Invoke(new UpdateFileEventHandler(inf_StartRollBack), new object[] { e });
            }
            else
            {
                inf_StartRollBack(e);
            }
        }

        /// <summary>
        /// Both buttons stay disabled during the rollback; inf_FinishRollBack enables the cancel
        /// button again.
        /// </summary>
        private void inf_StartRollBack(UpdateFileEventArgs e)
        {
            MessageBox.Show("更新错误，准备恢复程序文件！");
            NextState = FormState.Failed;
            btnNext.Enabled = false;
            btnCancel.Enabled = false;
            lbState.Text = "升级失败，恢复程序文件......";
        }

        private void inf_FinishRollBackFile(object sender, DownFileChangedEventArgs e)
        {
            if (this.InvokeRequired)
            {
                this.Invoke(new DownFileChangedEventHandler(inf_FinishRollBackFile), new object[] { e });
            }
            else
            {
                inf_FinishRollBackFile(e);
            }
        }

        /// <summary>
        /// In single mode it marks the row failed and re-enables Next. During an all-files install
        /// it subtracts the rolled-back size from the bar, clamped at zero.
        /// </summary>
        private void inf_FinishRollBackFile(DownFileChangedEventArgs e)
        {
            if (SingleNextState == SingleFormState.SingleUpdating)
            {
                ListViewItem li = lvUpdateList.Items[e.Index];
                li.SubItems[4].Text = "更新失败";
                btnNext.Enabled = true;
            }
            else if (NextState == FormState.Updating)
            {
                if (pbDownFile.Value > (int)e.UpdateSize)
                    pbDownFile.Value -= (int)e.UpdateSize;
                else
                    pbDownFile.Value = 0;
            }
            Log.Write("完成回滚 " + e.UpdateFileName);
        }

        private void inf_FinishRollBack(object sender, UpdateFileEventArgs e)
        {
            if (this.InvokeRequired)
            {
                this.Invoke(new UpdateFileEventHandler(inf_FinishRollBack), new object[] { e });
            }
            else
            {
                inf_FinishRollBack(e);
            }
        }

        /// <summary>
        /// Only the cancel button is re-enabled, so exiting is the one action left after a failed
        /// install.
        /// </summary>
        private void inf_FinishRollBack(UpdateFileEventArgs e)
        {
            NextState = FormState.Failed;
            btnNext.Enabled = false;
            btnCancel.Enabled = true;
            lbState.Text = "安装更新失败，程序恢复完成，请查看主程序根目录下update.log中的失败原因！";
        }

        #endregion

        #endregion
    }
}
