' Maps a steel section name to a fixed Double by exact lookup across I-beam (工字钢), channel (槽钢)
' and angle (角钢) entries, then scales the result by 10000 before returning it. Each call stands
' alone: nothing is stored between calls, so callers may use it in any order. Names not in the
' table, including an empty string, get the same fallback number as the largest angle entry rather
' than an error, so a misspelled key silently yields a plausible-looking value.
Partial Module yTable

#Region "一次性模型"
    ''' <summary>
    ''' The result is built in the implicit return variable named after the function. A Case assigns
    ''' the raw table number and the final multiply scales it, so every path, the fallback included,
    ''' returns table value × 10000. Example: "16号工字钢" picks 1130 and returns 11,300,000.
    ''' </summary>
    Public Function GetModelSteelGuanXinJu(SteelName As String) As Double
        ' Cases are compared as whole strings under the project's Option Compare setting. A key
        ' must match character for character, including the 号 marker, the "[" prefix on channel
        ' names and, for angles, the × signs and trailing "mm". A stray space falls through to
        ' Case Else.
        Select Case SteelName
            ' I-beam entries run from size 10 up to 63. From 20 upward each size has a/b or a/b/c
            ' variants whose values rise in that order, e.g. 36a 15760, 36b 16530, 36c 17310.
            Case "10号工字钢"
                GetModelSteelGuanXinJu = 245
            Case "12.6号工字钢"
                GetModelSteelGuanXinJu = 488.43
            Case "14号工字钢"
                GetModelSteelGuanXinJu = 712
            Case "16号工字钢"
                GetModelSteelGuanXinJu = 1130
            Case "18号工字钢"
                GetModelSteelGuanXinJu = 1660
            Case "20a号工字钢"
                GetModelSteelGuanXinJu = 2370
            Case "20b号工字钢"
                GetModelSteelGuanXinJu = 2500
            Case "22a号工字钢"
                GetModelSteelGuanXinJu = 3400
            Case "22b号工字钢"
                GetModelSteelGuanXinJu = 3570
            Case "25a号工字钢"
                GetModelSteelGuanXinJu = 5023.54
            Case "25b号工字钢"
                GetModelSteelGuanXinJu = 5283.96
            Case "28a号工字钢"
                GetModelSteelGuanXinJu = 7114.14
            Case "28b号工字钢"
                GetModelSteelGuanXinJu = 7480
            Case "32a号工字钢"
                GetModelSteelGuanXinJu = 11075.5
            Case "32b号工字钢"
                GetModelSteelGuanXinJu = 11621.4
            Case "32c号工字钢"
                GetModelSteelGuanXinJu = 12167.5
            Case "36a号工字钢"
                GetModelSteelGuanXinJu = 15760
            Case "36b号工字钢"
                GetModelSteelGuanXinJu = 16530
            Case "36c号工字钢"
                GetModelSteelGuanXinJu = 17310
            Case "40a号工字钢"
                GetModelSteelGuanXinJu = 21720
            Case "40b号工字钢"
                GetModelSteelGuanXinJu = 22780
            Case "40c号工字钢"
                GetModelSteelGuanXinJu = 23850
            Case "45a号工字钢"
                GetModelSteelGuanXinJu = 32240
            Case "45b号工字钢"
                GetModelSteelGuanXinJu = 33760
            Case "45c号工字钢"
                GetModelSteelGuanXinJu = 35280
            Case "50a号工字钢"
                GetModelSteelGuanXinJu = 46470
            Case "50b号工字钢"
                GetModelSteelGuanXinJu = 48560
            Case "50c号工字钢"
                GetModelSteelGuanXinJu = 50640
            ' Sizes 56 and 63 hold fractional values, which the final multiply turns into whole
            ' numbers, e.g. 56a 65585.6 becomes 655,856,000.
            Case "56a号工字钢"
                GetModelSteelGuanXinJu = 65585.6
            Case "56b号工字钢"
                GetModelSteelGuanXinJu = 68512.5
            Case "56c号工字钢"
                GetModelSteelGuanXinJu = 71439.4
            Case "63a号工字钢"
                GetModelSteelGuanXinJu = 93916.2
            Case "63b号工字钢"
                GetModelSteelGuanXinJu = 98083.6
            Case "63c号工字钢"
                GetModelSteelGuanXinJu = 102251.1
            ' Channel keys start with a literal "[" character, so a channel name without it does
            ' not match here and ends in the fallback. Size 14 exists only as "[14a槽钢" and
            ' "[14b槽钢", with no plain "[14槽钢" key.
            Case "[5槽钢"
                GetModelSteelGuanXinJu = 26
            Case "[6.3槽钢"
                GetModelSteelGuanXinJu = 50.786
            Case "[8槽钢"
                GetModelSteelGuanXinJu = 101.3
            Case "[10槽钢"
                GetModelSteelGuanXinJu = 198.3
            Case "[12.6槽钢"
                GetModelSteelGuanXinJu = 391.466
            Case "[14a槽钢"
                GetModelSteelGuanXinJu = 563.7
            Case "[14b槽钢"
                GetModelSteelGuanXinJu = 609.4
            Case "[16a槽钢"
                GetModelSteelGuanXinJu = 866.2
            Case "[16b槽钢"
                GetModelSteelGuanXinJu = 934.5
            Case "[18a槽钢"
                GetModelSteelGuanXinJu = 1272.7
            Case "[18b槽钢"
                GetModelSteelGuanXinJu = 1369.9
            Case "[20a槽钢"
                GetModelSteelGuanXinJu = 1780.4
            Case "[20b槽钢"
                GetModelSteelGuanXinJu = 1913.7
            Case "[22a槽钢"
                GetModelSteelGuanXinJu = 2393.9
            Case "[22b槽钢"
                GetModelSteelGuanXinJu = 2571.4
            ' From channel size 25 on, a/b/c variants appear and their values rise in that order,
            ' e.g. 25a 3369.62, 25b 3530.04, 25c 3690.45.
            Case "[25a槽钢"
                GetModelSteelGuanXinJu = 3369.62
            Case "[25b槽钢"
                GetModelSteelGuanXinJu = 3530.04
            Case "[25c槽钢"
                GetModelSteelGuanXinJu = 3690.45
            Case "[28a槽钢"
                GetModelSteelGuanXinJu = 4764.59
            Case "[28b槽钢"
                GetModelSteelGuanXinJu = 5130.45
            Case "[28c槽钢"
                GetModelSteelGuanXinJu = 5496.32
            Case "[32a槽钢"
                GetModelSteelGuanXinJu = 7598.06
            Case "[32b槽钢"
                GetModelSteelGuanXinJu = 8144.2
            Case "[32c槽钢"
                GetModelSteelGuanXinJu = 8690.33
            Case "[36a槽钢"
                GetModelSteelGuanXinJu = 11874.2
            Case "[36b槽钢"
                GetModelSteelGuanXinJu = 12651.8
            Case "[36c槽钢"
                GetModelSteelGuanXinJu = 13429.4
            Case "[40a槽钢"
                GetModelSteelGuanXinJu = 17577.9
            Case "[40b槽钢"
                GetModelSteelGuanXinJu = 18644.5
            Case "[40c槽钢"
                GetModelSteelGuanXinJu = 19711.2

            ' Angle keys give the size number, then three figures after "b×d×r=" separated by the
            ' multiplication sign ×, not the letter x. Within one size the values grow with the
            ' middle figure, e.g. "4号" at 40×3 gives 3.59 and at 40×5 gives 5.53.
            Case "2号角钢b×d×r=20×3×3.5mm"
                GetModelSteelGuanXinJu = 0.4
            Case "2号角钢b×d×r=20×4×3.5mm"
                GetModelSteelGuanXinJu = 0.5
            Case "2.5号角钢b×d×r=25×3×3.5mm"
                GetModelSteelGuanXinJu = 0.82
            Case "2.5号角钢b×d×r=25×4×3.5mm"
                GetModelSteelGuanXinJu = 1.03
            Case "3号角钢b×d×r=30×3×4.5mm"
                GetModelSteelGuanXinJu = 1.46
            Case "3号角钢b×d×r=30×4×4.5mm"
                GetModelSteelGuanXinJu = 1.84
            Case "3.6号角钢b×d×r=36×3×4.5mm"
                GetModelSteelGuanXinJu = 2.58
            Case "3.6号角钢b×d×r=36×4×4.5mm"
                GetModelSteelGuanXinJu = 3.29
            Case "3.6号角钢b×d×r=36×5×4.5mm"
                GetModelSteelGuanXinJu = 3.95
            Case "4号角钢b×d×r=40×3×5mm"
                GetModelSteelGuanXinJu = 3.59
            Case "4号角钢b×d×r=40×4×5mm"
                GetModelSteelGuanXinJu = 4.6
            Case "4号角钢b×d×r=40×5×5mm"
                GetModelSteelGuanXinJu = 5.53
            Case "4.5号角钢b×d×r=45×3×5mm"
                GetModelSteelGuanXinJu = 5.17
            Case "4.5号角钢b×d×r=45×4×5mm"
                GetModelSteelGuanXinJu = 6.65
            Case "4.5号角钢b×d×r=45×5×5mm"
                GetModelSteelGuanXinJu = 8.04
            Case "4.5号角钢b×d×r=45×6×5mm"
                GetModelSteelGuanXinJu = 9.33
            Case "5号角钢b×d×r=50×3×5.5mm"
                GetModelSteelGuanXinJu = 7.18
            Case "5号角钢b×d×r=50×4×5.5mm"
                GetModelSteelGuanXinJu = 9.26
            Case "5号角钢b×d×r=50×5×5.5mm"
                GetModelSteelGuanXinJu = 11.21
            Case "5号角钢b×d×r=50×6×5.5mm"
                GetModelSteelGuanXinJu = 13.05
            Case "5.6号角钢b×d×r=56×3×6mm"
                GetModelSteelGuanXinJu = 10.19
            Case "5.6号角钢b×d×r=56×4×6mm"
                GetModelSteelGuanXinJu = 13.18
            Case "5.6号角钢b×d×r=56×5×6mm"
                GetModelSteelGuanXinJu = 16.02
            Case "5.6号角钢b×d×r=56×8×6mm"
                GetModelSteelGuanXinJu = 23.63
            Case "6.3号角钢b×d×r=63×4×7mm"
                GetModelSteelGuanXinJu = 19.03
            Case "6.3号角钢b×d×r=63×5×7mm"
                GetModelSteelGuanXinJu = 23.17
            Case "6.3号角钢b×d×r=63×6×7mm"
                GetModelSteelGuanXinJu = 27.12
            Case "6.3号角钢b×d×r=63×8×7mm"
                GetModelSteelGuanXinJu = 34.46
            Case "6.3号角钢b×d×r=63×10×7mm"
                GetModelSteelGuanXinJu = 41.09
            Case "7号角钢b×d×r=70×4×8mm"
                GetModelSteelGuanXinJu = 26.39
            Case "7号角钢b×d×r=70×5×8mm"
                GetModelSteelGuanXinJu = 32.21
            Case "7号角钢b×d×r=70×6×8mm"
                GetModelSteelGuanXinJu = 37.77
            Case "7号角钢b×d×r=70×7×8mm"
                GetModelSteelGuanXinJu = 43.09
            Case "7号角钢b×d×r=70×8×8mm"
                GetModelSteelGuanXinJu = 48.17
            Case "7.5号角钢b×d×r=75×5×9mm"
                GetModelSteelGuanXinJu = 39.97
            Case "7.5号角钢b×d×r=75×6×9mm"
                GetModelSteelGuanXinJu = 46.95
            Case "7.5号角钢b×d×r=75×7×9mm"
                GetModelSteelGuanXinJu = 53.57
            Case "7.5号角钢b×d×r=75×8×9mm"
                GetModelSteelGuanXinJu = 59.96
            Case "7.5号角钢b×d×r=75×10×9mm"
                GetModelSteelGuanXinJu = 71.98


            ' Within sizes 8 and 9 every key shares the same third figure (9 and 10 respectively).
            ' Two keys of one size therefore differ only in the middle figure, which must be typed
            ' exactly.
            Case "8号角钢b×d×r=80×5×9mm"
                GetModelSteelGuanXinJu = 48.79
            Case "8号角钢b×d×r=80×6×9mm"
                GetModelSteelGuanXinJu = 57.35
            Case "8号角钢b×d×r=80×7×9mm"
                GetModelSteelGuanXinJu = 65.58
            Case "8号角钢b×d×r=80×8×9mm"
                GetModelSteelGuanXinJu = 73.49
            Case "8号角钢b×d×r=80×10×9mm"
                GetModelSteelGuanXinJu = 88.43

            Case "9号角钢b×d×r=90×6×10mm"
                GetModelSteelGuanXinJu = 82.77
            Case "9号角钢b×d×r=90×7×10mm"
                GetModelSteelGuanXinJu = 94.83
            Case "9号角钢b×d×r=90×8×10mm"
                GetModelSteelGuanXinJu = 106.47
            Case "9号角钢b×d×r=90×10×10mm"
                GetModelSteelGuanXinJu = 128.58
            Case "9号角钢b×d×r=90×12×10mm"
                GetModelSteelGuanXinJu = 149.22

            ' Size 10 has the most angle variants, seven in all, with middle figures from 6 to 16.
            ' For example, 100×16 gives 262.53, returned as 2,625,300.
            Case "10号角钢b×d×r=100×6×12mm"
                GetModelSteelGuanXinJu = 114.95
            Case "10号角钢b×d×r=100×7×12mm"
                GetModelSteelGuanXinJu = 131.86
            Case "10号角钢b×d×r=100×8×12mm"
                GetModelSteelGuanXinJu = 148.24
            Case "10号角钢b×d×r=100×10×12mm"
                GetModelSteelGuanXinJu = 179.51
            Case "10号角钢b×d×r=100×12×12mm"
                GetModelSteelGuanXinJu = 208.9
            Case "10号角钢b×d×r=100×14×12mm"
                GetModelSteelGuanXinJu = 236.53
            Case "10号角钢b×d×r=100×16×12mm"
                GetModelSteelGuanXinJu = 262.53
            Case "11号角钢b×d×r=110×7×12mm"
                GetModelSteelGuanXinJu = 177.16
            Case "11号角钢b×d×r=110×8×12mm"
                GetModelSteelGuanXinJu = 199.46
            Case "11号角钢b×d×r=110×10×12mm"
                GetModelSteelGuanXinJu = 242.19
            Case "11号角钢b×d×r=110×12×12mm"
                GetModelSteelGuanXinJu = 282.55
            Case "11号角钢b×d×r=110×14×12mm"
                GetModelSteelGuanXinJu = 320.71
            Case "12.5号角钢b×d×r=125×8×14mm"
                GetModelSteelGuanXinJu = 297.03
            Case "12.5号角钢b×d×r=125×10×14mm"
                GetModelSteelGuanXinJu = 361.67
            Case "12.5号角钢b×d×r=125×12×14mm"
                GetModelSteelGuanXinJu = 423.16
            Case "12.5号角钢b×d×r=125×14×14mm"
                GetModelSteelGuanXinJu = 481.65
            Case "14号角钢b×d×r=140×10×14mm"
                GetModelSteelGuanXinJu = 514.65
            Case "14号角钢b×d×r=140×12×14mm"
                GetModelSteelGuanXinJu = 603.68
            Case "14号角钢b×d×r=140×14×14mm"
                GetModelSteelGuanXinJu = 688.81
            Case "14号角钢b×d×r=140×16×14mm"
                GetModelSteelGuanXinJu = 770.24
            Case "16号角钢b×d×r=160×10×16mm"
                GetModelSteelGuanXinJu = 779.53
            Case "16号角钢b×d×r=160×12×16mm"
                GetModelSteelGuanXinJu = 916.58
            Case "16号角钢b×d×r=160×14×16mm"
                GetModelSteelGuanXinJu = 1048.36
            Case "16号角钢b×d×r=160×16×16mm"
                GetModelSteelGuanXinJu = 1175.08
            Case "18号角钢b×d×r=180×12×16mm"
                GetModelSteelGuanXinJu = 1321.35
            Case "18号角钢b×d×r=180×14×16mm"
                GetModelSteelGuanXinJu = 1514.48
            Case "18号角钢b×d×r=180×16×16mm"
                GetModelSteelGuanXinJu = 1700.99
            Case "18号角钢b×d×r=180×18×16mm"
                GetModelSteelGuanXinJu = 1875.12
            Case "20号角钢b×d×r=200×14×18mm"
                GetModelSteelGuanXinJu = 2103.55
            Case "20号角钢b×d×r=200×16×18mm"
                GetModelSteelGuanXinJu = 2366.15
            Case "20号角钢b×d×r=200×18×18mm"
                GetModelSteelGuanXinJu = 2620.64
            Case "20号角钢b×d×r=200×20×18mm"
                GetModelSteelGuanXinJu = 2867.3
            ' This is the largest angle entry. Its value 3338.25 is also the Case Else value, so a
            ' returned 33,382,500 cannot tell this key apart from an unknown name.
            Case "20号角钢b×d×r=200×24×18mm"
                GetModelSteelGuanXinJu = 3338.25
            ' Any unmatched name lands here, including an empty string and Nothing, which VB
            ' compares as equal to an empty string. No exception is raised, so callers that need
            ' to detect unknown sections must check the name themselves before calling.
            Case Else
                GetModelSteelGuanXinJu = 3338.25
        End Select
        ' Scaling happens once, after the Select, so table values must be entered unscaled; an
        ' already-scaled number would be multiplied again. Examples: "[8槽钢" 101.3 gives 1,013,000,
        ' and "2号角钢b×d×r=20×3×3.5mm" 0.4 gives 4000.
        GetModelSteelGuanXinJu *= 10000
    End Function
#End Region

End Module
