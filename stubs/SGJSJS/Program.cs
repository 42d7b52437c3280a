// Stand-in for JSJ\SGJSJS.exe, the maker's separate complex-scaffold program, which 009's main
// window starts as "JSJ\SGJSJS.exe -MJ" (复杂脚手架). The program can't be had here: this stand-in
// only shows a window with the arguments it was given.
using System;
using System.Windows.Forms;

namespace SGJSJS
{
    internal static class Program
    {
        [STAThread]
        private static void Main(string[] args)
        {
            var form = new Form { Text = "SGJSJS.exe", Width = 480, Height = 140 };
            form.Controls.Add(new Label { Dock = DockStyle.Fill, Text = "SGJSJS.exe " + string.Join(" ", args) });
            Application.Run(form);
        }
    }
}
