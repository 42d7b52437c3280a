// Stand-in for Xceed DocX: Xceed.Document.NET.Document, Xceed.Words.NET.DocX and Licenser. The
// document is a real WordprocessingML package kept in memory through DocumentFormat.OpenXml and
// written as .docx by Save/SaveAs.
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using DocumentFormat.OpenXml;
using DocumentFormat.OpenXml.Packaging;
using W = DocumentFormat.OpenXml.Wordprocessing;

namespace Xceed.Document.NET
{
    public class Document : IDisposable
    {
        internal MemoryStream Stream;
        internal WordprocessingDocument Package;
        internal string FileName;

        internal Document() { }

        internal MainDocumentPart Main => Package.MainDocumentPart;
        internal W.Body Body => Main.Document.Body;

        internal void Open(byte[] data, string fileName)
        {
            Package?.Dispose();
            Stream = new MemoryStream();
            Stream.Write(data, 0, data.Length);
            Stream.Position = 0;
            Package = WordprocessingDocument.Open(Stream, true);
            if (Package.DocumentType != WordprocessingDocumentType.Document) Package.ChangeDocumentType(WordprocessingDocumentType.Document);
            FileName = fileName;
        }

        internal void CreateEmpty(string fileName)
        {
            Package?.Dispose();
            Stream = new MemoryStream();
            Package = WordprocessingDocument.Create(Stream, WordprocessingDocumentType.Document);
            var main = Package.AddMainDocumentPart();
            main.Document = new W.Document(new W.Body(
                new W.Paragraph(),
                new W.SectionProperties(
                    new W.PageSize { Width = 11906U, Height = 16838U },
                    new W.PageMargin { Top = 1440, Bottom = 1440, Left = 1800U, Right = 1800U, Header = 851U, Footer = 992U, Gutter = 0U })));
            FileName = fileName;
        }

        // ----- content -----

        /// <summary>All paragraphs of the body, those in tables included, in order.</summary>
        public List<Paragraph> Paragraphs => Body.Descendants<W.Paragraph>().Select(p => new Paragraph(this, p)).ToList();

        public List<Table> Tables => Body.Descendants<W.Table>().Select(t => new Table(this, t)).ToList();

        public List<Picture> Pictures => Body.Descendants<W.Drawing>().Select(d => new Picture(d)).ToList();

        public List<Section> Sections
        {
            get
            {
                var list = Body.Elements<W.Paragraph>().Select(p => p.ParagraphProperties?.SectionProperties).Where(s => s != null).Select(s => new Section(s)).ToList();
                list.Add(new Section(LastSection));
                return list;
            }
        }

        public BookmarkCollection Bookmarks =>
            new BookmarkCollection(Body.Descendants<W.BookmarkStart>().Where(b => b.Name != null && b.Name.Value != "_GoBack")
                .Select(b => new Bookmark(b.Name.Value, new Paragraph(this, b.Ancestors<W.Paragraph>().FirstOrDefault()
                    ?? b.ElementsAfter().OfType<W.Paragraph>().FirstOrDefault() ?? AppendParagraphXml())))
                .ToList());

        private W.SectionProperties LastSection
        {
            get
            {
                var s = Body.Elements<W.SectionProperties>().LastOrDefault();
                if (s == null) { s = new W.SectionProperties(new W.PageSize { Width = 11906U, Height = 16838U }, new W.PageMargin { Top = 1440, Bottom = 1440, Left = 1800U, Right = 1800U }); Body.AppendChild(s); }
                return s;
            }
        }

        private W.Paragraph AppendParagraphXml()
        {
            var p = new W.Paragraph();
            var sect = Body.Elements<W.SectionProperties>().LastOrDefault();
            if (sect != null) sect.InsertBeforeSelf(p); else Body.AppendChild(p);
            return p;
        }

        private void AppendBlock(OpenXmlElement e)
        {
            var sect = Body.Elements<W.SectionProperties>().LastOrDefault();
            if (sect != null) sect.InsertBeforeSelf(e); else Body.AppendChild(e);
        }

        // ----- page (points) -----

        private W.PageSize PageSizeXml => LastSection.GetFirstChild<W.PageSize>() ?? LastSection.AppendChild(new W.PageSize { Width = 11906U, Height = 16838U });
        private W.PageMargin MarginXml => LastSection.GetFirstChild<W.PageMargin>() ?? LastSection.AppendChild(new W.PageMargin { Top = 1440, Bottom = 1440, Left = 1800U, Right = 1800U });

