// Stand-in for DevExpress DevExpress.Utils: an image collection kept in a Windows Forms ImageList.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public partial class ImageCollectionStreamer { }

    public partial class ImageCollection : Component, ISupportInitialize
    {
        public void BeginInit() { }
        public void EndInit() { }
        readonly ImageList list = new ImageList();
        public ImageCollection() { }
        public ImageCollection(IContainer container) { container?.Add(this); }
        public ImageCollectionStreamer ImageStream { get; set; }
        public Size ImageSize { get => list.ImageSize; set => list.ImageSize = value; }
        public ImageList.ImageCollection Images => list.Images;
        internal ImageList List => list;
    }
}
