// Stand-in for DevExpress DevExpress.XtraEditors.Mask: the input mask of a text editor.
namespace DevExpress.XtraEditors.Mask
{
    public partial class MaskProperties
    {
        public MaskType MaskType { get; set; }
        public string EditMask { get; set; }
        public bool UseMaskAsDisplayFormat { get; set; }

        /// <summary>Whether a typed character may go into the editor: a numeric mask takes digits, sign and,
        /// unless it asks for whole numbers ("d", "n0", "f0"), a decimal point.</summary>
        public bool Accepts(char c)
        {
            if (MaskType != MaskType.Numeric || char.IsControl(c) || char.IsDigit(c) || c == '-') return true;
            var m = (EditMask ?? "").ToLowerInvariant();
            bool whole = m == "d" || m.EndsWith("0") && (m.StartsWith("n") || m.StartsWith("f"));
            return !whole && c == '.';
        }
    }
}
