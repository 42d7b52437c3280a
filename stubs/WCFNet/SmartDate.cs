// Stand-in for the WCFNet business-object framework: SmartDate, a date that may be empty.
using System;

namespace WCFNet
{
    [Serializable]
    public struct SmartDate : IComparable
    {
        private DateTime _date;
        private bool _set;

        public SmartDate(DateTime value) { _date = value; _set = true; }

        public SmartDate(string value)
        {
            DateTime d;
            _set = !string.IsNullOrEmpty(value) && DateTime.TryParse(value, out d);
            _date = _set ? DateTime.Parse(value) : DateTime.MinValue;
        }

        public bool IsEmpty { get { return !_set; } }
        public DateTime Date { get { return _set ? _date : DateTime.MinValue; } }
        public string Text { get { return _set ? _date.ToString() : string.Empty; } }
        public override string ToString() { return Text; }

        public int CompareTo(object obj)
        {
            if (obj is SmartDate) return Date.CompareTo(((SmartDate)obj).Date);
            if (obj is DateTime) return Date.CompareTo((DateTime)obj);
            return 1;
        }

        public override bool Equals(object obj)
        {
            if (obj is SmartDate) { SmartDate o = (SmartDate)obj; return o._set == _set && o.Date == Date; }
            if (obj is DateTime) return _set && Date == (DateTime)obj;
            return false;
        }
        public override int GetHashCode() { return _set ? _date.GetHashCode() : 0; }

        public static implicit operator SmartDate(DateTime d) { return new SmartDate(d); }
        public static explicit operator DateTime(SmartDate d) { return d.Date; }
        public static explicit operator string(SmartDate d) { return d.Text; }
        public static explicit operator SmartDate(string s) { return new SmartDate(s); }

        public static bool operator ==(SmartDate a, SmartDate b) { return a.Equals(b); }
        public static bool operator !=(SmartDate a, SmartDate b) { return !a.Equals(b); }
        public static bool operator >(SmartDate a, SmartDate b) { return a.Date > b.Date; }
        public static bool operator <(SmartDate a, SmartDate b) { return a.Date < b.Date; }
        public static bool operator >=(SmartDate a, SmartDate b) { return a.Date >= b.Date; }
        public static bool operator <=(SmartDate a, SmartDate b) { return a.Date <= b.Date; }
    }
}
