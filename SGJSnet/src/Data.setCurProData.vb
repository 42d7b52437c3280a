' Builds one comma-joined parameter string for the current calculation type and stores it in
' gstrToFangAnData. The sign passed in picks one of four groups of keys: fastener-type scaffold,
' cantilevered scaffold, unloading platform, or beam side-form followed by beam and slab support.
' For each key, FindValue gives an index that getdata then reads. When FindValue returns -1, the
' code appends a fixed default instead, so each key read still fills its slot and the order of
' fields stays fixed. Option Strict Off lets getdata results be compared with numbers and joined
' into strings without explicit conversions.
Option Strict Off
Option Explicit On

Imports DevExpress.XtraEditors
Imports TXTextControl
Imports System.Drawing.Printing
Imports SGJSnet.ReportData
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Views.Base
Imports SGJSnet.mdlData
Imports DevExpress.XtraGrid.Columns
Imports SGJSnet.mdlPublic
Imports SGJSnet.modGlobal
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Partial Module Data
    ''' <summary>
    ''' Returns True whenever execution reaches the end, whether or not strSign matched any case.
    ''' The useful result is the side effect on gstrToFangAnData. The fields carry no labels, so a
    ''' value is identified only by its position in the string.
    ''' </summary>
    Function setCurProData(ByVal strSign As String) As Boolean
        Dim i As Integer
        Dim strData As String = ""

        ' On every normal exit this is replaced by the True set at the end.
        setCurProData = False

        ' Signs are matched as exact strings, and several signs share one group. For example,
        ' "201706001", "20023" and "202108004" all produce the same 12-field fastener-type layout.
        Select Case strSign
            Case "201706001", "20023", "202108004"
                ' The first field of each group is assigned rather than appended, so the string
                ' never starts with a comma. Each later field adds its own leading comma. A
                ' default is the literal text that takes the place of a missing value.
                i = FindValue("扣件式立杆的横距", "")
                If i <> -1 Then strData = getdata(i) Else strData = "1.2"
                i = FindValue("扣件式立杆的纵距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.2"
                i = FindValue("扣件式步距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.5"
                i = FindValue("扣件式双管的高度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0.00"
                i = FindValue("扣件式内排架距离墙体长度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0.3"
                i = FindValue("扣件式脚手架搭设高度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",20.0"
                i = FindValue("扣件式连墙件布置", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                i = FindValue("扣件式横杆布置", "")
                If i <> -1 Then
                    ' Only zero versus nonzero is kept. A stored 2 becomes ",1", a stored 0
                    ' becomes ",0", and a missing key also gives ",1". The comparison with the
                    ' integer 0 relies on Option Strict Off to convert whatever getdata returns.
                    If getdata(i) = 0 Then strData = strData & ",0" Else strData = strData & ",1"
                Else
                    strData = strData & ",1"
                End If
                i = FindValue("扣件式小横杆上大横杆根数", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                i = FindValue("扣件式脚手架布置", "")
                If i <> -1 Then
                    ' This is the same zero/nonzero reduction as the bar-layout field above, and
                    ' it also defaults to 1.
                    If getdata(i) = 0 Then strData = strData & ",0" Else strData = strData & ",1"
                Else
                    strData = strData & ",1"
                End If
                i = FindValue("扣件式脚手板类型", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",3"
                i = FindValue("扣件式栏杆档板类型", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",3"
            ' With no keys found, this group yields
            ' "1.05,1.2,1.5,0.50,20.0,1,1,1,1,3,3,0,1.6,2.0,1,9", which is 16 fields before the
            ' optional secondary-beam pair.
            Case "20024", "20025"
                i = FindValue("悬挑式立杆的横距", "")
                If i <> -1 Then strData = getdata(i) Else strData = "1.05"
                i = FindValue("悬挑式立杆的纵距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.2"
                i = FindValue("悬挑式步距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.5"
                i = FindValue("悬挑式横向水平杆外伸长度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0.50"
                i = FindValue("悬挑式脚手架搭设高度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",20.0"
                i = FindValue("悬挑式连墙件布置", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                i = FindValue("悬挑式横杆布置", "")
                If i <> -1 Then
                    ' Like the fastener-type layout flag, any nonzero stored value collapses to 1.
                    If getdata(i) = 0 Then strData = strData & ",0" Else strData = strData & ",1"
                Else
                    strData = strData & ",1"
                End If
                i = FindValue("悬挑式小横杆上大横杆根数", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                i = FindValue("悬挑式单双排脚手架类型", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                i = FindValue("悬挑式脚手板类型", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",3"
                i = FindValue("悬挑式栏杆档板类型", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",3"

                ' The cantilever-beam fields follow the 11 scaffold fields. These are the
                ' anchoring, overhang and section values used for the support beam.
                i = FindValue("悬挑式阳台作为锚固长度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0"
                i = FindValue("悬挑式水平支撑梁悬挑长度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.6"
                i = FindValue("悬挑式水平支撑梁锚固长度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",2.0"
                i = FindValue("悬挑式截面特征", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                i = FindValue("悬挑式工字钢型号", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",9"

                ' Two secondary-beam fields are appended only when glngSign equals 20, which gives
                ' 18 fields instead of 16. The field count for signs "20024" and "20025" therefore
                ' depends on glngSign as well as on strSign.
                If glngSign = 20 Then
                    i = FindValue("悬挑式次梁截面特征", "")
                    If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                    i = FindValue("悬挑式次梁工字钢型号", "")
                    If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",9"
                End If

            ' With no keys found, this group yields the nine fields
            ' "3.00,2.50,1.00,0.50,1,0,3,4,1".
            Case "20021"
                i = FindValue("卸料平台计算宽度", "")
                If i <> -1 Then strData = getdata(i) Else strData = "3.00"
                i = FindValue("卸料平台水平钢梁悬挑长度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",2.50"
                i = FindValue("卸料平台第一道支撑与墙的距离", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.00"
                i = FindValue("卸料平台支撑间距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0.50"
                i = FindValue("卸料平台次梁槽钢距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                i = FindValue("卸料平台次梁槽钢悬臂", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0"
                i = FindValue("卸料平台次梁槽钢型号", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",3"
                i = FindValue("卸料平台主梁槽钢型号", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",4"
                i = FindValue("卸料平台钢丝绳规格型号", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"

            ' This group has three parts in a fixed order: 20 side-form fields, then 10
            ' beam-bottom support fields, then 11 slab-support fields. The slab-support keys
            ' depend on whether strSign is "10019".
            Case "10034", "10021", "10019", "10020", "202006004", "202108007", "202108008", "202108009"
                i = FindValue("大梁侧模断面宽度", "")
                If i <> -1 Then strData = getdata(i) Else strData = "1200"
                i = FindValue("大梁侧模断面高度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",2000"
                i = FindValue("大梁侧模支设方式", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0"
                i = FindValue("大梁侧模面板材料", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                i = FindValue("大梁侧模内龙骨支撑数量", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",5"
                i = FindValue("大梁侧模外龙骨间距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",500"
                i = FindValue("大梁侧模内龙骨间距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",500"
                i = FindValue("大梁侧模对拉螺栓断面跨度方向间距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1000"
                i = FindValue("大梁侧模对拉螺栓道数", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",3"
                i = FindValue("大梁侧模对拉螺栓水平间距", "")
                ' The bolt spacing can itself be a comma list. Turning its commas into ^ keeps it
                ' in one field, so "400,600,600" becomes "400^600^600", the same shape as the
                ' default. Without this, every later field would shift by the number of extra
                ' commas. No other field gets this replacement.
                If i <> -1 Then strData = strData & "," & Replace(getdata(i), ",", "^") Else strData = strData & ",400^600^600"
                i = FindValue("大梁侧模内龙骨厚度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",3"
                i = FindValue("大梁侧模外龙骨厚度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",3"
                i = FindValue("大梁侧模内龙骨宽度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",50"
                i = FindValue("大梁侧模内龙骨高度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",100"
                i = FindValue("大梁侧模外龙骨宽度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",50"
                i = FindValue("大梁侧模外龙骨高度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",100"
                i = FindValue("大梁侧模内龙骨龙骨材料", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1"
                i = FindValue("大梁侧模内龙骨截面类型", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0"
                i = FindValue("大梁侧模外龙骨龙骨材料", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0"
                i = FindValue("大梁侧模外龙骨截面类型", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0"


                ' This starts the beam-bottom support part. Several of its keys end in 2, which
                ' keeps them apart from the similarly named slab keys used further down.
                i = FindValue("梁两侧立杆间距", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.20"
                i = FindValue("立杆上端伸出至模板支撑点的长度2", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0.2"
                i = FindValue("梁底木方宽度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",60"
                i = FindValue("梁底木方高度", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",80"
                i = FindValue("梁底增加承重立杆根数", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",3"
                i = FindValue("梁底木方根数", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",4"
                i = FindValue("梁底是否增加承重立杆2", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0"
                i = FindValue("梁高梁底增加承重杆间距调整", "")
                ' These two defaults are descriptive text rather than numbers, so the finished
                ' string mixes numeric and text fields.
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",软件自动调整"
                i = FindValue("顶托内托梁材料选择", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",木方: 100×100mm"
                i = FindValue("梁底支撑小横杆间距2", "")
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0.4"

                ' For "10019" the slab part reads keys with different names. The other seven signs
                ' in this case share one set of names. The defaults are identical in both
                ' branches, so only where the value comes from differs.
                If strSign = "10019" Then
                    i = FindValue("模板支架支架梁底支撑形式", "")
                Else
                    i = FindValue("板高支架梁底支撑形式", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0"
                If strSign = "10019" Then
                    i = FindValue("模板支架木方的间隔距离", "")
                Else
                    i = FindValue("木方的间隔距离", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",300"
                If strSign = "10019" Then
                    i = FindValue("模板支架木方的截面宽度", "")
                Else
                    i = FindValue("木方的截面宽度", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",50"
                If strSign = "10019" Then
                    i = FindValue("模板支架木方的截面高度", "")
                Else
                    i = FindValue("木方的截面高度", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",80"
                If strSign = "10019" Then
                    ' For "10019" this reads the same key already read for the beam-bottom support
                    ' material, so that value appears twice in the string.
                    i = FindValue("顶托内托梁材料选择", "")
                Else
                    i = FindValue("板高顶托内托梁材料选择", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",木方: 100×100mm"

                ' The slab thickness default is 0.20 in either branch. The remaining slab keys for
                ' signs other than "10019" mostly end in 1.
                If strSign = "10019" Then
                    i = FindValue("计算楼板的厚度", "")
                Else
                    i = FindValue("楼板现浇厚度1", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0.20"
                If strSign = "10019" Then
                    i = FindValue("立杆上端伸出至模板支撑点的长度", "")
                Else
                    i = FindValue("立杆上端伸出至模板支撑点的长度1", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",0.2"
                If strSign = "10019" Then
                    i = FindValue("脚手架搭设高度", "")
                Else
                    i = FindValue("脚手架搭设高度1", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",4.00"
                If strSign = "10019" Then
                    i = FindValue("脚手架步距", "")
                Else
                    i = FindValue("脚手架步距1", "")
                End If
                ' The step and spacing defaults here (1.50, 1.20, 1.20) apply only when the
                ' sign-specific key is missing.
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.50"
                If strSign = "10019" Then
                    i = FindValue("横向间距与排距", "")
                Else
                    i = FindValue("横向间距与排距1", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.20"
                If strSign = "10019" Then
                    i = FindValue("横立柱纵向间距", "")
                Else
                    i = FindValue("横立柱纵向间距1", "")
                End If
                If i <> -1 Then strData = strData & "," & getdata(i) Else strData = strData & ",1.20"

        End Select

        ' This is written on every call. An unmatched sign leaves strData at its initial value,
        ' and that value still replaces whatever was stored before.
        gstrToFangAnData = strData

        setCurProData = True

    End Function
End Module
