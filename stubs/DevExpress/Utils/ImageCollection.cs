// Stand-in for DevExpress DevExpress.Utils: an image collection kept in a Windows Forms ImageList.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public partial class ImageCollectionStreamer { }

    /// <summary>The images of an ImageCollection. The forms' image streams are not in their resources here,
    /// so an index past the images gives no image and naming it does nothing.</summary>
    public partial class ImageCollectionImages
    {
        readonly ImageList list;
        internal ImageCollectionImages(ImageList list) { this.list = list; }
        public int Count => list.Images.Count;
        public Image this[int index] => index >= 0 && index < Count ? list.Images[index] : null;
        public void SetKeyName(int index, string name) { if (index >= 0 && index < Count) list.Images.SetKeyName(index, name); }
    }

    public partial class ImageCollection : Component, ISupportInitialize
    {
        readonly ImageList list = new ImageList();
        public ImageCollection() { Images = new ImageCollectionImages(list); }
        public ImageCollection(IContainer container) : this() { container?.Add(this); }
        public void BeginInit() { }
        public void EndInit() { }
        public ImageCollectionStreamer ImageStream { get; set; }
        public Size ImageSize { get => list.ImageSize; set => list.ImageSize = value; }
        public ImageCollectionImages Images { get; }
        internal ImageList List => list;
    }
}
