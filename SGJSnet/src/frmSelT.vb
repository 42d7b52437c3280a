' Lets the user pick one node diagram from a DevExpress gallery, preview it and send it to an
' external drawing program for editing. ShowMe parses a semicolon-separated argument string into
' folders and options, then shows the form modally. Load fills the gallery from a name list chosen
' by type and flag, then restores the last choice from the "Info" section of the ini file. A
' single click only previews an item; a double click on an item or on the preview first writes ini
' keys through WriteProInfo and then runs the drawing program on the work folder. Only the OK
' button writes the choice back.
Imports System.IO
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraBars.Ribbon.ViewInfo

Partial Public Class frmSelT
    '---------------------------------------------------------------------------------------
    ' Procedure : ShowMe 显示本窗体
    ' DateTime  : 2008-9-20 13:04
    ' fun       :
    ' prame     :strT 外部输入的路径等信息
    '           :strOutT 输出的节点信息
    '           :lngT  类型
    ' memo      :这个窗体用来显示各节点图，修改节点图中的数值
    '---------------------------------------------------------------------------------------
    Private mIniFileName As String
    ''' <summary>
    ''' Template folder built from field 1 plus "TTT\"; it holds the original .wmf of every node
    ''' name, which is copied into the work folder before editing.
    ''' </summary>
    Private mSourceDir As String
    Private mWorkDir As String
    ''' <summary>
    ''' Type code 1 to 8 from field 4; it picks the name list in Load and is part of the per-type
    ''' ini key "strSelectdExistFile" &amp; type.
    ''' </summary>
    Private mlngType As Integer
    ''' <summary>
    ''' Flag from field 3; CBool turns "0" into False and "1" into True, and it swaps one subset of
    ''' node names for another in Load.
    ''' </summary>
    Private mblnMG As Boolean
    Private mAppPath As String
    ''' <summary>
    ''' Semicolon-separated node names, e.g. "JieDian3;JieDian5" for type 4 with the flag set; each
    ''' name is both the gallery item Tag and the base file name.
    ''' </summary>
    Private strLoadJieDian As String
    Private CurItem1 As String
    ''' <summary>
    ''' Current node name; every file path, WriteProInfo and SetScript key off it, and the mouse
    ''' handlers set it together with mSelectItem.
    ''' </summary>
    Private CurItem2 As String
    Private mSelectItem As String
    Private strJieMianNo As String
    Private strLoadJieMian As String
    'strT格式为"ini文件位置;work路径;连墙件拉墙,对拉生根位置;拉墙件连桁架外边 0 否则1;mlngType"
    Public Sub ShowMe(ByVal strT As String, ByRef strOutT As String, ByVal lngT As Integer, ByVal blnMG As Boolean)

        ' Field 1 is concatenated with no separator, so it must already end in a backslash; only
        ' the work folder is normalised below.
        mIniFileName = GetSubStr(strT, 1, ";") & "TowFA.ini"
        mSourceDir = GetSubStr(strT, 1, ";") & "TTT\"
        mWorkDir = GetSubStr(strT, 2, ";")
        If Not mWorkDir.EndsWith("\") Then
            mWorkDir = mWorkDir & "\"
        End If
        ' Field 5 is the app path; the ini, template and work paths all come from fields 1 and 2.
        mblnMG = CBool(GetSubStr(strT, 3, ";"))
        mlngType = CInt(GetSubStr(strT, 4, ";"))
        mAppPath = GetSubStr(strT, 5, ";")

        ' Modal, owned by the main MDI form; control returns to the caller only after one of the
        ' buttons or the window closes the form.
        Me.ShowDialog(MdiMain.frmM)
    End Sub

    Private Sub frmSelT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        '第一列表与第二列表联动，从第二个列表中选择一个节点图后，按确定。

        Select Case mlngType '截面类型列表。
            ' Even types drop JieDian11–13 from the list of the odd type before them; types 3, 4,
            ' 7 and 8 also drop JieDian00, 01 and 2. Types 5–8 use JieDian4, 9 and 10 where types
            ' 1–4 use JieDian3, 7 and 8. Any other type leaves the list empty, and ProcessAlbums
            ' then loads nothing.
            Case 1
                If mblnMG Then
                    strLoadJieDian = "JieDian00;JieDian01;JieDian2;JieDian3;JieDian5;JieDian11;JieDian12;JieDian13"
                Else
                    strLoadJieDian = "JieDian00;JieDian01;JieDian2;JieDian6;JieDian7;JieDian8;JieDian11;JieDian12;JieDian13"
                End If
            Case 2
                If mblnMG Then
                    strLoadJieDian = "JieDian00;JieDian01;JieDian2;JieDian3;JieDian5"
                Else
                    strLoadJieDian = "JieDian00;JieDian01;JieDian2;JieDian6;JieDian7;JieDian8"
                End If
            Case 3
                If mblnMG Then
                    strLoadJieDian = "JieDian3;JieDian5;JieDian11;JieDian12;JieDian13"
                Else
                    strLoadJieDian = "JieDian6;JieDian7;JieDian8;JieDian11;JieDian12;JieDian13"
                End If
            Case 4
                If mblnMG Then
                    strLoadJieDian = "JieDian3;JieDian5"
                Else
                    strLoadJieDian = "JieDian6;JieDian7;JieDian8"
                End If
            Case 5
                If mblnMG Then
                    strLoadJieDian = "JieDian00;JieDian01;JieDian2;JieDian4;JieDian5;JieDian11;JieDian12;JieDian13"
                Else
                    strLoadJieDian = "JieDian00;JieDian01;JieDian2;JieDian6;JieDian9;JieDian10;JieDian11;JieDian12;JieDian13"
                End If
            Case 6
                If mblnMG Then
                    strLoadJieDian = "JieDian00;JieDian01;JieDian2;JieDian4;JieDian5"
                Else
                    strLoadJieDian = "JieDian00;JieDian01;JieDian2;JieDian6;JieDian9;JieDian10"
                End If
            Case 7
                If mblnMG Then
                    strLoadJieDian = "JieDian4;JieDian5;JieDian11;JieDian12;JieDian13"
                Else
                    strLoadJieDian = "JieDian6;JieDian9;JieDian10;JieDian11;JieDian12;JieDian13"
                End If
            Case 8
                If mblnMG Then
                    strLoadJieDian = "JieDian4;JieDian5"
                Else
                    strLoadJieDian = "JieDian6;JieDian9;JieDian10"
                End If
        End Select

        '为画廊加上图片
        ProcessAlbums(strLoadJieDian, False)
        ' First name of the list, e.g. "JieDian00" for type 1.
        CurItem1 = GetSubStr(strLoadJieDian, 1, ";")

        '记录选择的节点图
        Dim objini As New WINIF
        objini.Fname = mIniFileName
        objini.Lpname = "Info"
        ' The saved selection is kept per type, but CurItem2 is one shared key. If it names an
        ' item that is not in this gallery, nothing is checked or previewed, though SetScript
        ' still shows its tip.
        mSelectItem = objini.GetString("strSelectdExistFile" & mlngType.ToString, "")
        CurItem2 = objini.GetString("CurItem2", "")
        If mSelectItem = "" Then
            ' Falls back to the first gallery item, so the gallery must not be empty at this
            ' point.
            mSelectItem = mainGallery.Gallery.Groups.Item(0).Items(0).Tag.ToString
        End If
        '一开始初始化默认显示节点1

        If CurItem2 = "" Then
            CurItem2 = mainGallery.Gallery.Groups.Item(0).Items(0).Tag.ToString
        End If

        For Each itemShower As GalleryItem In mainGallery.Gallery.Groups.Item(0).Items
            If itemShower.Tag.ToString.Equals(CurItem2) Then
                itemShower.Checked = True
                mSelectItem = CurItem2
                LabelControl2.Text = itemShower.Caption
                ' The preview prefers an edited copy in the work folder and falls back to the
                ' untouched template.
                If Not File.Exists(mWorkDir & CurItem2 & ".wmf") Then
                    Me.selPictureEdit.LoadAsync(mSourceDir & itemShower.Tag.ToString & ".wmf")
                Else
                    Me.selPictureEdit.LoadAsync(mWorkDir & CurItem2 & ".wmf")
                End If
                Me.selPictureEdit.Tag = CurItem2
            End If
        Next itemShower
        SetScript(CurItem2)
        strJieMianNo = GetSubStr(strLoadJieMian, 1, ";")

    End Sub
    ''' <summary>
    ''' Rebuilds the first gallery group from a semicolon list; an empty list returns at once and
    ''' leaves the gallery as it was.
    ''' </summary>
    Private Sub ProcessAlbums(ByVal strItem As String, Optional ByVal blnCopy As Boolean = False)
        If strItem = "" Then
            Exit Sub
        End If
        Dim size As System.Drawing.Size
        size.Width = 200
        size.Height = 200

        mainGallery.Gallery.ImageSize = size

        ' BeginUpdate/EndUpdate wrap the rebuild, and EndUpdate sits in Finally so redrawing
        ' resumes even if a bitmap fails to load.
        mainGallery.Gallery.BeginUpdate()
        Try
            ' Clearing first lets a repeat call replace the items instead of adding duplicates.
            mainGallery.Gallery.Groups.Item(0).Items.Clear()
            '顺序加载data下的图片
            Dim strSource As String = strItem
            Dim I As Integer
            ' Fields are read by 1-based position, up to the count that getNumStr returns. Each
            ' thumbnail is app.path\bmp\<name>.bmp.
            For I = 1 To CInt(getNumStr(strSource, ";"))
                Dim strPic As String = app.path() & "\bmp\" & GetSubStr(strSource, I, ";") & ".bmp"
                Dim item As GalleryItem = New GalleryItem
                ' Caption is "图" plus the ordinal from GetNum, e.g. "JieDian2" gives "图三".
                item.Caption = "图" & GetNum(GetSubStr(strSource, I, ";"))
                Dim pic As FileStream = New FileStream(strPic, FileMode.Open, FileAccess.Read)
                pic.Close()
                item.Image = Image.FromFile(strPic)
                ' The Tag keeps the bare node name, which every handler reads back as the key.
                item.Tag = GetSubStr(strSource, I, ";")
                mainGallery.Gallery.Groups.Item(0).Items.Add(item)
            Next
        Finally
            mainGallery.Gallery.EndUpdate()
        End Try
    End Sub

    '-----------------------------------------------------------------------------------------
    ' Procedure : WriteProInfo 写进度文件
    ' DateTime  : 2008-9-23 11:03
    ' fun       :
    ' prame     :
    ' memo      :
    '-----------------------------------------------------------------------------------------
    Private Sub WriteProInfo()
        ' Writes the ini keys for the drawing step; both double-click handlers call it just before
        ' they start the drawing program.
        Dim objini As New WINIF
        objini.Fname = mIniFileName
        objini.Lpname = "Info"
        objini.WriString("CurTu", "27")
        ' BlnNew is "True" only when <work>\<name>.T is absent. The gallery double click deletes
        ' that file first, so it always writes "True", while the preview double click may write
        ' "False".
        If IO.File.Exists(mWorkDir & CurItem2 & ".T") Then
            objini.WriString("BlnNew", "False")
        Else
            objini.WriString("BlnNew", "True")
        End If
        objini.WriString("strPicName", CurItem2)

        ' Each node name maps to a fixed four-number string. Some names share one, e.g. JieDian7
        ' to 10 all write the same value. A name not listed writes no strOther and leaves any
        ' earlier value in place.
        Select Case CurItem2
            Case "JieDian00"
                objini.WriString("strOther", "72,126,1489,1828")
            Case "JieDian01"
                objini.WriString("strOther", "-463,14,883,1814")
            Case "JieDian2"
                objini.WriString("strOther", "-740,401,699,1513")
            Case "JieDian3"
                objini.WriString("strOther", "-2118,-284,817,1126")
            Case "JieDian4"
                objini.WriString("strOther", "-2118,-284,817,1126")
            Case "JieDian5"
                objini.WriString("strOther", "-2068,-381,-645,1244")
            Case "JieDian6"
                objini.WriString("strOther", "-2068,-381,-645,1244")
            Case "JieDian7"
                objini.WriString("strOther", "-2111,-721,-773,1748")
            Case "JieDian8"
                objini.WriString("strOther", "-2111,-721,-773,1748")
            Case "JieDian9"
                objini.WriString("strOther", "-2111,-721,-773,1748")
            Case "JieDian10"
                objini.WriString("strOther", "-2111,-721,-773,1748")
            Case "JieDian11"
                objini.WriString("strOther", "-2143,-481,-831,783")
            Case "JieDian12"
                objini.WriString("strOther", "-2143,-481,-831,783")
            Case "JieDian13"
                objini.WriString("strOther", "-2143,-481,-831,783")
        End Select
    End Sub

    '保存修改后的节点图
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton1.Click
        ' Saves the choice under the per-type key and the shared CurItem2 key; Load reads both
        ' back next time.
        Dim objini As New WINIF
        objini.Fname = mIniFileName
        objini.Lpname = "Info"
        objini.WriString("strSelectdExistFile" & mlngType.ToString, mSelectItem)
        objini.WriString("CurItem2", mSelectItem)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing the ini, but work files already changed by a double click remain.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Me.Close()
    End Sub
    '按条件选择出图形，并保存进度文件
    Private Sub mainGallery_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mainGallery.MouseDoubleClick

        ' Double clicking an item discards any earlier edit of it: the work .T and .wmf are
        ' deleted and the template copied again.
        Dim hitInfo As RibbonHitInfo = Me.mainGallery.CalcHitInfo(e.Location)

        If Not hitInfo.InGalleryItem Then
            Exit Sub
        End If
        mSelectItem = hitInfo.GalleryItem.Tag.ToString  '选择的图形编号
        CurItem2 = hitInfo.GalleryItem.Tag.ToString
        ' A double click raises MouseDown first, so the item is usually checked already and this
        ' block is skipped. A right-button double click on an unchecked item clears every check
        ' and checks nothing.
        If Not hitInfo.GalleryItem.Checked Then
            ClearGalleryItemsCheckState(Me.mainGallery)

            If e.Button = MouseButtons.Left Then
                hitInfo.GalleryItem.Checked = True
            End If
        End If
        ' The deletes are needed because File.Copy without overwrite throws when the target
        ' exists.
        If System.IO.File.Exists(mWorkDir & CurItem2 & ".T") Then
            System.IO.File.Delete(mWorkDir & CurItem2 & ".T")
        End If
        If System.IO.File.Exists(mWorkDir & CurItem2 & ".wmf") Then
            System.IO.File.Delete(mWorkDir & CurItem2 & ".wmf")
        End If
        File.Copy(mSourceDir & CurItem2 & ".wmf", mWorkDir & CurItem2 & ".wmf")
        WriteProInfo()
        '画图
        If Not ModShell.SuperShell(app.path() & "\FangAnTu.exe 20", Me.mWorkDir, -1, ModShell.enSW.SW_NORMAL, ModShell.enPriority_Class.HIGH_PRIORITY_CLASS) Then
            MsgBox("画图出错!!")
            Exit Sub
        End If
        '改变label的值为双击的图号
        Me.LabelControl2.Text = hitInfo.GalleryItem.Caption

        ' Reloads from the work copy, which now holds the output of the drawing program.
        Me.selPictureEdit.LoadAsync(mWorkDir & CurItem2 & ".wmf")
        Me.selPictureEdit.Tag = CurItem2

        SetScript(CurItem2)
    End Sub
    ''' <summary>
    ''' Single click only previews: it never copies or deletes files and never starts the drawing
    ''' program.
    ''' </summary>
    Private Sub mainGallery_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles mainGallery.MouseDown

        Dim hitInfo As RibbonHitInfo = Me.mainGallery.CalcHitInfo(e.Location)

        If Not hitInfo.InGalleryItem Then
            Exit Sub
        End If
        mSelectItem = hitInfo.GalleryItem.Tag.ToString  '选择的图形编号
        CurItem2 = hitInfo.GalleryItem.Tag.ToString
        ' For an item that is already checked, only the current name is updated; the preview and
        ' tip are not reloaded.
        If hitInfo.GalleryItem.Checked Then
            Exit Sub
        End If
        ClearGalleryItemsCheckState(Me.mainGallery)

        If e.Button = MouseButtons.Left Then
            hitInfo.GalleryItem.Checked = True
        End If

        '改变label的值为所选的图号
        Me.LabelControl2.Text = hitInfo.GalleryItem.Caption

        ' Same preference as Load: the edited work copy if present, otherwise the template.
        If Not File.Exists(mWorkDir & CurItem2 & ".wmf") Then
            Me.selPictureEdit.LoadAsync(mSourceDir & CurItem2 & ".wmf")
        Else
            Me.selPictureEdit.LoadAsync(mWorkDir & CurItem2 & ".wmf")
        End If
        Me.selPictureEdit.Tag = CurItem2


        SetScript(CurItem2)


    End Sub
    ''' <summary>
    ''' Unchecks every item in every group, so at most one item stays checked after a click.
    ''' </summary>
    Private Sub ClearGalleryItemsCheckState(ByVal gallery As GalleryControl)
        For Each itemGroup As GalleryItemGroup In gallery.Gallery.Groups
            For Each item As GalleryItem In itemGroup.Items
                item.Checked = False
            Next item
        Next itemGroup
    End Sub

    ''' <summary>
    ''' Cuts the 7-character "JieDian" prefix and maps the rest to a Chinese ordinal by list
    ''' position, not by digit value: "00" gives 一, "01" gives 二, "2" gives 三, up to "13" gives 十四.
    ''' An unknown suffix returns "", and a name shorter than 7 characters makes Substring throw.
    ''' </summary>
    Private Function GetNum(ByVal strT As String) As String
        '注意在这里是根据编号给出序号
        GetNum = ""
        strT = strT.Substring(7)
        Select Case strT
            Case "00"
                GetNum = "一"
            Case "01"
                GetNum = "二"
            Case "2"
                GetNum = "三"
            Case "3"
                GetNum = "四"
            Case "4"
                GetNum = "五"
            Case "5"
                GetNum = "六"
            Case "6"
                GetNum = "七"
            Case "7"
                GetNum = "八"
            Case "8"
                GetNum = "九"
            Case "9"
                GetNum = "十"
            Case "10"
                GetNum = "十一"
            Case "11"
                GetNum = "十二"
            Case "12"
                GetNum = "十三"
            Case "13"
                GetNum = "十四"
        End Select

    End Function

    ''' <summary>
    ''' Shows the tip bitmap and description for a node group. JieDian00/01 use JieDian_2, JieDian2
    ''' uses _3, JieDian3–5 use _5, JieDian6–10 use _1, and JieDian11–13 use _4.
    ''' </summary>
    Private Sub SetScript(ByVal CurItem As String)
        '选择工程
        Dim SelectItem As String
        If CurItem = "" Then
            Exit Sub
        End If

        ' The old tip image is cleared before the async load, so a name with no case leaves the
        ' tip blank while the label keeps its old text.
        Me.tipPictureEdit.EditValue = ""
        SelectItem = CurItem
        Select Case SelectItem
            Case "JieDian00"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_2.bmp")
                Me.LabelControl1.Text = "说明：拉绳与墙的节点"
            Case "JieDian01"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_2.bmp")
                Me.LabelControl1.Text = "说明：拉绳与墙的节点"
            Case "JieDian2"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_3.bmp")
                Me.LabelControl1.Text = "说明：拉绳与主梁的节点"
            Case "JieDian3"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_5.bmp")
                Me.LabelControl1.Text = "说明：主梁与墙的节点"
            Case "JieDian4"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_5.bmp")
                Me.LabelControl1.Text = "说明：主梁与墙的节点"
            Case "JieDian5"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_5.bmp")
                Me.LabelControl1.Text = "说明：主梁与墙的节点"
            Case "JieDian6"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_1.bmp")
                Me.LabelControl1.Text = "说明：主梁与墙的节点"
            Case "JieDian7"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_1.bmp")
                Me.LabelControl1.Text = "说明：主梁与墙的节点"
            Case "JieDian8"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_1.bmp")
                Me.LabelControl1.Text = "说明：主梁与墙的节点"
            Case "JieDian9"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_1.bmp")
                Me.LabelControl1.Text = "说明：主梁与墙的节点"
            Case "JieDian10"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_1.bmp")
                Me.LabelControl1.Text = "说明：主梁与墙的节点"
            Case "JieDian11"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_4.bmp")
                Me.LabelControl1.Text = "说明：支杆与墙的节点"
            Case "JieDian12"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_4.bmp")
                Me.LabelControl1.Text = "说明：支杆与墙的节点"
            Case "JieDian13"
                Me.tipPictureEdit.LoadAsync(app.path() & "\bmp\" & "JieDian_4.bmp")
                Me.LabelControl1.Text = "说明：支杆与墙的节点"
            Case ""
        End Select

    End Sub

    ''' <summary>
    ''' Unlike the gallery double click, this keeps an existing work copy, so a diagram can be
    ''' edited again on top of earlier changes; the template is copied only when the work .wmf is
    ''' missing.
    ''' </summary>
    Private Sub selPictureEdit_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles selPictureEdit.DoubleClick

        If Not System.IO.File.Exists(mWorkDir & CurItem2 & ".wmf") Then  '这里是不信任ini文件有无， 而是直接判断文件的有无，而不用判断节点上的结果
            System.IO.File.Copy(mSourceDir & CurItem2 & ".wmf", mWorkDir & CurItem2 & ".wmf")
        End If
        WriteProInfo()  '调用写文件操作
        If Not ModShell.SuperShell(app.path() & "\FangAnTu.exe 20", Me.mWorkDir, -1, ModShell.enSW.SW_NORMAL, ModShell.enPriority_Class.HIGH_PRIORITY_CLASS) Then
            MsgBox("画图出错!!")
            Exit Sub
        End If
        ' Shows the redrawn work copy once the drawing program reports success.
        Me.selPictureEdit.LoadAsync(mWorkDir & CurItem2 & ".wmf")
        Me.selPictureEdit.Tag = CurItem2
    End Sub
End Class
