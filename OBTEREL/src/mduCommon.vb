''' <summary>
''' 公共过程：提示栏、工程数据初始化、工程树、按型号查找电器件、删除与移动节点、线缆组合、登录。
''' </summary>
Module mduCommon

    Public AppTitle As String = "PKPM施工现场临时用电设计软件"

    Declare Sub closenetkey_Cert Lib "_ipt.dll" ()

    '状态栏两格提示
    Public Sub SetPromptTxt(ByVal sAction As String, ByVal sPrompt As String)
        ' Each call overwrites both panels of the main MDI form's status bar: the action text goes
        ' in the first panel and the prompt in the second.
        My.Forms.MDIMain._ssbStatus_Panel1.Text = sAction
        My.Forms.MDIMain._ssbStatus_Panel2.Text = sPrompt
    End Sub

    '新建或打开工程前清空工程数据，设定计算常数
    Public Sub CommonData_Init()
        ' Each of the four lists is emptied and its counter set to 0. The loops elsewhere are
        ' bounded by iCur_Num_GX, iCur_Num_FPX and iCur_Num_EG, so those counters must be reset
        ' together with the lists.
        ZPX.Clear()
        GX.Clear()
        FPX.Clear()
        EG.Clear()
        iCur_Num_GX = 0
        iCur_Num_FPX = 0
        iCur_Num_EG = 0
        ' The current indices are set to -1, which lies outside every valid list index.
        iCur_Ind_ZPX = -1
        iCur_Ind_GX = -1
        iCur_Ind_FPX = -1
        Uxi = 0.38    '线电压(kV)
        Ct3 = 77      '三相四线制铜线的电压损失计算系数
        Cl3 = 46.3    '三相四线制铝线的电压损失计算系数
        fmin_Wire_Ac = 10   '架空铜线的最小截面(mm²)
        fmin_Wire_Aa = 16   '架空铝线的最小截面(mm²)
        ' A nonzero Kt survives re-initialisation, so only an unset 0 becomes 1.
        If Kt = 0 Then Kt = 1
        IsProjDirty = False
        IsCalContinue = False
    End Sub

    '按ZPX、GX、FPX重建工程树；节点名BYQ、ZPX序号、GX序号、FPX序号
    Public Sub TreeNode_Refresh()
        ' ZPX is walked by its Count, while GX and FPX are walked by their counters, which must
        ' therefore match the list sizes. Node keys are the list indices, which RenameNodes and
        ' Nodes.Find rely on. Every GX is scanned once per ZPX and every FPX once per matching GX.
        Dim i, j, k As Integer
        Dim nRoot, nZ, nG, nF As TreeNode
        With My.Forms.MDIMain.trnNode
            ' Redrawing is suspended until EndUpdate so the rebuild does not repaint the tree
            ' after each added node.
            .BeginUpdate()
            .Nodes.Clear()
            nRoot = .Nodes.Add("BYQ", "变压器")
            nRoot.ImageIndex = 0
            nRoot.SelectedImageIndex = 0
            For i = 0 To ZPX.Count - 1
                nZ = nRoot.Nodes.Add("ZPX" & i, ZPX(i).Name)
                nZ.ImageIndex = 1
                nZ.SelectedImageIndex = 1
                For j = 0 To iCur_Num_GX - 1
                    If GX(j).ZPXID = i Then
                        nG = nZ.Nodes.Add("GX" & j, GX(j).Name)
                        nG.ImageIndex = 2
                        nG.SelectedImageIndex = 2
                        For k = 0 To iCur_Num_FPX - 1
                            If FPX(k).GXID = j Then
                                nF = nG.Nodes.Add("FPX" & k, FPX(k).Name)
                                nF.ImageIndex = 4
                                nF.SelectedImageIndex = 4
                            End If
                        Next
                    End If
                Next
            Next
            .ExpandAll()
            .SelectedNode = nRoot
            .EndUpdate()
        End With
    End Sub

    '文件存在且不能独占打开时为真(例如已在字处理软件中打开)
    Public Function FileIsUsed(ByVal sFile As String) As Boolean
        ' A missing file counts as not in use and is never opened.
        If Not System.IO.File.Exists(sFile) Then Return False
        Try
            ' FileShare.None makes the open fail with IOException while any other process holds
            ' the file. The stream is closed at once.
            Using fs As New System.IO.FileStream(sFile, System.IO.FileMode.Open, System.IO.FileAccess.ReadWrite, System.IO.FileShare.None)
            End Using
            Return False
        Catch ex As System.IO.IOException
            Return True
        End Try
    End Function

    '工作目录：pkpm.ini所在的配置目录
    Public Function getCFGPath() As String
        Return Trim(getRegEntry("HKEY_LOCAL_MACHINE\software\pkpm\main\path", "cfg"))
    End Function

    Public Function getRegEntry(ByVal sKey As String, ByVal sName As String) As String
        Try
            ' Registry.GetValue returns Nothing when the key is absent and the "" default when the
            ' key exists without the value. Any exception also yields "".
            Dim v As Object = Microsoft.Win32.Registry.GetValue(sKey, sName, "")
            If v Is Nothing Then Return ""
            Return v.ToString
        Catch
            Return ""
        End Try
    End Function

    '返回不带扩展名的文件名，sPath得到带分隔符的目录
    Public Function GetFileName(ByVal sFullName As String, ByRef sPath As String) As String
        ' For "C:\a\b.txt", sPath becomes "C:\a\" and the result is "b". For a name with no
        ' directory, GetDirectoryName gives "", so sPath is "\".
        sPath = System.IO.Path.GetDirectoryName(sFullName) & "\"
        Return System.IO.Path.GetFileNameWithoutExtension(sFullName)
    End Function

    '用系统关联的程序打开文件；成功返回大于32的值
    Public Function ShellExecute(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
        Try
            ' With UseShellExecute the file opens in its associated program.
            Process.Start(New ProcessStartInfo(lpFile) With {.UseShellExecute = True})
            ' The result is 33 when the start succeeds and 2 when it throws, so callers testing
            ' for a value above 32 see success or failure.
            Return 33
        Catch
            Return 2
        End Try
    End Function

    Public Function HaveWord() As Boolean
        Try
            ' Late-bound creation succeeds only when Word automation is registered. The instance
            ' is quit immediately.
            Dim w As Object = CreateObject("Word.Application")
            w.Quit()
            Return True
        Catch
            Return False
        End Try
    End Function

    '数值转为不带多余零的字符串
    Public Function MyFloatToStr(ByVal v As Object) As String
        ' Rounding through Single drops trailing zeros and excess digits, so 2.50 gives "2.5".
        Return CSng(c2dbl(v)).ToString()
    End Function

    Public Function c2dbl(ByVal v As Object) As Double
        ' Nothing and DBNull give 0. Strings go through Val, which reads the leading number, so
        ' "12abc" gives 12 and "" gives 0. Any other type goes through CDbl, which can throw.
        If v Is Nothing OrElse IsDBNull(v) Then Return 0
        If TypeOf v Is String Then Return Val(v)
        Return CDbl(v)
    End Function

    '取以sSep分隔的第n段(从1起)，没有则为空串
    Public Function GetSubStr(ByVal s As String, ByVal n As Integer, ByVal sSep As String) As String
        If s Is Nothing Then Return ""
        Dim a() As String = Split(s, sSep)
        ' Numbering starts at 1, so GetSubStr("a,b,c", 2, ",") is "b". An n of 0 or 4 gives "".
        If n < 1 Or n > a.Length Then Return ""
        Return a(n - 1)
    End Function

    '标准截面表
    Public Sub InitWireArea()
        fWireArea.Clear()
        ' The areas are in ascending order, which WireAreaFindID depends on.
        fWireArea.AddRange(New Single() {1, 1.5, 2.5, 4, 6, 10, 16, 25, 35, 50, 70, 95, 120, 150, 185, 240, 300})
        iWireAreaNum = fWireArea.Count
    End Sub

    '不小于x的第一个标准截面的序号，超出时为最大截面
    Public Function WireAreaFindID(ByVal x As Single) As Short
        Dim i As Short
        For i = 0 To iWireAreaNum - 1
            ' For x = 20 the result is index 7 (25). For x = 400 no area qualifies and the result
            ' is 16 (300). InitWireArea must run first.
            If fWireArea(i) >= x Then Return i
        Next
        Return iWireAreaNum - 1
    End Function

    Public Function WireFind(ByVal sName As String) As dWire
        For Each w As dWire In Wire
            ' A clone of the first match on trimmed names is returned, so callers can edit it
            ' without touching the catalogue. With no match, a new default object is returned.
            If Trim(w.Name) = Trim(sName) Then Return w.Clone
        Next
        Return New dWire
    End Function

    '电缆按"型号截面"或型号查找
    Public Function CableFind(ByVal sName As String) As dCable
        For Each c As dCable In Cable
            ' The first pass matches the trimmed name followed by Section, the same form WireText
            ' writes for cables. The second pass matches the name alone and returns the first
            ' cable of that model.
            If Trim(c.Name) & c.Section = Trim(sName) Then Return c.Clone
        Next
        For Each c As dCable In Cable
            If Trim(c.Name) = Trim(sName) Then Return c.Clone
        Next
        Return New dCable
    End Function

    Public Function SwitchFind(ByVal sName As String) As dSwitch
        For Each s As dSwitch In Switch
            If Trim(s.Name) = Trim(sName) Then Return s.Clone
        Next
        Return New dSwitch
    End Function

    Public Function DaoSwiFind(ByVal sName As String) As dDaoSwi
        For Each s As dDaoSwi In DaoSwi
            If Trim(s.Name) = Trim(sName) Then Return s.Clone
        Next
        Return New dDaoSwi
    End Function

    Public Function FuseFind(ByVal sName As String) As dFuse
        For Each s As dFuse In Fuse
            If Trim(s.Name) = Trim(sName) Then Return s.Clone
        Next
        Return New dFuse
    End Function

    Public Function Creep_ProtFind(ByVal sName As String) As dCreep_Prot
        For Each s As dCreep_Prot In CrePrt
            If Trim(s.Name) = Trim(sName) Then Return s.Clone
        Next
        Return New dCreep_Prot
    End Function

    Public Function TransFind(ByVal sName As String) As dTransformer
        For Each s As dTransformer In Transformer
            If Trim(s.Name) = Trim(sName) Then Return s.Clone
        Next
        Return New dTransformer
    End Function

    '删除分配箱的全部设备组
    Public Sub DelEG(ByVal iFPX As Integer)
        ' RemoveAll returns the number of groups removed, which keeps iCur_Num_EG equal to
        ' EG.Count.
        iCur_Num_EG -= EG.RemoveAll(Function(g) g.FPXID = iFPX)
    End Sub

    '删除分配箱及其设备组，其后的分配箱序号前移
    Public Sub DelFPX(ByVal iFPX As Integer, ByVal iGX As Integer, ByVal bDelEG As Boolean)
        If bDelEG Then DelEG(iFPX)
        FPX.RemoveAt(iFPX)
        iCur_Num_FPX -= 1
        ' When iGX is -1 the count update is skipped. DelGX passes -1 because it removes the whole
        ' GX.
        If iGX >= 0 And iGX < GX.Count Then GX(iGX).Num_FPX -= 1
        For Each g As dElect_Group In EG
            ' Groups of later boxes shift down one so their FPXID still points at the same box.
            If g.FPXID > iFPX Then g.FPXID -= 1
        Next
    End Sub

    '删除干线及其分配箱，其后的干线序号前移
    Public Sub DelGX(ByVal iGX As Integer, ByVal iZPX As Integer)
        Dim k As Integer
        ' The loop walks downward because each DelFPX shifts the indices above k. Going from the
        ' top keeps the indices not yet visited valid.
        For k = iCur_Num_FPX - 1 To 0 Step -1
            If FPX(k).GXID = iGX Then DelFPX(k, -1, True)
        Next
        GX.RemoveAt(iGX)
        iCur_Num_GX -= 1
        If iZPX >= 0 And iZPX < ZPX.Count Then ZPX(iZPX).Num_GX -= 1
        For Each f As dFPX In FPX
            If f.GXID > iGX Then f.GXID -= 1
        Next
    End Sub

    '删除总配箱及其干线，其后的总配箱序号前移
    Public Sub DelZPX(ByVal iZPX As Integer)
        Dim j As Integer
        ' The loop walks downward for the same reason as in DelGX. Passing -1 skips the Num_GX
        ' update on a ZPX that is about to be removed.
        For j = iCur_Num_GX - 1 To 0 Step -1
            If GX(j).ZPXID = iZPX Then DelGX(j, -1)
        Next
        ' ZPX has no counter variable; its Count is used directly.
        ZPX.RemoveAt(iZPX)
        For Each g As dGX In GX
            If g.ZPXID > iZPX Then g.ZPXID -= 1
        Next
    End Sub

    '在序号iID处插入了总配箱：原序号不小于iID的总配箱后移一位，改其干线的ZPXID与树节点名
    Public Sub MoveDownZPXID(ByVal iID As Integer)
        For Each g As dGX In GX
            ' This runs after an insertion at iID. For an insertion at 2, a GX with ZPXID 2
            ' becomes 3 and still points at the box it belonged to.
            If g.ZPXID >= iID Then g.ZPXID += 1
        Next
        RenameNodes("ZPX", iID)
    End Sub

    Public Sub MoveDownGXID(ByVal iID As Integer)
        For Each f As dFPX In FPX
            If f.GXID >= iID Then f.GXID += 1
        Next
        RenameNodes("GX", iID)
    End Sub

    Public Sub MoveDownFPXID(ByVal iID As Integer)
        For Each g As dElect_Group In EG
            If g.FPXID >= iID Then g.FPXID += 1
        Next
        RenameNodes("FPX", iID)
    End Sub

    Private Sub RenameNodes(ByVal sPrefix As String, ByVal iID As Integer)
        Dim n As Integer, found() As TreeNode
        ' Renaming runs from the top down, so key n becomes n+1 only after the old n+1 has already
        ' moved up, and no two nodes share a key. Only numbers 500 down to iID are checked.
        For n = 500 To iID Step -1
            found = My.Forms.MDIMain.trnNode.Nodes.Find(sPrefix & n, True)
            If found.Length > 0 Then found(0).Name = sPrefix & (n + 1)
        Next
    End Sub

    '计算后组合各级线路的规格文字(sWire)与所选线缆的安全载流量(fWireI)
    Public Sub CombineWire()
        Dim i As Integer
        ' ZPX is walked by its Count; the other levels are walked by their counters.
        For i = 0 To ZPX.Count - 1
            With ZPX(i)
                .sWire = WireText(.WireType, .Wire, .Cable, .NArea, .PEArea)
                .fWireI = WireCurrent(.WireType, .Wire, .Cable, .WireFS_Type, .CableFS_Type)
            End With
        Next
        For i = 0 To iCur_Num_GX - 1
            With GX(i)
                .sWire = WireText(.WireType, .Wire, .Cable, .NArea, .PEArea)
                .fWireI = WireCurrent(.WireType, .Wire, .Cable, .WireFS_Type, .CableFS_Type)
            End With
        Next
        For i = 0 To iCur_Num_FPX - 1
            With FPX(i)
                .sWire = WireText(.WireType, .Wire, .Cable, .NArea, .PEArea)
                .fWireI = WireCurrent(.WireType, .Wire, .Cable, .WireFS_Type, .CableFS_Type)
            End With
        Next
        For i = 0 To iCur_Num_EG - 1
            With EG(i)
                .sWire = WireText(.WireType, .Wire, .Cable, .NArea, .PEArea)
                .fWireI = WireCurrent(.WireType, .Wire, .Cable, .WireFS_Type, .CableFS_Type)
                ' A group's branch wire uses its FPX's wire type and laying methods, so FPXID must
                ' be a valid FPX index.
                .sFWire = WireText(FPX(.FPXID).WireType, .FWire, .FCable, .FNArea, .FPEArea)
                .fFWireI = WireCurrent(FPX(.FPXID).WireType, .FWire, .FCable, FPX(.FPXID).WireFS_Type, FPX(.FPXID).CableFS_Type)
            End With
        Next
    End Sub

    '导线：型号-3×相线截面+1×N线截面+1×PE线截面；电缆：型号与截面
    Private Function WireText(ByVal iType As Short, ByVal w As dWire, ByVal c As dCable, ByVal fN As Single, ByVal fPE As Single) As String
        ' For an overhead wire named "ABC-500" with Area 25, fN 16 and fPE 16, the text is
        ' "ABC-3×25+1×16+1×16". A zero N or PE area leaves that part out.
        If iType = WIRETYPE_LOW Then
            If w Is Nothing OrElse w.ID < 0 Then Return "未选择"
            Dim s As String = Trim(w.Name)
            ' Everything from the first hyphen onward is dropped from the model name.
            If InStr(s, "-") > 0 Then s = Left(s, InStr(s, "-") - 1)
            s = s & "-3×" & w.Area
            If fN > 0 Then s = s & "+1×" & fN
            If fPE > 0 Then s = s & "+1×" & fPE
            Return s
        Else
            If c Is Nothing OrElse c.dID < 0 Then Return "未选择"
            Return Trim(c.Name) & c.Section
        End If
    End Function

    Private Function WireCurrent(ByVal iType As Short, ByVal w As dWire, ByVal c As dCable, ByVal iWireFS As Short, ByVal iCableFS As Short) As String
        If iType = WIRETYPE_LOW Then
            If w Is Nothing OrElse w.ID < 0 Then Return "0"
            ' The method returns a string, "0" when nothing is selected. A steel pipe reads
            ' Is_Renamed, a plastic pipe reads Ip, and any other laying reads Ia.
            Select Case iWireFS
                Case WIRE_FS_PIPE_STEEL : Return CStr(w.Is_Renamed)
                Case WIRE_FS_PIPE_PLASTIC : Return CStr(w.Ip)
                Case Else : Return CStr(w.Ia)
            End Select
        Else
            If c Is Nothing OrElse c.dID < 0 Then Return "0"
            ' A cable laid as CABLE_FS_EARTH reads Id; any other laying reads Ia.
            If iCableFS = CABLE_FS_EARTH Then Return CStr(c.Id)
            Return CStr(c.Ia)
        End If
    End Function

    '云平台登录：登录对话框，成功后读试用账号标志
    Public Function LoginWebUser() As Boolean
        Dim succ As System.Windows.Forms.DialogResult
        Dim frm = New GarlaVik.LoginFormSimpleNet(cfgDestInterrupt, 27, "")
        frm.CanUnlineLogin = True
        succ = frm.ShowDialog()
        ' The dialog is disposed once it closes. Only an OK result counts as success.
        frm.Dispose()
        Return succ = DialogResult.OK
    End Function

    Public Sub Logout()
        ZalvaNo.Platform.Security.CPrincipal.Logout()
    End Sub

End Module
