using System;

namespace ZalvaNo.Core
{
    /// <summary>
    /// 汇总类型: how a column marked with [Summary] is totalled.
    /// </summary>
    public enum SummaryType
    {
        None = 0,
        Count
    }

    /// <summary>
    /// 日志级别 of the platform log (T_E_Sys_GlobalParam.E_LogLevel, T_E_Sys_Logs.T_LogLevel): a
    /// message is recorded when its level is at or below the configured one, so 0 records none.
    /// </summary>
    public enum LogType
    {
        Fatal = 1,
        Warn = 2,
        Info = 3,
        Debug = 4
    }

    /// <summary>The text shown for an enum member, e.g. [EnumInfo("男")].</summary>
    [AttributeUsage(AttributeTargets.Field, Inherited = false)]
    public sealed class EnumInfoAttribute : Attribute
    {
        public string Text;
        public EnumInfoAttribute(string text) { Text = text; }

        /// <summary>The [EnumInfo] text of the member, or its name when it has none.</summary>
        public static string GetText(Enum value)
        {
            if (value == null) return string.Empty;
            System.Reflection.FieldInfo f = value.GetType().GetField(value.ToString());
            if (f == null) return value.ToString();
            EnumInfoAttribute a = (EnumInfoAttribute)Attribute.GetCustomAttribute(f, typeof(EnumInfoAttribute));
            return a != null ? a.Text : value.ToString();
        }
    }
}

namespace ZalvaNo.Core
{
    /// <summary>Enums of the platform's coded columns.</summary>
    public static class EnumClass
    {
        /// <summary>性别, stored as 0 (女) and 1 (男).</summary>
        public enum HSex
        {
            [EnumInfo("女")]
            Female = 0,
            [EnumInfo("男")]
            Male = 1
        }

        /// <summary>角色状态 (T_E_Sys_Role.RoleState).</summary>
        public enum RoleState
        {
            [EnumInfo("正常")]
            Normal = 0,
            [EnumInfo("停用")]
            Disabled = 1
        }
    }
}
