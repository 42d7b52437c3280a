// Stand-in for pkpm3d.exe, the maker's separate drawing program that 009's formwork-support forms
// start from the program folder (画图) after writing the project file it reads there. The program
// can't be had here: this stand-in draws nothing and only shows a window with its working folder.
using System;
using System.Windows.Forms;

namespace pkpm3d
{
    internal static class Program
    {
        [STAThread]
        private static void Main(string[] args)
        {
            var form = new Form { Text = "pkpm3d.exe", Width = 480, Height = 140 };
            form.Controls.Add(new Label { Dock = DockStyle.Fill, Text = "pkpm3d.exe " + Environment.CurrentDirectory });
            Application.Run(form);
        }
    }
}
