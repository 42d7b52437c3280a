/*
 * Converts objects to XML strings with XmlSerializer and back again. Deserialization reads the
 * root element's local name and looks it up only among types in this assembly's namespace, so the
 * root name must equal the class name, which XmlSerializer writes by default.
 */
using System;
using System.IO;
using System.Xml;
using System.Xml.Serialization;

namespace AutoUpdate.UpdateCommon
{
    /// <summary>
    /// 升级服务与客户端之间传递对象的字符串形式（XML）。
    /// 根节点名即本程序集中的类型名，只还原本程序集的类型。
    /// </summary>
    public static class SerializableObject
    {
        public static string SerializeToString(object value)
        {
            StringWriter writer = new StringWriter();
            new XmlSerializer(value.GetType()).Serialize(writer, value);
            return writer.ToString();
        }

        public static object DeserializeToObject(string text)
        {
            // Null or empty input yields null instead of an exception.
            if (string.IsNullOrEmpty(text))
                return null;
            using (XmlReader reader = XmlReader.Create(new StringReader(text)))
            {
                reader.MoveToContent();
                // For example, a root element VersionInfo resolves to
                // AutoUpdate.UpdateCommon.VersionInfo, while any name not in this namespace gives
                // null and the exception below.
                Type type = typeof(SerializableObject).Assembly.GetType(typeof(SerializableObject).Namespace + "." + reader.LocalName);
                if (type == null)
                    throw new InvalidOperationException("未知的对象类型：" + reader.LocalName);
                return new XmlSerializer(type).Deserialize(reader);
            }
        }
    }
}
