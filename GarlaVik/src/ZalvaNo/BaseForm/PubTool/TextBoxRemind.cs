/*
 * Keeps a per-field history of entered values for text boxes and combo boxes in an XML file beside
 * the executable. Under the root, each field has an element named after its key, holding one
 * "Remind" child per remembered value. InitAutoCompleteCustomSource stores the key in the
 * control's Tag, loads the values through ReadTxt and offers them as autocomplete or combo items.
 * Remind appends a new value under the key read from Tag, so InitAutoCompleteCustomSource must run
 * on a control before Remind. ReadTxt also moves entries out of an older plain-text file into the
 * XML store.
 */
using System.Collections;
using System.Windows.Forms;
using System.Xml;
using System.IO;

namespace ZalvaNo.BaseForm.PubTool
{
    public class TextBoxRemind
    {
        /// <summary>
        /// In the legacy text file, each line is a key followed directly by a value.
        /// </summary>
        private string RemindFile = Application.StartupPath + "\\Remind.txt";
        /// <summary>
        /// The field key becomes an XML element name here, so it must be a valid XML name or
        /// CreateElement throws.
        /// </summary>
        private string RemindFileNew = Application.StartupPath + "\\Remind.00";
        private string StrRooter = "CFGRemind";

        public TextBoxRemind()
        {
        }
        /// <summary>
        /// 初始化下拉列表
        /// </summary>
        /// <param name="textBox"></param>
        /// <param name="charactValue"></param>
        public void InitAutoCompleteCustomSource(Control textBox, string charactValue)
        {

            // Remind later reads this Tag to find the element for the field.
            textBox.Tag = charactValue;
            ReadTxt(charactValue);
            if (array != null && array.Count > 0)
            {

                AutoCompleteStringCollection acsc = new AutoCompleteStringCollection();
                foreach (string value in array)
                {
                    acsc.Add(value);
                }
                // Controls that are neither TextBox nor ComboBox only get their Tag and Text set.
                if (textBox is TextBox)
                {
                    (textBox as TextBox).AutoCompleteCustomSource = acsc;
                }
                else if (textBox is ComboBox)
                {
                    (textBox as ComboBox).DataSource = acsc;
                }
                // Either branch shows the last entry. For values added by Remind, that is the most
                // recently remembered one, because Remind appends at the end.
                if (array.Count == 1)
                {
                    textBox.Text = (string)array[0];
                }
                else
                {
                    textBox.Text = (string)array[array.Count - 1];
                }

            }


        }

        /// <summary>
        /// This list is reused across calls: ReadTxt clears it instead of allocating a new one, so
        /// it only ever holds the values for the latest key.
        /// </summary>
        private ArrayList array;

