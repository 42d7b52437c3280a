' Exchanges safety-supervision plan data with a remote SOAP web service and keeps the web login
' state shown in the main window up to date. The two upload functions and the download function
' each build a SOAP envelope by hand and post it synchronously through a late-bound XMLHTTP object
' to the address in MdiMain.CmdArr(2). Each shows the shared Waitdlg progress dialog while it
' runs. The login check, the login dialog and the plan upload call UpdateLoginState afterwards, so
' BlnLogin and the main window captions follow the current authentication. SaveNodeDataToXML turns
' the module-level name/value arrays that match a tree node into one XML string for upload. The
' news and version helpers fill the main form's list or memo from the local SQLite database,
' showing one and hiding the other.
Option Strict Off
Option Explicit On

Imports SGJSnet.XmlDataStruct
Imports System.IO.Compression
Imports System.Xml
Imports System.Text
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors
Imports TXApplication
Imports System.Data.SqlClient

Module FileUpDown 

    '上传方案生成文件
    Public Function UploadAQJS_Doc(ByVal SQLprjid As String, ByVal strDoc As String) As Boolean
        ' Waitdlg is module-level and shared by all three SOAP functions; each creates a new one
        ' here and closes it on both the normal path and the error path.
        Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在准备上传...", MdiMain.AppTitle)
        Dim xmlnodeFromServer As XmlNode
        Dim xmlelemSend As XmlElement
        Dim XMLHTTP2 As Object
        Dim cmdstr As String
        Dim fnum As Integer
        Dim btmp() As Byte '存放文件内容的变量
        Dim xmlnodeNewsReturn As XmlNode
        Dim xmlelemBody As XmlElement
        Dim xmldoc2 As XmlDocument
        Dim strReturn As String
        Dim blnReturn As Boolean

        Dim ko2000url As String

        '初始参数
        ko2000url = MdiMain.CmdArr(2)
        ' The SOAPAction header value and the operation element built below both name
        ' UploadAqjsXMLFile, and the two have to agree for the request to reach that operation.
        cmdstr = "http://tempuri.org/UploadAqjsXMLFile"
        '建立XML文档 
        xmldoc2 = New XmlDocument
        Dim xmlelem As XmlElement
        Dim xmlelemRoot As XmlElement
        '==============組寫soap 協議內容==================================
        Waitdlg.Caption = "正在生成上传数据..."

        ' The object is late-bound through COM, which Option Strict Off allows, so its members are
        ' only resolved at run time.
        XMLHTTP2 = CreateObject("Microsoft.XMLHttp")

        ' The prefix is part of the element name, and the xmlns declarations are added as plain
        ' attributes, so the serialized text reads as an ordinary SOAP 1.1 envelope.
        xmlelemRoot = xmldoc2.CreateElement("soap:Envelope")
        xmlelemRoot.SetAttribute("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        xmlelemRoot.SetAttribute("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
        xmlelemRoot.SetAttribute("xmlns:soap", "http://schemas.xmlsoap.org/soap/envelope/")
        xmldoc2.AppendChild(xmlelemRoot)

        xmlelemBody = xmldoc2.CreateElement("soap:Body")
        xmlelemRoot.AppendChild(xmlelemBody)

        xmlelem = xmldoc2.CreateElement("UploadAqjsXMLFile")
        xmlelemBody.AppendChild(xmlelem)
        ' Writing xmlns as an attribute puts the default namespace into the request text, and the
        ' prjID and myFile children inherit it there.
        xmlelem.SetAttribute("xmlns", "http://tempuri.org/")

        xmlelemSend = xmldoc2.CreateElement("prjID")
        xmlelemSend.InnerText = SQLprjid
        xmlelem.AppendChild(xmlelemSend)
        xmlelemSend = xmldoc2.CreateElement("myFile")
        ' The buffer is sized to the file length so that one FileGet reads the whole file; a
        ' 1,000-byte file gives indexes 0 to 999.
        ReDim btmp(CInt(FileLen(strDoc) - 1))   '设文件缓冲大小
        fnum = FreeFile
        FileOpen(fnum, strDoc, OpenMode.Binary, OpenAccess.Default, OpenShare.Default) '打开WORD文件
        FileGet(fnum, btmp)     '将文件内容写入转换器fByte
        FileClose(fnum)         '关闭文件
        ' The file bytes travel as Base64 text inside myFile, where every 3 bytes become 4
        ' characters, so 1,000 bytes are sent as 1,336 characters.
        xmlelemSend.InnerText = Convert.ToBase64String(btmp)
        xmlelem.AppendChild(xmlelemSend)

        Waitdlg.Caption = "正在上传数据..."
        ' From here on, any error in the request or the response handling jumps to label 100,
        ' which closes the dialog and returns blnReturn at its default value of False.
        On Error GoTo 100
        ' The third argument False makes the call synchronous, so send blocks until the reply has
        ' arrived and responseText can be read straight after it.
        XMLHTTP2.Open("POST", ko2000url, False)
        XMLHTTP2.setRequestHeader("Content-Type", "text/xml;charset=utf-8")
        XMLHTTP2.setRequestHeader("SOAPAction", cmdstr)

        XMLHTTP2.send(xmldoc2.OuterXml)

        strReturn = XMLHTTP2.responseText

        ' Success is found by a case-sensitive text search: any lowercase "true" anywhere in the
        ' reply, such as a result element containing true, gives True, while "True" would not
        ' match.
        If InStr(1, strReturn, "true") <> 0 Then
            blnReturn = True
        Else
            blnReturn = False
        End If

        Waitdlg.Close()

        Return blnReturn

100:

        ' This point is reached only through the error handler set up above.
        Waitdlg.Close()

        Return blnReturn

    End Function

    '上传安全监督方案XML数据
    Public Function UploadAQJS(ByVal SQLprjid As String, ByVal strXML As String) As Boolean
        Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在准备上传...", MdiMain.AppTitle)
        Dim xmlnodeFromServer As XmlNode
        Dim xmlelemSend As XmlElement
        Dim XMLHTTP2 As Object
        Dim cmdstr As String
        Dim xmlnodeNewsReturn As XmlNode
        Dim xmlelemBody As XmlElement
        Dim xmldoc2 As XmlDocument = New XmlDocument
        ' With no resolver, LoadXml below will not fetch external resources that strXML refers to.
        xmldoc2.XmlResolver = Nothing
        Dim xmldocSoap As XmlDocument
        Dim strReturn As String
        Dim blnReturn As Boolean


        '初始参数
        Dim ko2000url As String
        ko2000url = MdiMain.CmdArr(2)
        cmdstr = "http://tempuri.org/UploadAqjsXML"
        '建立XML文档 
        Dim xmlelem As XmlElement
        Dim xmlelemRoot As XmlElement
        '==============組寫soap 協議內容==================================
        Waitdlg.Caption = "正在生成上传数据..."

        XMLHTTP2 = CreateObject("Microsoft.XMLHttp")
        '-----------------------
        xmldocSoap = New XmlDocument
        xmlelemRoot = xmldocSoap.CreateElement("soap:Envelope")
        xmlelemRoot.SetAttribute("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        xmlelemRoot.SetAttribute("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
        xmlelemRoot.SetAttribute("xmlns:soap", "http://schemas.xmlsoap.org/soap/envelope/")
        xmldocSoap.AppendChild(xmlelemRoot)

        xmlelemBody = xmldocSoap.CreateElement("soap:Body")
        xmlelemRoot.AppendChild(xmlelemBody)

        xmlelem = xmldocSoap.CreateElement("UploadAqjsXML")
        xmlelemBody.AppendChild(xmlelem)
        xmlelem.SetAttribute("xmlns", "http://tempuri.org/")

        xmlelemSend = xmldocSoap.CreateElement("prjID")
        xmlelemSend.InnerText = SQLprjid
        xmlelem.AppendChild(xmlelemSend)
        xmlelemSend = xmldocSoap.CreateElement("myDoc")
        xmldoc2.LoadXml(strXML)
        Dim xmlNode1 As XmlNode
        ' ChildNodes(1) is the second top-level node, which for SaveNodeDataToXML output is the
        ' root element that follows the declaration. ImportNode with True copies it with all of
        ' its descendants into xmldocSoap, because a node can only be appended within the document
        ' that owns it.
        xmlNode1 = xmldocSoap.ImportNode(xmldoc2.ChildNodes(1), True)
        xmlelemSend.AppendChild(xmlNode1)
        xmlelem.AppendChild(xmlelemSend)

        Waitdlg.Caption = "正在上传数据..."
        On Error GoTo 100
        XMLHTTP2.Open("POST", ko2000url, False)
        XMLHTTP2.setRequestHeader("Content-Type", "text/xml;charset=utf-8")
        XMLHTTP2.setRequestHeader("SOAPAction", cmdstr)

        XMLHTTP2.send(xmldocSoap.OuterXml)

        strReturn = XMLHTTP2.responseText

        ' Same rule as the file upload: any lowercase "true" in the reply counts as success.
        If InStr(1, strReturn, "true") <> 0 Then
            blnReturn = True
        Else
            blnReturn = False
        End If

        Waitdlg.Close()

        Return blnReturn

100:

        Waitdlg.Close()

        Return blnReturn

    End Function


    '下载
    Public Function DownloadXML(ByVal SQLprjid As String) As String
        Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在准备下载...", MdiMain.AppTitle)
        Dim xmlnodeFromServer As XmlNode
        Dim xmlelemSend As XmlElement
        Dim XMLHTTP2 As Object
        Dim cmdstr As String
        Dim xmlnodeNewsReturn As XmlNode
        Dim xmlelemBody As XmlElement
        Dim xmldoc2 As XmlDocument
        Dim strReturn As String

        Dim ko2000url As String

        '初始参数
        ko2000url = MdiMain.CmdArr(2)
        ' The request carries only prjID, and the whole reply becomes the result.
        cmdstr = "http://tempuri.org/GetAqjsXML"
        '建立XML文档 
        xmldoc2 = New XmlDocument

        Dim xmlelem As XmlElement
        Dim xmlelemRoot As XmlElement
        '==============組寫soap 協議內容==================================
        Waitdlg.Caption = "正在生成下载数据..."

        XMLHTTP2 = CreateObject("Microsoft.XMLHttp")

        xmlelemRoot = xmldoc2.CreateElement("soap:Envelope")
        xmlelemRoot.SetAttribute("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        xmlelemRoot.SetAttribute("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
        xmlelemRoot.SetAttribute("xmlns:soap", "http://schemas.xmlsoap.org/soap/envelope/")
        xmldoc2.AppendChild(xmlelemRoot)

        xmlelemBody = xmldoc2.CreateElement("soap:Body")
        xmlelemRoot.AppendChild(xmlelemBody)

        xmlelem = xmldoc2.CreateElement("GetAqjsXML")
        xmlelemBody.AppendChild(xmlelem)
        xmlelem.SetAttribute("xmlns", "http://tempuri.org/")

        xmlelemSend = xmldoc2.CreateElement("prjID")
        xmlelemSend.InnerText = SQLprjid
        xmlelem.AppendChild(xmlelemSend)

        Waitdlg.Caption = "正在下载数据..."
        On Error GoTo 100
        XMLHTTP2.Open("POST", ko2000url, False)
        XMLHTTP2.setRequestHeader("Content-Type", "text/xml;charset=utf-8")
        XMLHTTP2.setRequestHeader("SOAPAction", cmdstr)

        XMLHTTP2.send(xmldoc2.OuterXml)

        ' The reply is parsed and then serialized again, so the caller gets the full SOAP envelope
        ' and not just the result element. A reply that is not XML jumps to label 100, and
        ' strReturn is then still Nothing.
        xmldoc2.LoadXml(XMLHTTP2.responseText)
        strReturn = xmldoc2.OuterXml

        Waitdlg.Close()

        Return strReturn

100:

        Waitdlg.Close()

        Return strReturn
    End Function


    ''' <summary>
    ''' Logs in with the account, the password, the first network MAC address and the key from
    ''' MdiMain.GetDogKey against uUrl. It sets blnTestAccount from the resulting identity, and
    ''' returns False after showing a message when login fails or throws.
    ''' </summary>
    Public Function CheckWebUser(ByVal uUrl As String, ByVal uAccount As String, ByVal uPass As String) As Boolean
        Dim strIP As String
        Try
            strIP = ZalvaNo.Core.SystemHardware.GetFirstNetworkMac
            Dim bResult = ZalvaNo.Platform.Security.CPrincipal.Login(uAccount, uPass, strIP, 100, MdiMain.GetDogKey(), uUrl)
            If (bResult) Then
                ' If the login call reports success but the identity is still not authenticated,
                ' the given reason is shown, the result is forced to False, and the session is
                ' treated as a test account.
                If (WCFNet.ApplicationContext.User.Identity.IsAuthenticated) Then
                    Dim clientId = CType(WCFNet.ApplicationContext.User.Identity, ZalvaNo.Platform.Security.CIdentity).TestAccount
                    If (clientId) Then
                        blnTestAccount = True
                    Else
                        blnTestAccount = False
                    End If
                Else
                    blnTestAccount = True
                    MsgBox(CType(WCFNet.ApplicationContext.User.Identity, ZalvaNo.Platform.Security.CIdentity).UnAuthenticatedReson)
                    bResult = False
                End If
            Else
                blnTestAccount = True
                MsgBox("登陆失败!", vbExclamation, "登陆")
            End If
            ' This runs only on the non-exception path, so the captions are refreshed after both a
            ' successful and a rejected login.
            UpdateLoginState()
            Return bResult
        Catch ex As Exception
            Dim strInfo As String
            strInfo = ex.ToString
            If strInfo = "" Then
                MsgBox("服务器地址不正确!", vbExclamation, "登陆")
            ElseIf strInfo = "" Then
                MsgBox("帐户不正确!", vbExclamation, "登陆")
            ElseIf strInfo = "" Then
                MsgBox("密码不正确!", vbExclamation, "登陆")
            Else
                MsgBox(ex.Message, vbExclamation, "登陆")
            End If
            Return False
        End Try
    End Function
    ''' <summary>
    ''' 登陆
    ''' </summary>
    Function LoginWebUser() As Boolean
        Dim succ As System.Windows.Forms.DialogResult
        Dim frm = New GarlaVik.LoginFormSimpleNet(cfgDestInterrupt, GetDogKey(), "")
        frm.CanUnlineLogin = True
        frm.Activate()
        succ = frm.ShowDialog()
        UpdateLoginState()
        frm.Dispose()
        If succ = Windows.Forms.DialogResult.OK Then
            GetTestAccount()
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' 登出
    ''' </summary>
    Sub Logout()
        ' BlnLogin and the captions are not refreshed here; UpdateLoginState brings them in line
        ' with the new state.
        ZalvaNo.Platform.Security.CPrincipal.Logout()
    End Sub
    ''' <summary>
    ''' 上传网站可见的能力评估方案
    ''' </summary>
    Public Function UploadWebFangan(ByVal upNode As DevExpress.XtraTreeList.Nodes.TreeListNode) As Boolean
        Dim succ As Boolean
        Dim speed As Integer
        Dim SQLprjid As String

        Dim s As String
        s = SaveNodeDataToXML(upNode)
        Dim frm = New GarlaVik.ProjectUploadFormEx(s, upNode(0).ToString)
        UploadWebFangan = frm.ShowDialog = Windows.Forms.DialogResult.OK
        UpdateLoginState()
        frm.Dispose()

    End Function
    ''' <summary>
    ''' 保存某个方案的数据到XML中
    ''' </summary>
    Public Function SaveNodeDataToXML(ByVal upNode As DevExpress.XtraTreeList.Nodes.TreeListNode) As String
        Dim xmldoc2 As XmlDocument
        Dim xmlelem As XmlElement
        Dim xmlelemRoot As XmlElement
        Dim xmlattr As XmlElement
        Dim xmlnode As XmlNode
        Dim i As Long, ubound1 As Long
        Dim ProjTypeStr As String
        Dim subProjTypeStr As String
        Dim SubNodeName As String
        Dim data1 As String

        xmldoc2 = New XmlDocument

        xmlelemRoot = xmldoc2.CreateElement("PKPM")
        ' The document is still empty here, so Item(0) is Nothing and InsertBefore appends the
        ' declaration. The root appended next therefore comes second, which is what UploadAQJS
        ' relies on.
        xmlnode = xmldoc2.CreateProcessingInstruction("xml", "version=""1.0"" encoding=""GB2312""") '创建XML开始说明
        xmlnode = xmldoc2.InsertBefore(xmlnode, xmldoc2.ChildNodes.Item(0)) '插入到根节点之前
        xmlattr = xmlelemRoot
        xmlattr.SetAttribute("Name", "PKPM软件")
        xmldoc2.AppendChild(xmlelemRoot)
        '添加对XML文档的注释  
        xmldoc2.CreateComment("PKPM")

        ' The project type, subtype and project ID are taken by position from delimited fields of
        ' the node's Tag string, and a trailing "&" is cut off the subtype.
        ProjTypeStr = GetSubStr(upNode.Tag.ToString, 4, "&")
        subProjTypeStr = GetSubStr(upNode.Tag.ToString, 1, "〗")
        subProjTypeStr = GetSubStr(subProjTypeStr, 2, ",")
        If (subProjTypeStr.EndsWith("&")) Then
            subProjTypeStr = subProjTypeStr.Substring(0, subProjTypeStr.Length - 1)
        End If
        Dim strID = GetSubStr(upNode.Tag.ToString, 2, ",")
        '先加入共用数据
        For i = 1 To UBound(mstrdata)
            If Not Trim(mstrdata(i).strName) = "" Then
                ' A shared entry is kept only when the second "^" field of its value equals the
                ' project ID taken from the Tag.
                If GetSubStr(mstrdata(i).strValue, 2, "^").Equals(strID) Then '如果项目ID相等
                    xmlnode = xmldoc2.CreateNode(XmlNodeType.Element, "", Trim(mstrdata(i).strName), "")
                    xmlattr = CType(xmlnode, XmlElement)
                    xmlattr.SetAttribute("Value", mstrdata(i).strValue)
                    xmlelemRoot.AppendChild(xmlattr)
                End If
            End If
        Next i
        '加入单数据（但在“{}”前面为用户属性）
        For i = 1 To UBound(mProData)
            If Not Trim(mProData(i).strName) = "" Then
                If Trim(mProData(i).strName).Equals(ProjTypeStr) Then
                    SubNodeName = mProData(i).strName
                    ' "〗" and "$" in the name are replaced by fixed letter sequences, so a reader
                    ' has to reverse them to recover the name, while the Value attribute keeps the
                    ' raw value.
                    SubNodeName = Replace(SubNodeName, "〗", "KKKKKK")
                    SubNodeName = Replace(SubNodeName, "$", "DDDDDD")
                    xmlnode = xmldoc2.CreateNode(XmlNodeType.Element, "", SubNodeName, "")
                    xmlattr = CType(xmlnode, XmlElement)
                    xmlattr.SetAttribute("Value", mProData(i).strValue)
                    xmlelemRoot.AppendChild(xmlattr)
                End If
            End If
        Next i
        '加入多数据（但在“{}”前面为用户属性）
        For i = 1 To UBound(mProItemData)
            If Not Trim(mProItemData(i).strName) = "" Then
                ' A multi-item entry must match both the project type by name and the subtype
                ' through the second "," field of its value. Only "〗" is replaced in these names.
                If Trim(mProItemData(i).strName).Equals(ProjTypeStr) _
                    And GetSubStr(Trim(mProItemData(i).strValue), 2, ",").Equals(subProjTypeStr) Then
                    SubNodeName = mProItemData(i).strName
                    SubNodeName = Replace(SubNodeName, "〗", "KKKKKK")
                    xmlnode = xmldoc2.CreateNode(XmlNodeType.Element, "", SubNodeName, "")
                    xmlattr = CType(xmlnode, XmlElement)
                    xmlattr.SetAttribute("Value", mProItemData(i).strValue)
                    xmlelemRoot.AppendChild(xmlattr)
                End If
            End If
        Next i

        ' OuterXml is a .NET string, so the GB2312 in the declaration only takes effect if the
        ' text is later written out with that encoding.
        SaveNodeDataToXML = xmldoc2.OuterXml
        xmldoc2 = Nothing : xmlelemRoot = Nothing : xmlattr = Nothing : xmlnode = Nothing
    End Function
    ''' <summary>
    ''' 更新登陆状态
    ''' </summary>
    Public Sub UpdateLoginState()

        Dim frm = New GarlaVik.LoginFormSimpleNet(cfgDestInterrupt, GetDogKey(), "")
        '检索登陆状态
        If (frm.IsAuthenticated) Then
            If Not BlnLogin Then
                GetLoginInfo()
                BlnLogin = True
                MdiMain.frmM.biLogin.Caption = "管理平台: " & gLogin.UserName & " 已登陆"
                MdiMain.frmM.RepositoryItemButtonEdit1.Buttons(0).Caption = "登出"
            End If
        Else
            If BlnLogin Then
                BlnLogin = False
                MdiMain.frmM.biLogin.Caption = "管理平台: 未登陆"
                MdiMain.frmM.RepositoryItemButtonEdit1.Buttons(0).Caption = "登陆"
            End If
        End If
        frm.Dispose()
    End Sub

    Public Sub loadNews()
        Dim i As Integer, iCount As Integer
        Dim Item As ListViewItem
        Dim mRcd As DataTable
        Dim LvItems As ListView.ListViewItemCollection

        ' Rows come back ordered by id, and the list is cleared before they are added, so calling
        ' this again does not leave duplicates.
        mRcd = GetSQLiteData(sysConn, "Select * From NewsTable Order by id", "Table")
        LvItems = frmM.lvNews.Items

        '清理原信息
        LvItems.Clear()
        '加载新消息
        If mRcd.Rows.Count > 0 Then
            For i = 0 To mRcd.Rows.Count - 1
                Item = LvItems.Add(mRcd.Rows(i).Item("colTitle").ToString)
                Item.ImageIndex = 1
                ' Sub-items are added in a fixed order of id, content, date, publisher, url and
                ' remark, and code that reads them by index depends on that order.
                Item.SubItems.Add(mRcd.Rows(i).Item("id").ToString) 'id
                Item.SubItems.Add(mRcd.Rows(i).Item("colContent").ToString) 'content
                Item.SubItems.Add(mRcd.Rows(i).Item("colDate").ToString)
                Item.SubItems.Add(mRcd.Rows(i).Item("colPublisher").ToString)
                Item.SubItems.Add(mRcd.Rows(i).Item("colUrl").ToString) 'url
                Item.SubItems.Add(mRcd.Rows(i).Item("colRemark").ToString)
                ' The tooltip shows the content, a line break, then the publisher and the date in
                ' brackets, for example "text" on one line and "publisher  (date)" on the next.
                Item.ToolTipText = mRcd.Rows(i).Item("colContent").ToString & vbCrLf & mRcd.Rows(i).Item("colPublisher").ToString & "  (" & mRcd.Rows(i).Item("colDate").ToString & ")"
            Next
        End If
        LvItems = Nothing
        mRcd.Dispose()
        ' The news list and the version memo share one spot on the form, so one is hidden whenever
        ' the other is shown.
        frmM.MemoEdit1.Visible = False
        frmM.lvNews.Visible = True
    End Sub

    Public Sub SetVerMemo()
        Dim mSQL As String
        '查询当前插件最后更新信息
        Select Case gPublicType
            Case 1
                mSQL = "Select VerText From VerTable Where BlnSys=1 And FuncType=1"
            Case Else
                mSQL = "Select VerText From VerTable Where BlnSys=1 And FuncType=0"
        End Select

        frmM.MemoEdit1.Text = GetSQLiteString(sysConn, mSQL)
        frmM.MemoEdit1.Visible = True
        frmM.lvNews.Visible = False
    End Sub

    ''' <summary>
    ''' Showing the news currently displays the version memo instead of the news list.
    ''' </summary>
    Public Sub ShowNews()
        SetVerMemo()
    End Sub

End Module
