using System;

namespace ZalvaNo.Core
{
    /// <summary>
    /// 用于汇总的特性
    /// </summary>
    [AttributeUsage(AttributeTargets.Property, Inherited = false)]
    public sealed class SummaryAttribute : Attribute
    {
        /// <summary>
        /// 汇总结果的格式化字符串
        /// </summary>
        public string FormatString;
        /// <summary>
        /// 汇总类型
        /// </summary>
        public SummaryType SummaryType;

        /// <summary>
        /// SummaryAttribute类型的构造函数
        /// </summary>
        /// <param name="summaryType"></param>
        /// <param name="formatString"></param>
        public SummaryAttribute(SummaryType summaryType, string formatString)
        {
            // Any property marked with this attribute has its column totalled by the given summary
            // type, and the result is shown through FormatString, where {0} is the total.
            this.SummaryType = summaryType;
            this.FormatString = formatString;
        }
    }
}
