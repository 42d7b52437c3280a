' Loads and saves one shared set of name/value records kept in module-level arrays. Each child of
' the XML root becomes a record, sorted by the first comma field of its Value attribute. Loadata
' fills the plain arrays from a file or from a web-service response string. LoadataD fills a
' parallel set of arrays ending in D, and only from a file. SaveData and SaveDataToXMLDoc write
' the plain arrays back, to a file or to a string, and the GetPro and GetSubPro lookups read
' fields from the loaded records. Characters that XML element names cannot hold are swapped for
' six-letter placeholders on save and restored on load.
Partial Module Data
    Public Structure typProGroup
        Dim Name As String '工程组名
        Dim SubProcount As Short    '子工程数
        Dim blnUsed As Boolean   '是否使用了
        Dim ChangedTime As String   '最后修改日期时间
        Dim Remark As String   '备注
    End Structure


    ''' <summary>
    ''' One name/value record: the XML element name, after the placeholder swap has been undone, and
    ''' the raw text of the element's first attribute.
    ''' </summary>
    Public Structure c
        Dim strName As String
        Dim strValue As String
    End Structure

    Public Const CWindUz As Double = 1.28
    Public Const CWindUs As Double = 1.2
    Public dblChangeParam As Double
    Public dblH01 As Double
    Public dblH02 As Double
    Public F1Max As Double
    Public F2Max As Double
    Public F3Max As Double
    Public F1Min As Double
    Public F2Min As Double
    Public F3Min As Double
    Public CurSubPro As String
    Public CurPro As String
    ''' <summary>
    ''' Each array keeps index 0 as an empty slot, so every loop in this module runs from 1 to
    ''' UBound, and each append uses ReDim Preserve to UBound + 1.
    ''' </summary>
    Public mstrdata() As c
    Public mSubProData() As c
    Public mProData() As c
    Public mDirData() As c
    Public mProItemData() As c
    ''' <summary>
    ''' Only LoadataD fills this D-suffixed set, and neither save routine reads it, so changes made
    ''' to these arrays are never written out.
    ''' </summary>
    Public mstrdataD() As c
    Public mSubProDataD() As c
    Public mProDataD() As c
    Public mDirDataD() As c
    Public mProItemDataD() As c
    Private mForm As Form

    ''' <summary>
    ''' Holds the tree expansion state as read from the expansion element, or as taken from the main
    ''' form when saving.
    ''' </summary>
    Public mProTreeExpaned As String = ""
    ''' <summary>
    ''' Reads an XML file into the D arrays and returns True once every root child has been sorted.
    ''' Errors from Load, or a child with no attributes, raise an exception rather than returning
    ''' False.
    ''' </summary>
    Public Function LoadataD(ByVal strXmlFileName As String) As Boolean

        Dim xNode As Xml.XmlNode

        Dim blnData As Boolean = False

        Dim mdoc As New Xml.XmlDocument   '定义xml文件

        ' With no resolver, Load does not fetch external DTDs or entities that the file refers to.
        mdoc.XmlResolver = Nothing
        mdoc.Load(strXmlFileName)


        ' Each array is reset to its single placeholder slot, so loading twice replaces the data
        ' instead of adding to it.
        ReDim mDirDataD(0)
        ReDim mProDataD(0)
        ReDim mSubProDataD(0)
        ReDim mstrdataD(0)
        ReDim mProItemDataD(0)
        mProTreeExpaned = ""

        Dim root As Xml.XmlElement '根元素
        root = mdoc.DocumentElement


        If root.HasChildNodes Then
            For Each xNode In root.ChildNodes
                ' The expansion element goes only into mProTreeExpaned and never into an array,
                ' whatever its Value holds.
                If xNode.Name = "PKPMExpand" Then
                    mProTreeExpaned = xNode.Attributes.Item(0).Value

                Else

                    ' The tests run in order and compare whole strings. For example, a Value of
                    ' "@@@,a,b" has "@@@" as its first field, which fails the "@@" test and
                    ' matches the project branch. The item test looks at the second field split on
                    ' '〗', so it applies only when none of the comma markers matched.
                    If GetSubStr(xNode.Attributes.Item(0).Value, 1, ",") = "@@" Then
                        ReDim Preserve mDirDataD(UBound(mDirDataD) + 1)
                        Dim strName As String
                        strName = xNode.Name
                        ' Folder names carry only the '$' placeholder, matching the single
                        ' substitution in the save routines.
                        strName = Replace(strName, "DDDDDD", "$")
                        mDirDataD(UBound(mDirDataD)).strName = strName
                        mDirDataD(UBound(mDirDataD)).strValue = xNode.Attributes.Item(0).Value
                    ElseIf GetSubStr(xNode.Attributes.Item(0).Value, 1, ",") = "@@@" Then
                        Dim strName As String
                        ReDim Preserve mProDataD(UBound(mProDataD) + 1)
                        strName = xNode.Name
                        ' Reverses the save mapping; for example, a saved element name
                        ' "ADDDDDDBMMMMMMC" becomes "A$B,C".
                        strName = Replace(strName, "KKKKKK", "〗")
                        strName = Replace(strName, "DDDDDD", "$")
                        strName = Replace(strName, "LLLLLL", "&")
                        strName = Replace(strName, "JJJJJJ", "#")
                        strName = Replace(strName, "ZZZZZZ", "【")
                        strName = Replace(strName, "YYYYYY", "】")
                        strName = Replace(strName, "MMMMMM", ",")

                        mProDataD(UBound(mProDataD)).strName = strName
                        mProDataD(UBound(mProDataD)).strValue = xNode.Attributes.Item(0).Value

                    ElseIf GetSubStr(xNode.Attributes.Item(0).Value, 1, ",") = "@@@@" Then

                        Dim strName As String
                        ReDim Preserve mSubProDataD(UBound(mSubProDataD) + 1)
                        strName = xNode.Name
                        strName = Replace(strName, "KKKKKK", "〗")
                        strName = Replace(strName, "DDDDDD", "$")
                        strName = Replace(strName, "LLLLLL", "&")
                        strName = Replace(strName, "JJJJJJ", "#")
                        strName = Replace(strName, "ZZZZZZ", "【")
                        strName = Replace(strName, "YYYYYY", "】")
                        strName = Replace(strName, "MMMMMM", ",")


                        mSubProDataD(UBound(mSubProDataD)).strName = strName
                        mSubProDataD(UBound(mSubProDataD)).strValue = xNode.Attributes.Item(0).Value
                    ElseIf GetSubStr(xNode.Attributes.Item(0).Value, 2, "〗") = "@@@@@" Then
                        Dim strName As String
                        ReDim Preserve mProItemDataD(UBound(mProItemDataD) + 1)
                        strName = xNode.Name
                        ' Item names get no "DDDDDD" to '$' step, matching SaveData, which never
                        ' encodes '$' for items.
                        strName = Replace(strName, "KKKKKK", "〗")
                        strName = Replace(strName, "LLLLLL", "&")
                        strName = Replace(strName, "JJJJJJ", "#")
                        strName = Replace(strName, "ZZZZZZ", "【")
                        strName = Replace(strName, "YYYYYY", "】")
                        strName = Replace(strName, "MMMMMM", ",")

                        mProItemDataD(UBound(mProItemDataD)).strName = strName
                        mProItemDataD(UBound(mProItemDataD)).strValue = xNode.Attributes.Item(0).Value

                    Else
                        ' Any other element is kept under its raw name, with no placeholders
                        ' replaced.
                        ReDim Preserve mstrdataD(UBound(mstrdataD) + 1)
                        mstrdataD(UBound(mstrdataD)).strName = xNode.Name
                        mstrdataD(UBound(mstrdataD)).strValue = xNode.Attributes.Item(0).Value

                    End If

                End If
            Next
        End If

        LoadataD = True

        mdoc = Nothing
        root = Nothing
        xNode = Nothing
    End Function


    ''' <summary>
    ''' Linear search of mProDataD for an exact key match. The result joins the second '〗' field of
    ''' the key itself with the second comma field of the stored value. Returns "" when nothing
    ''' matches or when only the placeholder slot exists.
    ''' </summary>
    Public Function GetProValueD(ByVal ProKey As String) As String

        Dim i As Long
        For i = 1 To UBound(mProDataD)
            If mProDataD(i).strName = ProKey Then
                Return GetSubStr(mProDataD(i).strName, 2, "〗") + "," + GetSubStr(mProDataD(i).strValue, 2, ",")
            End If

        Next


        Return ""

    End Function

    ''' <summary>
    ''' Same search over mSubProDataD, but both halves come from the value: its second and third
    ''' comma fields, joined by a comma. Returns "" when the key is not found.
    ''' </summary>
    Public Function GetSubProValueD(ByVal SubProKey As String) As String

        Dim i As Long
        For i = 1 To UBound(mSubProDataD)
            If mSubProDataD(i).strName = SubProKey Then
                Return GetSubStr(mSubProDataD(i).strValue, 2, ",") + "," + GetSubStr(mSubProDataD(i).strValue, 3, ",")
            End If

        Next


        Return ""

    End Function
    ''' <summary>
    ''' Writes the plain arrays as root children, each holding a single Value attribute. The order
    ''' is general entries, the expansion element, projects, items, folders, then sub-projects.
    ''' Order does not matter on reload, because the loaders sort by Value, not by position.
    ''' mstrdata, mProData and mProItemData must already be allocated, for example by Loadata.
    ''' </summary>
    Public Function SaveData(ByVal strXmlFileName As String) As Boolean
        Dim dom As New Xml.XmlDocument   '定义xml文件
        Dim xmlDe As Xml.XmlProcessingInstruction
        Dim xmlE, root As Xml.XmlElement
        Dim xmlN As Xml.XmlNode
        Dim i As Long
        Dim j As Long
        Dim strName As String
        ' The declaration carries a version only, with no encoding attribute.
        xmlDe = dom.CreateProcessingInstruction("xml", "version='1.0'")
        dom.AppendChild(xmlDe)
        root = dom.CreateElement("PKPM")

        dom.AppendChild(root)

        root.SetAttribute("Name", "PKPM软件")

        ' Entries whose trimmed name is blank are skipped in every section, so placeholder slot
        ' contents never reach the file.
        For i = 1 To UBound(mstrdata)
            If Trim(mstrdata(i).strName) <> "" Then
                ' General names are trimmed but not encoded, so they must already be valid XML
                ' element names or CreateNode throws.
                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", Trim(mstrdata(i).strName), "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mstrdata(i).strValue)
                root.AppendChild(xmlE)
            End If
        Next


        ' The expansion element is always written, even when its value is empty, so that a reload
        ' resets mProTreeExpaned.
        xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", "PKPMExpand", "")
        xmlE = xmlN
        ' The expansion state is read from the main form's tree at save time; without a main form
        ' the state last loaded is written. The module-level value is refreshed as a side effect.
        If MdiMain.frmM IsNot Nothing Then mProTreeExpaned = MdiMain.frmM.GetNodeExpand()
        xmlE.SetAttribute(("Value"), mProTreeExpaned)
        root.AppendChild(xmlE)

        For i = 1 To UBound(mProData)
            If Trim(mProData(i).strName) <> "" Then
                strName = mProData(i).strName
                ' '$', '&', '#' and ',' are not allowed in XML element names, so these characters
                ' and the bracket characters are swapped for placeholders that Loadata turns back.
                strName = Replace(strName, "〗", "KKKKKK")
                strName = Replace(strName, "$", "DDDDDD")
                strName = Replace(strName, "&", "LLLLLL")
                strName = Replace(strName, "#", "JJJJJJ")
                strName = Replace(strName, "【", "ZZZZZZ")
                strName = Replace(strName, "】", "YYYYYY")
                strName = Replace(strName, ",", "MMMMMM")
                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", strName, "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mProData(i).strValue)
                root.AppendChild(xmlE)
            End If
        Next

        For j = 1 To UBound(mProItemData)
            If Trim(mProItemData(j).strName) <> "" Then
                strName = mProItemData(j).strName
                ' Item names skip the '$' substitution, and Loadata skips its reverse for items to
                ' match.
                strName = Replace(strName, "〗", "KKKKKK")

                strName = Replace(strName, "&", "LLLLLL")
                strName = Replace(strName, "#", "JJJJJJ")
                strName = Replace(strName, "【", "ZZZZZZ")
                strName = Replace(strName, "】", "YYYYYY")
                strName = Replace(strName, ",", "MMMMMM")
                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", strName, "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mProItemData(j).strValue)
                root.AppendChild(xmlE)
            End If
        Next

        ' Unlike the sections above, folders and sub-projects tolerate an array that was never
        ' allocated, because a bound of 0 runs no iterations.
        For i = 1 To If(mDirData Is Nothing, 0, UBound(mDirData))
            If Trim(mDirData(i).strName) <> "" Then
                ' Folder names are trimmed first, and only '$' is encoded.
                strName = Trim(mDirData(i).strName)
                strName = Replace(strName, "$", "DDDDDD")
                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", strName, "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mDirData(i).strValue)
                root.AppendChild(xmlE)
            End If
        Next

        For i = 1 To If(mSubProData Is Nothing, 0, UBound(mSubProData))
            If Trim(mSubProData(i).strName) <> "" Then
                strName = mSubProData(i).strName
                strName = Replace(strName, "〗", "KKKKKK")
                strName = Replace(strName, "$", "DDDDDD")
                strName = Replace(strName, "&", "LLLLLL")
                strName = Replace(strName, "#", "JJJJJJ")
                strName = Replace(strName, "【", "ZZZZZZ")
                strName = Replace(strName, "】", "YYYYYY")
                strName = Replace(strName, ",", "MMMMMM")
                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", strName, "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mSubProData(i).strValue)
                root.AppendChild(xmlE)
            End If
        Next

        ' Save replaces any existing file at this path.
        dom.Save(strXmlFileName)

        SaveData = True

        dom = Nothing
        root = Nothing
        xmlE = Nothing
        xmlN = Nothing
    End Function


    ''' <summary>
    ''' Unlike the writers in this module, puts the content in a child text node instead of a Value
    ''' attribute.
    ''' </summary>
    Private Function InsertTextNode(ByVal xDoc As Xml.XmlDocument, ByVal xNode As Xml.XmlNode, ByVal strTag As String, ByVal strText As String) As Xml.XmlElement
        ' 创建元素节点，并添加到父节点，返回刚新建的节点

        '【返回值】刚新建的节点
        '【输入参数】
        '  strTag   新建节点的名称
        '  strText  新建节点下的文本节点值

        Dim xmlE As Xml.XmlNode
        xmlE = xDoc.CreateElement(strTag)
        xmlE.AppendChild(xDoc.CreateTextNode(strText))
        xNode.AppendChild(xmlE)
        Return xmlE
    End Function

    ''' <summary>
    ''' Builds the same kind of document in memory and returns its markup instead of writing a file.
    ''' It writes no expansion element and puts folders before projects. All five plain arrays must
    ''' be allocated, because there is no Nothing guard here.
    ''' </summary>
    Public Function SaveDataToXMLDoc() As String
        Dim dom As New Xml.XmlDocument   '定义xml文件
        Dim xmlDe As Xml.XmlNode
        Dim xmlE, root As Xml.XmlElement
        Dim xmlN As Xml.XmlNode
        Dim i As Long
        Dim j As Long
        Dim m As Long
        Dim strName As String
        root = dom.CreateElement("PKPM")

        ' The declaration names the GB2312 encoding, but since the result is a string, the
        ' declaration is only text and does not control any bytes.
        xmlDe = dom.CreateProcessingInstruction("xml", "version=""1.0"" encoding=""GB2312""")

        ' The document is still empty at this point, so the reference node is Nothing and
        ' InsertBefore just appends the declaration as the first child.
        xmlDe = dom.InsertBefore(xmlDe, dom.ChildNodes.Item(0))

        '创建根节点（文档节点）
        '添加文档根节点属性

        With root
            .SetAttribute(("Name"), "PKPM软件")
        End With
        dom.AppendChild(root)
        dom.CreateComment("PKPM")


        For i = 1 To UBound(mstrdata)
            If Trim(mstrdata(i).strName) <> "" Then
                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", Trim(mstrdata(i).strName), "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mstrdata(i).strValue)
                root.AppendChild(xmlE)
            End If
        Next

        For i = 1 To UBound(mDirData)
            If Trim(mDirData(i).strName) <> "" Then
                strName = Trim(mDirData(i).strName)
                strName = Replace(strName, "$", "DDDDDD")
                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", strName, "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mDirData(i).strValue)
                root.AppendChild(xmlE)
            End If
        Next

        For j = 1 To UBound(mProData)
            If Trim(mProData(j).strName) <> "" Then
                strName = mProData(j).strName
                ' Project and sub-project names here map '〗', '$', '&', '#' and ',' to
                ' placeholders, and item names map all of these except '$'.
                strName = Replace(strName, "〗", "KKKKKK")
                strName = Replace(strName, "$", "DDDDDD")
                strName = Replace(strName, "&", "LLLLLL")
                strName = Replace(strName, "#", "JJJJJJ")
                strName = Replace(strName, ",", "MMMMMM")
                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", strName, "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mProData(j).strValue)
                root.AppendChild(xmlE)
            End If
        Next

        For j = 1 To UBound(mProItemData)
            If Trim(mProItemData(j).strName) <> "" Then
                strName = mProItemData(j).strName
                strName = Replace(strName, "〗", "KKKKKK")

                strName = Replace(strName, "&", "LLLLLL")
                strName = Replace(strName, "#", "JJJJJJ")
                strName = Replace(strName, ",", "MMMMMM")
                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", strName, "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mProItemData(j).strValue)
                root.AppendChild(xmlE)
            End If
        Next


        For m = 1 To UBound(mSubProData)
            If Trim(mSubProData(m).strName) <> "" Then
                strName = mSubProData(m).strName
                strName = Replace(strName, "〗", "KKKKKK")
                strName = Replace(strName, "$", "DDDDDD")

                strName = Replace(strName, "&", "LLLLLL")
                strName = Replace(strName, "#", "JJJJJJ")
                strName = Replace(strName, ",", "MMMMMM")

                xmlN = dom.CreateNode(Xml.XmlNodeType.Element, "", strName, "")
                xmlE = xmlN
                xmlE.SetAttribute(("Value"), mSubProData(m).strValue)
                root.AppendChild(xmlE)
            End If
        Next

        ' OuterXml includes the declaration and the root, because both were appended to the
        ' document.
        SaveDataToXMLDoc = dom.OuterXml
        dom = Nothing
        root = Nothing
        xmlE = Nothing
        xmlN = Nothing
    End Function
    ''' <summary>
    ''' With blnFileName True, strXmlFileName is a path. With False, it holds the XML text of a
    ''' web-service response. Returns False only when the expected root cannot be found. At that
    ''' point the arrays have already been reset, so the earlier data is gone.
    ''' </summary>
    Public Function Loadata(ByVal strXmlFileName As String, Optional ByVal blnFileName As Boolean = True) As Boolean

        Dim xNode As Xml.XmlNode
        Dim mroot As Xml.XmlElement '根元素
        Loadata = True

        Dim blnData As Boolean = False
        ReDim mDirData(0)
        ReDim mProData(0)
        ReDim mSubProData(0)
        ReDim mProItemData(0)
        ' Resetting happens before the load, so a load that throws also leaves every array empty.
        ReDim mstrdata(0)
        mProTreeExpaned = ""
        blnData = False
        Dim mdoc As New Xml.XmlDocument   '定义xml文件
        mdoc.XmlResolver = Nothing
        If blnFileName = True Then
            mdoc.Load(strXmlFileName)
            mroot = mdoc.DocumentElement
        Else
            mdoc.LoadXml(strXmlFileName)
            ' The path walks Envelope, Body, response, result and then the root, comparing
            ' local-name() at each step, so namespace prefixes and URIs in the response do not
            ' matter.
            mroot = mdoc.SelectSingleNode("*[local-name()='Envelope']/*[local-name()='Body']/*[local-name()='GetAqjsXMLResponse']/*[local-name()='GetAqjsXMLResult']/*[local-name()='PKPM']")
        End If


        ' blnData is still False here, which is the only way this function returns False.
        If mroot Is Nothing Then
            Return blnData
        End If

        If mroot.HasChildNodes Then
            For Each xNode In mroot.ChildNodes
                If xNode.Name = "PKPMExpand" Then
                    mProTreeExpaned = xNode.Attributes.Item(0).Value

                Else

                    ' The sorting works as in LoadataD, except that the results go to the plain
                    ' arrays that the save routines write.
                    If GetSubStr(xNode.Attributes.Item(0).Value, 1, ",") = "@@" Then '目录
                        ReDim Preserve mDirData(UBound(mDirData) + 1)
                        Dim strName As String
                        strName = xNode.Name
                        strName = Replace(strName, "DDDDDD", "$")
                        mDirData(UBound(mDirData)).strName = strName
                        mDirData(UBound(mDirData)).strValue = xNode.Attributes.Item(0).Value
                    ElseIf GetSubStr(xNode.Attributes.Item(0).Value, 1, ",") = "@@@" Then '工程
                        Dim strName As String
                        ReDim Preserve mProData(UBound(mProData) + 1)
                        strName = xNode.Name
                        strName = Replace(strName, "KKKKKK", "〗")
                        strName = Replace(strName, "DDDDDD", "$")

                        strName = Replace(strName, "LLLLLL", "&")
                        strName = Replace(strName, "JJJJJJ", "#")
                        strName = Replace(strName, "ZZZZZZ", "【")
                        strName = Replace(strName, "YYYYYY", "】")
                        strName = Replace(strName, "MMMMMM", ",")


                        mProData(UBound(mProData)).strName = strName
                        mProData(UBound(mProData)).strValue = xNode.Attributes.Item(0).Value

                    ElseIf GetSubStr(xNode.Attributes.Item(0).Value, 1, ",") = "@@@@" Then '子工程

                        Dim strName As String
                        ReDim Preserve mSubProData(UBound(mSubProData) + 1)
                        strName = xNode.Name
                        strName = Replace(strName, "KKKKKK", "〗")
                        strName = Replace(strName, "DDDDDD", "$")
                        strName = Replace(strName, "LLLLLL", "&")
                        strName = Replace(strName, "JJJJJJ", "#")
                        strName = Replace(strName, "ZZZZZZ", "【")
                        strName = Replace(strName, "YYYYYY", "】")
                        strName = Replace(strName, "MMMMMM", ",")
                        mSubProData(UBound(mSubProData)).strName = strName
                        mSubProData(UBound(mSubProData)).strValue = xNode.Attributes.Item(0).Value
                    ElseIf GetSubStr(xNode.Attributes.Item(0).Value, 2, "〗") = "@@@@@" Then '库表数据文件条目

                        Dim strName As String
                        ReDim Preserve mProItemData(UBound(mProItemData) + 1)
                        strName = xNode.Name
                        strName = Replace(strName, "KKKKKK", "〗")
                        strName = Replace(strName, "LLLLLL", "&")
                        strName = Replace(strName, "JJJJJJ", "#")
                        strName = Replace(strName, "ZZZZZZ", "【")
                        strName = Replace(strName, "YYYYYY", "】")
                        strName = Replace(strName, "MMMMMM", ",")
                        mProItemData(UBound(mProItemData)).strName = strName
                        mProItemData(UBound(mProItemData)).strValue = xNode.Attributes.Item(0).Value
                    Else
                        ReDim Preserve mstrdata(UBound(mstrdata) + 1)
                        mstrdata(UBound(mstrdata)).strName = xNode.Name
                        mstrdata(UBound(mstrdata)).strValue = xNode.Attributes.Item(0).Value
                    End If
                End If
            Next
        End If

        mdoc = Nothing
        mroot = Nothing
        xNode = Nothing

        ' Reaching this line means every root child was stored. An expansion element, if present,
        ' has also replaced mProTreeExpaned.
        Return True
    End Function


    ''' <summary>
    ''' Same result as GetProValueD, but over mProData. The default "" is set first, and Exit For
    ''' keeps the first match when keys repeat.
    ''' </summary>
    Public Function GetProValue(ByVal ProKey As String) As String
        GetProValue = ""
        Dim i As Long
        For i = 1 To UBound(mProData)
            If mProData(i).strName = ProKey Then
                GetProValue = GetSubStr(mProData(i).strName, 2, "〗") + "," + GetSubStr(mProData(i).strValue, 2, ",")
                Exit For
            End If

        Next


    End Function


End Module
