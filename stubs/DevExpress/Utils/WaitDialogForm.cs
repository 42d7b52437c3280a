// Stand-in for DevExpress DevExpress.Utils: WaitDialogForm, a small window that shows a caption while work goes on.
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public partial class WaitDialogForm : Form
    {
        readonly Label label = new Label { Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter };

        public WaitDialogForm(string caption, string title)
        {
            Text = title;
            FormBorderStyle = FormBorderStyle.FixedToolWindow;
            StartPosition = FormStartPosition.CenterScreen;
            ClientSize = new Size(260, 60);
            ShowInTaskbar = false;
            TopMost = true;
            Controls.Add(label);
            Caption = caption;
            Show();
            Refresh();
        }

        // Mono's Form.Close does nothing while another modal form is active, as the book window is
        // while its Load writes the book; the real dialog closes then, so this one is disposed.
        public new void Close() => Dispose();

        public string Caption
        {
            get => label.Text;
            set { label.Text = value; label.Refresh(); }
        }
    }
}
