// Stand-in for the WCFNet business-object framework: SmartDate, a date that may be empty.
using System;

namespace WCFNet
{
    [Serializable]
    public struct SmartDate
    {
        private DateTime _date;
        private bool _set;

        public SmartDate(DateTime value) { _date = value; _set = true; }


        public bool IsEmpty { get { return !_set; } }
        public DateTime Date { get { return _set ? _date : DateTime.MinValue; } }
        public string Text { get { return _set ? _date.ToString() : string.Empty; } }
        public override string ToString() { return Text; }


        public override bool Equals(object obj)
        {
            if (obj is SmartDate) { SmartDate o = (SmartDate)obj; return o._set == _set && o.Date == Date; }
            if (obj is DateTime) return _set && Date == (DateTime)obj;
            return false;
        }
        public override int GetHashCode() { return _set ? _date.GetHashCode() : 0; }

        public static implicit operator SmartDate(DateTime d) { return new SmartDate(d); }
        public static explicit operator string(SmartDate d) { return d.Text; }

        public static bool operator ==(SmartDate a, SmartDate b) { return a.Equals(b); }
        public static bool operator !=(SmartDate a, SmartDate b) { return !a.Equals(b); }
        public static bool operator >(SmartDate a, SmartDate b) { return a.Date > b.Date; }
        public static bool operator <(SmartDate a, SmartDate b) { return a.Date < b.Date; }
    }
}
