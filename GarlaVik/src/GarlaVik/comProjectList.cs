/*
 * Reads the projects with Flag 1 (marked in the code as active) and returns them as an XML string
 * with a GB2312 declaration. GetPrjList loads the list through the generic child-list loader. It
 * then writes one Project element per item under a ProjectList root. If loading fails, or the
 * result is null or empty, it returns only the declaration with no root element. Callers therefore
 * always get a string and must check for the root themselves.
 */
using System;
using System.EnterpriseServices;
using System.Runtime.InteropServices;
using System.Xml;
using ZalvaNo.Core;
using ZalvaNo.Platform;
using WCFNet;

namespace GarlaVik
{
    /// <summary>
    ///  类名：comProjectList
    ///  描述：提供外部调用工程管理程序的工程资料管理组建接口
    ///        提供所有工程的列表
    ///  功能：提供格式：xml
    /// </summary>
    #region InteropEDMProjectList
    /// <summary> 
    /// ComVisible属性控制单个组件、类、接口、结构、枚举或托管程序集（.NET Framework）公开给 COM。 
    /// </summary> 
    [ComVisible(true)]
    /// <summary> 
    /// 用于强制更好保护二进制兼容性的类接口类型，这可能会因添加公共成员而中断。 
    /// </summary> 
    [ClassInterface(ClassInterfaceType.None)]
    /// <summary> 
    /// GuidAttribute使用提供的 GUID 设置类型库的 GUID。 
    /// </summary> 
    /// 
    [Guid("5F0D17D8-628A-414F-B989-183FAE5D60AB")]
    public class comProjectList : ServicedComponent, InteropEDMProjectList
    {
        public comProjectList()
        {
        }

        /// <summary>
        ///  方法名：GetPrjList
        ///  描述：实现获取所有工程列表，从工程管理中
        ///  参数：无
        ///  返回值：Xml格式的所有工程列表
        ///  其它：无
        /// </summary>
        #region GetPrjList
        public string GetPrjList()
        {
            ProjectByDeptList list = null;
            // The declaration is appended before loading, so every early return still includes it.
            XmlDocument doc = new XmlDocument();
            XmlDeclaration xmldecl = doc.CreateXmlDeclaration("1.0", "GB2312", null);
            doc.AppendChild(xmldecl);
            try
            {
                ProjectByDeptList tmpBiz = new ProjectByDeptList();
                tmpBiz.Flag = 1;//状态为生效的
                // tmpBiz acts as the filter for the query. Any exception here ends the method with
                // the declaration-only document.
                list = ConChildBizList<ProjectByDeptList, ProjectByDeptBiz>.GetChildList(tmpBiz);
            }
            catch
            {
                return doc.OuterXml;
            }
            if (list == null || list.Count == 0)
            {
                return doc.OuterXml;
            }
            // The root exists only when at least one project was loaded. For example, two projects
            // give a ProjectList element with two Project children.
            XmlElement root = doc.CreateElement("ProjectList");
            doc.AppendChild(root);
            foreach (ProjectByDeptBiz biz in list)
            {
                XmlElement tmpele = doc.CreateElement("Project");
                tmpele.SetAttribute("ProjectName", biz.ProjectName);
                // ProjectID is taken from the item's Id. SetAttribute escapes both values.
                tmpele.SetAttribute("ProjectID", biz.Id);
                root.AppendChild(tmpele);
            }
            // The same XML is also written to standard output before it is returned.
            Console.Write(doc.OuterXml);
            return doc.OuterXml;
        }
        #endregion
    }
}
#endregion
