// Stand-in for the WCFNet business-object framework: SafeDataReader, a data reader that reads
// NULL as the type's empty value.
using System;
using System.Data;

namespace WCFNet.Data
{
    public class SafeDataReader : IDataReader
    {
        private readonly IDataReader _reader;
        public SafeDataReader(IDataReader reader) { _reader = reader; }

        protected IDataReader DataReader { get { return _reader; } }

        public string GetString(string name) { return GetString(_reader.GetOrdinal(name)); }
        public virtual string GetString(int i) { return _reader.IsDBNull(i) ? string.Empty : Convert.ToString(_reader.GetValue(i)); }
        public int GetInt32(string name) { return GetInt32(_reader.GetOrdinal(name)); }
        public virtual int GetInt32(int i) { return _reader.IsDBNull(i) ? 0 : Convert.ToInt32(_reader.GetValue(i)); }
        public bool GetBoolean(string name) { return GetBoolean(_reader.GetOrdinal(name)); }
        public virtual bool GetBoolean(int i) { return !_reader.IsDBNull(i) && Convert.ToBoolean(_reader.GetValue(i)); }
        public DateTime GetDateTime(string name) { return GetDateTime(_reader.GetOrdinal(name)); }
        public virtual DateTime GetDateTime(int i) { return _reader.IsDBNull(i) ? DateTime.MinValue : Convert.ToDateTime(_reader.GetValue(i)); }
        public SmartDate GetSmartDate(string name) { return GetSmartDate(_reader.GetOrdinal(name)); }
        public virtual SmartDate GetSmartDate(int i) { return _reader.IsDBNull(i) ? new SmartDate() : new SmartDate(Convert.ToDateTime(_reader.GetValue(i))); }
        public virtual object GetValue(int i) { return _reader.IsDBNull(i) ? null : _reader.GetValue(i); }

        public bool Read() { return _reader.Read(); }
        public void Close() { _reader.Close(); }
        public void Dispose() { _reader.Dispose(); }
        public bool NextResult() { return _reader.NextResult(); }
        public int Depth { get { return _reader.Depth; } }
        public bool IsClosed { get { return _reader.IsClosed; } }
        public int RecordsAffected { get { return _reader.RecordsAffected; } }
        public int FieldCount { get { return _reader.FieldCount; } }
        public object this[int i] { get { return GetValue(i); } }
        public object this[string name] { get { return GetValue(_reader.GetOrdinal(name)); } }
        public DataTable GetSchemaTable() { return _reader.GetSchemaTable(); }
        public byte GetByte(int i) { return _reader.IsDBNull(i) ? (byte)0 : _reader.GetByte(i); }
        public long GetBytes(int i, long o, byte[] b, int bo, int l) { return _reader.IsDBNull(i) ? 0 : _reader.GetBytes(i, o, b, bo, l); }
        public char GetChar(int i) { return _reader.IsDBNull(i) ? char.MinValue : _reader.GetChar(i); }
        public long GetChars(int i, long o, char[] b, int bo, int l) { return _reader.IsDBNull(i) ? 0 : _reader.GetChars(i, o, b, bo, l); }
        public IDataReader GetData(int i) { return _reader.GetData(i); }
        public string GetDataTypeName(int i) { return _reader.GetDataTypeName(i); }
        public double GetDouble(int i) { return _reader.IsDBNull(i) ? 0 : Convert.ToDouble(_reader.GetValue(i)); }
        public decimal GetDecimal(int i) { return _reader.IsDBNull(i) ? 0 : Convert.ToDecimal(_reader.GetValue(i)); }
        public Type GetFieldType(int i) { return _reader.GetFieldType(i); }
        public float GetFloat(int i) { return _reader.IsDBNull(i) ? 0 : Convert.ToSingle(_reader.GetValue(i)); }
        public Guid GetGuid(int i) { return _reader.IsDBNull(i) ? Guid.Empty : _reader.GetGuid(i); }
        public short GetInt16(int i) { return _reader.IsDBNull(i) ? (short)0 : Convert.ToInt16(_reader.GetValue(i)); }
        public long GetInt64(int i) { return _reader.IsDBNull(i) ? 0 : Convert.ToInt64(_reader.GetValue(i)); }
        public string GetName(int i) { return _reader.GetName(i); }
        public int GetOrdinal(string name) { return _reader.GetOrdinal(name); }
        public int GetValues(object[] values) { return _reader.GetValues(values); }
        public bool IsDBNull(int i) { return _reader.IsDBNull(i); }
    }

    /// <summary>Kind of database behind the "DBConnect" connection.</summary>
    public enum DataBaseType
    {
        Sql,
        Sql2008,
        Oracle,
        Access,
        SQLite
    }
}