        public float PageWidth { get => (PageSizeXml.Width?.Value ?? 11906U) / 20f; set => PageSizeXml.Width = (uint)(value * 20); }
        public float PageHeight { get => (PageSizeXml.Height?.Value ?? 16838U) / 20f; set => PageSizeXml.Height = (uint)(value * 20); }
        public float MarginLeft { get => (MarginXml.Left?.Value ?? 1800U) / 20f; set => MarginXml.Left = (uint)(value * 20); }
        public float MarginRight { get => (MarginXml.Right?.Value ?? 1800U) / 20f; set => MarginXml.Right = (uint)(value * 20); }
        public float MarginTop { get => (MarginXml.Top?.Value ?? 1440) / 20f; set => MarginXml.Top = (int)(value * 20); }
        public float MarginBottom { get => (MarginXml.Bottom?.Value ?? 1440) / 20f; set => MarginXml.Bottom = (int)(value * 20); }
        internal float TextWidth => PageWidth - MarginLeft - MarginRight;

        // ----- writing -----

        /// <summary>Adds the picture file to the package.</summary>
        public Image AddImage(string fileName)
        {
            byte[] data = File.ReadAllBytes(fileName);
            Size px;
            PartTypeInfo type;
            using (var ms = new MemoryStream(data))
            using (var bmp = new Bitmap(ms))
            {
                px = bmp.Size;
                var f = bmp.RawFormat;
                if (f.Equals(System.Drawing.Imaging.ImageFormat.Jpeg)) type = ImagePartType.Jpeg;
                else if (f.Equals(System.Drawing.Imaging.ImageFormat.Gif)) type = ImagePartType.Gif;
                else if (f.Equals(System.Drawing.Imaging.ImageFormat.Png)) type = ImagePartType.Png;
                else
                {
                    using (var png = new MemoryStream()) { bmp.Save(png, System.Drawing.Imaging.ImageFormat.Png); data = png.ToArray(); }
                    type = ImagePartType.Png;
                }
            }
            var part = Main.AddImagePart(type);
            using (var ms = new MemoryStream(data)) part.FeedData(ms);
            return new Image(Main.GetIdOfPart(part), px);
        }

        /// <summary>A table not yet in the document (see InsertTable(Table)).</summary>
        public Table AddTable(int rowCount, int columnCount) => Table.Create(this, rowCount, columnCount);

        /// <summary>Adds the table at the end of the document.</summary>
        public Table InsertTable(Table t)
        {
            AppendBlock(t.Xml);
            return t;
        }

        /// <summary>Inserts a table after the paragraph that holds the character at index (counted over
        /// the body's paragraphs); at the end when index lies past the text.</summary>
        public Table InsertTable(int index, int rowCount, int columnCount)
        {
            var t = AddTable(rowCount, columnCount);
            int n = 0;
            foreach (var p in Body.Elements<W.Paragraph>())
            {
                n += string.Concat(p.Descendants<W.Text>().Select(x => x.Text)).Length;
                if (n >= index && index > 0) { p.InsertAfterSelf(t.Xml); return t; }
            }
            return InsertTable(t);
        }

        /// <summary>Appends (or puts first) the body of another document, with its pictures, the
        /// styles this document lacks and its sections (its last one ends the inserted part).</summary>
        public void InsertDocument(Document other, bool append = true)
        {
            var srcMain = other.Main;
            // styles
            var srcStyles = srcMain.StyleDefinitionsPart?.Styles;
            if (srcStyles != null)
            {
                var dstPart = Main.StyleDefinitionsPart ?? Main.AddNewPart<StyleDefinitionsPart>();
                if (dstPart.Styles == null) dstPart.Styles = new W.Styles();
                var have = new HashSet<string>(dstPart.Styles.Elements<W.Style>().Select(s => s.StyleId?.Value ?? ""));
                foreach (var s in srcStyles.Elements<W.Style>())
                    if (s.StyleId != null && !have.Contains(s.StyleId.Value)) dstPart.Styles.AppendChild((W.Style)s.CloneNode(true));
            }
            var blocks = other.Body.ChildElements.Where(e => !(e is W.SectionProperties)).Select(e => e.CloneNode(true)).ToList();
            // pictures: copy the parts and point the copies at them
            foreach (var e in blocks)
                foreach (var blip in e.Descendants<DocumentFormat.OpenXml.Drawing.Blip>())
                {
                    if (blip.Embed == null) continue;
                    if (!(srcMain.GetPartById(blip.Embed.Value) is ImagePart src)) continue;
                    var dst = Main.AddImagePart(src.ContentType);
                    using (var s = src.GetStream()) dst.FeedData(s);
                    blip.Embed = Main.GetIdOfPart(dst);
                }
            // the inserted document's last section comes along as a section break after its content
            var lastSect = other.Body.Elements<W.SectionProperties>().LastOrDefault();
            if (lastSect != null) blocks.Add(new W.Paragraph(new W.ParagraphProperties(lastSect.CloneNode(true))));
            // numbering, headers and footers are not copied: drop the references
            foreach (var e in blocks)
            {
                // Numbering properties are dropped here, so inserted list paragraphs lose their
                // numbering; Xceed instead merges the other document's numbering definitions into
                // this one.
                foreach (var np in e.Descendants<W.NumberingProperties>().ToList()) np.Remove();
                foreach (var hr in e.Descendants<W.HeaderReference>().ToList()) hr.Remove();
                foreach (var fr in e.Descendants<W.FooterReference>().ToList()) fr.Remove();
            }
            if (append) foreach (var e in blocks) AppendBlock(e);
            else { var first = Body.FirstChild; foreach (var e in blocks) Body.InsertBefore(e, first); }
        }

