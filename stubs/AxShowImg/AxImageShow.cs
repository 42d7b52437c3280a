// Stand-in for the ActiveX wrapper AxShowImg.AxImageShow (the ImageShow picture control):
// part 004's ShowImg._ImageShow interface on a PictureBox, which shows the picture file named.
using System;
using System.Drawing;
using System.IO;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxShowImg
{
    public class AxImageShow : PictureBox, ShowImg._ImageShow
    {
        public AxImageShow()
        {
            SizeMode = PictureBoxSizeMode.Zoom;
            FileName = "";
        }

        /// <summary>The designer's saved ActiveX state: kept, nothing in it is needed here.</summary>
        public AxHost.State OcxState { get; set; }

        /// <summary>The file last shown.</summary>
        public string FileName { get; private set; }

        /// <summary>Shows the picture file (a Windows path is read with local separators); a file
        /// that is missing or can't be read leaves the control empty.</summary>
        public void ShowImage([Optional, DefaultParameterValue("")] ref string imgName)
        {
            ClearPic();
            FileName = imgName ?? "";
            string path = FileName.Replace('\\', Path.DirectorySeparatorChar);
            if (!File.Exists(path)) return;
            try
            {
                Image = Image.FromStream(new MemoryStream(File.ReadAllBytes(path)));
            }
            catch (ArgumentException) { }
            catch (ExternalException) { }
        }

        public void ClearPic()
        {
            Image old = Image;
            Image = null;
            if (old != null) old.Dispose();
        }
    }
}
