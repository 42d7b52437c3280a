// Stand-in for the other programs that 009 starts and that show a window: the maker's
// complex-scaffold program JSJ\SGJSJS.exe (复杂脚手架, started as "JSJ\SGJSJS.exe -MJ"), the
// Windows HTML Help viewer hh.exe (帮助主题, "hh.exe <program folder>\TowerHelp.chm"), the Windows
// calculator calc.exe (计算器), and the maker's drawing program pkpm3d.exe, which the
// formwork-support forms start in the program folder (三维图) after writing the project file it
// reads there, and its scheme-drawing program FangAnTu.exe ("FangAnTu.exe 20"), which the scheme
// forms start in the work folder after writing the .ini it reads there. None of them can be had
// here: 009's build copies this one program under each of those names, and it only shows a window with its own file name, the arguments it was given and
// its working folder. It computes, draws and shows no help.
using System;
using System.IO;
using System.Windows.Forms;

namespace HostWindow
{
    internal static class Program
    {
        [STAThread]
        private static void Main(string[] args)
        {
            string name = Path.GetFileName(typeof(Program).Assembly.Location);
            var form = new Form { Text = name, Width = 480, Height = 140 };
            form.Controls.Add(new Label { Dock = DockStyle.Fill, Text = name + " " + string.Join(" ", args) + Environment.NewLine + Environment.CurrentDirectory });
            Application.Run(form);
        }
    }
}
