// Stand-in for hh.exe, the Windows HTML Help viewer, which 009's main window starts as
// "hh.exe <program folder>\TowerHelp.chm" (帮助主题). The viewer can't be had here: this stand-in
// only shows a window with the arguments it was given.
using System;
using System.Windows.Forms;

namespace hh
{
    internal static class Program
    {
        [STAThread]
        private static void Main(string[] args)
        {
            var form = new Form { Text = "hh.exe", Width = 480, Height = 140 };
            form.Controls.Add(new Label { Dock = DockStyle.Fill, Text = "hh.exe " + string.Join(" ", args) });
            Application.Run(form);
        }
    }
}
