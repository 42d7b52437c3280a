// Stand-in for Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString: a string kept at a
// fixed length, padded with spaces or cut.
namespace Microsoft.VisualBasic.Compatibility.VB6
{
    public class FixedLengthString
    {
        private readonly int length;
        private string value;

        public FixedLengthString(int MaxChars)
        {
            length = MaxChars;
            value = new string(' ', MaxChars);
        }

        public string Value
        {
            get { return value; }
            set
            {
                string s = value ?? "";
                this.value = s.Length >= length ? s.Substring(0, length) : s.PadRight(length);
            }
        }

        public override string ToString() { return value; }
    }
}
