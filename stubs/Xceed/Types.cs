// Stand-in for Xceed DocX (Xceed.Document.NET): enumerations, Formatting, Font, Image, Picture,
// Bookmark and Section, over DocumentFormat.OpenXml. Units are this stand-in's: font sizes in
// points, page sizes, margins, picture and column widths in points.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Linq;
using DocumentFormat.OpenXml;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Xceed.Document.NET
{
    public enum DocumentTypes { Document, Template }
    public enum Alignment { left, center, right, both }
    public enum Script { superscript, subscript, none }
    public enum SectionBreakType { defaultNextPage, evenPage, oddPage, continuous }
    public enum AutoFit { Contents, Window, ColumnWidth, Fixed }
    public enum VerticalAlignment { Top, Center, Bottom }
    public enum PictureWrappingStyle { WrapInLineWithText, WrapSquare, WrapTight, WrapThrough, WrapTopAndBottom, WrapBehindText, WrapInFrontOfText }

    /// <summary>Switches of a table of contents field (TOC \a \h \o \u \z ...).</summary>
    [Flags]
    public enum TableOfContentsSwitches { None = 0, A = 1, B = 2, C = 4, D = 8, F = 16, H = 32, L = 64, N = 128, O = 256, P = 512, S = 1024, T = 2048, U = 4096, W = 8192, X = 16384, Z = 32768 }

    /// <summary>Run formatting values (size in points) that the program keeps between writes.</summary>
    public class Formatting
    {
        /// <summary>
        /// Unlike Xceed's Formatting, which also carries italic, underline, font family and other
        /// run settings, this stub holds only these five values.
        /// </summary>
        public double? Size { get; set; }
        public bool? Bold { get; set; }
        public Color? FontColor { get; set; }
        public Script? Script { get; set; }
        public string StyleName { get; set; }

    }

    /// <summary>Run properties helpers.</summary>
    internal static class Run
    {
        internal static W.RunProperties Props(W.Run r)
        {
            var p = r.GetFirstChild<W.RunProperties>();
            if (p == null) { p = new W.RunProperties(); r.PrependChild(p); }
            return p;
        }
        internal static void SetSize(W.Run r, double pt)
        {
            var p = Props(r);
            string half = ((int)Math.Round(pt * 2)).ToString();
            p.FontSize = new W.FontSize { Val = half };
            p.FontSizeComplexScript = new W.FontSizeComplexScript { Val = half };
        }
        internal static void SetScript(W.Run r, Script s)
        {
            Props(r).VerticalTextAlignment = new W.VerticalTextAlignment
            {
                Val = s == Script.superscript ? W.VerticalPositionValues.Superscript
                    : s == Script.subscript ? W.VerticalPositionValues.Subscript : W.VerticalPositionValues.Baseline
            };
        }
    }

    /// <summary>A picture file added to the document's package (AddImage).</summary>
    public class Image
    {
        internal Image(string relId, Size pixels) { Id = relId; Pixels = pixels; }
        public string Id { get; }
        internal Size Pixels { get; }

        /// <summary>A picture of the image at its size (96 dpi), to append to a paragraph.</summary>
        public Picture CreatePicture() => new Picture(Id, Pixels.Width * 0.75, Pixels.Height * 0.75);
    }

    /// <summary>A picture placed in the text; Width and Height in points.</summary>
    public class Picture
    {
        internal Picture(string relId, double width, double height) { RelId = relId; _width = width; _height = height; }

        internal Picture(W.Drawing drawing)
        {
            Drawing = drawing;
            var ext = drawing.Descendants<DocumentFormat.OpenXml.Drawing.Wordprocessing.Extent>().FirstOrDefault();
            if (ext != null) { _width = (ext.Cx ?? 0) / 12700.0; _height = (ext.Cy ?? 0) / 12700.0; }
            var blip = drawing.Descendants<DocumentFormat.OpenXml.Drawing.Blip>().FirstOrDefault();
            RelId = blip?.Embed?.Value;
        }

        internal readonly string RelId;
        internal W.Drawing Drawing;
        private double _width, _height;

        public double Width { get => _width; set { _width = value; Resize(); } }
        public double Height { get => _height; set { _height = value; Resize(); } }

        /// <summary>How text flows round the picture. Pictures are always placed in line with the
        /// text here; the value is kept.</summary>
        public PictureWrappingStyle WrappingStyle { get; set; }

        private void Resize()
        {
            if (Drawing == null) return;
            long cx = (long)(_width * 12700), cy = (long)(_height * 12700);
            foreach (var e in Drawing.Descendants<DocumentFormat.OpenXml.Drawing.Wordprocessing.Extent>()) { e.Cx = cx; e.Cy = cy; }
            foreach (var e in Drawing.Descendants<DocumentFormat.OpenXml.Drawing.Extents>()) { e.Cx = cx; e.Cy = cy; }
        }

        private static uint _nextId = 1;

        internal W.Drawing Build()
        {
            long cx = (long)(_width * 12700), cy = (long)(_height * 12700);
            uint id = _nextId++;
            string name = "Picture " + id;
            Drawing = new W.Drawing(
                new DocumentFormat.OpenXml.Drawing.Wordprocessing.Inline(
                    new DocumentFormat.OpenXml.Drawing.Wordprocessing.Extent { Cx = cx, Cy = cy },
                    new DocumentFormat.OpenXml.Drawing.Wordprocessing.EffectExtent { LeftEdge = 0, TopEdge = 0, RightEdge = 0, BottomEdge = 0 },
                    new DocumentFormat.OpenXml.Drawing.Wordprocessing.DocProperties { Id = id, Name = name },
                    new DocumentFormat.OpenXml.Drawing.Wordprocessing.NonVisualGraphicFrameDrawingProperties(
                        new DocumentFormat.OpenXml.Drawing.GraphicFrameLocks { NoChangeAspect = true }),
                    new DocumentFormat.OpenXml.Drawing.Graphic(
                        new DocumentFormat.OpenXml.Drawing.GraphicData(
                            new DocumentFormat.OpenXml.Drawing.Pictures.Picture(
                                new DocumentFormat.OpenXml.Drawing.Pictures.NonVisualPictureProperties(
                                    new DocumentFormat.OpenXml.Drawing.Pictures.NonVisualDrawingProperties { Id = 0U, Name = name + ".png" },
                                    new DocumentFormat.OpenXml.Drawing.Pictures.NonVisualPictureDrawingProperties()),
                                new DocumentFormat.OpenXml.Drawing.Pictures.BlipFill(
                                    new DocumentFormat.OpenXml.Drawing.Blip { Embed = RelId },
                                    new DocumentFormat.OpenXml.Drawing.Stretch(new DocumentFormat.OpenXml.Drawing.FillRectangle())),
                                new DocumentFormat.OpenXml.Drawing.Pictures.ShapeProperties(
                                    new DocumentFormat.OpenXml.Drawing.Transform2D(
                                        new DocumentFormat.OpenXml.Drawing.Offset { X = 0L, Y = 0L },
                                        new DocumentFormat.OpenXml.Drawing.Extents { Cx = cx, Cy = cy }),
                                    new DocumentFormat.OpenXml.Drawing.PresetGeometry(new DocumentFormat.OpenXml.Drawing.AdjustValueList())
                                    { Preset = DocumentFormat.OpenXml.Drawing.ShapeTypeValues.Rectangle }))
                        ) { Uri = "http://schemas.openxmlformats.org/drawingml/2006/picture" }))
                { DistanceFromTop = 0U, DistanceFromBottom = 0U, DistanceFromLeft = 0U, DistanceFromRight = 0U });
            return Drawing;
        }
    }

    public class Bookmark
    {
        internal Bookmark(string name, Paragraph p) { Name = name; Paragraph = p; }
        public string Name { get; }
        /// <summary>The paragraph that holds the bookmark.</summary>
        public Paragraph Paragraph { get; }
    }

    /// <summary>
    /// Xceed's BookmarkCollection is a List of Bookmark, so it can be enumerated and added to. This
    /// stub offers only Count and the two indexers; its name indexer compares names exactly and
    /// gives null when none matches.
    /// </summary>
    public class BookmarkCollection
    {
        private readonly List<Bookmark> _items;
        internal BookmarkCollection(List<Bookmark> items) { _items = items; }
        public int Count => _items.Count;
        public Bookmark this[int index] => _items[index];
        public Bookmark this[string name] => _items.FirstOrDefault(b => b.Name == name);
    }

    /// <summary>A section: its properties element (a paragraph's or the body's last).</summary>
    public class Section
    {
        private readonly W.SectionProperties _props;
        internal Section(W.SectionProperties props) { _props = props; }

        public SectionBreakType SectionBreakType
        {
            get
            {
                var t = _props.GetFirstChild<W.SectionType>()?.Val?.Value;
                if (t == W.SectionMarkValues.Continuous) return SectionBreakType.continuous;
                if (t == W.SectionMarkValues.EvenPage) return SectionBreakType.evenPage;
                if (t == W.SectionMarkValues.OddPage) return SectionBreakType.oddPage;
                return SectionBreakType.defaultNextPage;
            }
            set
            {
                var v = value == SectionBreakType.continuous ? W.SectionMarkValues.Continuous
                    : value == SectionBreakType.evenPage ? W.SectionMarkValues.EvenPage
                    : value == SectionBreakType.oddPage ? W.SectionMarkValues.OddPage : W.SectionMarkValues.NextPage;
                var t = _props.GetFirstChild<W.SectionType>();
                if (t == null) { t = new W.SectionType(); _props.PrependChild(t); }
                t.Val = v;
            }
        }
    }
}
