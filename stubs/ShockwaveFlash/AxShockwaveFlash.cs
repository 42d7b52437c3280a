// Stand-in for the Flash player ActiveX wrapper AxShockwaveFlashObjects.AxShockwaveFlash: a plain
// panel that plays no animation. Loading a movie file reads its header (frame count and rate),
// sets ReadyState to 4 and raises OnReadyStateChange; Play steps the frame number at the
// movie's rate, GotoFrame sets it.
using System;
using System.ComponentModel;
using System.IO;
using System.IO.Compression;
using System.Windows.Forms;

namespace AxShockwaveFlashObjects
{
    /// <summary>
    /// Carries no fields here, whereas the generated wrapper's event object holds the new ready
    /// state, so a handler must read ReadyState from the control.
    /// </summary>
    public class _IShockwaveFlashEvents_OnReadyStateChangeEvent
    {
    }

    public delegate void _IShockwaveFlashEvents_OnReadyStateChangeEventHandler(object sender, _IShockwaveFlashEvents_OnReadyStateChangeEvent e);

    public class AxShockwaveFlash : Panel, ISupportInitialize
    {
        private readonly Timer timer = new Timer();
        private string movie = "";

        public AxShockwaveFlash()
        {
            timer.Tick += (s, e) => { if (TotalFrames > 0) FrameNum = (FrameNum + 1) % TotalFrames; };
        }

        public event _IShockwaveFlashEvents_OnReadyStateChangeEventHandler OnReadyStateChange;

        /// <summary>The designer's saved ActiveX state: kept, nothing in it is needed here.</summary>
        public AxHost.State OcxState { get; set; }

        public int ScaleMode { get; set; }
        public int ReadyState { get; private set; }
        public int TotalFrames { get; private set; }
        public int FrameNum { get; private set; } = -1;

        public string Movie
        {
            get { return movie; }
            set
            {
                timer.Stop();
                movie = value ?? "";
                TotalFrames = 0;
                FrameNum = -1;
                ReadyState = 0;
                int frames, rate;
                if (ReadHeader(movie.Replace('\\', Path.DirectorySeparatorChar), out frames, out rate))
                {
                    TotalFrames = frames;
                    FrameNum = 0;
                    timer.Interval = Math.Max(1, 1000 / Math.Max(1, rate));
                    ReadyState = 4;
                }
                OnReadyStateChange?.Invoke(this, new _IShockwaveFlashEvents_OnReadyStateChangeEvent());
            }
        }

        public void GotoFrame(int FrameNum)
        {
            if (TotalFrames > 0) this.FrameNum = Math.Max(0, Math.Min(FrameNum, TotalFrames - 1));
        }

        public void Play() { if (TotalFrames > 0) timer.Start(); }

        void ISupportInitialize.BeginInit() { }
        void ISupportInitialize.EndInit() { }

        protected override void Dispose(bool disposing)
        {
            if (disposing) timer.Dispose();
            base.Dispose(disposing);
        }

        /// <summary>Frame rate and count from a movie file's header ("FWS", or "CWS" zlib-packed).</summary>
        private static bool ReadHeader(string path, out int frames, out int rate)
        {
            frames = rate = 0;
            if (!File.Exists(path)) return false;
            byte[] head = new byte[8];
            using (var f = File.OpenRead(path))
            {
                if (f.Read(head, 0, 8) < 8 || head[1] != 'W' || head[2] != 'S') return false;
                Stream body = f;
                if (head[0] == 'C') { f.ReadByte(); f.ReadByte(); body = new DeflateStream(f, CompressionMode.Decompress); }
                else if (head[0] != 'F') return false;
                byte[] b = new byte[32];
                int n = 0, r;
                while (n < b.Length && (r = body.Read(b, n, b.Length - n)) > 0) n += r;
                int rectBytes = (5 + 4 * (b[0] >> 3) + 7) / 8;
                if (n < rectBytes + 4) return false;
                // Only the whole-number byte of the 8.8 fixed-point rate is kept, so a 29.97 fps
                // movie steps at 29 frames a second (interval 1000/29 = 34 ms), where the player
                // uses the full rate.
                rate = b[rectBytes + 1];
                frames = b[rectBytes + 2] | (b[rectBytes + 3] << 8);
                return true;
            }
        }
    }
}
