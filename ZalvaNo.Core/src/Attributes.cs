using System;

namespace ZalvaNo.Core
{
    /// <summary>
    /// [小写字母开头]
    /// 每个标记为ReadOnly的属性将在列表中显示，但不可编辑
    /// 一般顶级领域的属性都设置为ReadOnly
    /// </summary>
    [AttributeUsage(
        AttributeTargets.Property, Inherited = false)]
    public sealed class PropertyReadOnlyAttribute : Attribute
    {
        public PropertyReadOnlyAttribute()
        {}
    }

    /// <summary>
    /// [小写字母开头]
    /// 领域顶级属性必须绑定到列表控件，绑定规则如下：
    /// ColumnName 指定列名，该信息在保存时，对应于DataTable中对应的DataColumn.ColumnName（提供那些特殊的属性视图时需要，例如增加一些下拉列表）
    /// Width 指定了该列宽
    /// Visible 指定了该列是否在视图中显示
    /// Index 指定了该列显示的为止（1，2，3。。。）
    /// </summary>
    [AttributeUsage(AttributeTargets.Property, Inherited = false)]
    public sealed class PropertyBindAttribute : Attribute
    {
        /// <summary>
        /// Every constructor sets all five fields, so these initial values are always replaced.
        /// </summary>
        public string ColumnName;
        public int Width = 120;
        public bool Visible = false;
        public int Index = 0;
        public bool Editable = true; //编辑
        /// <summary>
        /// The shorter overloads fill Index with 0 and Editable with true.
        /// </summary>
        public PropertyBindAttribute(string columnName, int width, bool visible)
            : this(columnName, width, visible, 0, true)
        {
        }
        public PropertyBindAttribute(string columnName, int width, bool visible, int index)
            : this(columnName, width, visible, index, true)
        {
        }

        /// <summary>
        /// A column edited through a grid editor of the given kind (e.g. a drop-down list).
        /// </summary>
        public SerachGridType GridType = SerachGridType.None;
        public PropertyBindAttribute(string columnName, int width, bool visible, SerachGridType gridType)
            : this(columnName, width, visible, 0, true)
        {
            this.GridType = gridType;
        }

        public PropertyBindAttribute(string columnName, int width, bool visible, int index, bool editable)
        {
            this.ColumnName = columnName;
            this.Width = width;
            this.Visible = visible;
            this.Index = index;
            this.Editable = editable;
        }
    }

    /// <summary>
    /// [小写字母开头]
    /// 为属性指定位置索引号，该属性将用于DataPortal进行数据库参数赋值时使用
    /// Index从1开始，依次增加，赋值和插入时是按照索引号从小到大对参数赋值的
    /// </summary>
    [AttributeUsage(AttributeTargets.Property, Inherited = false)]
    public sealed class ParamIndexAttribute : Attribute
    {
        public int Index = 0;
        /// <summary>
        /// The value is stored as given; nothing here checks that it starts at 1 or is unique.
        /// </summary>
        public ParamIndexAttribute(int pIndex)
        {
            this.Index = pIndex;
        }
    }

    /// <summary>Kind of grid editor a bound column uses.</summary>
    public enum SerachGridType
    {
        None = 0,
        Combox1 = 1
    }
}
