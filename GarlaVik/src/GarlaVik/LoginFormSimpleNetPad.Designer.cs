using System;
using GarlaVik.Properties;

namespace GarlaVik
{
    partial class LoginFormSimpleNetPad
    {
        /// <summary>
        /// Required designer variable.
        /// </summary>
        private System.ComponentModel.IContainer components = null;

        /// <summary>
        /// Clean up any resources being used.
        /// </summary>
        /// <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
        protected override void Dispose(bool disposing)
        {
            if (disposing && (components != null))
            {
                components.Dispose();
            }
            base.Dispose(disposing);
        }

        #region Windows Form Designer generated code

        /// <summary>
        /// Required method for Designer support - do not modify
        /// the contents of this method with the code editor.
        /// </summary>
        private void InitializeComponent()
        {
            this.Edit_URL = new System.Windows.Forms.TextBox();
            this.Edit_Password = new System.Windows.Forms.TextBox();
            this.Edit_UserName = new System.Windows.Forms.TextBox();
            this.btnChangePasswd = new System.Windows.Forms.Button();
            this.BtnCancel = new System.Windows.Forms.Button();
            this.BtnOk = new System.Windows.Forms.Button();
            this.labelControl2 = new System.Windows.Forms.Label();
            this.labelControl3 = new System.Windows.Forms.Label();
            this.labelControl1 = new System.Windows.Forms.Label();
            this.SuspendLayout();
            // 
            // Edit_URL
            // 
            this.Edit_URL.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend;
            this.Edit_URL.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource;
            this.Edit_URL.ImeMode = System.Windows.Forms.ImeMode.Off;
            this.Edit_URL.Location = new System.Drawing.Point(106, 20);
            this.Edit_URL.Name = "Edit_URL";
            this.Edit_URL.Size = new System.Drawing.Size(348, 29);
            this.Edit_URL.TabIndex = 0;
            this.Edit_URL.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Edit_URL_KeyPress);
            // 
            // Edit_Password
            // 
            this.Edit_Password.ImeMode = System.Windows.Forms.ImeMode.Off;
            this.Edit_Password.Location = new System.Drawing.Point(104, 118);
            this.Edit_Password.Name = "Edit_Password";
            this.Edit_Password.PasswordChar = '*';
            this.Edit_Password.Size = new System.Drawing.Size(222, 29);
            this.Edit_Password.TabIndex = 2;
            this.Edit_Password.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Edit_Password_KeyPress);
            // 
            // Edit_UserName
            // 
            this.Edit_UserName.ImeMode = System.Windows.Forms.ImeMode.Off;
            this.Edit_UserName.Location = new System.Drawing.Point(106, 69);
            this.Edit_UserName.Name = "Edit_UserName";
            this.Edit_UserName.Size = new System.Drawing.Size(220, 29);
            this.Edit_UserName.TabIndex = 1;
            this.Edit_UserName.KeyPress += new System.Windows.Forms.KeyPressEventHandler(this.Edit_UserName_KeyPress);
            // 
            // btnChangePasswd
            // 
            this.btnChangePasswd.BackColor = System.Drawing.SystemColors.Menu;
            this.btnChangePasswd.Font = new System.Drawing.Font("宋体", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.btnChangePasswd.Location = new System.Drawing.Point(332, 122);
            this.btnChangePasswd.Name = "btnChangePasswd";
            this.btnChangePasswd.Size = new System.Drawing.Size(122, 30);
            this.btnChangePasswd.TabIndex = 5;
            this.btnChangePasswd.Text = "修改密码(&E)>>";
            this.btnChangePasswd.UseVisualStyleBackColor = false;
            this.btnChangePasswd.Click += new System.EventHandler(this.btnChangePasswd_Click);
            // 
            // BtnCancel
            // 
            this.BtnCancel.BackColor = System.Drawing.SystemColors.Menu;
            this.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel;
            this.BtnCancel.Font = new System.Drawing.Font("宋体", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.BtnCancel.Location = new System.Drawing.Point(332, 89);
            this.BtnCancel.Name = "BtnCancel";
            this.BtnCancel.Size = new System.Drawing.Size(122, 30);
            this.BtnCancel.TabIndex = 4;
            this.BtnCancel.Text = "取消(&C)";
            this.BtnCancel.UseVisualStyleBackColor = false;
            this.BtnCancel.Click += new System.EventHandler(this.sbCancel_Click);
            // 
            // BtnOk
            // 
            this.BtnOk.BackColor = System.Drawing.SystemColors.Menu;
            this.BtnOk.Font = new System.Drawing.Font("宋体", 12F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.BtnOk.ForeColor = System.Drawing.Color.FromArgb(((int)(((byte)(50)))), ((int)(((byte)(50)))), ((int)(((byte)(50)))));
            this.BtnOk.Location = new System.Drawing.Point(332, 56);
            this.BtnOk.Name = "BtnOk";
            this.BtnOk.Size = new System.Drawing.Size(122, 30);
            this.BtnOk.TabIndex = 3;
            this.BtnOk.Text = "确定(&O)";
            this.BtnOk.UseVisualStyleBackColor = false;
            this.BtnOk.Click += new System.EventHandler(this.sbOk_Click);
            // 
            // labelControl2
            // 
            this.labelControl2.AutoSize = true;
            this.labelControl2.BackColor = System.Drawing.Color.Transparent;
            this.labelControl2.Font = new System.Drawing.Font("宋体", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.labelControl2.Location = new System.Drawing.Point(15, 127);
            this.labelControl2.Name = "labelControl2";
            this.labelControl2.Size = new System.Drawing.Size(86, 19);
            this.labelControl2.TabIndex = 12;
            this.labelControl2.Text = "密  码：";
            // 
            // labelControl3
            // 
            this.labelControl3.AutoSize = true;
            this.labelControl3.BackColor = System.Drawing.Color.Transparent;
            this.labelControl3.Font = new System.Drawing.Font("宋体", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.labelControl3.Location = new System.Drawing.Point(15, 76);
            this.labelControl3.Name = "labelControl3";
            this.labelControl3.Size = new System.Drawing.Size(85, 19);
            this.labelControl3.TabIndex = 9;
            this.labelControl3.Text = "登录名：";
            // 
            // labelControl1
            // 
            this.labelControl1.AutoSize = true;
            this.labelControl1.BackColor = System.Drawing.Color.Transparent;
            this.labelControl1.Font = new System.Drawing.Font("宋体", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.labelControl1.Location = new System.Drawing.Point(15, 27);
            this.labelControl1.Name = "labelControl1";
            this.labelControl1.Size = new System.Drawing.Size(104, 19);
            this.labelControl1.TabIndex = 10;
            this.labelControl1.Text = "服务地址：";
            // 
            // LoginFormSimpleNetPad
            // 
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit;
            this.BackColor = System.Drawing.SystemColors.Menu;
            this.BackgroundImage = global::GarlaVik.Properties.Resources.login_small;
            this.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch;
            this.CancelButton = this.BtnCancel;
            this.ClientSize = new System.Drawing.Size(474, 171);
            this.Controls.Add(this.Edit_URL);
            this.Controls.Add(this.Edit_Password);
            this.Controls.Add(this.Edit_UserName);
            this.Controls.Add(this.btnChangePasswd);
            this.Controls.Add(this.BtnCancel);
            this.Controls.Add(this.BtnOk);
            this.Controls.Add(this.labelControl2);
            this.Controls.Add(this.labelControl3);
            this.Controls.Add(this.labelControl1);
            this.Font = new System.Drawing.Font("宋体", 14.25F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(134)));
            this.KeyPreview = true;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "LoginFormSimpleNetPad";
            this.ShowIcon = false;
            this.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            this.Text = "网络授权系统登录 Pad版";
            this.Load += new System.EventHandler(this.LoginForm_Load);
            this.KeyDown += new System.Windows.Forms.KeyEventHandler(this.LoginForm_KeyDown);
            this.ResumeLayout(false);
            this.PerformLayout();

        }
        #endregion

        private System.Windows.Forms.TextBox Edit_URL;
        private System.Windows.Forms.TextBox Edit_Password;
        private System.Windows.Forms.TextBox Edit_UserName;
        private System.Windows.Forms.Button btnChangePasswd;
        private System.Windows.Forms.Button BtnCancel;
        private System.Windows.Forms.Button BtnOk;
        private System.Windows.Forms.Label labelControl2;
        private System.Windows.Forms.Label labelControl3;
        private System.Windows.Forms.Label labelControl1;
        private ZalvaNo.BaseForm.PubTool.TextBoxRemind remind;
    }
}
