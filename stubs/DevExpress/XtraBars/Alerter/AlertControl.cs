// Stand-in for DevExpress DevExpress.XtraBars.Alerter: a small alert window near the owner's lower right corner that closes itself.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.XtraBars.Alerter
{
    public partial class AlertControl : Component
    {
        public AlertControl() { }
        public AlertControl(IContainer container) { container?.Add(this); }
        public int FormMaxCount { get; set; }
        public object Images { get; set; }
        public bool ShowToolTips { get; set; } = true;
        /// <summary>
        /// The delay is fixed here, whereas DevExpress makes AutoFormDelay a settable property.
        /// </summary>
        const int AutoFormDelay = 7000;
        internal Form Current;

        /// <summary>Shows caption, text and image in a borderless window over the owner's lower right corner.</summary>
        public void Show(Form owner, string caption, string text, string hotTrackedText, Image image)
        {
            // Any positive FormMaxCount keeps only one alert window open here, closing the last
            // one; DevExpress shows up to that many at once.
            if (FormMaxCount > 0 && Current != null && !Current.IsDisposed) Current.Close();
            var f = new Form { FormBorderStyle = FormBorderStyle.FixedToolWindow, ShowInTaskbar = false, StartPosition = FormStartPosition.Manual, Text = caption, Size = new Size(280, 120), TopMost = true };
            var lbl = new Label { Dock = DockStyle.Fill, Text = text, Image = image, ImageAlign = ContentAlignment.TopLeft, TextAlign = ContentAlignment.MiddleCenter, Padding = new Padding(4) };
            f.Controls.Add(lbl);
            var area = owner != null ? owner.Bounds : Screen.PrimaryScreen.WorkingArea;
            f.Location = new Point(area.Right - f.Width - 8, area.Bottom - f.Height - 8);
            var timer = new Timer { Interval = Math.Max(500, AutoFormDelay) };
            timer.Tick += (s, e) => { timer.Stop(); timer.Dispose(); if (!f.IsDisposed) f.Close(); };
            f.FormClosed += (s, e) => timer.Dispose();
            Current = f;
            if (owner != null) f.Show(owner); else f.Show();
            timer.Start();
        }

        public void Show(Form owner, string caption, string text) => Show(owner, caption, text, "", null);
    }
}
