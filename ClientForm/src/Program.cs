using System;
using System.Windows.Forms;

namespace ClientForm
{
    static class Program
    {
        /// <summary>
        /// 升级程序入口：参数 "check;加密狗号;软件类型;"
        /// </summary>
        [STAThread]
        static void Main(string[] args)
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            FormUpdate form = new FormUpdate(args);
            // The form closes itself while being built when there is nothing to update.
            if (!form.IsDisposed && form.Visible)
                Application.Run(form);
        }
    }
}