        /// <summary>Takes the template's content, styles, headers and settings, and puts what this
        /// document held after it.</summary>
        public void ApplyTemplate(string templateFilePath)
        {
            byte[] data = File.ReadAllBytes(templateFilePath);
            var old = Body.ChildElements.Where(e => !(e is W.SectionProperties)).Select(e => e.CloneNode(true))
                .Where(e => !(e is W.Paragraph p && !p.HasChildren)).ToList();
            Open(data, FileName);
            foreach (var e in old) AppendBlock(e);
        }

        /// <summary>Puts a table of contents field before the paragraph; Word and LibreOffice fill
        /// it when the fields are updated (see UpdateFields).</summary>
        public void InsertTableOfContents(Paragraph reference, string title, TableOfContentsSwitches switches, string headerStyle = null, int maxIncludeLevel = 3, int? rightTabPos = null)
        {
            // The rightTabPos argument is ignored in this stub, whereas Xceed uses it to set the
            // right tab position of the table of contents entries.
            string instr = "TOC";
            foreach (TableOfContentsSwitches s in Enum.GetValues(typeof(TableOfContentsSwitches)))
            {
                if (s == TableOfContentsSwitches.None || (switches & s) == 0) continue;
                instr += s == TableOfContentsSwitches.O ? " \\o \"1-" + maxIncludeLevel + "\"" : " \\" + s.ToString().ToLowerInvariant();
            }
            var field = new W.Paragraph(
                new W.Run(new W.FieldChar { FieldCharType = W.FieldCharValues.Begin, Dirty = true }),
                new W.Run(new W.FieldCode(" " + instr + " ") { Space = SpaceProcessingModeValues.Preserve }),
                new W.Run(new W.FieldChar { FieldCharType = W.FieldCharValues.Separate }),
                new W.Run(new W.Text(title ?? "")),
                new W.Run(new W.FieldChar { FieldCharType = W.FieldCharValues.End }));
            if (!string.IsNullOrEmpty(headerStyle)) field.PrependChild(new W.ParagraphProperties(new W.ParagraphStyleId { Val = headerStyle }));
            reference.Xml.InsertBeforeSelf(field);
            UpdateFields();
        }

        /// <summary>Marks the fields to be updated when the document is opened.</summary>
        public void UpdateFields()
        {
            var part = Main.DocumentSettingsPart ?? Main.AddNewPart<DocumentSettingsPart>();
            if (part.Settings == null) part.Settings = new W.Settings();
            var u = part.Settings.GetFirstChild<W.UpdateFieldsOnOpen>();
            if (u == null) part.Settings.PrependChild(new W.UpdateFieldsOnOpen { Val = true });
            else u.Val = true;
        }

        // ----- saving -----

        public void Save()
        {
            if (string.IsNullOrEmpty(FileName)) throw new InvalidOperationException("The document has no file name; use SaveAs.");
            SaveAs(FileName);
        }

        public void SaveAs(string fileName)
        {
            using (var ms = new MemoryStream())
            {
                using (Package.Clone(ms, true)) { }
                File.WriteAllBytes(fileName, ms.ToArray());
            }
            FileName = fileName;
        }

        public void Dispose()
        {
            Package?.Dispose();
            Package = null;
            Stream?.Dispose();
            Stream = null;
        }
    }

    /// <summary>Holds the licence key the program gives; the stand-in needs none.</summary>
    public static class Licenser
    {
        public static string LicenseKey { get; set; }
    }
}

namespace Xceed.Words.NET
{
    using Xceed.Document.NET;

    public class DocX : Document
    {
        private DocX() { }

        /// <summary>A new empty document that Save writes to fileName (".docx" added when missing).</summary>
        public static DocX Create(string filename, DocumentTypes documentType = DocumentTypes.Document)
        {
            // The documentType argument is ignored here, so the package is always a plain
            // document; Xceed creates a template package for DocumentTypes.Template.
            var d = new DocX();
            d.CreateEmpty(WithExtension(filename));
            return d;
        }

        public static DocX Load(string filename)
        {
            var d = new DocX();
            d.Open(File.ReadAllBytes(filename), filename);
            return d;
        }

        private static string WithExtension(string name) =>
            string.IsNullOrEmpty(name) || Path.HasExtension(name) ? name : name + ".docx";
    }

    /// <summary>Holds the licence key the program gives; the stand-in needs none.</summary>
    public static class Licenser
    {
        public static string LicenseKey { get; set; }
    }
}