        /// <summary>
        /// 判断下拉列表
        /// </summary>
        private ArrayList ReadTxt(string CharactValue)
        {
            if (array != null)
            {
                array.Clear();
            }
            else
            {
                array = new ArrayList();
            }
            try
            {
                // Migration runs whenever the legacy file exists. Lines starting with the key move
                // into array with the key stripped (for example, key "Name" and line "NameSmith"
                // give "Smith"). The remaining lines are written back, or the file is deleted when
                // none remain.
                if (!File.Exists(RemindFileNew) || File.Exists(RemindFile))
                {
                    //转换旧文本文件
                    if (File.Exists(RemindFile))
                    {
                        string[] strs = System.IO.File.ReadAllLines(RemindFile, System.Text.Encoding.Default);
                        ArrayList rest = new ArrayList();
                        foreach (string str in strs)
                        {
                            if (str.StartsWith(CharactValue))
                            {
                                string s = str.Substring(CharactValue.Length);
                                if (!array.Contains(s))
                                {
                                    array.Add(s);
                                }
                            }
                            else
                            {
                                rest.Add(str);
                            }
                        }
                        if (rest.Count == 0)
                        {
                            File.Delete(RemindFile);
                        }
                        else
                        {
                            File.WriteAllLines(RemindFile, (string[])rest.ToArray(typeof(string)), System.Text.Encoding.Default);
                        }
                    }
                }
                else
                {
                    if (File.Exists(RemindFile))
                    {
                        File.Delete(RemindFile);
                    }
                }
                XmlDocument doc = new XmlDocument();
                doc.XmlResolver = null;
                // With no XML file yet, a new one is saved holding only this key's migrated
                // values. If there are any, they are returned at once; otherwise the method falls
                // through and reloads the freshly saved empty root.
                if (!File.Exists(RemindFileNew))
                {
                    XmlDeclaration xmldecl = doc.CreateXmlDeclaration("1.0", "gb2312", null);
                    doc.AppendChild(xmldecl);
                    XmlElement Rooter = doc.CreateElement(StrRooter);
                    if (array != null && array.Count > 0)
                    {
                        XmlElement Node = doc.CreateElement(CharactValue);
                        Rooter.AppendChild(Node);
                        foreach (string value in array)
                        {
                            XmlElement Child = doc.CreateElement("Remind");
                            Child.InnerText = value;
                            Node.AppendChild(Child);
                        }
                    }
                    doc.AppendChild(Rooter);
                    doc.Save(RemindFileNew);
                    if (array != null && array.Count > 0)
                    {
                        return array;
                    }
                }
                doc.Load(RemindFileNew);
                XmlNode root = doc.DocumentElement;
                if (null == root)
                {
                    return null;
                }
                // A bare key passed to SelectSingleNode matches a direct child element of the root
                // with that name.
                XmlNode xn = root.SelectSingleNode(CharactValue);
                // Migrated values are merged into the key's node, skipping any text already
                // present, and then saved, so these entries persist after their lines have left
                // the text file.
                if (array.Count > 0)
                {
                    if (xn == null)
                    {
                        xn = root.AppendChild(doc.CreateElement(CharactValue));
                    }
                    foreach (string value in array)
                    {
                        bool found = false;
                        foreach (XmlNode child in xn.ChildNodes)
                        {
                            if (child.InnerText.Equals(value))
                            {
                                found = true;
                            }
                        }
                        if (!found)
                        {
                            XmlElement Child = doc.CreateElement("Remind");
                            Child.InnerText = value;
                            xn.AppendChild(Child);
                        }
                    }
                    doc.Save(RemindFileNew);
                }
                // Stored values not yet in array are appended next, so migrated values come first
                // and the XML order follows.
                if (xn != null)
                {
                    XmlNodeList childs = xn.ChildNodes;
                    if (childs != null)
                    {
                        foreach (XmlNode child in childs)
                        {
                            if (!array.Contains(child.InnerText))
                            {
                                array.Add(child.InnerText);
                            }
                        }
                    }
                }
            }
            catch (System.Exception err)
            {
                // Any I/O or XML error ends the read here, and the method still returns array with
                // whatever was gathered before the failure.
                string str = err.Message;
            }

            return array;
        }

        /// <summary>
        /// 判断下拉列表
        /// </summary>
        public void Remind(Control txtBox, string str)
        {
            // If the store is missing, it is created with just a declaration and an empty root
            // before being loaded.
            XmlDocument doc = new XmlDocument();
            doc.XmlResolver = null;
            if (!File.Exists(RemindFileNew))
            {
                XmlDeclaration xmldecl = doc.CreateXmlDeclaration("1.0", "gb2312", null);
                doc.AppendChild(xmldecl);
                XmlElement RooterElement = doc.CreateElement(StrRooter);
                doc.AppendChild(RooterElement);
                doc.Save(RemindFileNew);
            }
            doc.Load(RemindFileNew);
            // The key is the string placed in Tag by InitAutoCompleteCustomSource.
            string name = (string)txtBox.Tag;
            XmlNode root = doc.DocumentElement;
            // The root is looked up by its fixed name, so this finds the same root element created
            // above or by ReadTxt.
            XmlNode Rooter = doc.SelectSingleNode(StrRooter);
            XmlNode xn = Rooter.SelectSingleNode(name);
            if (xn == null)
            {
                XmlElement Node = doc.CreateElement(name);
                xn = Rooter.AppendChild(Node);
            }
            else
            {
                // An exact, case-sensitive match with an existing value returns without saving, so
                // each value is stored at most once per key.
                XmlNodeList childs = xn.ChildNodes;
                foreach (XmlNode child in childs)
                {
                    if (child.InnerText.Equals(str))
                    {
                        return;
                    }
                }
            }

            // New values go at the end of the key's list, which is why the last entry reads as the
            // latest one when the control is initialised.
            XmlElement Child = doc.CreateElement("Remind");
            Child.InnerText = str;
            xn.AppendChild(Child);
            doc.Save(RemindFileNew);



        }
    }
}
