// Stand-in for UniteText.frmMain, the report-merge dialog of another program of the same maker, which
// can't be had here. It is a plain dialog: it shows the title and the RTF file it is given
// (args: title, path of Tmp\tmp.rtf, kind) in the TX Text Control stand-in, and closes with OK or Cancel.
using System;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace UniteText
{
    public class frmMain : Form
    {
        private readonly TXTextControl.TextControl _text = new TXTextControl.TextControl();
        private readonly Label _title = new Label();

        public frmMain(string[] args)
        {
            string title = args != null && args.Length > 0 ? args[0] : "";
            string path = args != null && args.Length > 1 ? args[1] : "";
            string kind = args != null && args.Length > 2 ? args[2] : "";

            Text = kind == "" ? title : title + " [" + kind + "]";
            Size = new Size(800, 600);
            StartPosition = FormStartPosition.CenterScreen;

            _title.Text = title;
            _title.Dock = DockStyle.Top;
            _title.Height = 32;
            _title.TextAlign = ContentAlignment.MiddleCenter;
            _title.Font = new Font(Font.FontFamily, 12f, FontStyle.Bold);

            _text.Dock = DockStyle.Fill;
            _text.EditMode = TXTextControl.EditMode.ReadAndSelect;

            var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 40, FlowDirection = FlowDirection.RightToLeft };
            var cancel = new System.Windows.Forms.Button { Text = "取消", DialogResult = DialogResult.Cancel };
            var ok = new System.Windows.Forms.Button { Text = "确定", DialogResult = DialogResult.OK };
            buttons.Controls.Add(cancel);
            buttons.Controls.Add(ok);
            AcceptButton = ok;
            CancelButton = cancel;

            Controls.Add(_text);
            Controls.Add(buttons);
            Controls.Add(_title);

            if (File.Exists(path))
            {
                try { _text.Load(path, TXTextControl.StreamType.RichTextFormat); }
                catch (FormatException) { _text.Load(path, TXTextControl.StreamType.PlainText); }
            }
            else
            {
                _text.Text = "(" + path + ")";
            }
        }

    }
}
