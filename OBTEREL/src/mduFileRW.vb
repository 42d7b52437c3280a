''' <summary>
''' Moves electrical-project data between Jet databases opened through ADO and the in-memory lists
''' and module-level variables the rest of the program uses. ConnectDatabase opens the project file,
''' runs MendDB to add any missing columns, checks the stored version and opens one shared recordset
''' per table. ReadDatabase then fills the GX, ZPX, FPX and EG lists and the defaults, and
''' SaveDatabase writes them back by emptying each table and appending every list entry. A second
''' path does the same for the device library: ConnectDevDB, then ReadDevDB and ReadParaFormDB, then
''' SaveDevDB and SaveParaToDB. Each Read or Save routine expects its Connect routine to have run
''' first on the same shared recordsets.
''' </summary>
Module mduFileRW
    ''' <summary>
    ''' Copies a template or source file into the work folder under a new project name, with FileExt
    ''' appended. Nothing is copied when the source path is not found.
    ''' </summary>
    Sub CreatProjectDataFile(ByVal sWorkPath As String, ByVal NewFileName As String, ByVal SourFilePathName As String)

        Dim DestFilePathName As String
        ' Errors before the copy are suppressed; a failed copy raises its error to the caller.
        On Error Resume Next
        ' The parts are joined with no separator, so sWorkPath must already end with a path
        ' separator. For example, a folder ending in a backslash, the name P1 and FileExt give the
        ' folder path followed by P1 and the extension.
        DestFilePathName = sWorkPath & NewFileName & FileExt
        ' Dir returns an empty string when nothing matches the path, which is taken to mean the
        ' source is missing.
        If Dir(SourFilePathName, FileAttribute.Directory) = "" Then
            MsgBox("路径" & SourFilePathName & "不存在！", MsgBoxStyle.Critical, AppTitle)
            Exit Sub
        End If
        On Error GoTo 0
        FileCopy(SourFilePathName, DestFilePathName)

    End Sub

    ''' <summary>
    ''' Opens the project database named by sCur_DB_Name and leaves Dbcon, VersionRe, ZPXRe, GXRe,
    ''' FPXRe, EGRe and ProInfo open for the other routines in this module. It returns True unless
    ''' the stored version is rejected. Errors from opening the file or a table are not caught here
    ''' and reach the caller.
    ''' </summary>
    Function ConnectDatabase() As Boolean
        ' The result starts as True, so every path that does not hit the version rejection reports
        ' success.
        ConnectDatabase = True
        Dbcon = New ADODB.Connection
        Dbcon.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        Dbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sCur_DB_Name
        Dbcon.Open()
        ' MendDB must run before any recordset is opened so that each recordset, and the field
        ' names ReadDatabase and SaveDatabase use, already includes the columns it adds.
        MendDB(Dbcon)
        VersionRe = New ADODB.Recordset
        VersionRe.ActiveConnection = Dbcon
        VersionRe.LockType = ADODB.LockTypeEnum.adLockOptimistic
        VersionRe.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        VersionRe.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        VersionRe.Source = "Select * from 总信息"
        VersionRe.Open()
        ' An empty 总信息 table skips the version check entirely, and the project is accepted.
        If VersionRe.RecordCount > 0 Then
            VersionRe.MoveFirst()
            ' Only three values of the first field pass: empty, "3.0" and Vision. Any other value
            ' rejects the file. For example, "2.0" fails all three tests and is refused here,
            ' while UpDataBase accepts only "2.0" as an import source.
            If VersionRe.Fields(0).Value.ToString <> "" And VersionRe.Fields(0).Value.ToString <> "3.0" And VersionRe.Fields(0).Value.ToString <> Vision Then
                MsgBox("此工程是旧版本建立的，要打开此工程，请选用导入功能!", , AppTitle)
                ' The current database name is cleared on rejection, and the connection is closed
                ' before returning False, so no recordset is left open on a refused file.
                sCur_DB_Name = ""
                VersionRe.Close()
                Dbcon.Close()
                Return False
            End If
        End If

        ' The five recordsets below share one setup: client cursor, keyset cursor type and
        ' optimistic locking. AddNew and Update on them write straight to the project file.
        ZPXRe = New ADODB.Recordset
        ZPXRe.ActiveConnection = Dbcon
        ZPXRe.LockType = ADODB.LockTypeEnum.adLockOptimistic
        ZPXRe.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        ZPXRe.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        ZPXRe.Source = "Select * from 总配箱表"
        ZPXRe.Open()
        GXRe = New ADODB.Recordset
        GXRe.ActiveConnection = Dbcon
        GXRe.LockType = ADODB.LockTypeEnum.adLockOptimistic
        GXRe.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        GXRe.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        GXRe.Source = "Select * from 干线表"
        GXRe.Open()
        FPXRe = New ADODB.Recordset
        FPXRe.ActiveConnection = Dbcon
        FPXRe.LockType = ADODB.LockTypeEnum.adLockOptimistic
        FPXRe.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        FPXRe.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        FPXRe.Source = "Select * from 分配箱表"
        FPXRe.Open()
        EGRe = New ADODB.Recordset
        EGRe.ActiveConnection = Dbcon
        EGRe.LockType = ADODB.LockTypeEnum.adLockOptimistic
        EGRe.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        EGRe.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        EGRe.Source = "Select * from 电机组表"
        EGRe.Open()
        ProInfo = New ADODB.Recordset
        ProInfo.ActiveConnection = Dbcon
        ProInfo.LockType = ADODB.LockTypeEnum.adLockOptimistic
        ProInfo.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        ProInfo.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        ProInfo.Source = "Select * from 工程设置"
        ProInfo.Open()
    End Function
    ''' <summary>
    ''' Imports the rows of a project file at DB_Name into the database already open on Dbcon. The
    ''' current database's tables are replaced, not merged. The function returns True only after all
    ''' four tables are copied. Each early exit shows a message and returns False with the source
    ''' connection closed.
    ''' </summary>
    Function UpDataBase(ByRef DB_Name As String) As Boolean
        Dim Condb As ADODB.Connection
        Dim re_dest As ADODB.Recordset
        Dim re_Sour As ADODB.Recordset
        Dim i As Object
        Dim j As Int16
        Dim JText As String
        Dim TableName As Object

        ' False is the result for the three early exits below. Only the end of the loop sets True.
        UpDataBase = False
        Condb = New ADODB.Connection
        Condb.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        ' Condb opens the file being imported. Dbcon must already be open from ConnectDatabase,
        ' because re_Sour writes through it.
        Condb.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DB_Name
        Condb.Open()
        re_dest = New ADODB.Recordset
        re_dest.ActiveConnection = Condb
        re_dest.LockType = ADODB.LockTypeEnum.adLockOptimistic
        re_dest.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        re_dest.CursorLocation = ADODB.CursorLocationEnum.adUseClient

        re_Sour = New ADODB.Recordset
        re_Sour.ActiveConnection = Dbcon
        re_Sour.LockType = ADODB.LockTypeEnum.adLockOptimistic
        re_Sour.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        re_Sour.CursorLocation = ADODB.CursorLocationEnum.adUseClient

        JText = "Select * from 总信息"
        re_dest.Source = JText
        re_dest.Open()
        ' An empty 总信息 table in the import file means there is nothing to take.
        If re_dest.RecordCount = 0 Then
            MsgBox("该工程没有内容可以导入!", , AppTitle)
            re_dest.Close()
            Condb.Close()
            Exit Function
        End If
        If re_dest.Fields(0).Value = Vision Then
            MsgBox("此版本已经是最新版本了!", , AppTitle)
            re_dest.Close()
            Condb.Close()
            Exit Function
        End If
        ' Only "2.0" can be imported. For example, a file marked "3.0" that is not equal to Vision
        ' still stops here.
        If re_dest.Fields(0).Value <> "2.0" Then
            MsgBox("对不起，此版本不能转换!", , AppTitle)
            re_dest.Close()
            Condb.Close()
            Exit Function
        End If
        re_dest.Close()
        ' The tables are handled in a fixed order: 干线表, 电机组表, 分配箱表, then 总信息. 总配箱表 and 工程设置 are
        ' not copied by this loop.
        For i = 1 To 4
            If i = 1 Then
                TableName = "干线表"
            End If
            If i = 2 Then
                TableName = "电机组表"
            End If
            If i = 3 Then
                TableName = "分配箱表"
            End If
            If i = 4 Then
                TableName = "总信息"
            End If
            JText = "Select * from " & TableName

            ' The current database's table is emptied before the matching rows are read from the
            ' import file. A failure later in the same pass leaves that table empty.
            Dbcon.Execute("Delete * From " & TableName)
            re_dest.Source = JText

            re_Sour.Source = JText

            re_dest.Open()
            re_Sour.Open()
            ' An empty source table only leaves the target emptied. No rows are added.
            If re_dest.RecordCount > 0 Then
                re_dest.MoveFirst()
                While Not re_dest.EOF
                    ' Each AddNew while a new row is still pending commits that row first, so only
                    ' the last row needs the explicit Update after the loop.
                    re_Sour.AddNew()
                    ' Copying starts at field 1, so field 0 is copied by position for no table.
                    ' Both tables must list their fields in the same order, because values are
                    ' matched by index, not by name.
                    For j = 1 To re_dest.Fields.Count - 1
                        re_Sour.Fields(j).Value = re_dest.Fields(j).Value
                    Next
                    ' For 总信息 the skipped field 0 is set to Vision, so the imported project is
                    ' stamped with the current version and passes the check in ConnectDatabase
                    ' next time.
                    If i = 4 Then
                        re_Sour.Fields(0).Value = Vision
                    End If
                    re_dest.MoveNext()
                End While
                re_Sour.Update()
            End If
            re_dest.Close()
            re_Sour.Close()
        Next
        Condb.Close()
        UpDataBase = True

    End Function
    ''' <summary>
    ''' Writes the module's default settings into the current ProInfo record. No AddNew is called,
    ''' so ProInfo must already be positioned on an existing row. Several columns that
    ''' ReadProjSetting reads, such as 保护级别, 小功率电机 and the 普通 and 成套 material columns, are not
    ''' written here.
    ''' </summary>
    Sub SaveProjSetting()
        ProInfo!场外线路电压.Value = fDef_OutV
        ProInfo!导线温度.Value = Kt
        ProInfo!允许电压降.Value = fDef_GX_deltaU
        ProInfo!增容系数.Value = fDef_TransZR
        ProInfo!总线长度.Value = fDef_ZPX_Len
        ProInfo!同期系数.Value = fDef_ZPX_Kx
        ProInfo!干线需要系数.Value = fDef_GX_Kx
        ProInfo!干线功率因素.Value = fDef_GX_Cosin_Fai
        ProInfo!分配箱需要系数.Value = fDef_FPX_Kx
        ProInfo!分配箱功率因素.Value = fDef_FPX_Cosin_Fai
        ProInfo!wmftype.Value = fDef_WMF_Type
        ProInfo!haspe.Value = fDef_PE_Type
        ProInfo.Update()
    End Sub

    ''' <summary>
    ''' Loads the project defaults from the current ProInfo row into module variables. An empty 工程设置
    ''' table leaves every variable at its previous value.
    ''' </summary>
    Sub ReadProjSetting()
        ' State 0 is a closed recordset, so it is reopened with the Source set in ConnectDatabase.
        If ProInfo.State = 0 Then ProInfo.Open()
        If ProInfo.RecordCount > 0 Then
            fDef_OutV = ProInfo!场外线路电压.Value
            Kt = ProInfo!导线温度.Value
            ' A stored 导线温度 above 5 is replaced by 1. For example, 7 becomes 1, while 5 is kept.
            If Kt > 5 Then Kt = 1
            fDef_GX_deltaU = ProInfo!允许电压降.Value
            fDef_TransZR = ProInfo!增容系数.Value
            fDef_ZPX_Len = ProInfo!总线长度.Value
            fDef_ZPX_Kx = ProInfo!同期系数.Value
            iDef_Cre_Class = ProInfo!保护级别.Value
            iDef_Swi_Type = ProInfo!小功率电机.Value
            fDef_GX_Kx = ProInfo!干线需要系数.Value
            fDef_GX_Cosin_Fai = ProInfo!干线功率因素.Value
            fDef_FPX_Kx = ProInfo!分配箱需要系数.Value
            fDef_FPX_Cosin_Fai = ProInfo!分配箱功率因素.Value

            fDef_WMF_Type = ProInfo!wmftype.Value
            fDef_PE_Type = ProInfo!haspe.Value

            iDef_ZXWire_Type = ProInfo!总线.Value
            iDef_Wire_Type = ProInfo!普通线芯材料.Value
            iDef_Insu_Type = ProInfo!普通绝缘材料.Value
            iDef_WireFS_Type = ProInfo!普通敷设方式.Value
            iDef_Tao_Dia = ProInfo!普通套管直径.Value
            iDef_CableFS_Type = ProInfo!成套敷设方式.Value
            iDef_Cable_Type = ProInfo!成套绝缘材料.Value
            iDef_CableInsu_Type = ProInfo!成套线芯材料.Value

        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the in-memory project from the open recordsets. The order of the steps is required.
    ''' Project info and defaults are read first, because the default 总配箱 uses them. GX is loaded
    ''' before ZPX, because ZPX needs iCur_Num_GX. GX is also loaded before FPX, because each FPX
    ''' increments its parent's Num_FPX.
    ''' </summary>
    Sub ReadDatabase()
        ' With Resume Next, a failing field read or a bad index skips to the next statement
        ' instead of stopping. A missing column or a null value therefore leaves the earlier value
        ' in place, and loading continues.
        On Error Resume Next
        If VersionRe.State = 0 Then VersionRe.Open()
        If VersionRe.RecordCount > 0 Then
            VersionRe.MoveFirst()
            DBVersion = VersionRe!Version.Value
            sCur_PRJ_Name = VersionRe!PrjName.Value
            sCur_PRJ_Address = VersionRe!PrjAddress.Value
            sCur_StructType = VersionRe!StructType.Value
            sCur_PlanTimeLimit = VersionRe!PlanTimeLimit.Value
            sCur_Area = VersionRe!Area.Value
            sCur_TotalHeight = VersionRe!TotalHeight.Value
            sCur_Layers = VersionRe!Layers.Value
            sCur_NormalHeight = VersionRe!NormalHeight.Value
            sCur_PrepareCompany = VersionRe!PrepareComp.Value
            sCur_Preparer = VersionRe!Preparer.Value
        End If

        ReadProjSetting()

        If GXRe.State = 0 Then GXRe.Open()
        ' iCur_Num_GX is assigned even when the table is empty. The GX list is cleared only when
        ' there are rows, so with an empty table the list keeps its old entries while the counter
        ' is 0.
        iCur_Num_GX = GXRe.RecordCount
        If iCur_Num_GX > 0 Then
            GXRe.MoveFirst()
            Dim ii As Int16
            Dim g As dGX
            GX.Clear()
            For ii = 0 To iCur_Num_GX - 1
                g = New dGX
                g.Name = GXRe!Name.Value
                g.Len_Renamed = GXRe!Len.Value
                ' Num_FPX starts at 0 and is rebuilt from the FPX rows further down, not read from
                ' the stored column.
                g.Num_FPX = 0
                g.Kx = GXRe!Kx.Value
                g.Cosin_Fai = GXRe!Cosin_Fai.Value
                g.VType = GXRe!VType.Value
                g.WireType = GXRe!WireType.Value
                g.CableFS_Type = GXRe!CableFS_Type.Value
                g.WireFS_Type = GXRe!WireFS_Type.Value
                g.WireCore_Type = GXRe!WireCore_Type.Value
                g.TaoDia = GXRe!TaoDia.Value
                g.WireInsuType = GXRe!WireInsuType.Value
                g.CableInsuType = GXRe!CableInsuType.Value
                ' A ZPXID value that compares equal to Nothing is stored as 0, so the line is
                ' attached to the first ZPX entry.
                If GXRe!ZPXID.Value = Nothing Then
                    g.ZPXID = 0
                Else
                    g.ZPXID = GXRe!ZPXID.Value
                End If
                GX.Add(g)
                GXRe.MoveNext()
            Next
        End If

        ' Unlike GX and FPX, the ZPX list is always cleared, so it ends with either the stored
        ' rows or exactly one default entry.
        If ZPXRe.State = 0 Then ZPXRe.Open()
        ZPX.Clear()
        If ZPXRe.RecordCount > 0 Then
            ZPXRe.MoveFirst()

            Dim ii As Int16
            Dim g As dZPX
            For ii = 0 To ZPXRe.RecordCount - 1
                g = New dZPX
                g.Name = ZPXRe!Name.Value
                g.Num_GX = ZPXRe!Num_GX.Value
                g.Kx = ZPXRe!Kx.Value
                g.Len_Renamed = ZPXRe!Len.Value
                g.WireType = ZPXRe!WireType.Value
                g.WireCore_Type = ZPXRe!WireCore_Type.Value
                g.CableFS_Type = ZPXRe!CableFS_Type.Value
                g.WireFS_Type = ZPXRe!WireFS_Type.Value
                g.WireInsuType = ZPXRe!WireInsuType.Value
                g.CableInsuType = ZPXRe!CableInsuType.Value
                g.TaoDia = ZPXRe!TaoDia.Value
                g.SwiType = ZPXRe!SwiType.Value
                g.CreClass = ZPXRe!CreClass.Value
                g.CrePos = ZPXRe!CrePos.Value

                ZPX.Add(g)
                ZPXRe.MoveNext()
            Next
        Else
            ' With no stored 总配箱 row, a single default one is built from the values
            ' ReadProjSetting just loaded. It is given all iCur_Num_GX lines.
            Dim zpx1 As New dZPX
            zpx1.Name = "总配箱"
            zpx1.Num_GX = iCur_Num_GX
            zpx1.Kx = fDef_ZPX_Kx
            zpx1.Len_Renamed = fDef_ZPX_Len
            zpx1.WireType = iDef_ZXWire_Type
            zpx1.WireFS_Type = iDef_WireFS_Type
            zpx1.CableFS_Type = iDef_CableFS_Type
            zpx1.WireInsuType = iDef_Insu_Type
            zpx1.CableInsuType = iDef_CableInsu_Type
            zpx1.TaoDia = iDef_Tao_Dia
            zpx1.SwiType = iDef_Swi_Type
            zpx1.CreClass = iDef_Cre_Class
            ' The core material comes from the plain-wire default when WireType equals
            ' WIRETYPE_LOW, and from the cable default otherwise.
            If zpx1.WireType = WIRETYPE_LOW Then zpx1.WireCore_Type = iDef_Wire_Type Else zpx1.WireCore_Type = iDef_Cable_Type
            zpx1.CrePos = 1

            ZPX.Add(zpx1)
        End If
        If FPXRe.State = 0 Then FPXRe.Open()
        ' As with GX, the counter is set even when the table is empty, but the FPX list is cleared
        ' only when there are rows.
        iCur_Num_FPX = FPXRe.RecordCount
        If iCur_Num_FPX > 0 Then
            FPXRe.MoveFirst()
            Dim ii As Int16
            Dim g As dFPX
            FPX.Clear()
            For ii = 0 To iCur_Num_FPX - 1
                g = New dFPX
                g.Name = FPXRe!Name.Value
                g.Num_EG = FPXRe!Num_EG.Value
                g.Kx = FPXRe!Kx.Value
                g.Cosin_Fai = FPXRe!Cosin_Fai.Value
                g.Len_Renamed = FPXRe!Len.Value
                ' A GXID value that compares equal to Nothing falls back to 0. This GXID is then
                ' used as a position in the GX list, so it must be below iCur_Num_GX.
                If FPXRe!GXID.Value = Nothing Then
                    g.GXID = 0
                Else
                    g.GXID = FPXRe!GXID.Value
                End If
                ' Num_FPX for each GX is counted here. For example, three FPX rows with GXID 1
                ' leave GX(1).Num_FPX at 3.
                GX(g.GXID).Num_FPX += 1
                g.VType = FPXRe!VType.Value
                g.WireType = FPXRe!WireType.Value
                g.CableFS_Type = FPXRe!CableFS_Type.Value
                g.WireFS_Type = FPXRe!WireFS_Type.Value
                g.WireCore_Type = FPXRe!WireCore_Type.Value
                g.TaoDia = FPXRe!TaoDia.Value
                g.WireInsuType = FPXRe!WireInsuType.Value
                g.CableInsuType = FPXRe!CableInsuType.Value
                g.CrePos = FPXRe!CrePos.Value

                g.GroupType = FPXRe!GroupType.Value
                FPX.Add(g)
                FPXRe.MoveNext()
            Next
        End If

        ' EG rows are loaded one FPX index at a time, so the EG list comes out grouped by FPXID in
        ' ascending order. A row whose FPXID is not between 0 and iCur_Num_FPX - 1 is never
        ' loaded. iCur_Num_EG and the EG list change only when the table has at least one row.
        If EGRe.State = 0 Then EGRe.Open()
        If EGRe.RecordCount > 0 Then
            Dim ii As Int16, idx As Int16 = 0, k As Int16
            Dim j As dElect_Group
            EG.Clear()
            For ii = 0 To iCur_Num_FPX - 1
                EGRe.Close()
                ' EGRe is reopened with a filter on each pass, and it stays filtered on the last
                ' FPX index afterwards. SaveDatabase then appends through this same recordset.
                EGRe.Source = "select * from 电机组表 where FPXID=" & ii
                EGRe.Open()
                For k = 0 To EGRe.RecordCount - 1
                    j = New dElect_Group
                    j.Device.Name = EGRe!Name.Value
                    j.GroupID = EGRe!GroupID.Value
                    j.Device.sPe = EGRe!PeUnit.Value
                    j.Device.Pe = EGRe!Pe.Value
                    j.Device.Kx = EGRe!Kx.Value
                    j.Device.Jc = EGRe!Jc.Value
                    j.Device.Jc1 = EGRe!Jc1.Value
                    j.Device.Cosin_Fai = EGRe!Cosin_Fai.Value
                    j.Num = EGRe!Num.Value
                    ' FPXID is taken from the loop index rather than the column. Both are equal
                    ' because of the filter above.
                    j.FPXID = ii
                    j.Device.VType = EGRe!VType.Value
                    j.Len_Renamed = EGRe!Len.Value

                    j.Device.Type = EGRe!Type.Value
                    j.WireType = EGRe!WireType.Value
                    j.WireCore_Type = EGRe!WireCore_Type.Value
                    j.TaoDia = EGRe!TaoDia.Value
                    j.WireInsuType = EGRe!WireInsuType.Value
                    j.CableInsuType = EGRe!CableInsuType.Value

                    j.CableFS_Type = EGRe!CableFS_Type.Value
                    j.WireFS_Type = EGRe!WireFS_Type.Value

                    EG.Add(j)
                    EGRe.MoveNext()
                Next
                ' idx adds up the rows of every filtered pass. For example, 2, 0 and 3 rows for
                ' FPX 0, 1 and 2 give an iCur_Num_EG of 5.
                idx = idx + EGRe.RecordCount
            Next
            iCur_Num_EG = idx
        End If
    End Sub

    ''' <summary>
    ''' Brings an older project file up to the current schema. Each step probes for a column with
    ''' IsExistField and, if the probe fails, adds the column and then sets every existing row with
    ''' UPDATE. The UPDATE covers rows that were already in the table when the column was added,
    ''' where the default alone would not fill them. Running it again on a current file changes
    ''' nothing, because every probe succeeds.
    ''' </summary>
    Sub MendDB(ByVal Conn As ADODB.Connection)
        If Conn Is Nothing Then Exit Sub
        If Not IsExistField(Conn, "干线表", "CableFS_Type") Then
            Conn.Execute("ALTER TABLE 干线表 ADD CableFS_Type int null default 0 ")
            Conn.Execute("UPDATE 干线表 SET CableFS_Type = 1")
        End If
        If Not IsExistField(Conn, "干线表", "WireFS_Type") Then
            Conn.Execute("ALTER TABLE 干线表 ADD WireFS_Type int null default 0 ")
            Conn.Execute("UPDATE 干线表 SET WireFS_Type = 1")
        End If
        If Not IsExistField(Conn, "干线表", "WireCore_Type") Then
            Conn.Execute("ALTER TABLE 干线表 ADD WireCore_Type int null default 1 ")
            Conn.Execute("UPDATE 干线表 SET WireCore_Type = 1")
        End If
        ' ZPXID gets no backfill, so existing rows keep whatever the ADD step leaves in them.
        ' ReadDatabase maps a value equal to Nothing to 0.
        If Not IsExistField(Conn, "干线表", "ZPXID") Then
            Conn.Execute("ALTER TABLE 干线表 ADD ZPXID int null default 0 ")
        End If
        If Not IsExistField(Conn, "干线表", "Len") Then
            Conn.Execute("ALTER TABLE 干线表 ADD Len single null default 0 ")
            Conn.Execute("UPDATE 干线表 SET Len = 30")
        End If

        If Not IsExistField(Conn, "分配箱表", "CableFS_Type") Then
            Conn.Execute("ALTER TABLE 分配箱表 ADD CableFS_Type int null default 0 ")
            Conn.Execute("UPDATE 分配箱表 SET CableFS_Type = 1")
        End If
        If Not IsExistField(Conn, "分配箱表", "WireFS_Type") Then
            Conn.Execute("ALTER TABLE 分配箱表 ADD WireFS_Type int null default 0 ")
            Conn.Execute("UPDATE 分配箱表 SET WireFS_Type = 1")
        End If
        If Not IsExistField(Conn, "分配箱表", "WireCore_Type") Then
            Conn.Execute("ALTER TABLE 分配箱表 ADD WireCore_Type int null default 1 ")
            Conn.Execute("UPDATE 分配箱表 SET WireCore_Type = 1")
        End If
        If Not IsExistField(Conn, "分配箱表", "CrePos") Then
            Conn.Execute("ALTER TABLE 分配箱表 ADD CrePos int null default 1 ")
            Conn.Execute("UPDATE 分配箱表 SET CrePos = 1")
        End If
        If Not IsExistField(Conn, "分配箱表", "GroupType") Then
            Conn.Execute("ALTER TABLE 分配箱表 ADD GroupType int null default 0 ")
            Conn.Execute("UPDATE 分配箱表 SET GroupType = 0")
        End If


        ' PeUnit is added with no default and no backfill.
        If Not IsExistField(Conn, "电机组表", "PeUnit") Then
            Conn.Execute("ALTER TABLE 电机组表 ADD PeUnit varchar(50) ")
        End If
        If Not IsExistField(Conn, "电机组表", "Type") Then
            Conn.Execute("ALTER TABLE 电机组表 ADD Type int null default 1")
            ' Existing rows copy their VType into the new Type column, so both start with the same
            ' value.
            Conn.Execute("UPDATE 电机组表 SET Type = VType")
        End If
        If Not IsExistField(Conn, "电机组表", "WireType") Then
            Conn.Execute("ALTER TABLE 电机组表 ADD WireType int null default 2 ")
            Conn.Execute("UPDATE 电机组表 SET WireType = 2")
        End If
        If Not IsExistField(Conn, "电机组表", "WireCore_Type") Then
            Conn.Execute("ALTER TABLE 电机组表 ADD WireCore_Type int null default 1 ")
            Conn.Execute("UPDATE 电机组表 SET WireCore_Type = 1")
        End If

        If Not IsExistField(Conn, "总信息", "PrjAddress") Then
            Conn.Execute("ALTER TABLE 总信息 ADD PrjAddress varchar(50) ")
        End If
        If Not IsExistField(Conn, "总信息", "StructType") Then
            Conn.Execute("ALTER TABLE 总信息 ADD StructType varchar(50) ")
        End If
        If Not IsExistField(Conn, "总信息", "PlanTimeLimit") Then
            Conn.Execute("ALTER TABLE 总信息 ADD PlanTimeLimit varchar(50) ")
        End If
        If Not IsExistField(Conn, "总信息", "Area") Then
            Conn.Execute("ALTER TABLE 总信息 ADD Area varchar(50) ")
        End If
        If Not IsExistField(Conn, "总信息", "TotalHeight") Then
            Conn.Execute("ALTER TABLE 总信息 ADD TotalHeight varchar(50) ")
        End If
        If Not IsExistField(Conn, "总信息", "Layers") Then
            Conn.Execute("ALTER TABLE 总信息 ADD Layers varchar(50) ")
        End If
        If Not IsExistField(Conn, "总信息", "NormalHeight") Then
            Conn.Execute("ALTER TABLE 总信息 ADD NormalHeight varchar(50) ")
        End If
        If Not IsExistField(Conn, "总信息", "PrepareComp") Then
            Conn.Execute("ALTER TABLE 总信息 ADD PrepareComp varchar(50) ")
        End If
        If Not IsExistField(Conn, "总信息", "Preparer") Then
            Conn.Execute("ALTER TABLE 总信息 ADD Preparer varchar(50) ")
        End If

        If Not IsExistField(Conn, "工程设置", "wmftype") Then
            Conn.Execute("ALTER TABLE 工程设置 ADD wmftype int default 1 ")
            Conn.Execute("UPDATE 工程设置 SET wmftype = 1")
        End If
        If Not IsExistField(Conn, "工程设置", "haspe") Then
            Conn.Execute("ALTER TABLE 工程设置 ADD haspe int default 0 ")
            Conn.Execute("UPDATE 工程设置 SET haspe = 0")
        End If

        ' The table must be created before the TaoDia, SwiType and CrePos probes below, because
        ' those probes and ALTERs target this table.
        If Not IsExistTable(Conn, "总配箱表") Then
            ' The CREATE statement omits TaoDia, SwiType, CreCl and CrePos. A newly created table
            ' therefore goes through the ALTER steps that follow.
            Conn.Execute("CREATE TABLE 总配箱表(ID counter(1, 1) not null,Name varchar(255) null ,Num_GX Int null ,Kx single null ,Len Int null ,WireType Int null ,WireCore_Type Int null ,CableFS_Type Int null ,WireFS_Type Int null ,WireInsuType Int null ,CableInsuType Int null )")
        End If

        If Not IsExistField(Conn, "总配箱表", "TaoDia") Then
            Conn.Execute("ALTER TABLE 总配箱表 ADD TaoDia int null default 50 ")
            Conn.Execute("UPDATE 总配箱表 SET TaoDia = 50")
        End If
        ' The SwiType probe also stands for CreClass. Both columns are added together only when
        ' SwiType is missing.
        If Not IsExistField(Conn, "总配箱表", "SwiType") Then
            Conn.Execute("ALTER TABLE 总配箱表 ADD SwiType int null default 1 ")
            Conn.Execute("UPDATE 总配箱表 SET SwiType = 1")
            Conn.Execute("ALTER TABLE 总配箱表 ADD CreClass int null default 1 ")
            Conn.Execute("UPDATE 总配箱表 SET CreClass = 1")
        End If
        If Not IsExistField(Conn, "总配箱表", "CrePos") Then
            Conn.Execute("ALTER TABLE 总配箱表 ADD CrePos int null default 1 ")
            Conn.Execute("UPDATE 总配箱表 SET CrePos = 1")
        End If

        ' Only WireInsuType is probed, but TaoDia, WireInsuType and CableInsuType are added as a
        ' group. The same holds for the two blocks after this one. For 电机组表 the group also
        ' includes WireFS_Type and CableFS_Type.
        If Not IsExistField(Conn, "干线表", "WireInsuType") Then
            Conn.Execute("ALTER TABLE 干线表 ADD TaoDia int null default 50 ")
            Conn.Execute("ALTER TABLE 干线表 ADD WireInsuType int null default 1 ")
            Conn.Execute("ALTER TABLE 干线表 ADD CableInsuType int null default 1 ")
            Conn.Execute("UPDATE 干线表 SET TaoDia = 50")
            Conn.Execute("UPDATE 干线表 SET WireInsuType = 1")
            Conn.Execute("UPDATE 干线表 SET CableInsuType = 1")
        End If
        If Not IsExistField(Conn, "分配箱表", "WireInsuType") Then
            Conn.Execute("ALTER TABLE 分配箱表 ADD TaoDia int null default 50 ")
            Conn.Execute("ALTER TABLE 分配箱表 ADD WireInsuType int null default 1 ")
            Conn.Execute("ALTER TABLE 分配箱表 ADD CableInsuType int null default 1 ")
            Conn.Execute("UPDATE 分配箱表 SET TaoDia = 50")
            Conn.Execute("UPDATE 分配箱表 SET WireInsuType = 1")
            Conn.Execute("UPDATE 分配箱表 SET CableInsuType = 1")
        End If
        If Not IsExistField(Conn, "电机组表", "WireInsuType") Then
            Conn.Execute("ALTER TABLE 电机组表 ADD TaoDia int null default 50 ")
            Conn.Execute("ALTER TABLE 电机组表 ADD WireInsuType int null default 1 ")
            Conn.Execute("ALTER TABLE 电机组表 ADD CableInsuType int null default 1 ")
            Conn.Execute("ALTER TABLE 电机组表 ADD WireFS_Type int null default 1 ")
            Conn.Execute("ALTER TABLE 电机组表 ADD CableFS_Type int null default 1 ")
            Conn.Execute("UPDATE 电机组表 SET TaoDia = 50")
            Conn.Execute("UPDATE 电机组表 SET WireInsuType = 1")
            Conn.Execute("UPDATE 电机组表 SET CableInsuType = 1")
            Conn.Execute("UPDATE 电机组表 SET WireFS_Type = 1")
            Conn.Execute("UPDATE 电机组表 SET CableFS_Type = 1")
        End If

    End Sub

    ''' <summary>
    ''' Returns True when a SELECT of the named column runs without error. Any failure, whether a
    ''' missing table, a missing column or a closed connection, gives False, so MendDB treats every
    ''' failure as a missing column.
    ''' </summary>
    Function IsExistField(ByVal Conn As ADODB.Connection, ByVal TableName As String, ByVal FieldName As String) As Boolean
        Dim sql As String
        On Error GoTo ERROR_
        ' Only the table name is bracketed. The field name is inserted as given, so it must be a
        ' plain identifier.
        sql = "SELECT " & FieldName & " FROM [" & TableName & "]"
        ' The third argument, 1, is adCmdText, so the string runs as SQL text. The rows returned
        ' are not used, only whether the statement succeeds.
        Conn.Execute(sql, , 1)
        Return True
