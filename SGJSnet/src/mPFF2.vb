''' <summary>
''' Solves a plane frame by the displacement method. PFF2 copies joint, support, member, section and
''' load data from StructureA into local arrays. It then numbers the free joint directions (DJN),
''' lays out band storage (ADE), assembles the stiffness matrix (TSM) and factors it in place
''' (UTDU3). Each pass over NL builds the load vector (JLP), solves it (BACK3) and writes member end
''' forces to StructureA.F (MVN). NVMK then derives section forces. Esm and EFF read the member
''' length from ybl, so LSC must run for the same member before either.
''' </summary>
Module mPFF2
    ''' <summary>
    ''' Length of the member most recently passed to LSC; TSM, JLP and MVN hand it to Esm and EFF as
    ''' their length, which is why each of them calls LSC for that member first.
    ''' </summary>
    Public ybl As Double
    ''' <summary>
    ''' Holds the input read by PFF2 and receives the results: member end forces in F, section
    ''' forces in fk and per-member extremes in fkMax.
    ''' </summary>
    Public StructureA As mduStructure.StructureData
    ''' <summary>
    ''' Runs the whole analysis; every local array is 1-based with index 0 left unused, matching the
    ''' loops below.
    ''' </summary>
    Sub PFF2()
        Dim n As Integer, NNN As Integer, PJ(,) As Double, PF(,) As Double, B() As Double
        Dim E As Double, IJ(,) As Integer, i As Integer, j As Integer, Xx As Integer
        Dim Xy() As Double, Yy() As Double, JS(,) As Double, mt() As Integer, JN(,) As Integer, ID() As Integer
        Dim AI(,) As Double, TK() As Double, SE(,) As Double
        Dim Nj As Integer, NE As Integer, NS As Integer, NAI As Integer, NL As Integer, NP As Integer, _
             NF As Integer, NK As Integer
        Dim pp(6) As Double
        E = StructureA.E
        Nj = StructureA.Nj
        NS = StructureA.NS
        NAI = StructureA.NAI
        NL = StructureA.NL
        NP = StructureA.NP
        NF = StructureA.NF
        NK = StructureA.NK
        NE = StructureA.NE
        ReDim Xy(Nj), Yy(Nj)
        For i = 1 To Nj
            Xy(i) = StructureA.XY(i, 1)
            Yy(i) = StructureA.XY(i, 2)
        Next i
        ReDim JS(NS, 4)
        For i = 1 To NS
            ' Each support entry is split by character: the first character is the joint number
            ' and the next three are the codes for that joint's three directions, e.g. 3110 gives
            ' joint 3 with codes 1, 1, 0.
            JS(i, 1) = Left(CStr(StructureA.JS(i)), 1)
            JS(i, 2) = Mid(CStr(StructureA.JS(i)), 2, 1)
            JS(i, 3) = Mid(CStr(StructureA.JS(i)), 3, 1)
            JS(i, 4) = Mid(CStr(StructureA.JS(i)), 4, 1)
        Next i
        ReDim IJ(NE, 2), mt(NE)
        For i = 1 To NE
            ' Fields 1 to 3 of each comma-separated member string give the start joint, the end
            ' joint and the AI row holding the member's section values.
            IJ(i, 1) = GetSubStr(StructureA.MEM(i).IJM, 1, ",")
            IJ(i, 2) = GetSubStr(StructureA.MEM(i).IJM, 2, ",")
            mt(i) = GetSubStr(StructureA.MEM(i).IJM, 3, ",")
        Next i
        ReDim JN(Nj, 3)
        ' DJN turns the support codes into equation numbers in JN and returns the number of
        ' equations in n.
        DJN(Nj, NS, JS, JN, n)
        ReDim ID(n)
        ' ADE needs JN complete; it fills ID with the address of each diagonal in band storage and
        ' returns the total storage length in NNN.
        ADE(NE, Nj, n, IJ, JN, ID, NNN)
        ' Column 1 of an AI row feeds the axial terms and column 2 the bending terms in Esm.
        If NAI <> 0 Then ReDim AI(NAI, 2)
        For i = 1 To NAI
            AI(i, 1) = GetSubStr(StructureA.AI(i), 1, ",")
            AI(i, 2) = GetSubStr(StructureA.AI(i), 2, ",")
        Next i
        ' TSM zeroes TK and assembles into it, then UTDU3 overwrites it with its factors, which
        ' BACK3 reuses on every load pass.
        If NNN <> 0 Then ReDim TK(NNN)
        TSM(NE, Nj, NAI, E, n, NNN, Xy, Yy, IJ, mt, AI, JN, ID, TK)
        UTDU3(TK, NNN, ID, n)
        If NP <> 0 Then ReDim PJ(NP, 3)
        For i = 1 To NP
            ' Joint load fields: joint number, direction 1 to 3, value.
            PJ(i, 1) = GetSubStr(StructureA.NLoadInfo(i), 1, ",")
            PJ(i, 2) = GetSubStr(StructureA.NLoadInfo(i), 2, ",")
            PJ(i, 3) = GetSubStr(StructureA.NLoadInfo(i), 3, ",")
        Next i
        If NF <> 0 Then ReDim PF(NF, 4)
        For i = 1 To NF
            ' Member load fields as EFF reads them: member number, load type, magnitude, position
            ' along the member.
            PF(i, 1) = GetSubStr(StructureA.MLoadInfo(i), 1, ",")
            PF(i, 2) = GetSubStr(StructureA.MLoadInfo(i), 2, ",")
            PF(i, 3) = GetSubStr(StructureA.MLoadInfo(i), 3, ",")
            PF(i, 4) = GetSubStr(StructureA.MLoadInfo(i), 4, ",")
        Next i
        If n > 0 Then ReDim B(n)
        ' Each pass rebuilds B from the same PJ and PF, solves it in place and rewrites
        ' StructureA.F, so after the loop F and B hold the last pass's results, which NVMK uses.
        For j = 1 To NL
            JLP(NE, Nj, NAI, E, n, NP, NF, Xy, Yy, IJ, JN, PJ, PF, mt, AI, B)
            BACK3(TK, NNN, B, n, ID, JN, Nj)
            ' ReDim clears F before the member loop writes six end forces per member.
            ReDim StructureA.F(NE, 6)
            For Xx = 1 To NE
                MVN(Xx, NE, Nj, NAI, n, NF, E, Xy, Yy, IJ, mt, AI, JN, PF, B, pp)
                For i = 1 To 6
                    StructureA.F(Xx, i) = pp(i)
                Next i
            Next Xx
        Next j
        If NK <> 0 Then
            ReDim SE(NK, 2)
            For i = 1 To NK
                SE(i, 1) = GetSubStr(StructureA.SE(i), 1, ",")
                SE(i, 2) = GetSubStr(StructureA.SE(i), 2, ",")
            Next i
            ' fkMax starts at zero here, so NVMK records a maximum only for positive values and a
            ' minimum only for negative ones.
            ReDim StructureA.fk(NK, 5), StructureA.fkMax(NE, 8)
            ' NVMK reads the solved displacements in B, so it has to follow the load loop.
            NVMK(NE, Nj, NAI, NK, E, n, NF, Xy, Yy, IJ, JN, mt, AI, PF, B, SE)
        End If

    End Sub

    ''' <summary>
    ''' Codes as the loops apply them: 0 (and any joint not listed) gets the next equation number, 1
    ''' means restrained and becomes 0, and a value k above 1 shares joint k's equation number in
    ''' the same direction.
    ''' </summary>
    Private Sub DJN(ByVal Nj As Integer, ByVal NS As Integer, ByVal JS(,) As Double _
                        , ByVal JN(,) As Integer, ByRef n As Integer)
        Dim JV As Integer, NNN As Integer
        Dim i As Integer, J As Integer, m As Integer
        ' Reset first so joints absent from JS count as free.
        For i = 1 To Nj
            For J = 1 To 3
                JN(i, J) = 0
            Next J
        Next i
        For i = 1 To NS
            JV = CInt(JS(i, 1))
            For J = 1 To 3
                JN(JV, J) = CInt(JS(i, J + 1))
            Next J
        Next i
        n = 0
        m = 0
        ' Numbering runs joint by joint and direction by direction; e.g. joint 1 with codes 1, 1,
        ' 1 gets 0, 0, 0, a free joint 2 gets 1, 2, 3, and n ends at 3.
        For i = 1 To Nj
            For J = 1 To 3
                If JN(i, J) - 1 < 0 Then
                    n = n + 1
                    JN(i, J) = n
                ElseIf JN(i, J) - 1 > 0 Then
                    ' Codes above 1 stay in place and m flags a second pass, because the
                    ' referenced joint may only be numbered later in this loop.
                    m = 1
                ElseIf JN(i, J) - 1 = 0 Then
                    JN(i, J) = 0
                End If
            Next J
        Next i
        ' The second pass replaces each coupling code with the now-final equation number of the
        ' referenced joint.
        If m Then
            For i = 1 To NS
                JV = CInt(JS(i, 1))
                For J = 1 To 3
                    NNN = CInt(JS(i, J + 1))
                    If NNN > 1 Then
                        JN(JV, J) = JN(NNN, J)
                    End If
                Next J
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Column m of the stored upper triangle holds rows from the lowest equation coupled to m down
    ''' to m, with the diagonal stored last.
    ''' </summary>
    Private Sub ADE(ByVal NE As Integer, ByVal Nj As Integer, ByVal n As Integer, _
           ByVal IJ(,) As Integer, ByVal JN(,) As Integer, ByVal KD() As Integer, ByRef nn As Integer)
        Dim LV(6) As Double, MV As Integer
        Dim m As Integer, i As Integer, NNN As Integer, J As Integer
        For m = 1 To n
            KD(m) = 0
        Next m
        For i = 1 To NE
            Call ELV(i, NE, Nj, IJ, JN, LV)
            ' NNN becomes the member's smallest nonzero equation number; each of its equations
            ' needs a column reaching up to that row.
            NNN = n
            For J = 1 To 6
                MV = LV(J)
                If MV <> 0 Then
                    If MV < NNN Then NNN = MV
                End If
            Next J
            For J = 1 To 6
                MV = LV(J)
                If MV <> 0 Then
                    ' Column height from that lowest row to this equation inclusive; KD keeps the
                    ' largest height seen over all members.
                    MV = MV - NNN + 1
                    If MV > KD(LV(J)) Then KD(LV(J)) = MV
                End If
            Next J
        Next i
        ' The running sum turns heights into diagonal addresses: heights 1, 2, 3 give addresses 1,
        ' 3, 6 and nn = 6; KD(1) keeps its height, 1.
        nn = 1
        For m = 2 To n
            nn = nn + KD(m)
            KD(m) = nn
        Next m

    End Sub

    ''' <summary>
    ''' Assembles the global stiffness into Tk in the layout from ADE, storing only the upper
    ''' triangle.
    ''' </summary>
    Private Sub TSM(ByVal NE As Integer, ByVal Nj As Integer, ByVal NAI As Double, _
            ByVal E As Double, ByVal n As Integer, ByVal nn As Integer, ByVal X() As Double, _
            ByVal Y() As Double, ByVal IJ(,) As Integer, ByVal MT() As Integer, _
            ByVal AI(,) As Double, ByVal JN(,) As Integer, ByVal KD() As Integer, ByVal Tk() As Double)
        Dim i As Integer, LV(6) As Double, p As Integer, Q As Integer, KK As Integer, k As Integer, m As Integer
        Dim Ek(6, 6) As Double, bl As Double, CO As Double, SI As Double
        For i = 1 To nn
            Tk(i) = 0.0#
        Next i
        For i = 1 To NE
            ' LSC comes before Esm because Esm gets the length through ybl.
            Call LSC(i, NE, Nj, X, Y, IJ, bl, SI, CO)
            Call Esm(i, NE, CInt(NAI), E, MT, AI, ybl, SI, CO, Ek)
            Call ELV(i, NE, Nj, IJ, JN, LV)
            For p = 1 To 6
                k = LV(p)
                If k <> 0 Then
                    For Q = 1 To 6
                        KK = LV(Q)
                        ' Only entries with column KK at or after row k are stored, at KD(KK) - KK
                        ' + k; e.g. with KD(3) = 6, entry (2, 3) lands at 5. Restrained directions
                        ' (0) are skipped.
                        If KK >= k Then
                            m = KD(KK) - KK + k
                            Tk(m) = Tk(m) + Ek(p, Q)
                        End If
                    Next Q
                End If
            Next p
        Next i

    End Sub

    ''' <summary>
    ''' Factors the band matrix in place as U-transpose times D times U: diagonals end as D and
    ''' stored off-diagonals as U, one column at a time.
    ''' </summary>
    Private Sub UTDU3(ByVal A() As Double, ByVal nn As Integer, ByVal id() As Integer, ByVal n As Integer)
        Dim i As Integer, j As Integer, irluu As Integer, lk As Integer, jstart As Integer
        Dim IC As Integer, ir As Integer, mc As Integer, mo As Integer, iso As Double, iio As Integer, ijj As Integer, ik As Integer
        Dim il As Integer, ih As Integer, pivot As Double
        For j = 2 To n
            irluu = id(j)
            jstart = j - 1
            ' lk is the first stored row of column j: j minus its height id(j) - id(j-1), plus 1.
            lk = j - irluu + id(jstart) + 1
            If lk <= jstart Then
                For i = lk To j
                    ir = id(i)
                    IC = i - 1
                    mc = lk
                    If Not i = j Then
                        ' The product sum can only start where both column i and column j have
                        ' stored rows, hence the later of the two first rows.
                        mo = i - ir + id(IC) + 1
                        If mc < mo Then mc = mo
                    End If
                    iso = 0.0#
                    If mc <= IC Then
                        For ik = mc To IC
                            ' iio addresses U(ik, i), ijj the pivot D(ik) and il U(ik, j); il
                            ' already holds a finished U value because rows above i are done
                            ' earlier in this column.
                            iio = ir - i + ik
                            ijj = id(ik)
                            il = irluu - j + ik
                            iso = iso + A(iio) * A(ijj) * A(il)
                        Next ik
                    End If
                    ' On the diagonal the sum is subtracted to give D(j); above it the entry is
                    ' divided by D(i) to give U(i, j).
                    If i = j Then
                        A(irluu) = A(irluu) - iso
                    Else
                        ih = irluu - j + i
                        pivot = A(ir)
                        ' A zero pivot is used as 1, so the loop goes on instead of raising a
                        ' division by zero.
                        If pivot = 0.0# Then pivot = 1.0#
                        A(ih) = (A(ih) - iso) / pivot
                    End If
                Next i
            End If
        Next j

    End Sub

    ''' <summary>
    ''' Builds the solver's load vector p: joint loads placed directly and member loads turned into
    ''' equivalent joint loads.
    ''' </summary>
    Private Sub JLP(ByVal NE As Integer, ByVal Nj As Integer, ByVal NAI As Double, _
            ByVal E As Double, ByVal n As Integer, ByVal NP As Integer, _
            ByVal NF As Integer, ByVal X() As Double, ByVal Y() As Double, ByVal IJ(,) As Integer, _
            ByVal JN(,) As Integer, ByVal PJ(,) As Double, ByVal PF(,) As Double, _
            ByVal MT() As Integer, ByVal AI(,) As Double, ByVal p() As Double)
        Dim i As Integer, J As Integer, m As Integer, XX As Integer, bl As Double, SI As Double, CO As Double
        Dim PI As Integer, FO(6) As Double, PP(6) As Double, LV(6) As Double
        For i = 1 To n
            p(i) = 0.0#
        Next i
        If NP > 0 Then
            For i = 1 To NP
                m = PJ(i, 1)
                J = PJ(i, 2)
                PI = JN(m, J)
                ' Restrained directions have equation 0 and are skipped; the value is assigned
                ' rather than added, so a later entry for the same equation replaces an earlier
                ' one, while member loads below add on top.
                If PI Then
                    p(PI) = PJ(i, 3)
                End If
            Next i
        End If
        If NF > 0 Then
            For i = 1 To NF
                XX = PF(i, 1)
                Call LSC(XX, NE, Nj, X, Y, IJ, bl, SI, CO)
                ' EFF returns fixed-end forces in member axes and gets the length through ybl from
                ' the LSC call just above.
                Call EFF(i, XX, NE, NAI, E, NF, PF, MT, AI, ybl, FO)
                Call ELV(XX, NE, Nj, IJ, JN, LV)
                ' Rotates the fixed-end forces to global axes and negates them, since the joints
                ' carry the reverse of what the fixed ends take; for a horizontal member (CO = 1,
                ' SI = 0) PP is simply -FO.
                PP(1) = -FO(1) * CO + FO(2) * SI
                PP(2) = -FO(1) * SI - FO(2) * CO
                PP(3) = -FO(3)
                PP(4) = -FO(4) * CO + FO(5) * SI
                PP(5) = -FO(4) * SI - FO(5) * CO
                PP(6) = -FO(6)
                For J = 1 To 6
                    PI = LV(J)
                    If PI Then p(PI) = p(PI) + PP(J)
                Next J
            Next i
        End If

    End Sub

    ''' <summary>
    ''' Solves using the factors from UTDU3 and overwrites B with the displacements: a forward pass
    ''' with U transposed, a division by D, then a back pass with U.
    ''' </summary>
    Private Sub BACK3(ByVal A() As Double, ByVal nn As Integer, ByVal B() As Double, _
            ByVal n As Integer, ByVal id() As Integer, ByVal JN(,) As Integer, ByVal Nj As Integer)
        Dim i As Integer, j As Integer, m As Integer, irluu As Integer, k1 As Integer, k2 As Integer
        Dim IC As Integer, mc As Integer, S As Double
        Dim joint As Integer, ndof As Integer, dummy2() As Double, ss As String, CT As Integer
        For j = 2 To n
            irluu = id(j)
            IC = j - 1
            ' mc is the first stored row of column j, as in UTDU3; B(j) loses U(i, j) times B(i)
            ' for each stored row i above j.
            mc = j - irluu + id(IC) + 1
            If mc <= j - 1 Then
                For i = mc To j - 1
                    m = id(j) - j + i
                    B(j) = B(j) - A(m) * B(i)
                Next i
            End If
        Next j
        For i = 1 To n
            k1 = id(i)
            S = A(k1)
            ' A zero diagonal is used as 1, as in UTDU3.
            If S = 0.0# Then S = 1.0#
            B(i) = B(i) / S
        Next i
        ' CT becomes the largest column height, so no column more than CT - 1 past j can reach row
        ' j and the back pass stops there.
        CT = 1
        For i = 2 To n
            k2 = id(i) - id(i - 1)
            If k2 > CT Then CT = k2
        Next i
        For j = n - 1 To 1 Step -1
            m = j + CT - 1
            If n < m Then m = n
            For i = j + 1 To m
                ' joint is the first stored row of column i; U(j, i) exists only when j lies in
                ' that column.
                joint = i - id(i) + id(i - 1) + 1
                If j >= joint Then
                    k1 = id(i) - i + j
                    B(j) = B(j) - A(k1) * B(i)
                End If
            Next i
        Next j
        ReDim dummy2(3)
        For i = 1 To Nj
            For j = 1 To 3
                dummy2(j) = 0.0#
                ndof = JN(i, j)
                If ndof <> 0 Then dummy2(j) = B(ndof)
            Next j
            ss = CStr(i) & "," & CStr(dummy2(1)) & CStr(dummy2(2)) & CStr(dummy2(3))
        Next i

    End Sub

    ''' <summary>
    ''' For each section point (member, distance from its start) finds axial force, shear and moment
    ''' by cutting the member there and balancing the part toward the end joint.
    ''' </summary>
    Private Sub NVMK(ByVal NE As Integer, ByVal Nj As Integer, ByVal NAI As Integer, _
            ByVal NK As Integer, ByVal E As Double, ByVal n As Integer, ByVal NF As Integer, _
            ByVal X() As Double, ByVal Y() As Double, ByVal IJ(,) As Integer, _
            ByVal JN(,) As Integer, ByVal MT() As Integer, ByVal AI(,) As Double, _
            ByVal PF(,) As Double, ByVal p() As Double, ByVal SE(,) As Double)
        Dim i As Integer, JQ As Integer, IE As Integer, K1 As Integer, bl As Double, CO As Double, SI As Double, LP As Integer, JF As Integer, F(3) As Double
        Dim XK As Double, C As Double, QQ As Double, S() As Double, FO(6) As Double
        For i = 1 To NK
            JQ = CInt(Int(SE(i, 1)))
            XK = SE(i, 2)
            Call LSC(JQ, NE, Nj, X, Y, IJ, bl, SI, CO)
            ' MVN calls LSC again for JQ, so bl and ybl stay those of this member.
            Call MVN(JQ, NE, Nj, NAI, n, NF, E, X, Y, IJ, MT, AI, JN, PF, p, FO)
            F(1) = FO(4)
            F(2) = FO(5)
            ' The end joint's axial force and shear carry over, and the moment adds the shear
            ' times the remaining length; e.g. FO(5) = 2, FO(6) = -1, bl = 4, XK = 1 give F(3) =
            ' -2·3 + 1 = -5.
            F(3) = -FO(5) * (bl - XK) - FO(6)
            If NF <> 0 Then
                For K1 = 1 To NF
                    IE = CInt(Int(PF(K1, 1)))
                    ' Loads on other members are skipped, and an entry whose member field is JQ
                    ' plus a fraction ends the scan for this point.
                    If IE <> JQ Then GoTo 100
                    If PF(K1, 1) - JQ > 0 Then GoTo 200
                    C = PF(K1, 4)
                    LP = CInt(Int(PF(K1, 2)))
                    ' Only loads positioned beyond the cut with a type below 7 act on the cut-off
                    ' part; CANB returns their share.
                    If XK < C And LP < 7 Then
                        QQ = PF(K1, 3)
                        Call CANB(LP, QQ, C, XK, S)
                        For JF = 1 To 3
                            F(JF) = F(JF) + S(JF)
                        Next JF
                    End If
100:            Next K1
            End If
200:        StructureA.fk(i, 1) = SE(i, 1)
            StructureA.fk(i, 2) = SE(i, 2)
            StructureA.fk(i, 3) = F(1)
            StructureA.fk(i, 4) = F(2)
            StructureA.fk(i, 5) = F(3)
            K1 = CInt(SE(i, 1))
            ' Column 4 keeps the largest positive moment, with its position in column 1; column 8
            ' keeps the most negative, with its position in column 5; columns 3 and 7 do the same
            ' for shear without a position.
            If StructureA.fkMax(K1, 4) < F(3) And F(3) > 0.0# Then
                StructureA.fkMax(K1, 1) = SE(i, 2)
                StructureA.fkMax(K1, 4) = F(3)
            ElseIf StructureA.fkMax(K1, 8) > F(3) And F(3) < 0.0# Then
                StructureA.fkMax(K1, 5) = SE(i, 2)
                StructureA.fkMax(K1, 8) = F(3)
            End If
            If StructureA.fkMax(K1, 3) < F(2) And F(2) > 0.0# Then
                StructureA.fkMax(K1, 3) = F(2)
            ElseIf StructureA.fkMax(K1, 7) > F(2) And F(2) < 0.0# Then
                StructureA.fkMax(K1, 7) = F(2)
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Returns in S the axial force, shear and moment at the cut XK from one load acting up to
    ''' position C, chosen by load type NO; other types return zeros.
    ''' </summary>
    Private Sub CANB(ByVal NO As Integer, ByVal Q As Double, ByVal C As Double, _
            ByVal XK As Double, ByRef S() As Double)
        Dim i As Integer, B As Double, n As Double

        ReDim S(3)
        For i = 1 To 3
            S(i) = 0.0#
        Next i
        Select Case NO
            Case 1 ' 受均布线荷载q（端部条件同游端）
                ' Example: Q = 2, C = 5, XK = 3 gives B = 2, shear 4 and moment -4.
                B = C - XK
                S(2) = Q * B
                S(3) = -0.5 * S(2) * B
            Case 2 '  端部自由的悬臂受均布线荷载（含梯形荷载）
                S(2) = Q
                S(3) = -Q * (C - XK)
            Case 3 '  端部自由的悬臂受集中荷载
                S(3) = -Q
            Case 4 ' 受三角形荷载q（端部条件同固游）
                B = C - XK
                ' n is the cut's fraction of C; at XK = 0 this gives shear Q·C/2 and moment
                ' -Q·C²/3.
                n = XK / C
                S(2) = 0.5 * Q * (1# + n) * B
                S(3) = -Q * (2# + n) * B * B / 6.0#
            Case 5 ' 端部自由的悬臂受集中力偶荷载
                S(1) = Q * (C - XK)
            Case 6 '  端部自由的悬臂受轴向拉力
                S(1) = Q
            Case 11 ' 受梯形荷载（端部条件同游游）
                B = C - XK
                n = XK / C
                S(2) = Q * B - 0.5 * Q * (1 + n) * B
                S(3) = -0.5 * S(2) * B - -Q * (2 + n) * B * B / 6
        End Select

    End Sub

    ''' <summary>
    ''' Member end forces in member axes: global end displacements times the global element matrix,
    ''' rotated to member axes, plus the fixed-end forces of each load on member m.
    ''' </summary>
    Private Sub MVN(ByVal m As Integer, ByVal NE As Integer, ByVal Nj As Integer, _
            ByVal NAI As Integer, ByVal n As Integer, ByVal NF As Integer, ByVal E As Double, _
            ByVal X() As Double, ByVal Y() As Double, ByVal IJ(,) As Integer, ByVal MT() As Integer, _
            ByVal AI(,) As Double, ByVal JN(,) As Integer, ByVal PF(,) As Double, _
            ByVal p() As Double, ByVal F() As Double)
        Dim K As Integer, LL As Integer, Temp(6) As Double, P0(6) As Double, LV(6) As Double, SL(6) As Double
        Dim Ek(6, 6) As Double, bl As Double, CO As Double, SI As Double
        Dim jj As Integer

        Call LSC(m, NE, Nj, X, Y, IJ, bl, SI, CO)
        Call Esm(m, NE, NAI, E, MT, AI, ybl, SI, CO, Ek)
        Call ELV(m, NE, Nj, IJ, JN, LV)
        For K = 1 To 6
            LL = LV(K)
            P0(K) = 0.0#
            ' Restrained directions have equation 0 and count as zero displacement.
            If LL <> 0 Then P0(K) = p(LL)
        Next K
        For K = 1 To 6
            Temp(K) = 0.0#
            For LL = 1 To 6
                Temp(K) = Temp(K) + Ek(K, LL) * P0(LL)
            Next LL
        Next K
        ' A vertical member (CO = 0, SI = 1) gives axial F(1) = Temp(2) and shear F(2) = -Temp(1).
        F(1) = Temp(1) * CO + Temp(2) * SI
        F(2) = -Temp(1) * SI + Temp(2) * CO
        F(3) = Temp(3)
        F(4) = Temp(4) * CO + Temp(5) * SI
        F(5) = -Temp(4) * SI + Temp(5) * CO
        F(6) = Temp(6)
        If NF > 0 Then
            For K = 1 To NF
                ' Every load entry whose truncated member field equals m adds its fixed-end
                ' forces.
                LL = Int(PF(K, 1))
                If m = LL Then
                    Call EFF(K, m, NE, NAI, E, NF, PF, MT, AI, ybl, SL)
                    For jj = 1 To 6
                        F(jj) = F(jj) + SL(jj)
                    Next jj
                End If
            Next K
        End If

    End Sub

    ''' <summary>
    ''' Length and direction cosines from the end joints' coordinates; joints (0, 0) and (3, 4) give
    ''' bl 5, SI 0.8 and CO 0.6.
    ''' </summary>
    Private Sub LSC(ByVal m As Integer, ByVal NE As Integer, ByVal Nj As Integer, _
            ByVal X() As Double, ByVal Y() As Double, ByVal IJ(,) As Integer, _
            ByRef bl As Double, ByRef SI As Double, ByRef CO As Double)
        Dim XF As Double, Yf As Double, JD As Integer, JE As Integer

        JD = IJ(m, 1)
        JE = IJ(m, 2)
        XF = X(JE) - X(JD)
        Yf = Y(JE) - Y(JD)
        bl = Math.Sqrt(XF * XF + Yf * Yf)
        ' A zero length is used as 1 so the divisions here and in Esm and EFF cannot fail; the
        ' value is also left in ybl for them.
        If bl = 0.0# Then bl = 1.0#
        ybl = bl
        SI = Yf / bl
        CO = XF / bl

    End Sub

    ''' <summary>
    ''' Location vector: the start joint's three equation numbers then the end joint's, 0 for
    ''' restrained directions; callers turn the Double entries back into Integer.
    ''' </summary>
    Private Sub ELV(ByVal m As Integer, ByVal NE As Integer, ByVal Nj As Integer, _
            ByVal IJ(,) As Integer, ByVal JN(,) As Integer, ByVal LV() As Double)
        Dim JD As Integer, JE As Integer, K As Integer

        JD = IJ(m, 1)
        JE = IJ(m, 2)
        For K = 1 To 3
            LV(K) = JN(JD, K)
            LV(K + 3) = JN(JE, K)
        Next K

    End Sub

    ''' <summary>
    ''' Global 6×6 stiffness of a frame member with axial and bending terms, rotated by SI and CO.
    ''' </summary>
    Private Sub Esm(ByVal m As Integer, ByVal NE As Integer, ByVal NAI As Integer, _
            ByVal E As Double, ByVal MT() As Integer, ByVal AI(,) As Double, _
            ByVal bl As Double, ByVal SI As Double, ByVal CO As Double, ByVal Ek(,) As Double)
        Dim c2 As Double, a As Double, RI As Double, RI2 As Double
        Dim i As Integer, K As Integer, imt As Integer

        imt = MT(m)
        If bl = 0.0# Then bl = 1.0#
        ' a is E·AI1/bl, RI is 2E·AI2/bl, RI2 = 3·RI/bl and c2 = 2·RI2/bl; with E, AI and bl all 1
        ' they are 1, 2, 6 and 12, and Ek(3,3) = 2·RI = 4.
        a = E * AI(imt, 1) / bl
        RI = 2.0 * E * AI(imt, 2) / bl
        RI2 = 3.0 * RI / bl
        c2 = 2.0 * RI2 / bl
        Ek(1, 1) = a * CO * CO + c2 * SI * SI
        Ek(1, 2) = (a - c2) * SI * CO
        Ek(1, 3) = -RI2 * SI
        Ek(1, 4) = -Ek(1, 1)
        Ek(1, 5) = -Ek(1, 2)
        Ek(1, 6) = Ek(1, 3)
        Ek(2, 2) = a * SI * SI + c2 * CO * CO
        Ek(2, 3) = RI2 * CO
        Ek(2, 4) = -Ek(1, 2)
        Ek(2, 5) = -Ek(2, 2)
        Ek(2, 6) = Ek(2, 3)
        Ek(3, 3) = 2.0 * RI
        Ek(3, 4) = RI2 * SI
        Ek(3, 5) = -RI2 * CO
        Ek(3, 6) = RI
        Ek(4, 4) = Ek(1, 1)
        Ek(4, 5) = Ek(1, 2)
        Ek(4, 6) = Ek(3, 4)
        Ek(5, 5) = Ek(2, 2)
        Ek(5, 6) = -Ek(2, 3)
        Ek(6, 6) = Ek(3, 3)
        ' Only the upper triangle is set above; this copies it down so Ek is symmetric.
        For i = 1 To 5
            For K = i + 1 To 6
                Ek(K, i) = Ek(i, K)
            Next K
        Next i

    End Sub

    ''' <summary>
    ''' Fixed-end forces in member axes (axial, shear, moment at the start, then at the end) for
    ''' load row i on member m; jp picks the formula, QQ is the magnitude and T = C / bl the
    ''' relative position.
    ''' </summary>
    Private Sub EFF(ByVal i As Integer, ByVal m As Integer, ByVal NE As Integer, _
            ByVal NAI As Integer, ByVal E As Double, ByVal NF As Integer, _
            ByVal PF(,) As Double, ByVal MT() As Integer, ByVal AI(,) As Double, _
            ByVal bl As Double, ByVal FO() As Double)
        Dim C As Double, b As Double, T As Double, T1 As Double, T2 As Double, T7 As Double
        Dim IV As Integer, imt As Integer, K As Integer, jp As Integer, sri As Double, QQ As Double

        If bl = 0.0# Then bl = 1.0#
        jp = PF(i, 2)
        QQ = PF(i, 3)
        C = PF(i, 4)
        ' b and T are set only for types up to 6 and type 11. For other types they keep 0.
        If jp <= 6 Or jp = 11 Then
            b = bl - C
            T = C / bl
            T1 = T * T
            T2 = T * T1
        End If
        For K = 1 To 6
            FO(K) = 0.0#
        Next K
        Select Case jp
            Case 1 '单元中任意梯形段的载荷
                ' Check: QQ = 1 and C = bl = 1 give T = 1 and forces -0.5, -1/12, -0.5, 1/12.
                FO(2) = -QQ * C * (1.0 - T1 + T2 / 2.0)
                FO(3) = -QQ * C * C * (0.5 - 2.0 * T / 3.0 + 0.25 * T1)
                FO(5) = -QQ * C * T1 * (1.0 - 0.5 * T)
                FO(6) = QQ * C * C * T * (1.0 / 3.0 - 0.25 * T)
            Case 2 '任意三角形段的载荷
                FO(2) = -QQ * b * b * (1.0 + 2.0 * T) / bl / bl
                FO(3) = -QQ * C * b * b / bl / bl
                FO(5) = -QQ * T1 * (1.0 + 2.0 * b / bl)
                FO(6) = QQ * T1 * b
            Case 3 '任意集中力偶
                FO(2) = 6.0 * QQ * T * b / bl / bl
                FO(3) = QQ * b * (2.0 - 3.0 * b / bl) / bl
                FO(5) = -6.0 * QQ * T * b / bl / bl
                FO(6) = QQ * T * (2.0 - 3.0 * T)
            Case 4 '任意集中荷载
                FO(2) = -QQ * C * (0.5 - 0.75 * T1 + 0.4 * T2)
                FO(3) = -QQ * C * C * (1.0 / 3.0 - 0.5 * T + 0.2 * T1)
                FO(5) = -QQ * C * T1 * (0.75 - 0.4 * T)
                FO(6) = QQ * C * C * T * (0.25 - 0.2 * T)
            Case 5 '起始点结点的集中力矩
                FO(1) = -QQ * C * (1.0 - 0.5 * T)
                FO(4) = -0.5 * QQ * C * T
            Case 6 '起始点结点的轴向集中力
                FO(1) = -QQ * b / bl
                FO(4) = -QQ * T
            Case 7 '起始点结点的弯曲集中力
                ' In types 7 to 9, C is read as the index of the force component to set, not as a
                ' position; the other end gets a matching value only for the index pairs tested.
                IV = Int(C)
                imt = MT(m)
                ' sri = E·AI1·QQ/bl; with IV = 1 the ends get +sri and -sri.
                sri = E * AI(imt, 1) * QQ / bl
                FO(IV) = sri
                If 1 = IV Then
                    FO(4) = -sri
                ElseIf 4 = IV Then
                    FO(1) = -sri
                End If
            Case 8 '起始点结点变位广义力
                IV = Int(C)
                imt = MT(m)
                ' 12·E·AI2·QQ/bl³ at index IV, the opposite shear at the other end, and equal end
                ' moments of bl/2 times FO(2).
                FO(IV) = 12.0 * E * AI(imt, 2) * QQ / bl / bl / bl
                If 2 = IV Then
                    FO(5) = -FO(2)
                ElseIf 5 = IV Then
                    FO(2) = -FO(5)
                End If
                FO(3) = 0.5 * bl * FO(2)
                FO(6) = FO(3)
            Case 9 '起始点结点的集中力矩
                IV = Int(C)
                imt = MT(m)
                ' sri = 2·E·AI2·QQ/bl: the chosen end gets 2·sri, the other end sri, and the
                ' shears are ±3·sri/bl.
                sri = 2.0 * E * AI(imt, 2) * QQ / bl
                FO(IV) = 2.0 * sri
                If 3 = IV Then
                    FO(6) = sri
                ElseIf 6 = IV Then
                    FO(3) = sri
                End If
                FO(2) = 3.0 * sri / bl
                FO(5) = -FO(2)
            Case 10 '升（降）温作用
                imt = MT(m)
                ' T7 = sqrt(12·AI2/AI1), e.g. AI1 = 0.12 and AI2 = 0.0009 give 0.3; FO(1) and
                ' FO(3) combine PF columns 2, 3 and 4 as read, with equal and opposite values at
                ' the end.
                T7 = System.Math.Sqrt(12.0 * AI(imt, 2) / AI(imt, 1))
                FO(1) = 0.5 * E * AI(imt, 1) * PF(i, 4) * (PF(i, 2) + PF(i, 3))
                FO(2) = 0.0#
                FO(3) = -3.0 * E * AI(imt, 2) * PF(i, 4) * (PF(i, 2) - PF(i, 3)) / T7
                FO(4) = -FO(1)
                FO(5) = 0.0#
                FO(6) = -FO(3)
            Case 11 '梯形荷载
                FO(2) = -QQ * C * (1.0 - T1 + T2 / 2.0) - -QQ * C * (0.5 - 0.75 * T1 + 0.4 * T2)
                FO(3) = -QQ * C * C * (0.5 - 2.0 * T / 3.0 + 0.25 * T1) - -QQ * C * C * (1.0 / 3.0 - 0.5 * T + 0.2 * T1)
                FO(5) = -QQ * C * T1 * (1.0 - 0.5 * T) - -QQ * C * T1 * (0.75 - 0.4 * T)
                FO(6) = QQ * C * C * T * (1.0 / 3.0 - 0.25 * T) - QQ * C * C * T * (1.0 / 4.0 - 1.0 / 5.0 * T)
        End Select

    End Sub

End Module
