/*
 * Builds a user-details form in code and validates it when submitted. On a valid submit the
 * trimmed values are copied into the service's ClientUserInfo and handed to ValidatedSuccess
 * listeners; invalid input shows a message box for the first failing check and raises nothing.
 */
using System;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace ClientForm
{
    /// <summary>
    /// 用户信息采集：填写并校验后触发 ValidatedSuccess
    /// </summary>
    public class UserInfoCollectCtrl : UserControl
    {
        public delegate void ValidatedEventHandler(object sender, UserInfoEventArgs e);
        public event ValidatedEventHandler ValidatedSuccess;

        private readonly TextBox txtUserName = new TextBox();
        private readonly TextBox txtUserNameSM = new TextBox();
        private readonly TextBox txtDepartment = new TextBox();
        private readonly TextBox txtDepartmentSM = new TextBox();
        private readonly TextBox txtAddress = new TextBox();
        private readonly TextBox txtPhone = new TextBox();
        private readonly TextBox txtTelephone = new TextBox();
        private readonly TextBox txtEmail = new TextBox();
        private readonly ComboBox cmbVerifyType = new ComboBox();
        private readonly Button btnSubmit = new Button();

        public UserInfoCollectCtrl()
        {
            // inputs and captions are parallel arrays: each caption labels the control at the same
            // index, so both must keep the same length and order.
            Control[] inputs = { txtUserName, txtUserNameSM, txtDepartment, txtDepartmentSM, txtAddress, txtPhone, txtTelephone, txtEmail, cmbVerifyType };
            string[] captions = { "姓名：", "姓名说明：", "单位名称：", "单位说明：", "通讯地址：", "手机：", "固定电话：", "电子邮箱：", "验证方式：" };
            cmbVerifyType.DropDownStyle = ComboBoxStyle.DropDownList;
            cmbVerifyType.Items.AddRange(new object[] { "手机", "电子邮箱" });
            // Preselects the first choice, phone, so the control starts with a value.
            cmbVerifyType.SelectedIndex = 0;
            Label title = new Label();
            title.Text = "请填写用户信息：";
            title.AutoSize = true;
            title.Location = new Point(150, 40);
            Controls.Add(title);
            for (int i = 0; i < inputs.Length; i++)
            {
                Label label = new Label();
                label.Text = captions[i];
                label.TextAlign = ContentAlignment.MiddleRight;
                // Rows are 34 pixels apart starting at y = 80, so the ninth row (i = 8) sits at
                // 352.
                label.SetBounds(150, 80 + i * 34, 100, 22);
                inputs[i].SetBounds(255, 80 + i * 34, 300, 22);
                Controls.Add(label);
                Controls.Add(inputs[i]);
            }
            btnSubmit.Text = "提  交";
            // The button sits one row below the last input, at 80 + 9 * 34 = 386, and its right
            // edge (448 + 107 = 555) lines up with the inputs' (255 + 300).
            btnSubmit.SetBounds(448, 80 + inputs.Length * 34, 107, 28);
            btnSubmit.Click += new EventHandler(btnSubmit_Click);
            Controls.Add(btnSubmit);
        }

        private void btnSubmit_Click(object sender, EventArgs e)
        {
            string message = null;
            // Checks run in order and stop at the first failure, so only one message is shown.
            if (txtUserName.Text.Trim().Length == 0)
                message = "请填写姓名！";
            else if (txtDepartment.Text.Trim().Length == 0)
                message = "请填写单位名称！";
            else if (cmbVerifyType.SelectedIndex == 0 && !Regex.IsMatch(txtPhone.Text.Trim(), @"^1\d{10}$"))
                message = "请填写正确的手机号码！";
            else if ((cmbVerifyType.SelectedIndex == 1 || txtEmail.Text.Trim().Length > 0) && !Regex.IsMatch(txtEmail.Text.Trim(), @"^[^@\s]+@[^@\s]+\.[^@\s]+$"))
                message = "请填写正确的电子邮箱！";
            if (message != null)
            {
                MessageBox.Show(message, "用户信息");
                return;
            }
            // SoftwareType and Date are not set here and stay null.
            UpdateReference.ClientUserInfo info = new UpdateReference.ClientUserInfo();
            info.UserName = txtUserName.Text.Trim();
            info.UserNameSM = txtUserNameSM.Text.Trim();
            info.Department = txtDepartment.Text.Trim();
            info.DepartmentSM = txtDepartmentSM.Text.Trim();
            info.Address = txtAddress.Text.Trim();
            info.Phone = txtPhone.Text.Trim();
            info.Telephone = txtTelephone.Text.Trim();
            info.Email = txtEmail.Text.Trim();
            // VerifyType holds the displayed text of the chosen item, not its index.
            info.VerifyType = cmbVerifyType.Text;
            // With no subscriber, a valid submit has no effect.
            if (ValidatedSuccess != null)
                ValidatedSuccess(this, new UserInfoEventArgs(info));
        }
    }

    /// <summary>
    /// 用户信息校验通过的参数
    /// </summary>
    public class UserInfoEventArgs : EventArgs
    {
        public UserInfoEventArgs(UpdateReference.ClientUserInfo userInfo)
        {
            UserInfo = userInfo;
        }

        public UpdateReference.ClientUserInfo UserInfo { get; private set; }
    }
}
