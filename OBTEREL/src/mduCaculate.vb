''' <summary>
''' Computes currents bottom-up through four linked tables and picks the smallest adequate catalog
''' item for each entry. EG entries point to FPX through FPXID, FPX to GX through GXID, and GX to
''' ZPX through ZPXID. InitCal drives the run. It sorts the index lists for switches, DaoSwi,
''' protectors, fuses and transformers ascending, then resets earlier selections. It then calls
''' CalEG, CalFPX, CalGX and CalZPX in that order, because each level reads currents and areas
''' written by the level below. Every selection is a first-fit scan over an ascending index list, so
''' an item with no match is generally left as it was before the scan. ChooseNPE turns a chosen
''' phase area into N and PE areas.
''' </summary>
Module mduCaculate

    '-------------------------------------------------------------
    '初始化固定数组，在添加设备和显式设备表前执行此过程以加速
    '-------------------------------------------------------------
    Sub IDArrayInit()
        ' Runs before the Cal routines, so any entry whose scan finds no match holds a fresh empty
        ' object and zero N/PE areas rather than a result from an earlier run. ZPX is walked by
        ' its Count, while GX, FPX and EG use the iCur_Num counters, so those counters must equal
        ' the number of entries in use.
        Dim i As Short
        Dim lModIndex As Short
        '低压线路
        For lModIndex = 0 To ZPX.Count - 1
            With ZPX(lModIndex)
                .Creep_Prot = New dCreep_Prot
                .Switch = New dSwitch
                .Trans = New dTransformer
                .Wire = New dWire
                .Cable = New dCable
                .PEArea = 0
                .NArea = 0
            End With
        Next
        '干线
        For lModIndex = 0 To iCur_Num_GX - 1
            With GX(lModIndex)
                .Switch = New dSwitch
                .Creep_Prot = New dCreep_Prot
                .Wire = New dWire
                .Cable = New dCable
                .PEArea = 0
                .NArea = 0
            End With
        Next
        '分配线
        For lModIndex = 0 To iCur_Num_FPX - 1
            With FPX(lModIndex)
                .Switch = New dSwitch
                .Creep_Prot = New dCreep_Prot
                .Wire = New dWire
                .Cable = New dCable
                .PEArea = 0
                .NArea = 0
            End With
        Next
        '用电设备
        For lModIndex = 0 To iCur_Num_EG - 1
            ' The F-prefixed fields receive the group selections CalEG makes from the group
            ' current. The unprefixed fields receive this entry's own Switch, DaoSwi, Wire, Cable,
            ' Creep_Prot and Fuse.
            With EG(lModIndex)
                .FSwitch = New dSwitch
                .FWire = New dWire
                .FCable = New dCable
                .FPEArea = 0
                .FNArea = 0
                .Switch = New dSwitch
                .DaoSwi = New dDaoSwi
                .Wire = New dWire
                .Cable = New dCable
                .PEArea = 0
                .NArea = 0
                .Creep_Prot = New dCreep_Prot
                .Fuse = New dFuse
            End With
        Next
    End Sub

    ''' <summary>
    ''' Runs last of the Cal routines. It reads EG Pjs and Qjs written by CalEG and GX Ijs written
    ''' by CalGX. It adds each ZPX's Sjs into fDef_ZTrans_Sjs, which InitCal zeroes first, so the
    ''' transformer check at the end sees only this run's total. It returns at once when ZPX is
    ''' empty, leaving the transformer unselected.
    ''' </summary>
    Sub CalZPX()
        Dim NeedDuan As Boolean, Mark_Trans As Boolean
        Dim z As Short, f As Short, K As Short, J As Short
        Dim Ic As Double, St As Single, Cz_Total As Single, Luogj As Single
        Dim Code_FS As Short, Code_Core As Short, Pe_ZPX As Double
        Dim Itemp As Single

        If ZPX.Count = 0 Then Exit Sub
        Cz_Total = 0

        For l As Short = 0 To ZPX.Count - 1

            ' Luogj (Ct3 for copper, Cl3 for aluminium) is the divisor in the minimum-area figure
            ' S1 computed below.
            If ZPX(l).WireType = WIRETYPE_LOW Then
                SortWireByI(aWire, ZPX(l).WireFS_Type)

                If ZPX(l).WireCore_Type = WIRE_CORE_COPPER Then
                    Luogj = Ct3
                End If
                If ZPX(l).WireCore_Type = WIRE_CORE_ALUMINIUM Then
                    Luogj = Cl3
                End If
            Else
                SortCableByI(aCable, ZPX(l).CableFS_Type)

                If ZPX(l).WireCore_Type = WIRE_CORE_COPPER Then
                    Luogj = Ct3
                End If
                If ZPX(l).WireCore_Type = WIRE_CORE_ALUMINIUM Then
                    Luogj = Cl3
                End If
            End If

            ' Totals are cleared before summing because the same ZPX entries are recomputed on
            ' every InitCal run.
            ZPX(l).Pe = 0
            ZPX(l).Pjs = 0
            ZPX(l).Qjs = 0

            ' An EG belongs to ZPX l when following FPXID, then GXID, then ZPXID leads to l. Pe is
            ' weighted by Num here, while EG Pjs and Qjs already include Num from CalEG.
            For f = 0 To iCur_Num_EG - 1
                If GX(FPX(EG(f).FPXID).GXID).ZPXID = l Then
                    ZPX(l).Pjs = ZPX(l).Pjs + EG(f).Pjs
                    ZPX(l).Qjs = ZPX(l).Qjs + EG(f).Qjs
                    ZPX(l).Pe = ZPX(l).Pe + EG(f).Device.Pe * EG(f).Num

                End If
            Next

            '计算单相电流
            Pe_ZPX = 0
            '对于单相，Pe应为最大单回路的Pe
            For f = 0 To GX.Count - 1

                ' Pe_ZPX holds a current, not a power: the largest Ijs among the GX entries under
                ' this ZPX. It serves below as a floor for the ZPX current.
                If GX(f).ZPXID = l And GX(f).Ijs > Pe_ZPX Then
                    Pe_ZPX = GX(f).Ijs
                End If
            Next

            ' PL is the summed Pe multiplied by this line's own length.
            ZPX(l).PL = ZPX(l).Pe * ZPX(l).Len_Renamed

            ' Worked example: summed Pjs 100 and Qjs 75 with Kx 0.9 become 99 and 74.25, giving
            ' Sjs 123.75. With Uxi 0.38 the current is 123.75 / 1.732 / 0.38, about 188.
            ZPX(l).Pjs = ZPX(l).Pjs * ZPX(l).Kx * 1.1
            ZPX(l).Qjs = ZPX(l).Qjs * ZPX(l).Kx * 1.1
            ZPX(l).Sjs = Math.Sqrt(ZPX(l).Pjs * ZPX(l).Pjs + ZPX(l).Qjs * ZPX(l).Qjs)
            ZPX(l).Ijs = ZPX(l).Sjs / 1.732 / Uxi  '地面上的导线有数学系数的，与GX,FPX有所不同
            ' Ijs_T keeps the computed value before the floor replaces Ijs with the largest GX
            ' current.
            ZPX(l).Ijs_T = ZPX(l).Ijs
            If ZPX(l).Ijs < Pe_ZPX Then
                ZPX(l).Ijs = Pe_ZPX
            End If
            ' S1 is the smallest conductor area the scans accept. It grows with Kx and PL and
            ' shrinks as Luogj or fDef_GX_deltaU grow.
            ZPX(l).S1 = ZPX(l).Kx * ZPX(l).PL / Luogj / fDef_GX_deltaU / 100 * 1.1
            ' Running total across all ZPX entries; the transformer search after the loop compares
            ' against it.
            fDef_ZTrans_Sjs = fDef_ZTrans_Sjs + ZPX(l).Sjs
            '选择线缆
            NeedDuan = False

            J = 0
            ' gCableAreaX is shared state, reset for each ZPX and set to the chosen wire or cable
            ' area. It stays 0 when nothing matches.
            gCableAreaX = 0
            If ZPX(l).WireType = WIRETYPE_LOW Then
                SortWireByI(aWire, ZPX(l).WireFS_Type)

                ' aWire is sorted ascending by the column WireFS_Type names. So the first entry
                ' matching core type and insulation that clears both the current and the area
                ' limit is the smallest adequate one. Example: sorted Ia values 20, 32, 45 with
                ' Ijs times Kt at 30 pick the 32 entry, provided its Area reaches S1.
                Do While Not NeedDuan And J < iCur_Num_Wir

                    If Wire(aWire(J)).WireType = ZPX(l).WireCore_Type And Wire(aWire(J)).InsuType = ZPX(l).WireInsuType Then
                        Select Case ZPX(l).WireFS_Type
                            Case 1
                                ' Case 1 also enforces the copper or aluminium minimum area
                                ' (fmin_Wire_Ac or fmin_Wire_Aa); cases 2 and 3 do not.
                                If Wire(aWire(J)).Ia >= ZPX(l).Ijs * Kt And Wire(aWire(J)).Area >= ZPX(l).S1 Then
                                    If ZPX(l).WireCore_Type = WIRE_CORE_COPPER And Wire(aWire(J)).Area >= fmin_Wire_Ac Then
                                        ZPX(l).Wire = Wire(aWire(J)).Clone
                                        gCableAreaX = Wire(aWire(J)).Area
                                        NeedDuan = True
                                    ElseIf ZPX(l).WireCore_Type = WIRE_CORE_ALUMINIUM And Wire(aWire(J)).Area >= fmin_Wire_Aa Then
                                        ZPX(l).Wire = Wire(aWire(J)).Clone
                                        gCableAreaX = Wire(aWire(J)).Area
                                        NeedDuan = True
                                    End If
                                End If
                            Case 2
                                If Wire(aWire(J)).Is_Renamed >= ZPX(l).Ijs * Kt And Wire(aWire(J)).Area >= ZPX(l).S1 Then
                                    ZPX(l).Wire = Wire(aWire(J)).Clone
                                    gCableAreaX = Wire(aWire(J)).Area
                                    NeedDuan = True
                                End If
                            Case 3
                                If Wire(aWire(J)).Ip >= ZPX(l).Ijs * Kt And Wire(aWire(J)).Area >= ZPX(l).S1 Then
                                    ZPX(l).Wire = Wire(aWire(J)).Clone
                                    gCableAreaX = Wire(aWire(J)).Area
                                    NeedDuan = True
                                End If
                        End Select
                    End If
                    J = J + 1
                Loop
                ' N and PE areas are derived only when a wire was found, passing 1 for both the
                ' rule and VType of ChooseNPE. The cable branch below leaves NArea and PEArea at
                ' their reset values.
                If NeedDuan = True Then
                    ChooseNPE(1, 1, ZPX(l).Wire.Area, ZPX(l).NArea, ZPX(l).PEArea)
                End If
            Else
                SortCableByI(aCable, ZPX(l).CableFS_Type)

                ' Same first-fit scan over aCable, rated by Ia for CableFS_Type 1 and by Id for 2,
                ' and compared on AreaX.
                Do While Not NeedDuan And J < iCur_Num_Cab

                    If Cable(aCable(J)).WireType = ZPX(l).WireCore_Type And Cable(aCable(J)).InsuType = ZPX(l).CableInsuType Then
                        Select Case ZPX(l).CableFS_Type
                            Case 1
                                If Cable(aCable(J)).Ia >= ZPX(l).Ijs * Kt And Cable(aCable(J)).AreaX >= ZPX(l).S1 Then
                                    If ZPX(l).WireCore_Type = WIRE_CORE_COPPER And Cable(aCable(J)).AreaX >= fmin_Wire_Ac Then
                                        ZPX(l).Cable = Cable(aCable(J)).Clone
                                        NeedDuan = True
                                        gCableAreaX = Cable(aCable(J)).AreaX
                                    ElseIf ZPX(l).WireCore_Type = WIRE_CORE_ALUMINIUM And Cable(aCable(J)).AreaX >= fmin_Wire_Aa Then
                                        ZPX(l).Cable = Cable(aCable(J)).Clone
                                        NeedDuan = True
                                        gCableAreaX = Cable(aCable(J)).AreaX
                                    End If
                                End If
                            Case 2
                                If Cable(aCable(J)).Id >= ZPX(l).Ijs * Kt And Cable(aCable(J)).AreaX >= ZPX(l).S1 Then
                                    ZPX(l).Cable = Cable(aCable(J)).Clone
                                    gCableAreaX = Cable(aCable(J)).AreaX
                                    NeedDuan = True
                                End If
                        End Select
                    End If
                    J = J + 1

                Loop
            End If
            '选择断路器
            NeedDuan = False
            J = 0
            Itemp = 1.1  '可以放大为1.1

            Do While Not NeedDuan And J < iCur_Num_Swi

                If Switch(aSwitch(J)).I >= ZPX(l).Ijs And Switch(aSwitch(J)).Iz >= ZPX(l).Ijs Then
                    ZPX(l).Switch = Switch(aSwitch(J)).Clone
                    NeedDuan = True
                End If
                J = J + 1
            Loop

            ' At this level a leakage protector is chosen only for CreClass 1 or 3. The lower
            ' levels look for 2 or 3 on the same ZPX.
            If ZPX(l).CreClass = 1 Or ZPX(l).CreClass = 3 Then
                '选择漏电保护器
                NeedDuan = False
                J = 0
                Do While Not NeedDuan And J < iCur_Num_Cre

                    If CrePrt(aCrePrt(J)).i >= ZPX(l).Ijs Then
                        ZPX(l).Creep_Prot = CrePrt(aCrePrt(J)).Clone
                        NeedDuan = True
                    End If
                    J = J + 1
                Loop
            End If

        Next

        '计算变压器

        NeedDuan = False
        ' One transformer is chosen for the whole set and stored on ZPX(0) only. aTransformer is
        ' ascending by Sjs, so the first entry wins whose Sjs divided by fDef_TransZR reaches the
        ' total and whose Vh is within 5% of fDef_OutV. Example: Sjs 630 with fDef_TransZR 0.9
        ' covers totals up to 700.
        J = 0

        '检查额定功率
        Do While Not NeedDuan And J < iCur_Num_Tra

            If Transformer(aTransformer(J)).Sjs / fDef_TransZR >= fDef_ZTrans_Sjs And Math.Abs(Transformer(aTransformer(J)).Vh - fDef_OutV) / fDef_OutV <= 0.05 Then
                ZPX(0).Trans = Transformer(aTransformer(J)).Clone
                NeedDuan = True
            End If
            J = J + 1
        Loop
    End Sub

    ''' <summary>
    ''' Runs after CalFPX and before CalZPX. It reads FPX Pe, Len_Renamed and Ijs, and CalZPX later
    ''' reads the GX Ijs written here. The leakage check reads the parent ZPX's CreClass, so ZPXID
    ''' must index an existing ZPX.
    ''' </summary>
    Sub CalGX()
        Dim NeedDuan As Boolean
        Dim z As Short, f As Short, K As Short
        Dim Ic As Double, Luogj As Single, Cz_Total As Single
        Dim Code_FS As Short, Code_Core As Short, Pe_GX As Double
        Dim St As Single, Itemp As Single

        ' Itemp is the factor by which a switch's Iz must exceed Ijs.
        Itemp = 1.1
        For z = 0 To iCur_Num_GX - 1

            ' The lists are re-sorted for each GX because WireFS_Type and CableFS_Type can differ
            ' per entry. The scans rely on ascending order in the column being checked.
            If GX(z).WireType = WIRETYPE_LOW Then
                SortWireByI(aWire, GX(z).WireFS_Type)
            Else
                SortCableByI(aCable, GX(z).CableFS_Type)
            End If

            If GX(z).WireCore_Type = WIRE_CORE_COPPER Then
                Luogj = Ct3
            End If
            If GX(z).WireCore_Type = WIRE_CORE_ALUMINIUM Then
                Luogj = Cl3
            End If

            GX(z).Pe = 0
            GX(z).PL = 0
            Pe_GX = 0
            ' Each FPX with GXID z adds its Pe, and its Pe times its length to PL. Pe_GX tracks
            ' the largest FPX current to act as a floor.
            For f = 0 To iCur_Num_FPX - 1
                If FPX(f).GXID = z Then
                    GX(z).Pe = GX(z).Pe + FPX(f).Pe
                    GX(z).PL = GX(z).PL + FPX(f).Pe * FPX(f).Len_Renamed

                    If Pe_GX < FPX(f).Ijs Then
                        '对于单相，Pe应为最大单回路的Pe
                        Pe_GX = FPX(f).Ijs
                    End If


                End If
            Next
            ' Worked example: Pe 50, Kx 0.8, Uxi 0.38 and Cosin_Fai 0.8 give 1.1 × 0.8 × 50 /
            ' 1.732 / 0.38 / 0.8, about 83.6. If one FPX already draws 90, Ijs becomes 90 and
            ' Ijs_T keeps 83.6.
            GX(z).Ijs = 1.1 * GX(z).Kx * GX(z).Pe / 1.732 / Uxi / GX(z).Cosin_Fai
            GX(z).Ijs_T = GX(z).Ijs
            If Pe_GX > GX(z).Ijs Then
                GX(z).Ijs = Pe_GX
            End If
            GX(z).S1 = 1.1 * GX(z).Kx * GX(z).PL / Luogj / fDef_GX_deltaU / 100
            '选择线缆
            NeedDuan = False
            f = 0
            ' Same scans as CalZPX. Cable case 1 here needs Ia strictly above the limit, while the
            ' wire cases and cable case 2 accept equality.
            If GX(z).WireType = WIRETYPE_LOW Then
                Do While Not NeedDuan And f < iCur_Num_Wir
                    If Wire(aWire(f)).WireType = GX(z).WireCore_Type And Wire(aWire(f)).InsuType = GX(z).WireInsuType Then
                        Select Case GX(z).WireFS_Type
                            Case 1
                                If Wire(aWire(f)).Ia >= GX(z).Ijs * Kt And Wire(aWire(f)).Area >= GX(z).S1 Then
                                    If GX(z).WireCore_Type = WIRE_CORE_COPPER And Wire(aWire(f)).Area >= fmin_Wire_Ac Then
                                        GX(z).Wire = Wire(aWire(f)).Clone
                                        NeedDuan = True
                                    ElseIf GX(z).WireCore_Type = WIRE_CORE_ALUMINIUM And Wire(aWire(f)).Area >= fmin_Wire_Aa Then
                                        GX(z).Wire = Wire(aWire(f)).Clone
                                        NeedDuan = True
                                    End If
                                End If
                            Case 2
                                If Wire(aWire(f)).Is_Renamed >= GX(z).Ijs * Kt And Wire(aWire(f)).Area >= GX(z).S1 Then
                                    GX(z).Wire = Wire(aWire(f)).Clone
                                    NeedDuan = True
                                End If
                            Case 3
                                If Wire(aWire(f)).Ip >= GX(z).Ijs * Kt And Wire(aWire(f)).Area >= GX(z).S1 Then
                                    GX(z).Wire = Wire(aWire(f)).Clone
                                    NeedDuan = True
                                End If
                        End Select
                    End If
                    f = f + 1
                Loop
                If NeedDuan = True Then
                    ' VType is passed as both the rule selector and VType. A GX with VType 1
                    ' therefore gets PE equal to N, and any other value takes the separate PE rule
                    ' in ChooseNPE.
                    ChooseNPE(GX(z).VType, GX(z).VType, GX(z).Wire.Area, GX(z).NArea, GX(z).PEArea)
                End If
            Else
                Do While Not NeedDuan And f < iCur_Num_Cab
                    If Cable(aCable(f)).WireType = GX(z).WireCore_Type And Cable(aCable(f)).InsuType = GX(z).CableInsuType Then
                        Select Case GX(z).CableFS_Type
                            Case 1
                                If Cable(aCable(f)).Ia > GX(z).Ijs * Kt And Cable(aCable(f)).AreaX >= GX(z).S1 Then
                                    If GX(z).WireCore_Type = WIRE_CORE_COPPER And Cable(aCable(f)).AreaX >= fmin_Wire_Ac Then
                                        GX(z).Cable = Cable(aCable(f)).Clone
                                        NeedDuan = True
                                    ElseIf GX(z).WireCore_Type = WIRE_CORE_ALUMINIUM And Cable(aCable(f)).AreaX >= fmin_Wire_Aa Then
                                        GX(z).Cable = Cable(aCable(f)).Clone
                                        NeedDuan = True
                                    End If
                                End If
                            Case 2
                                If Cable(aCable(f)).Id >= GX(z).Ijs * Kt And Cable(aCable(f)).AreaX >= GX(z).S1 Then
                                    GX(z).Cable = Cable(aCable(f)).Clone
                                    NeedDuan = True
                                End If
                        End Select
                    End If
                    f = f + 1
                Loop
            End If
            '选择断路器
            NeedDuan = False
            f = 0
            Do While Not NeedDuan And f < iCur_Num_Swi
                If Switch(aSwitch(f)).I >= GX(z).Ijs And Switch(aSwitch(f)).Iz >= GX(z).Ijs * Itemp Then
                    GX(z).Switch = Switch(aSwitch(f)).Clone
                    NeedDuan = True
                End If
                f = f + 1
            Loop
            '选择漏电保护器
            If ZPX(GX(z).ZPXID).CreClass = 2 Or ZPX(GX(z).ZPXID).CreClass = 3 Then
                ' Reached only when the parent ZPX's CreClass is 2 or 3. The first protector with
                ' i at least Ijs is taken.
                NeedDuan = False
                f = 0
                Do While Not NeedDuan And f < iCur_Num_Cre
                    If CrePrt(aCrePrt(f)).i >= GX(z).Ijs Then
                        GX(z).Creep_Prot = CrePrt(aCrePrt(f)).Clone
                        NeedDuan = True
                    End If
                    f = f + 1
                Loop
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs after CalEG and before CalGX. It needs each EG's Ijs, Ijs_Group and chosen Wire or
    ''' Cable, and it writes the FPX Pe, PL and Ijs that CalGX reads.
    ''' </summary>
    Sub CalFPX()
        Dim NeedDuan As Boolean
        Dim z As Short, f As Short, K As Short
        Dim Ic As Double, Luogj As Single, Cz_Total As Single
        Dim Code_FS As Short, Code_Core As Short, Pe_FPX As Double, TPe As Double
        Dim St As Single, k_tanFai As Single
        Dim Itemp As Single

        Itemp = 1.1
        For z = 0 To iCur_Num_FPX - 1

            If FPX(z).WireType = WIRETYPE_LOW Then
                SortWireByI(aWire, FPX(z).WireFS_Type)
            Else
                SortCableByI(aCable, FPX(z).CableFS_Type)
            End If

            If FPX(z).WireCore_Type = WIRE_CORE_COPPER Then
                Luogj = Ct3
            End If
            If FPX(z).WireCore_Type = WIRE_CORE_ALUMINIUM Then
                Luogj = Cl3
            End If

            FPX(z).Pe = 0
            FPX(z).PL = 0
            Pe_FPX = 0
            ' Each EG under this FPX adds its Pe, scaled by the square root of Jc over Jc1 when
            ' the two differ. For example, Pe 10 with Jc 0.25 and Jc1 1 counts as 5. Pe is
            ' multiplied by Num, but PL uses the single-item value times the EG length.
            For f = 0 To iCur_Num_EG - 1
                If EG(f).FPXID = z Then
                    If EG(f).Device.Jc <> EG(f).Device.Jc1 Then
                        TPe = EG(f).Device.Pe * Math.Sqrt(EG(f).Device.Jc / EG(f).Device.Jc1)
                    Else
                        TPe = EG(f).Device.Pe
                    End If

                    FPX(z).Pe = FPX(z).Pe + TPe * EG(f).Num
                    FPX(z).PL = FPX(z).PL + TPe * EG(f).Len_Renamed

                    ' The floor is the larger of the biggest single EG current and the biggest
                    ' group current from CalEG, since a group total can exceed any one member.
                    If Pe_FPX < EG(f).Ijs Then
                        Pe_FPX = EG(f).Ijs
                    End If
                    If Pe_FPX < EG(f).Ijs_Group Then
                        '对于单相，计及同时系数后的组电流可能大于唯一单个电流，故要判定
                        Pe_FPX = EG(f).Ijs_Group
                    End If
                End If
            Next
            '单相或三相不平衡，每相的Pjs和功率因数均不同
            FPX(z).Ijs = 1.1 * FPX(z).Kx * FPX(z).Pe / 1.732 / Uxi / FPX(z).Cosin_Fai  '改为不平衡计算,乘1.1的系数
            ' Ijs_T keeps the formula result before the floor is applied.
            FPX(z).Ijs_T = FPX(z).Ijs
            If Pe_FPX > FPX(z).Ijs Then
                FPX(z).Ijs = Pe_FPX
            End If
            FPX(z).S1 = 1.1 * FPX(z).Kx * FPX(z).PL / Luogj / fDef_GX_deltaU / 100
            '选择线缆
            NeedDuan = False
            f = 0
            If FPX(z).WireType = WIRETYPE_LOW Then
                '先找出同分配线下用电设备的最大线缆面积
                Dim TArea As Double, kk As Short
                ' TArea is the largest wire area already chosen for an EG under this FPX, and the
                ' scan rejects anything smaller. With no EG attached it stays 0 and adds no limit.
                TArea = 0
                For k = 0 To iCur_Num_EG - 1
                    If EG(k).FPXID = z Then
                        If TArea < EG(k).Wire.Area Then
                            TArea = EG(k).Wire.Area
                            kk = k
                        End If
                    End If
                Next
                '选择干线电缆，应大于用电设备最大线缆面积
                Do While Not NeedDuan And f < iCur_Num_Wir
                    If Wire(aWire(f)).WireType = FPX(z).WireCore_Type And Wire(aWire(f)).InsuType = FPX(z).WireInsuType Then
                        Select Case FPX(z).WireFS_Type
                            Case 1  '按允许载流量选择
                                If Wire(aWire(f)).Ia >= FPX(z).Ijs * Kt And Wire(aWire(f)).Area >= FPX(z).S1 And Wire(aWire(f)).Area >= TArea Then
                                    If FPX(z).WireCore_Type = WIRE_CORE_COPPER And Wire(aWire(f)).Area >= fmin_Wire_Ac Then
                                        FPX(z).Wire = Wire(aWire(f)).Clone
                                        NeedDuan = True
                                    ElseIf FPX(z).WireCore_Type = WIRE_CORE_ALUMINIUM And Wire(aWire(f)).Area >= fmin_Wire_Aa Then
                                        FPX(z).Wire = Wire(aWire(f)).Clone
                                        NeedDuan = True
                                    End If
                                End If
                            Case 2 '按干线截流量选择
                                If Wire(aWire(f)).Is_Renamed >= FPX(z).Ijs * Kt And Wire(aWire(f)).Area >= FPX(z).S1 And Wire(aWire(f)).Area >= TArea Then
                                    FPX(z).Wire = Wire(aWire(f)).Clone
                                    NeedDuan = True
                                End If
                            Case 3 '按绝热稳定的脉冲冲击电流选择
                                If Wire(aWire(f)).Ip >= FPX(z).Ijs * Kt And Wire(aWire(f)).Area >= FPX(z).S1 And Wire(aWire(f)).Area >= TArea Then
                                    FPX(z).Wire = Wire(aWire(f)).Clone
                                    NeedDuan = True
                                End If
                        End Select
                    End If
                    f = f + 1
                Loop
                If NeedDuan = True Then
                    ChooseNPE(FPX(z).VType, FPX(z).VType, FPX(z).Wire.Area, FPX(z).NArea, FPX(z).PEArea)
                End If
            Else
                '先找出同分配线下用电设备的最大线缆面积
                Dim TArea As Double, kk As Short
                ' Same rule for the cable branch, using the AreaX of the EG cables.
                TArea = 0
                For k = 0 To iCur_Num_EG - 1
                    If EG(k).FPXID = z Then
                        If TArea < EG(k).Cable.AreaX Then
                            TArea = EG(k).Cable.AreaX
                            kk = k
                        End If
                    End If
                Next
                '同样选择干线电缆，应大于用电设备最大线缆面积
                Do While Not NeedDuan And f < iCur_Num_Cab
                    If Cable(aCable(f)).WireType = FPX(z).WireCore_Type And Cable(aCable(f)).InsuType = FPX(z).CableInsuType Then
                        Select Case FPX(z).CableFS_Type
                            Case 1
                                If Cable(aCable(f)).Ia >= FPX(z).Ijs * Kt And Cable(aCable(f)).AreaX >= FPX(z).S1 And Cable(aCable(f)).AreaX >= TArea Then
                                    If FPX(z).WireCore_Type = WIRE_CORE_COPPER And Cable(aCable(f)).AreaX >= fmin_Wire_Ac Then
                                        FPX(z).Cable = Cable(aCable(f)).Clone
                                        NeedDuan = True
                                    ElseIf FPX(z).WireCore_Type = WIRE_CORE_ALUMINIUM And Cable(aCable(f)).AreaX >= fmin_Wire_Aa Then
                                        FPX(z).Cable = Cable(aCable(f)).Clone
                                        NeedDuan = True
                                    End If
                                End If
                            Case 2
                                If Cable(aCable(f)).Id >= FPX(z).Ijs * Kt And Cable(aCable(f)).AreaX >= FPX(z).S1 And Cable(aCable(f)).AreaX >= TArea Then
                                    FPX(z).Cable = Cable(aCable(f)).Clone
                                    NeedDuan = True
                                End If
                        End Select
                    End If
                    f = f + 1
                Loop
            End If
            '选择断路器
            NeedDuan = False
            f = 0
            Do While Not NeedDuan And f < iCur_Num_Swi
                If Switch(aSwitch(f)).I >= FPX(z).Ijs And Switch(aSwitch(f)).Iz >= FPX(z).Ijs * Itemp Then
                    FPX(z).Switch = Switch(aSwitch(f)).Clone
                    NeedDuan = True
                End If
                f = f + 1
            Loop
            '选择漏电保护器
            If ZPX(GX(FPX(z).GXID).ZPXID).CreClass = 2 Or ZPX(GX(FPX(z).GXID).ZPXID).CreClass = 3 Then
                ' The parent ZPX is reached through GXID and ZPXID, and only its CreClass 2 or 3
                ' triggers a protector here.
                NeedDuan = False
                f = 0
                Do While Not NeedDuan And f < iCur_Num_Cre
                    If CrePrt(aCrePrt(f)).i >= FPX(z).Ijs Then
                        FPX(z).Creep_Prot = CrePrt(aCrePrt(f)).Clone
                        NeedDuan = True
                    End If
                    f = f + 1
                Loop
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs first among the Cal routines. For each EG it computes the current and loads and picks
    ''' the entry's own conductor and protection. It then computes the current of its group (same
    ''' FPXID and GroupID) and picks the group's FWire or FCable, FSwitch and FCreep_Prot.
    ''' </summary>
    Sub CalEG()
        Dim Luogj As Single, Itemp As Single, Cz_Total As Single, k_tanFai As Single
        Dim z As Short, f As Short, K As Short, J As Short, h As Short
        Dim Code_FS As Short, Code_Core As Short
        Dim Pe_AllDaomi As Boolean, NeedDuan As Boolean, Mark_Fuse As Boolean
        Dim Ijsceil As Single, Pjs_Single As Single, Pe_Ph As Double
        Dim Pjs_Tongxs As Single, Pe_Region As Double
        Dim DuanLc As Single, Knh As Single, TempI As Double
        Dim k_DaoTa As Single, [TYPE] As Short
        Dim KK1 As Single


        ' k_DaoTa caps the fuse search. With iDef_EGFS_Type 1, a fuse up to 1.5 times Ijs is
        ' preferred; otherwise up to 2.5 times.
        If iDef_EGFS_Type = 1 Then
            k_DaoTa = 1.5
        Else
            k_DaoTa = 2.5
        End If

        Itemp = 1.1

        '计算用电设备计算电流
        For z = 0 To iCur_Num_EG - 1

            ' Ijs is computed for every EG in a separate first pass because the group sums in the
            ' second pass read the Ijs of other members, including later ones.
            If EG(z).Device.Jc <> EG(z).Device.Jc1 Then
                TempI = EG(z).Device.Pe * Math.Sqrt(EG(z).Device.Jc / EG(z).Device.Jc1)
                ' Rounds the adjusted power to two decimals, so 7.0711 becomes 7.07. With equal Jc
                ' values, Pe 10, Uxi 0.38 and Cosin_Fai 0.8 give 10 / 1.732 / 0.38 / 0.8, about
                ' 19.0.
                TempI = CInt(TempI * 100) / 100
                EG(z).Ijs = 1 * TempI / 1.732 / Uxi / EG(z).Device.Cosin_Fai
            Else
                EG(z).Ijs = 1 * EG(z).Device.Pe / 1.732 / Uxi / EG(z).Device.Cosin_Fai
            End If
        Next

        For z = 0 To iCur_Num_EG - 1 '选择用电设备线缆
            ' aWire is always sorted by Ia here because the EG wire check uses Ia. aCable follows
            ' this EG's CableFS_Type.
            SortWireByI(aWire, 1)

            SortCableByI(aCable, EG(z).CableFS_Type)

            If EG(z).WireCore_Type = WIRE_CORE_COPPER Then
                Luogj = Ct3 '掌握可站系数也有用电设备中计算的量要放在相应子程序中
            End If
            If EG(z).WireCore_Type = WIRE_CORE_ALUMINIUM Then
                Luogj = Cl3 '掌握可站系数也有用电设备中计算的量要放在相应子程序中
            End If
            ' Pjs applies the square-root factor without the equality test; equal Jc and Jc1 give
            ' a factor of 1 anyway.
            EG(z).Pjs = EG(z).Device.Kx * EG(z).Num * EG(z).Device.Pe * Math.Sqrt(EG(z).Device.Jc / EG(z).Device.Jc1)
            ' Derived from the power factor: Cosin_Fai 0.8 gives sqrt(1/0.64 − 1) = 0.75, so Qjs
            ' is 0.75 times Pjs.
            k_tanFai = Math.Sqrt(1 / EG(z).Device.Cosin_Fai / EG(z).Device.Cosin_Fai - 1)

            EG(z).Qjs = EG(z).Pjs * k_tanFai
            EG(z).PL = EG(z).Device.Pe * EG(z).Len_Renamed
            ' For an EG, S1 carries no Kx or 1.1 factor, unlike the upper levels.
            EG(z).S1 = 1 * EG(z).PL / Luogj / fDef_GX_deltaU / 100
            NeedDuan = False
            K = 0
            If EG(z).WireType = WIRETYPE_LOW Then
                Do While Not NeedDuan And K < iCur_Num_Wir
                    If Wire(aWire(K)).WireType = EG(z).WireCore_Type And Wire(aWire(K)).InsuType = EG(z).WireInsuType Then
                        ' EG wires check Ia and S1 but not the minimum areas. EG cables check only
                        ' Ia, strictly above the limit.
                        If Wire(aWire(K)).Ia >= EG(z).Ijs * Kt And Wire(aWire(K)).Area >= EG(z).S1 Then
                            EG(z).Wire = Wire(aWire(K)).Clone
                            NeedDuan = True
                        End If
                    End If
                    K = K + 1
                Loop
                If NeedDuan = True Then
                    ' Device.Type selects the ChooseNPE rule, and Device.VType the small-area
                    ' adjustment.
                    ChooseNPE(EG(z).Device.Type, EG(z).Device.VType, EG(z).Wire.Area, EG(z).NArea, EG(z).PEArea)
                End If
            Else
                Do While Not NeedDuan And K < iCur_Num_Cab
                    If Cable(aCable(K)).WireType = EG(z).WireCore_Type And Cable(aCable(K)).InsuType = EG(z).CableInsuType Then
                        If Cable(aCable(K)).Ia > EG(z).Ijs * Kt Then
                            EG(z).Cable = Cable(aCable(K)).Clone
                            NeedDuan = True
                        End If
                    End If
                    K = K + 1
                Loop
            End If

            ' And binds tighter than Or, so a switch is chosen when Pe exceeds 3, or when Pe is 3
            ' or less and the parent ZPX's SwiType is 2. With Pe at most 3 and SwiType 1, a DaoSwi
            ' and a fuse are chosen instead; other SwiType values choose neither.
            If EG(z).Device.Pe > 3 Or EG(z).Device.Pe <= 3 And ZPX(GX(FPX(EG(z).FPXID).GXID).ZPXID).SwiType = 2 Then
                NeedDuan = False
                K = 0

                Do While Not NeedDuan And K < iCur_Num_Swi
                    If Switch(aSwitch(K)).I >= EG(z).Ijs And Switch(aSwitch(K)).Iz >= EG(z).Ijs * Itemp Then
                        EG(z).Switch = Switch(aSwitch(K)).Clone
                        NeedDuan = True
                    End If
                    K = K + 1
                Loop
            ElseIf EG(z).Device.Pe <= 3 And ZPX(GX(FPX(EG(z).FPXID).GXID).ZPXID).SwiType = 1 Then
                NeedDuan = False
                K = 0
                Do While Not NeedDuan And K < iCur_Num_Dao
                    If DaoSwi(aDaoSwi(K)).i >= EG(z).Ijs Then
                        EG(z).DaoSwi = DaoSwi(aDaoSwi(K)).Clone
                        NeedDuan = True
                    End If
                    K = K + 1
                Loop

                NeedDuan = False
                K = 0
                ' The first pass wants a fuse rated above Ijs but no more than Ijs times k_DaoTa.
                ' For example, Ijs 10 with k_DaoTa 1.5 accepts Ird in (10, 15]. If none exists,
                ' the fallback below takes the first fuse at or above 15.
                Do While Not NeedDuan And K < iCur_Num_Fus
                    If Fuse(aFuse(K)).Ird <= EG(z).Ijs * k_DaoTa And Fuse(aFuse(K)).Ird > EG(z).Ijs Then
                        EG(z).Fuse = Fuse(aFuse(K)).Clone
                        NeedDuan = True
                    End If
                    K = K + 1
                Loop
                If NeedDuan = False Then
                    K = 0
                    Do While Not NeedDuan And K < iCur_Num_Fus
                        If Fuse(aFuse(K)).Ird >= EG(z).Ijs * k_DaoTa Then
                            EG(z).Fuse = Fuse(aFuse(K)).Clone
                            NeedDuan = True
                        End If
                        K = K + 1
                    Loop
                End If

            End If
            NeedDuan = False
            K = 0

            ' Every EG gets its own leakage protector whatever the CreClass.
            Do While Not NeedDuan And K < iCur_Num_Cre
                If CrePrt(aCrePrt(K)).i >= EG(z).Ijs Then
                    EG(z).Creep_Prot = CrePrt(aCrePrt(K)).Clone
                    NeedDuan = True
                End If
                K = K + 1
            Loop
            '计算分配线电流
            Pjs_Tongxs = 0  '组计算电流中最大值
            ' [TYPE] starts at 2 and drops to 1 if any group member has VType 1. It then selects
            ' the ChooseNPE rule for the group conductor.
            [TYPE] = 2
            Pe_Region = 0
            ' Group members are EG entries sharing both FPXID and GroupID, z included. Pe_Region
            ' is the largest single Ijs among them.
            For h = 0 To iCur_Num_EG - 1
                If EG(h).FPXID = EG(z).FPXID And EG(h).GroupID = EG(z).GroupID Then
                    If Pe_Region < EG(h).Ijs Then
                        Pe_Region = EG(h).Ijs  '对于三相平衡，组中最大单台是已+同时系数后的电流
                    End If
                End If
            Next

            For h = 0 To iCur_Num_EG - 1
                If EG(h).FPXID = EG(z).FPXID And EG(h).GroupID = EG(z).GroupID Then
                    ' Worked example: members with Ijs 30, Kx 0.5, Num 1 and Ijs 10, Kx 0.5, Num 2
                    ' sum to 15 + 10 = 25. That is below the single 30, so the group current
                    ' becomes 30.
                    Pjs_Tongxs = Pjs_Tongxs + EG(h).Device.Kx * EG(h).Ijs * EG(h).Num

                    If EG(h).Device.VType = 1 Then [TYPE] = 1

                End If
            Next
            '同组的电流和最大值与最大单台电流相比，前者应不小于后者
            If Pe_Region > Pjs_Tongxs Then
                Pjs_Tongxs = Pe_Region
            End If

            ' CalFPX reads Ijs_Group as a floor for the FPX current.
            EG(z).Ijs_Group = Pjs_Tongxs

            '选择分配线电缆
            NeedDuan = False
            K = 0
            ' The group conductor follows the parent FPX's wire or cable settings but is sized on
            ' the group current, with no S1 check.
            If FPX(EG(z).FPXID).WireType = WIRETYPE_LOW Then
                Do While Not NeedDuan And K < iCur_Num_Wir
                    If Wire(aWire(K)).WireType = FPX(EG(z).FPXID).WireCore_Type And Wire(aWire(K)).InsuType = FPX(EG(z).FPXID).WireInsuType Then
                        Select Case FPX(EG(z).FPXID).WireFS_Type
                            Case 1
                                If Wire(aWire(K)).Ia >= Pjs_Tongxs * Kt Then
                                    If FPX(EG(z).FPXID).WireCore_Type = WIRE_CORE_COPPER Then
                                        If Wire(aWire(K)).Area >= fmin_Wire_Ac Then
                                            EG(z).FWire = Wire(aWire(K)).Clone
                                            NeedDuan = True
                                        End If
                                    Else
                                        If Wire(aWire(K)).Area >= fmin_Wire_Aa Then
                                            EG(z).FWire = Wire(aWire(K)).Clone
                                            NeedDuan = True
                                        End If
                                    End If
                                End If
                            Case 2
                                If Wire(aWire(K)).Is_Renamed >= Pjs_Tongxs * Kt Then
                                    EG(z).FWire = Wire(aWire(K)).Clone
                                    NeedDuan = True
                                End If
                            Case 3
                                If Wire(aWire(K)).Ip >= Pjs_Tongxs * Kt Then
                                    EG(z).FWire = Wire(aWire(K)).Clone
                                    NeedDuan = True
                                End If
                        End Select
                    End If
                    K = K + 1
                    ' Once found, the selection is copied to earlier members of the same group.
                    ' Later members repeat the same computation and copy back as well, so the
                    ' whole group ends with the last member's choice.
                    If NeedDuan = True Then
                        For h = z - 1 To 0 Step -1
                            If EG(h).FPXID = EG(z).FPXID And EG(h).GroupID = EG(z).GroupID Then
                                EG(h).FWire = EG(z).FWire.Clone
                            End If
                        Next
                    End If
                Loop
                ' [TYPE] is passed both as the rule selector and as VType.
                If NeedDuan = True Then
                    ChooseNPE([TYPE], [TYPE], EG(z).FWire.Area, EG(z).FNArea, EG(z).FPEArea)
                End If


            Else
                Do While Not NeedDuan And K < iCur_Num_Cab
                    If Cable(aCable(K)).WireType = FPX(EG(z).FPXID).WireCore_Type And Cable(aCable(K)).InsuType = FPX(EG(z).FPXID).CableInsuType Then
                        Select Case FPX(EG(z).FPXID).CableFS_Type
                            Case 1
                                If Cable(aCable(K)).Ia > Pjs_Tongxs * Kt Then
                                    If FPX(EG(z).FPXID).WireCore_Type = WIRE_CORE_COPPER Then
                                        If Cable(aCable(K)).AreaX >= fmin_Wire_Ac Then
                                            EG(z).FCable = Cable(aCable(K)).Clone
                                            NeedDuan = True
                                        End If
                                    Else
                                        If Cable(aCable(K)).AreaX >= fmin_Wire_Aa Then
                                            EG(z).FCable = Cable(aCable(K)).Clone
                                            NeedDuan = True
                                        End If
                                    End If
                                End If
                            Case 2
                                If Cable(aCable(K)).Id >= Pjs_Tongxs * Kt Then
                                    EG(z).FCable = Cable(aCable(K)).Clone
                                    NeedDuan = True
                                End If
                        End Select
                    End If
                    K = K + 1
                Loop
                ' With no match, FCable is cleared to an empty object. The cable choice is not
                ' copied to other group members.
                If NeedDuan = False Then
                    EG(z).FCable = New dCable
                End If
            End If

            '选择分配线断路器
            NeedDuan = False
            K = 0
            Do While Not NeedDuan And K < iCur_Num_Swi
                If Switch(aSwitch(K)).I >= Pjs_Tongxs And Switch(aSwitch(K)).Iz >= Pjs_Tongxs * Itemp Then
                    EG(z).FSwitch = Switch(aSwitch(K)).Clone
                    NeedDuan = True
                End If
                K = K + 1
                If NeedDuan = True Then
                    For h = z - 1 To 0 Step -1
                        If EG(h).FPXID = EG(z).FPXID And EG(h).GroupID = EG(z).GroupID Then
                            EG(h).FSwitch = EG(z).FSwitch.Clone
                        End If
                    Next
                End If
            Loop

            '选择分配线漏电保护器
            If ZPX(GX(FPX(EG(z).FPXID).GXID).ZPXID).CreClass = 2 Or ZPX(GX(FPX(EG(z).FPXID).GXID).ZPXID).CreClass = 3 Then
                ' Runs only for parent ZPX CreClass 2 or 3. The chosen protector is shared back
                ' across the group.
                NeedDuan = False
                K = 0
                Do While Not NeedDuan And K < iCur_Num_Cre
                    If CrePrt(aCrePrt(K)).i >= Pjs_Tongxs Then
                        EG(z).FCreep_Prot = CrePrt(aCrePrt(K)).Clone
                        NeedDuan = True
                    End If
                    K = K + 1
                    If NeedDuan = True Then
                        For h = z - 1 To 0 Step -1
                            If EG(h).FPXID = EG(z).FPXID And EG(h).GroupID = EG(z).GroupID Then
                                EG(h).FCreep_Prot = EG(z).FCreep_Prot.Clone
                            End If
                        Next
                    End If
                Loop
            End If
        Next
    End Sub

    '-------------------------------------------------------
    '按额定载流量排序
    '通过ID数组进行转换
    '-------------------------------------------------------
    Sub SortWireByI(ByRef aSorted As List(Of Short), ByRef IType As Short)
        ' Fills aSorted with the identity list 0 to iCur_Num_Wir − 1, then bubble-sorts it
        ' ascending by Ia, Is_Renamed or Ip for IType 1, 2 or 3; other IType values leave catalog
        ' order. Wire itself is never reordered; callers index through aSorted. Ties keep catalog
        ' order because only strictly greater neighbours are swapped. Clearing first matters
        ' because the list is reused across calls and the catalog size can change.
        Dim i As Short, l As Short, m As Short, j As Short
        Dim Temp As Short
        '首先是避免以前的数据残留
        aSorted.Clear()
        For i = 0 To iCur_Num_Wir - 1 '这个序列在增删线缆的时候需要重新执行，顺序非常重要，之前可能没有重执行
            Temp = i
            aSorted.Add(Temp)
        Next
        Select Case IType '建立从小到大的顺序排列，在循环中判断必须是从小到大
            Case 1 '按允许载流量排序
                For i = 0 To iCur_Num_Wir - 1
                    ' Each outer pass moves the largest remaining value to the end, so the inner
                    ' bound shrinks by one. With 4 wires the passes compare 3, 2, 1 and 0 pairs.
                    For j = 0 To iCur_Num_Wir - i - 2
                        If Wire(aSorted(j)).Ia > Wire(aSorted(j + 1)).Ia Then
                            Temp = aSorted(j)
                            aSorted(j) = aSorted(j + 1)
                            aSorted(j + 1) = Temp
                        End If
                    Next
                Next
            Case 2 '按截流量排序
                For i = 0 To iCur_Num_Wir - 1
                    For j = 0 To iCur_Num_Wir - i - 2
                        If Wire(aSorted(j)).Is_Renamed > Wire(aSorted(j + 1)).Is_Renamed Then
                            Temp = aSorted(j)
                            aSorted(j) = aSorted(j + 1)
                            aSorted(j + 1) = Temp
                        End If
                    Next
                Next
            Case 3 '按绝热脉冲电流排序
                For i = 0 To iCur_Num_Wir - 1
                    For j = 0 To iCur_Num_Wir - i - 2
                        If Wire(aSorted(j)).Ip > Wire(aSorted(j + 1)).Ip Then
                            Temp = aSorted(j)
                            aSorted(j) = aSorted(j + 1)
                            aSorted(j + 1) = Temp
                        End If
                    Next
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Same identity-then-bubble-sort scheme over Cable, by Ia for IType 1 and by Id for 2; other
    ''' values leave catalog order.
    ''' </summary>
    Sub SortCableByI(ByRef aSorted As List(Of Short), ByRef IType As Short)
        Dim i As Short, l As Short, m As Short, j As Short
        Dim Temp As Short
        '首先是避免以前的数据残留
        aSorted.Clear()
        For i = 0 To iCur_Num_Cab - 1
            Temp = i
            aSorted.Add(Temp)
        Next

        Select Case IType '建立从小到大的顺序排列，在循环中判断必须是从小到大
            Case 1 '按允许载流量排序
                For i = 0 To iCur_Num_Cab - 1
                    For j = 0 To iCur_Num_Cab - i - 2
                        If Cable(aSorted(j)).Ia > Cable(aSorted(j + 1)).Ia Then
                            Temp = aSorted(j)
                            aSorted(j) = aSorted(j + 1)
                            aSorted(j + 1) = Temp
                        End If
                    Next
                Next
            Case 2 '按截流量排序
                For i = 0 To iCur_Num_Cab - 1
                    For j = 0 To iCur_Num_Cab - i - 2
                        If Cable(aSorted(j)).Id > Cable(aSorted(j + 1)).Id Then
                            Temp = aSorted(j)
                            aSorted(j) = aSorted(j + 1)
                            aSorted(j + 1) = Temp
                        End If
                    Next
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Orders aSwitch ascending by I, which the switch scans in every Cal routine rely on to pick
    ''' the smallest fit.
    ''' </summary>
    Sub SortSwitchByI(ByRef aSorted As List(Of Short))
        Dim i As Short, l As Short, m As Short, j As Short
        Dim Temp As Short

        ' Cleared first, as the wire and cable sorts do, then sorted ascending by I.
        aSorted.Clear()
        For i = 0 To iCur_Num_Swi - 1
            Temp = i
            aSorted.Add(Temp)
        Next

        For i = 0 To iCur_Num_Swi - 1
            For j = 0 To iCur_Num_Swi - i - 2
                If Switch(aSorted(j)).I > Switch(aSorted(j + 1)).I Then
                    Temp = aSorted(j)
                    aSorted(j) = aSorted(j + 1)
                    aSorted(j + 1) = Temp
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Orders aCrePrt ascending by i, so each protector scan takes the smallest i that reaches the
    ''' current.
    ''' </summary>
    Sub SortCreByI(ByRef aSorted As List(Of Short))
        Dim i As Short, l As Short, m As Short, j As Short
        Dim Temp As Short

        aSorted.Clear()
        For i = 0 To iCur_Num_Cre - 1
            Temp = i
            aSorted.Add(Temp)
        Next

        For i = 0 To iCur_Num_Cre - 1
            For j = 0 To iCur_Num_Cre - i - 2
                If CrePrt(aSorted(j)).i > CrePrt(aSorted(j + 1)).i Then
                    Temp = aSorted(j)
                    aSorted(j) = aSorted(j + 1)
                    aSorted(j + 1) = Temp
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Orders aDaoSwi ascending by i for the DaoSwi scan in CalEG.
    ''' </summary>
    Sub SortDaoSwiByI(ByRef aSorted As List(Of Short))
        Dim i As Short, l As Short, m As Short, j As Short
        Dim Temp As Short

        aSorted.Clear()
        For i = 0 To iCur_Num_Dao - 1
            Temp = i
            aSorted.Add(Temp)
        Next

        For i = 0 To iCur_Num_Dao - 1
            For j = 0 To iCur_Num_Dao - i - 2
                If DaoSwi(aSorted(j)).i > DaoSwi(aSorted(j + 1)).i Then
                    Temp = aSorted(j)
                    aSorted(j) = aSorted(j + 1)
                    aSorted(j + 1) = Temp
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Orders aFuse ascending by Ird, so both fuse passes in CalEG return the lowest qualifying
    ''' rating.
    ''' </summary>
    Sub SortFuseByI(ByRef aSorted As List(Of Short))
        Dim i As Short, l As Short, m As Short, j As Short
        Dim Temp As Short

        aSorted.Clear()
        For i = 0 To iCur_Num_Fus - 1
            Temp = i
            aSorted.Add(Temp)
        Next

        For i = 0 To iCur_Num_Fus - 1
            For j = 0 To iCur_Num_Fus - i - 2
                If Fuse(aSorted(j)).Ird > Fuse(aSorted(j + 1)).Ird Then
                    Temp = aSorted(j)
                    aSorted(j) = aSorted(j + 1)
                    aSorted(j + 1) = Temp
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Orders aTransformer ascending by Sjs, used by the CalZPX transformer check and by
    ''' GetValidTrans.
    ''' </summary>
    Sub SortTransBySjs(ByRef aSorted As List(Of Short))
        Dim i As Short, l As Short, m As Short, j As Short
        Dim Temp As Short

        aSorted.Clear()
        For i = 0 To iCur_Num_Tra - 1
            Temp = i
            aSorted.Add(Temp)
        Next

        For i = 0 To iCur_Num_Tra - 1
            For j = 0 To iCur_Num_Tra - i - 2
                If Transformer(aSorted(j)).Sjs > Transformer(aSorted(j + 1)).Sjs Then
                    Temp = aSorted(j)
                    aSorted(j) = aSorted(j + 1)
                    aSorted(j + 1) = Temp
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Derives N and PE areas from a phase area AreaX and writes them back through the ByRef
    ''' arguments. Every lookup takes the first fWireArea entry at or above its target, falling back
    ''' to the last entry when none qualifies.
    ''' </summary>
    Sub ChooseNPE(ByRef IType As Short, ByRef VType As Short, ByRef AreaX As Single, ByRef NArea As Single, ByRef PEArea As Single)
        Dim S As Short, T As Single, k As Short
        Dim m As Short
        k = -1 '若超过最大面积，则按最大值计算，否则会出现计算错误.
        ' Rule 1: N starts as the lookup of AreaX. Up to 16 it stays; above 35 it becomes the
        ' lookup of half AreaX; in between it is fixed at 16. For example, AreaX 25 gives 16, and
        ' AreaX 70 gives the first entry at or above 35. PE is then set equal to N.
        If IType = 1 Then
            For S = 0 To iWireAreaNum - 1
                If fWireArea(S) >= AreaX Then
                    k = S
                    Exit For
                End If
            Next
            If k < 0 Then k = iWireAreaNum - 1
            NArea = fWireArea(k)
            If AreaX <= 16 Then
            ElseIf AreaX > 35 Then
                k = -1
                For S = 0 To iWireAreaNum - 1
                    If fWireArea(S) >= AreaX / 2 Then
                        k = S
                        Exit For
                    End If
                Next
                If k < 0 Then k = iWireAreaNum - 1
                NArea = fWireArea(k)
            Else
                NArea = 16
            End If


            ' An N between 1 and 1.5 becomes 2.5 for VType 1 or 1.5 for VType 2, and stays
            ' unchanged for other values. A result below 1 is replaced by the last table entry.
            If NArea >= 1 And NArea <= 1.5 Then
                If VType = 1 Then
                    NArea = 2.5
                ElseIf VType = 2 Then
                    NArea = 1.5
                End If
            ElseIf NArea < 1 Then
                NArea = fWireArea(iWireAreaNum - 1)
            End If
            PEArea = NArea
        Else

            ' Any other IType: N takes the plain lookup of AreaX, while PE gets the 16 / 35
            ' halving rule.
            k = -1 '若超过最大面积，则按最大值计算，否则会出现计算错误.
            For S = 0 To iWireAreaNum - 1
                If fWireArea(S) >= AreaX Then
                    k = S
                    Exit For
                End If
            Next
            If k < 0 Then
                NArea = fWireArea(iWireAreaNum - 1)
            Else
                NArea = fWireArea(k)
            End If

            k = -1
            For S = 0 To iWireAreaNum - 1
                If fWireArea(S) >= AreaX Then
                    k = S
                    Exit For
                End If
            Next
            If k < 0 Then k = iWireAreaNum - 1
            PEArea = fWireArea(k)
            If AreaX <= 16 Then
            ElseIf AreaX > 35 Then
                k = -1
                For S = 0 To iWireAreaNum - 1
                    If fWireArea(S) >= AreaX / 2 Then
                        k = S
                        Exit For
                    End If
                Next
                If k < 0 Then k = iWireAreaNum - 1
                PEArea = fWireArea(k)
            Else
                PEArea = 16
            End If
            ' A PE between 1 and 1.5 becomes 1.5 regardless of VType; below 1 it takes the last
            ' entry.
            If PEArea >= 1 And PEArea <= 1.5 Then
                PEArea = 1.5
            ElseIf PEArea < 1 Then
                PEArea = fWireArea(iWireAreaNum - 1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the name of the first transformer, in aTransformer order, whose Sjs reaches mSjs.
    ''' SortTransBySjs must have run first for that to be the smallest one.
    ''' </summary>
    Function GetValidTrans(ByVal mSjs As Single) As String
        Dim TempS As String
        Dim i As Short

        For i = 0 To iCur_Num_Tra - 1
            If Transformer(aTransformer(i)).Sjs >= mSjs Then
                TempS = Transformer(aTransformer(i)).Name
                ' The GoTo skips the voltage search once a capacity match is found.
                GoTo QuitLoop
            End If
        Next
        ' Fallback: the first transformer whose Vh is within 5% of fDef_OutV, with no capacity
        ' check. If neither search matches, TempS is never assigned and Nothing is returned.
        For i = 0 To iCur_Num_Tra - 1
            If Math.Abs(Transformer(aTransformer(i)).Vh - fDef_OutV) / fDef_OutV <= 0.05 Then '输出电压比较匹配
                TempS = Transformer(aTransformer(i)).Name
                Exit For
            End If
        Next
QuitLoop:
        Return TempS
    End Function

    ''' <summary>
    ''' aWire and aCable are not sorted here because each Cal routine sorts them per entry.
    ''' IDArrayInit must precede the Cal routines so that unmatched selections come out empty.
    ''' </summary>
    Sub InitCal()
        SortSwitchByI(aSwitch)
        SortDaoSwiByI(aDaoSwi)
        SortCreByI(aCrePrt)
        SortFuseByI(aFuse)
        SortTransBySjs(aTransformer)
        IDArrayInit()
        CalEG()
        ' Lets the Windows Forms message loop process pending messages between the stages, so the
        ' interface stays responsive.
        System.Windows.Forms.Application.DoEvents()
        CalFPX()
        System.Windows.Forms.Application.DoEvents()
        CalGX()
        System.Windows.Forms.Application.DoEvents()
        ' Zeroed here because CalZPX adds each ZPX's Sjs to it; without this reset, repeated runs
        ' would keep adding to the old total.
        fDef_ZTrans_Sjs = 0
        CalZPX()
        ' Runs after every level's selections are in place.
        CombineWire()
    End Sub
End Module
