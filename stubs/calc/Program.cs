// Stand-in for calc.exe, the Windows calculator, which 009's main window starts from the system
// folder (计算器). The calculator can't be had here: this stand-in only shows a window with the
// arguments it was given, and computes nothing.
using System;
using System.Windows.Forms;

namespace calc
{
    internal static class Program
    {
        [STAThread]
        private static void Main(string[] args)
        {
            var form = new Form { Text = "calc.exe", Width = 480, Height = 140 };
            form.Controls.Add(new Label { Dock = DockStyle.Fill, Text = "calc.exe " + string.Join(" ", args) });
            Application.Run(form);
        }
    }
}