' The error is cleared so that no leftover error state reaches the caller.
ERROR_:
        Err.Clear()
        Return False
    End Function
    ''' <summary>
    ''' Same probe as IsExistField for a whole table. Any error, not only a missing table, returns
    ''' False.
    ''' </summary>
    Function IsExistTable(ByVal Conn As ADODB.Connection, ByVal TableName As String) As Boolean
        Dim sql As String
        On Error GoTo ERROR_
        sql = "SELECT * FROM [" & TableName & "]"
        Conn.Execute(sql, , 1)
        Return True
ERROR_:
        Err.Clear()
        Return False
    End Function

    ''' <summary>
    ''' Writes the in-memory project back by deleting all rows of each table and appending the list
    ''' entries in order. GX, FPX and EG are written up to the iCur_Num_* counters, so those
    ''' counters must match the lists. ZPX uses its list count. A failure partway leaves the tables
    ''' already emptied and not yet refilled.
    ''' </summary>
    Sub SaveDatabase()
        Dim i As Int16
        If ZPXRe.State = 0 Then ZPXRe.Open()
        ' The recordset is opened before the delete, and its view is not requeried, so new rows
        ' are appended through a recordset opened before the table was emptied.
        Dbcon.Execute("Delete * From 总配箱表")
        For i = 0 To ZPX.Count - 1
            ' Each AddNew commits the previous pending row, so the single Update after the loop
            ' saves the last one. The Update is skipped for an empty list, because there is then
            ' no pending row.
            ZPXRe.AddNew()
            ZPXRe.Fields!Name.Value = ZPX.Item(i).Name
            ZPXRe.Fields!Num_GX.Value = ZPX.Item(i).Num_GX
            ZPXRe.Fields!Kx.Value = ZPX.Item(i).Kx
            ZPXRe.Fields!Len.Value = ZPX.Item(i).Len_Renamed
            ZPXRe.Fields!WireType.Value = ZPX.Item(i).WireType
            ZPXRe.Fields!WireCore_Type.Value = ZPX.Item(i).WireCore_Type
            ZPXRe.Fields!CableFS_Type.Value = ZPX.Item(i).CableFS_Type
            ZPXRe.Fields!WireFS_Type.Value = ZPX.Item(i).WireFS_Type
            ZPXRe.Fields!WireInsuType.Value = ZPX.Item(i).WireInsuType
            ZPXRe.Fields!CableInsuType.Value = ZPX.Item(i).CableInsuType
            ZPXRe.Fields!TaoDia.Value = ZPX.Item(i).TaoDia
            ZPXRe.Fields!SwiType.Value = ZPX.Item(i).SwiType
            ZPXRe.Fields!CreClass.Value = ZPX.Item(i).CreClass
            ZPXRe.Fields!CrePos.Value = ZPX.Item(i).CrePos
        Next
        If ZPX.Count > 0 Then ZPXRe.Update()

        If GXRe.State = 0 Then GXRe.Open()
        Dbcon.Execute("Delete * From 干线表")
        For i = 0 To iCur_Num_GX - 1
            GXRe.AddNew()
            GXRe.Fields!Name.Value = GX.Item(i).Name
            GXRe.Fields!Num_FPX.Value = GX.Item(i).Num_FPX
            GXRe.Fields!Kx.Value = GX.Item(i).Kx
            GXRe.Fields!Cosin_Fai.Value = GX.Item(i).Cosin_Fai
            GXRe.Fields!Len.Value = GX.Item(i).Len_Renamed
            GXRe.Fields!VType.Value = GX.Item(i).VType
            GXRe.Fields!WireType.Value = GX.Item(i).WireType
            GXRe.Fields!CableFS_Type.Value = GX.Item(i).CableFS_Type
            GXRe.Fields!WireFS_Type.Value = GX.Item(i).WireFS_Type
            GXRe.Fields!WireCore_Type.Value = GX.Item(i).WireCore_Type
            ' ZPXID is written back as stored. ReadDatabase has already turned a value equal to
            ' Nothing into 0.
            GXRe.Fields!ZPXID.Value = GX.Item(i).ZPXID

            GXRe.Fields!WireInsuType.Value = GX.Item(i).WireInsuType
            GXRe.Fields!CableInsuType.Value = GX.Item(i).CableInsuType
            GXRe.Fields!TaoDia.Value = GX.Item(i).TaoDia
        Next
        If iCur_Num_GX > 0 Then GXRe.Update()

        'Save FPX
        If FPXRe.State = 0 Then FPXRe.Open()
        Dbcon.Execute("Delete * From 分配箱表")
        For i = 0 To iCur_Num_FPX - 1
            FPXRe.AddNew()
            FPXRe.Fields!Name.Value = FPX.Item(i).Name
            FPXRe.Fields!Num_EG.Value = FPX.Item(i).Num_EG
            FPXRe.Fields!Kx.Value = FPX.Item(i).Kx
            FPXRe.Fields!Cosin_Fai.Value = FPX.Item(i).Cosin_Fai
            FPXRe.Fields!Len.Value = FPX.Item(i).Len_Renamed
            FPXRe.Fields!GXID.Value = FPX.Item(i).GXID
            FPXRe.Fields!VType.Value = FPX.Item(i).VType
            FPXRe.Fields!WireType.Value = FPX.Item(i).WireType
            FPXRe.Fields!CableFS_Type.Value = FPX.Item(i).CableFS_Type
            FPXRe.Fields!WireFS_Type.Value = FPX.Item(i).WireFS_Type
            FPXRe.Fields!WireCore_Type.Value = FPX.Item(i).WireCore_Type
            FPXRe.Fields!WireInsuType.Value = FPX.Item(i).WireInsuType
            FPXRe.Fields!CableInsuType.Value = FPX.Item(i).CableInsuType
            FPXRe.Fields!TaoDia.Value = FPX.Item(i).TaoDia
            FPXRe.Fields!CrePos.Value = FPX.Item(i).CrePos
            FPXRe.Fields!GroupType.Value = FPX.Item(i).GroupType
        Next
        If iCur_Num_FPX > 0 Then FPXRe.Update()


        If EGRe.State = 0 Then EGRe.Open()
        Dbcon.Execute("Delete * From 电机组表")
        ' The EG list order is written as it is. Because ReadDatabase grouped it by FPXID, the
        ' table's insertion order follows that grouping after a read-then-save.
        For i = 0 To iCur_Num_EG - 1
            EGRe.AddNew()
            EGRe.Fields!Name.Value = EG.Item(i).Device.Name
            EGRe.Fields!GroupID.Value = EG.Item(i).GroupID
            EGRe.Fields!PeUnit.Value = EG.Item(i).Device.sPe
            EGRe.Fields!Pe.Value = EG.Item(i).Device.Pe
            EGRe.Fields!Kx.Value = EG.Item(i).Device.Kx
            EGRe.Fields!Jc.Value = EG.Item(i).Device.Jc
            EGRe.Fields!Jc1.Value = EG.Item(i).Device.Jc1
            EGRe.Fields!Cosin_Fai.Value = EG.Item(i).Device.Cosin_Fai
            EGRe.Fields!Num.Value = EG.Item(i).Num
            EGRe.Fields!FPXID.Value = EG.Item(i).FPXID
            EGRe.Fields!VType.Value = EG.Item(i).Device.VType
            EGRe.Fields!Len.Value = EG.Item(i).Len_Renamed
            EGRe.Fields!Type.Value = EG.Item(i).Device.Type
            EGRe.Fields!WireType.Value = EG.Item(i).WireType
            EGRe.Fields!WireCore_Type.Value = EG.Item(i).WireCore_Type
            EGRe.Fields!WireInsuType.Value = EG.Item(i).WireInsuType
            EGRe.Fields!CableInsuType.Value = EG.Item(i).CableInsuType

            EGRe.Fields!TaoDia.Value = EG.Item(i).TaoDia

            EGRe.Fields!WireFS_Type.Value = EG.Item(i).WireFS_Type
            EGRe.Fields!CableFS_Type.Value = EG.Item(i).CableFS_Type

        Next
        If iCur_Num_EG > 0 Then EGRe.Update()

        If VersionRe.State = 0 Then VersionRe.Open()
        ' 总信息 always ends with exactly one row, stamped with Vision, so the file passes the
        ' ConnectDatabase version check when it is reopened.
        Dbcon.Execute("Delete * From 总信息")
        VersionRe.AddNew()
        VersionRe!Version.Value = Vision
        VersionRe!PrjName.Value = sCur_PRJ_Name
        VersionRe!PrjAddress.Value = sCur_PRJ_Address
        VersionRe!StructType.Value = sCur_StructType
        VersionRe!PlanTimeLimit.Value = sCur_PlanTimeLimit
        VersionRe!Area.Value = sCur_Area
        VersionRe!TotalHeight.Value = sCur_TotalHeight
        VersionRe!Layers.Value = sCur_Layers
        VersionRe!NormalHeight.Value = sCur_NormalHeight
        VersionRe!PrepareComp.Value = sCur_PrepareCompany
        VersionRe!Preparer.Value = sCur_Preparer
        VersionRe.Update()

        ' Settings are written last, into the current row of the open ProInfo recordset.
        SaveProjSetting()

    End Sub
    Sub IDUnSelected()
    End Sub

    ''' <summary>
    ''' Opens the device library DevDB.mdb from the Database folder under the application directory,
    ''' and keeps one shared recordset per library table for the Read and Save routines below.
    ''' Errors from opening are not caught here.
    ''' </summary>
    Sub ConnectDevDB()
        Dim PassWord As String = "<DEVDB_PASSWORD>"
        DEVDbcon = New ADODB.Connection
        DEVDbcon.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        'DevDB
        DEVDbcon.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\Database\DevDB.mdb;Jet OLEDB:Database Password=" & PassWord
        DEVDbcon.Open()
        DevRe = New ADODB.Recordset
        DevRe.ActiveConnection = DEVDbcon
        DevRe.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevRe.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevRe.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DevRe.Source = "Select * from 电机表"
        DevRe.Open()
        DevKindRe = New ADODB.Recordset
        DevKindRe.ActiveConnection = DEVDbcon
        DevKindRe.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevKindRe.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevKindRe.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        ' Kinds are read in id order, so a kind's position in DeviceKind follows that order.
        DevKindRe.Source = "Select * from 种类表 order by id"
        DevKindRe.Open()
        DevVersionRe = New ADODB.Recordset
        DevVersionRe.ActiveConnection = DEVDbcon
        DevVersionRe.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevVersionRe.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevVersionRe.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DevVersionRe.Source = "Select * from 库说明"
        DevVersionRe.Open()

        DevCable = New ADODB.Recordset
        DevCable.ActiveConnection = DEVDbcon
        DevCable.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevCable.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevCable.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DevCable.Source = "Select * from 电缆线"
        DevCable.Open()

        DevSwitch = New ADODB.Recordset
        DevSwitch.ActiveConnection = DEVDbcon
        DevSwitch.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevSwitch.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevSwitch.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DevSwitch.Source = "Select * from 自动开关"
        DevSwitch.Open()

        DevCrePrt = New ADODB.Recordset
        DevCrePrt.ActiveConnection = DEVDbcon
        DevCrePrt.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevCrePrt.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevCrePrt.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DevCrePrt.Source = "Select * from 漏电保护器"
        DevCrePrt.Open()

        DevDaoSwi = New ADODB.Recordset
        DevDaoSwi.ActiveConnection = DEVDbcon
        DevDaoSwi.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevDaoSwi.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevDaoSwi.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DevDaoSwi.Source = "Select * from 刀型开关"
        DevDaoSwi.Open()

        DevFuse = New ADODB.Recordset
        DevFuse.ActiveConnection = DEVDbcon
        DevFuse.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevFuse.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevFuse.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DevFuse.Source = "Select * from 熔断器"
        DevFuse.Open()

        DevWire = New ADODB.Recordset
        DevWire.ActiveConnection = DEVDbcon
        DevWire.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevWire.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevWire.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DevWire.Source = "Select * from 导线"
        DevWire.Open()

        DevTrans = New ADODB.Recordset
        DevTrans.ActiveConnection = DEVDbcon
        DevTrans.LockType = ADODB.LockTypeEnum.adLockOptimistic
        DevTrans.CursorType = ADODB.CursorTypeEnum.adOpenKeyset
        DevTrans.CursorLocation = ADODB.CursorLocationEnum.adUseClient
        DevTrans.Source = "Select * from 变压器"
        DevTrans.Open()

    End Sub
    ''' <summary>
    ''' Appends every library device to Device and every kind name to DeviceKind, then reads the
    ''' library version numbers. The lists are not cleared first, so each call adds another copy of
    ''' every row.
    ''' </summary>
    Sub ReadDevDB()
        If DevRe.State = 0 Then DevRe.Open()
        iCur_Num_Dev = DevRe.RecordCount
        If iCur_Num_Dev > 0 Then
            DevRe.MoveFirst()
            Dim ii As Int16
            Dim j As dDevice
            For ii = 0 To iCur_Num_Dev - 1
                j = New dDevice
                j.Name = DevRe!设备名.Value
                j.IK = DevRe!种ID.Value
                j.sPe = DevRe!功率单位.Value
                j.Pe = DevRe!安装功率.Value
                j.M = DevRe!照明面积.Value
                j.Kx = DevRe!需要系数.Value
                j.Jc = DevRe!铭牌暂载率.Value
                j.Jc1 = DevRe!实际暂载率.Value
                j.Cosin_Fai = DevRe!功率因数.Value
                j.VType = DevRe!电压种类.Value
                j.Type = DevRe!设备类型.Value
                Device.Add(j)
                DevRe.MoveNext()
            Next
        End If

        If DevKindRe.State = 0 Then DevKindRe.Open()
        iCur_Num_DevKind = DevKindRe.RecordCount
        If iCur_Num_DevKind > 0 Then
            DevKindRe.MoveFirst()

            Dim ii As Int16
            For ii = 0 To iCur_Num_DevKind - 1

                ' Only the kind name is kept, so a kind is identified by its position in
                ' DeviceKind.
                DeviceKind.Add(DevKindRe!种类名.Value)
                DevKindRe.MoveNext()
            Next
        End If

        If DevVersionRe.State = 0 Then DevVersionRe.Open()
        ' MoveFirst runs without a record-count check, so this step depends on 库说明 having at least
        ' one row.
        DevVersionRe.MoveFirst()
        Dim i As Int16
        Dim vtype As String
        ' Rows whose 库类型 is neither of the two values are skipped. If a type appears more than
        ' once, the last row read wins.
        For i = 0 To DevVersionRe.RecordCount - 1

            vtype = DevVersionRe("库类型").Value
            If vtype = "用电设备" Then
                DeviceDBVersion = DevVersionRe("库版本号").Value
            ElseIf vtype = "电器件" Then
                iDevVer = DevVersionRe("库版本号").Value
            End If
            DevVersionRe.MoveNext()
        Next

    End Sub

    ''' <summary>
    ''' Replaces the whole 电机表 table with the first iCur_Num_Dev entries of Device. The routine does
    ''' nothing when ConnectDevDB has never created DevRe.
    ''' </summary>
    Sub SaveDevDB()
        If DevRe Is Nothing Then Exit Sub
        If DevRe.State = 0 Then DevRe.Open()
        ' The delete runs before the loop, so a failure during the adds leaves the table partly
        ' filled.
        DEVDbcon.Execute("Delete * From 电机表")
        Dim ii As Int16
        For ii = 0 To iCur_Num_Dev - 1
            DevRe.AddNew()
            DevRe!种ID.Value = Device.Item(ii).IK
            DevRe!设备名.Value = Device.Item(ii).Name
            DevRe!功率单位.Value = Device.Item(ii).sPe
            DevRe!安装功率.Value = Device.Item(ii).Pe
            DevRe!照明面积.Value = Device.Item(ii).M
            DevRe!需要系数.Value = Device.Item(ii).Kx
            DevRe!铭牌暂载率.Value = Device.Item(ii).Jc
            DevRe!实际暂载率.Value = Device.Item(ii).Jc1
            DevRe!功率因数.Value = Device.Item(ii).Cosin_Fai
            DevRe!电压种类.Value = Device.Item(ii).VType
            DevRe!设备类型.Value = Device.Item(ii).Type
        Next
        If iCur_Num_Dev > 0 Then DevRe.Update()
    End Sub
    ''' <summary>
    ''' Loads the cable, switch, leakage-protector, knife-switch, fuse, wire and transformer tables
    ''' into their lists, and sets one iCur_Num_* counter per table. Entries are appended without
    ''' clearing the lists. Each ID or dID is the entry's position in the table as read.
    ''' </summary>
    Sub ReadParaFormDB()
        Dim ii As Int16, j As Int16
        Dim temp As String = ""

        If DevCable.State = 0 Then DevCable.Open()
        iCur_Num_Cab = DevCable.RecordCount
        If iCur_Num_Cab > 0 Then
            DevCable.MoveFirst()
            Dim g As dCable
            For ii = 0 To iCur_Num_Cab - 1

                g = New dCable
                g.dID = ii
                g.Name = DevCable!型号.Value
                g.WireType = DevCable!线芯材料.Value
                g.InsuType = DevCable!绝缘体.Value
                g.Section = DevCable!截面.Value
                g.Ia = DevCable("明敷安全载流量(A)").Value
                g.Id = DevCable("埋地安全载流量(A)").Value
                ' The section text is split on the multiplication sign and plus sign. For
                ' "3×35+1×16", the first × is at position 2, so AreaX = Val("35+1×16") = 35,
                ' because Val stops at +. The text after + is "1×16", so AreaL = 16.
                temp = g.Section
                j = InStr(1, temp, "×")
                g.AreaX = Val(Mid(temp, j + 1))
                ' When there is no +, InStr gives 0, Mid from position 1 keeps the whole text, and
                ' AreaL repeats AreaX. For example, "4×25" gives 25 for both.
                j = InStr(1, temp, "+")
                temp = Mid(temp, j + 1)
                j = InStr(1, temp, "×")
                g.AreaL = Val(Mid(temp, j + 1))
                ' AreaD always copies AreaL. No separate value is parsed for it.
                g.AreaD = g.AreaL
                Cable.Add(g)
                DevCable.MoveNext()
            Next
        End If

        If DevSwitch.State = 0 Then DevSwitch.Open()
        iCur_Num_Swi = DevSwitch.RecordCount
        If iCur_Num_Swi > 0 Then
            DevSwitch.MoveFirst()
            Dim g As dSwitch
            For ii = 0 To iCur_Num_Swi - 1
                g = New dSwitch
                g.ID = ii
                g.Name = DevSwitch!型号.Value
                g.I = DevSwitch("额定电流(A)").Value
                g.Iz = DevSwitch("脱扣器整定电流(A)").Value
                Switch.Add(g)
                DevSwitch.MoveNext()
            Next
        End If

        If DevCrePrt.State = 0 Then DevCrePrt.Open()
        iCur_Num_Cre = DevCrePrt.RecordCount
        If iCur_Num_Cre > 0 Then
            DevCrePrt.MoveFirst()
            Dim g As dCreep_Prot
            For ii = 0 To iCur_Num_Cre - 1
                g = New dCreep_Prot
                g.ID = ii
                g.Name = DevCrePrt!型号.Value
                g.i = DevCrePrt("额定电流(A)").Value
                CrePrt.Add(g)
                DevCrePrt.MoveNext()
            Next
        End If

        If DevDaoSwi.State = 0 Then DevDaoSwi.Open()

        iCur_Num_Dao = DevDaoSwi.RecordCount
        If iCur_Num_Dao > 0 Then
            DevDaoSwi.MoveFirst()
            Dim g As dDaoSwi
            For ii = 0 To iCur_Num_Dao - 1
                g = New dDaoSwi
                g.ID = ii
                g.Name = DevDaoSwi!型号.Value
                g.i = DevDaoSwi("额定电流(A)").Value
                DaoSwi.Add(g)
                DevDaoSwi.MoveNext()
            Next
        End If

        If DevFuse.State = 0 Then DevFuse.Open()
        iCur_Num_Fus = DevFuse.RecordCount
        If iCur_Num_Fus > 0 Then
            DevFuse.MoveFirst()
            Dim g As dFuse
            For ii = 0 To iCur_Num_Fus - 1
                g = New dFuse
                g.ID = ii
                g.Name = DevFuse!型号.Value
                g.Ird = DevFuse("额定电流(A)").Value
                Fuse.Add(g)
                DevFuse.MoveNext()
            Next
        End If

        If DevWire.State = 0 Then DevWire.Open()
        iCur_Num_Wir = DevWire.RecordCount
        If iCur_Num_Wir > 0 Then
            DevWire.MoveFirst()
            Dim g As dWire
            For ii = 0 To iCur_Num_Wir - 1
                g = New dWire
                g.ID = ii
                g.Name = DevWire!型号.Value
                g.WireType = DevWire!线芯材料.Value
                g.InsuType = DevWire!绝缘体.Value
                g.Ia = DevWire("空气中明敷安全载流量(A)").Value
                g.Is_Renamed = DevWire("穿钢管安全载流量(A)").Value
                g.Ip = DevWire("穿塑料管安全载流量(A)").Value
                ' Area is the text after the first × in the model name. When there is no ×, InStr
                ' gives 0 and the whole name is taken.
                g.Area = Mid(g.Name, InStr(1, g.Name, "×") + 1)
                Wire.Add(g)
                DevWire.MoveNext()
            Next
        End If

        If DevTrans.State = 0 Then DevTrans.Open()
        iCur_Num_Tra = DevTrans.RecordCount
        If iCur_Num_Tra > 0 Then
            DevTrans.MoveFirst()
            Dim g As dTransformer
            For ii = 0 To iCur_Num_Tra - 1
                g = New dTransformer
                g.ID = ii
                g.Name = DevTrans!型号.Value
                g.Vh = DevTrans("高压侧额定电压(kV)").Value
                g.Sjs = DevTrans("容量(kVA)").Value
                Transformer.Add(g)
                DevTrans.MoveNext()
            Next
        End If

    End Sub

    ''' <summary>
    ''' Replaces each library parameter table with the first iCur_Num_* entries of its list. AreaX,
    ''' AreaL, AreaD and Area are not stored, because ReadParaFormDB derives them again from the
    ''' section text and the name. Only DevCable is checked for Nothing, so ConnectDevDB must have
    ''' run before the other tables are reached.
    ''' </summary>
    Sub SaveParaToDB()
        Dim ii As Int16
        If DevCable Is Nothing Then Exit Sub
        If DevCable.State = 0 Then DevCable.Open()
        ' Each table is emptied just before it is refilled. A failure stops the tables that follow
        ' from being saved, while the tables already handled are complete.
        DEVDbcon.Execute("Delete * From 电缆线")
        For ii = 0 To iCur_Num_Cab - 1
            DevCable.AddNew()
            DevCable!型号.Value = Cable.Item(ii).Name
            DevCable!线芯材料.Value = Cable.Item(ii).WireType
            DevCable!绝缘体.Value = Cable.Item(ii).InsuType
            DevCable!截面.Value = Cable.Item(ii).Section
            DevCable("明敷安全载流量(A)").Value = Cable.Item(ii).Ia
            DevCable("埋地安全载流量(A)").Value = Cable.Item(ii).Id
        Next
        ' Update runs only when a row is pending. Earlier rows were committed by each following
        ' AddNew.
        If iCur_Num_Cab > 0 Then DevCable.Update()

        If DevSwitch.State = 0 Then DevSwitch.Open()
        DEVDbcon.Execute("Delete * From 自动开关")
        For ii = 0 To iCur_Num_Swi - 1
            DevSwitch.AddNew()
            DevSwitch!型号.Value = Switch.Item(ii).Name
            DevSwitch("额定电流(A)").Value = Switch.Item(ii).I
            DevSwitch("脱扣器整定电流(A)").Value = Switch.Item(ii).Iz
        Next
        If iCur_Num_Swi > 0 Then DevSwitch.Update()

        If DevCrePrt.State = 0 Then DevCrePrt.Open()
        DEVDbcon.Execute("Delete * From 漏电保护器")
        For ii = 0 To iCur_Num_Cre - 1
            DevCrePrt.AddNew()
            DevCrePrt!型号.Value = CrePrt.Item(ii).Name
            DevCrePrt("额定电流(A)").Value = CrePrt.Item(ii).i
        Next
        If iCur_Num_Cre > 0 Then DevCrePrt.Update()

        If DevDaoSwi.State = 0 Then DevDaoSwi.Open()
        DEVDbcon.Execute("Delete * From 刀型开关")
        For ii = 0 To iCur_Num_Dao - 1
            DevDaoSwi.AddNew()
            DevDaoSwi!型号.Value = DaoSwi.Item(ii).Name
            DevDaoSwi("额定电流(A)").Value = DaoSwi.Item(ii).i
        Next
        If iCur_Num_Dao > 0 Then DevDaoSwi.Update()

        If DevFuse.State = 0 Then DevFuse.Open()
        DEVDbcon.Execute("Delete * From 熔断器")
        For ii = 0 To iCur_Num_Fus - 1
            DevFuse.AddNew()
            DevFuse!型号.Value = Fuse.Item(ii).Name
            DevFuse("额定电流(A)").Value = Fuse.Item(ii).Ird
        Next
        If iCur_Num_Fus > 0 Then DevFuse.Update()

        If DevWire.State = 0 Then DevWire.Open()
        DEVDbcon.Execute("Delete * From 导线")
        For ii = 0 To iCur_Num_Wir - 1
            DevWire.AddNew()
            DevWire!型号.Value = Wire.Item(ii).Name
            DevWire!线芯材料.Value = Wire.Item(ii).WireType
            DevWire!绝缘体.Value = Wire.Item(ii).InsuType
            DevWire("空气中明敷安全载流量(A)").Value = Wire.Item(ii).Ia
            DevWire("穿钢管安全载流量(A)").Value = Wire.Item(ii).Is_Renamed
            DevWire("穿塑料管安全载流量(A)").Value = Wire.Item(ii).Ip
        Next
        If iCur_Num_Wir > 0 Then DevWire.Update()

        If DevTrans.State = 0 Then DevTrans.Open()
        DEVDbcon.Execute("Delete * From 变压器")
        For ii = 0 To iCur_Num_Tra - 1
            DevTrans.AddNew()
            DevTrans!型号.Value = Transformer.Item(ii).Name
            DevTrans("高压侧额定电压(kV)").Value = Transformer.Item(ii).Vh
            DevTrans("容量(kVA)").Value = Transformer.Item(ii).Sjs
        Next
        If iCur_Num_Tra > 0 Then DevTrans.Update()


    End Sub

End Module
