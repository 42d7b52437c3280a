''' <summary>
''' The beam support form's drawing export, used by the slab support forms (frmSuportTemplate,
''' frmSupportBan and their _SH copies) before they start pkpm3d.exe in the configuration folder.
''' Only this member of the form is written here: it writes TowFA.ini into getCFGPath() with the
''' picture number ([Info] CurTu, BlnNew) and the frame's stored values under their own names
''' ([Data]), the way the scheme forms write TowFA.ini for their drawings.
''' </summary>
Partial Public Class frmSupportBeam
    Inherits BaseForm

    ' The stored values of the support frame handed to the drawing.
    Public Shared ReadOnly FrameKeys() As String = {"横向间距与排距", "横立柱纵向间距", "梁底横向钢管距离", "脚手架步距", _
        "脚手架搭设高度", "立杆上端伸出至模板支撑点的长度", "楼板现浇厚度", "计算楼板的宽度", "计算楼板的跨度", "钢管外径"}

    Public Function WriteProFile(Optional ByVal CurTu As Integer = 1, Optional ByVal blnNew As Boolean = True) As Boolean
        Dim strPath As String = getCFGPath()
        If strPath = "" Then Return False
        Dim strFile As String = strPath & "TowFA.ini"
        ' A new file each time, so no value of another drawing stays behind.
        If System.IO.File.Exists(strFile) Then System.IO.File.Delete(strFile)
        Dim myini As New WINIF
        myini.Fname = strFile
        myini.Lpname = "Info"
        myini.WriString("CurTu", CStr(CurTu))
        myini.WriString("BlnNew", CStr(blnNew))
        myini.Lpname = "Data"
        For Each strKey As String In FrameKeys
            If Data.FindValue(strKey, "") <> -1 Then myini.WriString(strKey, Data.getdata(Data.FindValue(strKey, "")))
        Next
        myini = Nothing
        Return True
    End Function
End Class
