' Maps a steel section label to a fixed numeric parameter with one string lookup, then scales it
' by 1000 before returning it. The labels come in three families, each in its own format: I-beam
' names such as "20a号工字钢", channel names that start with "[" such as "[20a槽钢", and angle names
' that spell out b×d×r dimensions. No state is kept between calls, so callers can invoke it in any
' order, and the result depends only on the label text. A label outside the table raises no error
' and gets the Case Else value instead.
Partial Module yTable

    ''' <summary>
    ''' The function name is also the result variable. Each Case assigns to it, and the final line
    ''' multiplies that same variable, so the returned value is always the table entry times 1000.
    ''' SteelName must match a Case label as a whole string, including the Chinese characters, the
    ''' suffix letter and any bracket; partial or trimmed forms are not recognised. Example: "[10槽钢"
    ''' selects 39.7 and returns 39700.0. All labels are distinct, so the order of the branches does
    ''' not change any result, but a duplicated label would leave the later branch unreachable.
    ''' </summary>
    Function GetModelSteelWx(ByVal SteelName As String) As Double
        '返回模板工程里导出钢管的界面所使用的参数
        Select Case SteelName
            ' I-beam family: the label is the size number, an optional a/b/c suffix, then 号工字钢,
            ' with no bracket. Within one size the value rises from a to b to c, for example "36a"
            ' 875.0, "36b" 919.0 and "36c" 962.0.
            Case "10号工字钢"
                GetModelSteelWx = 49.0
            Case "12.6号工字钢"
                GetModelSteelWx = 77.529
            Case "14号工字钢"
                GetModelSteelWx = 102.0
            Case "16号工字钢"
                GetModelSteelWx = 141.0
            Case "18号工字钢"
                GetModelSteelWx = 185.0
            Case "20a号工字钢"
                GetModelSteelWx = 237.0
            Case "20b号工字钢"
                GetModelSteelWx = 250.0
            Case "22a号工字钢"
                GetModelSteelWx = 309.0
            Case "22b号工字钢"
                GetModelSteelWx = 325.0
            Case "25a号工字钢"
                GetModelSteelWx = 401.88
            Case "25b号工字钢"
                GetModelSteelWx = 422.72
            Case "28a号工字钢"
                GetModelSteelWx = 508.15
            Case "28b号工字钢"
                GetModelSteelWx = 534.29
            Case "32a号工字钢"
                GetModelSteelWx = 692.2
            Case "32b号工字钢"
                GetModelSteelWx = 726.33
            Case "32c号工字钢"
                GetModelSteelWx = 760.47
            Case "36a号工字钢"
                GetModelSteelWx = 875.0
            Case "36b号工字钢"
                GetModelSteelWx = 919.0
            Case "36c号工字钢"
                GetModelSteelWx = 962.0
            Case "40a号工字钢"
                GetModelSteelWx = 1090.0
            Case "40b号工字钢"
                GetModelSteelWx = 1140.0
            Case "40c号工字钢"
                GetModelSteelWx = 1190.0
            Case "45a号工字钢"
                GetModelSteelWx = 1430.0
            Case "45b号工字钢"
                GetModelSteelWx = 1500.0
            Case "45c号工字钢"
                GetModelSteelWx = 1570.0
            Case "50a号工字钢"
                GetModelSteelWx = 1860.0
            Case "50b号工字钢"
                GetModelSteelWx = 1940.0
            Case "50c号工字钢"
                GetModelSteelWx = 2080.0
            Case "56a号工字钢"
                GetModelSteelWx = 2342.31
            Case "56b号工字钢"
                GetModelSteelWx = 2446.69
            Case "56c号工字钢"
                GetModelSteelWx = 2551.41
            Case "63a号工字钢"
                GetModelSteelWx = 2981.47
            Case "63b号工字钢"
                GetModelSteelWx = 3163.98
            Case "63c号工字钢"
                GetModelSteelWx = 3298.42
            ' Channel family: each label begins with a literal "[" before the size, so "10槽钢"
            ' without the bracket does not match here and falls through to Case Else. Sizes 5
            ' through 12.6 have no suffix letter; from 14 upward every size carries a, b or c.
            Case "[5槽钢"
                GetModelSteelWx = 10.4
            Case "[6.3槽钢"
                GetModelSteelWx = 16.123
            Case "[8槽钢"
                GetModelSteelWx = 25.3
            Case "[10槽钢"
                GetModelSteelWx = 39.7
            Case "[12.6槽钢"
                GetModelSteelWx = 62.137
            Case "[14a槽钢"
                GetModelSteelWx = 80.5
            Case "[14b槽钢"
                GetModelSteelWx = 87.1
            Case "[16a槽钢"
                GetModelSteelWx = 107.3
            Case "[16b槽钢"
                GetModelSteelWx = 116.8
            Case "[18a槽钢"
                GetModelSteelWx = 141.4
            Case "[18b槽钢"
                GetModelSteelWx = 152.2
            Case "[20a槽钢"
                GetModelSteelWx = 178.0
            Case "[20b槽钢"
                GetModelSteelWx = 191.4
            Case "[22a槽钢"
                GetModelSteelWx = 217.6
            Case "[22b槽钢"
                GetModelSteelWx = 233.8
            Case "[25a槽钢"
                GetModelSteelWx = 269.597
            Case "[25b槽钢"
                GetModelSteelWx = 282.402
            Case "[25c槽钢"
                GetModelSteelWx = 295.236
            Case "[28a槽钢"
                GetModelSteelWx = 340.328
            Case "[28b槽钢"
                GetModelSteelWx = 366.46
            Case "[28c槽钢"
                GetModelSteelWx = 392.594
            Case "[32a槽钢"
                GetModelSteelWx = 474.879
            Case "[32b槽钢"
                GetModelSteelWx = 509.012
            Case "[32c槽钢"
                GetModelSteelWx = 543.145
            Case "[36a槽钢"
                GetModelSteelWx = 659.7
            Case "[36b槽钢"
                GetModelSteelWx = 702.9
            Case "[36c槽钢"
                GetModelSteelWx = 746.1
            Case "[40a槽钢"
                GetModelSteelWx = 878.9
            Case "[40b槽钢"
                GetModelSteelWx = 932.2
            Case "[40c槽钢"
                GetModelSteelWx = 985.6
            ' Angle family: the label carries the full dimension string, using the multiplication
            ' sign × rather than the letter x and ending in "mm". Entries that share a size
            ' number, such as the 20×3 and 20×4 pair, differ only in the middle dimension, so the
            ' whole string must be passed through unchanged.
            Case "2号角钢b×d×r=20×3×3.5mm"
                GetModelSteelWx = 0.29
            Case "2号角钢b×d×r=20×4×3.5mm"
                GetModelSteelWx = 0.36
            Case "2.5号角钢b×d×r=25×3×3.5mm"
                GetModelSteelWx = 0.46
            Case "2.5号角钢b×d×r=25×4×3.5mm"
                GetModelSteelWx = 0.59
            Case "3号角钢b×d×r=30×3×4.5mm"
                GetModelSteelWx = 0.68
            Case "3号角钢b×d×r=30×4×4.5mm"
                GetModelSteelWx = 0.87
            Case "3.6号角钢b×d×r=36×3×4.5mm"
                GetModelSteelWx = 0.99
            Case "3.6号角钢b×d×r=36×4×4.5mm"
                GetModelSteelWx = 1.28
            Case "3.6号角钢b×d×r=36×5×4.5mm"
                GetModelSteelWx = 1.56
            Case "4号角钢b×d×r=40×3×5mm"
                GetModelSteelWx = 1.23
            Case "4号角钢b×d×r=40×4×5mm"
                GetModelSteelWx = 1.6
            Case "4号角钢b×d×r=40×5×5mm"
                GetModelSteelWx = 1.96
            Case "4.5号角钢b×d×r=45×3×5mm"
                GetModelSteelWx = 1.58
            Case "4.5号角钢b×d×r=45×4×5mm"
                GetModelSteelWx = 2.05
            Case "4.5号角钢b×d×r=45×5×5mm"
                GetModelSteelWx = 2.51
            Case "4.5号角钢b×d×r=45×6×5mm"
                GetModelSteelWx = 2.95
            Case "5号角钢b×d×r=50×3×5.5mm"
                GetModelSteelWx = 1.96
            Case "5号角钢b×d×r=50×4×5.5mm"
                GetModelSteelWx = 2.56
            Case "5号角钢b×d×r=50×5×5.5mm"
                GetModelSteelWx = 3.13
            Case "5号角钢b×d×r=50×6×5.5mm"
                GetModelSteelWx = 3.68
            Case "5.6号角钢b×d×r=56×3×6mm"
                GetModelSteelWx = 2.48
            Case "5.6号角钢b×d×r=56×4×6mm"
                GetModelSteelWx = 3.24
            Case "5.6号角钢b×d×r=56×5×6mm"
                GetModelSteelWx = 3.97
            ' Size 5.6 steps straight from the 5 mm entry to the 8 mm entry. A 5.6 label with a
            ' middle dimension of 6 or 7 has no branch and reaches Case Else.
            Case "5.6号角钢b×d×r=56×8×6mm"
                GetModelSteelWx = 6.03
            Case "6.3号角钢b×d×r=63×4×7mm"
                GetModelSteelWx = 4.13
            Case "6.3号角钢b×d×r=63×5×7mm"
                GetModelSteelWx = 5.08
            Case "6.3号角钢b×d×r=63×6×7mm"
                GetModelSteelWx = 6.0
            Case "6.3号角钢b×d×r=63×8×7mm"
                GetModelSteelWx = 7.75
            Case "6.3号角钢b×d×r=63×10×7mm"
                GetModelSteelWx = 9.39
            Case "7号角钢b×d×r=70×4×8mm"
                GetModelSteelWx = 5.14
            Case "7号角钢b×d×r=70×5×8mm"
                GetModelSteelWx = 6.32
            Case "7号角钢b×d×r=70×6×8mm"
                GetModelSteelWx = 7.48
            Case "7号角钢b×d×r=70×7×8mm"
                GetModelSteelWx = 8.59
            Case "7号角钢b×d×r=70×8×8mm"
                GetModelSteelWx = 9.68
            Case "7.5号角钢b×d×r=75×5×9mm"
                GetModelSteelWx = 7.32
            Case "7.5号角钢b×d×r=75×6×9mm"
                GetModelSteelWx = 8.64
            Case "7.5号角钢b×d×r=75×7×9mm"
                GetModelSteelWx = 9.93
            Case "7.5号角钢b×d×r=75×8×9mm"
                GetModelSteelWx = 11.2
            Case "7.5号角钢b×d×r=75×10×9mm"
                GetModelSteelWx = 13.64
            Case "8号角钢b×d×r=80×5×9mm"
                GetModelSteelWx = 8.34
            Case "8号角钢b×d×r=80×6×9mm"
                GetModelSteelWx = 9.87
            Case "8号角钢b×d×r=80×7×9mm"
                GetModelSteelWx = 11.37
            Case "8号角钢b×d×r=80×8×9mm"
                GetModelSteelWx = 12.83
            Case "8号角钢b×d×r=80×10×9mm"
                GetModelSteelWx = 15.64
            Case "9号角钢b×d×r=90×6×10mm"
                GetModelSteelWx = 12.61
            Case "9号角钢b×d×r=90×7×10mm"
                GetModelSteelWx = 14.54
            Case "9号角钢b×d×r=90×8×10mm"
                GetModelSteelWx = 16.42
            Case "9号角钢b×d×r=90×10×10mm"
                GetModelSteelWx = 20.07
            Case "9号角钢b×d×r=90×12×10mm"
                GetModelSteelWx = 23.57
            ' "10号角钢…" shares its leading number with "10号工字钢", but the rest of the label keeps
            ' them apart, and their values differ widely (15.68 against 49.0 for the thinnest
            ' angle).
            Case "10号角钢b×d×r=100×6×12mm"
                GetModelSteelWx = 15.68
            Case "10号角钢b×d×r=100×7×12mm"
                GetModelSteelWx = 18.1
            Case "10号角钢b×d×r=100×8×12mm"
                GetModelSteelWx = 20.47
            Case "10号角钢b×d×r=100×10×12mm"
                GetModelSteelWx = 25.06
            Case "10号角钢b×d×r=100×12×12mm"
                GetModelSteelWx = 29.48
            Case "10号角钢b×d×r=100×14×12mm"
                GetModelSteelWx = 33.73
            Case "10号角钢b×d×r=100×16×12mm"
                GetModelSteelWx = 37.82
            Case "11号角钢b×d×r=110×7×12mm"
                GetModelSteelWx = 22.05
            Case "11号角钢b×d×r=110×8×12mm"
                GetModelSteelWx = 24.95
            Case "11号角钢b×d×r=110×10×12mm"
                GetModelSteelWx = 30.6
            Case "11号角钢b×d×r=110×12×12mm"
                GetModelSteelWx = 36.05
            Case "11号角钢b×d×r=110×14×12mm"
                GetModelSteelWx = 41.31
            Case "12.5号角钢b×d×r=125×8×14mm"
                GetModelSteelWx = 32.52
            Case "12.5号角钢b×d×r=125×10×14mm"
                GetModelSteelWx = 39.97
            Case "12.5号角钢b×d×r=125×12×14mm"
                GetModelSteelWx = 47.17
            Case "12.5号角钢b×d×r=125×14×14mm"
                GetModelSteelWx = 54.16
            Case "14号角钢b×d×r=140×10×14mm"
                GetModelSteelWx = 50.58
            Case "14号角钢b×d×r=140×12×14mm"
                GetModelSteelWx = 59.8
            Case "14号角钢b×d×r=140×14×14mm"
                GetModelSteelWx = 68.75
            Case "14号角钢b×d×r=140×16×14mm"
                GetModelSteelWx = 77.46
            Case "16号角钢b×d×r=160×10×16mm"
                GetModelSteelWx = 66.7
            Case "16号角钢b×d×r=160×12×16mm"
                GetModelSteelWx = 78.98
            Case "16号角钢b×d×r=160×14×16mm"
                GetModelSteelWx = 90.95
            Case "16号角钢b×d×r=160×16×16mm"
                GetModelSteelWx = 102.63
            Case "18号角钢b×d×r=180×12×16mm"
                GetModelSteelWx = 100.82
            Case "18号角钢b×d×r=180×14×16mm"
                GetModelSteelWx = 116.25
            Case "18号角钢b×d×r=180×16×16mm"
                GetModelSteelWx = 131.13
            Case "18号角钢b×d×r=180×18×16mm"
                GetModelSteelWx = 145.64
            Case "20号角钢b×d×r=200×14×18mm"
                GetModelSteelWx = 144.7
            Case "20号角钢b×d×r=200×16×18mm"
                GetModelSteelWx = 163.65
            Case "20号角钢b×d×r=200×18×18mm"
                GetModelSteelWx = 182.22
            Case "20号角钢b×d×r=200×20×18mm"
                GetModelSteelWx = 200.42
            Case "20号角钢b×d×r=200×24×18mm"
                GetModelSteelWx = 236.17
            ' Every label not listed reaches this branch, including an empty string or a misspelt
            ' name. It receives the same value as the 200×24 angle entry, so after scaling it
            ' returns 236170.0, and a caller cannot tell from the result alone that the lookup
            ' missed.
            Case Else
                GetModelSteelWx = 236.17
        End Select
        ' This runs once after the Select, so every branch, Case Else included, is scaled the same
        ' way, and the table itself holds the unscaled figures. Example: "20a号工字钢" gives 237.0,
        ' which becomes 237000.0. Without this line every returned value would be a thousand times
        ' smaller.
        GetModelSteelWx *= 1000.0
    End Function

End Module
