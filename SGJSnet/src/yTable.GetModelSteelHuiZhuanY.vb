' Looks up a fixed constant for a rolled steel section named by its display label, covering the
' I-beam (工字钢), channel (槽钢) and equal-angle (角钢) families, and returns that constant multiplied
' by ten. Control runs through a single Select Case keyed on the whole label string. Each branch
' only assigns the function's own name, and one scaling step after the Select applies to every
' branch, the fallback included. No state is kept between calls, so callers may invoke it in any
' order and as often as they like.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic
Imports System
Imports System.Math
Partial Module yTable

    ''' <summary>
    ''' SteelName must equal one of the case labels character for character. A stray space, an 'x'
    ''' typed in place of '×', or any extra prefix or suffix misses every branch and lands in Case
    ''' Else. The result is already scaled by ten, e.g. '14号工字钢' gives 1.73 * 10 = 17.3.
    ''' </summary>
    Public Function GetModelSteelHuiZhuanY(ByVal SteelName As String) As Double
        ' Every label is distinct, so the order of the branches does not affect which value is
        ' returned. A new section can be added anywhere, but a reused label would make the later
        ' branch unreachable.
        Select Case SteelName
            ' I-beam labels are the nominal number, an optional a/b/c grade letter and the text
            ' 号工字钢, with no dimensions in the string.
            Case "10号工字钢"
                ' Each branch stores only the unscaled table value in the function's return
                ' variable. The multiplication by ten happens once after End Select, so new
                ' entries must be written unscaled.
                GetModelSteelHuiZhuanY = 1.52
            ' Fractional nominal numbers such as 12.6 are part of the label text, so '12.6号工字钢'
            ' must be passed exactly, not rounded to a whole number.
            Case "12.6号工字钢"
                GetModelSteelHuiZhuanY = 1.609

            Case "14号工字钢"
                GetModelSteelHuiZhuanY = 1.73


            Case "16号工字钢"
                GetModelSteelHuiZhuanY = 1.89


            Case "18号工字钢"
                GetModelSteelHuiZhuanY = 2.0


            ' From size 20 upward the I-beam labels carry a grade letter, and there is no bare
            ' '20号工字钢' label. Passing the number alone falls through to Case Else and returns 39
            ' instead of either grade's value.
            Case "20a号工字钢"
                GetModelSteelHuiZhuanY = 2.12


            Case "20b号工字钢"
                GetModelSteelHuiZhuanY = 2.06


            Case "22a号工字钢"
                GetModelSteelHuiZhuanY = 2.31


            Case "22b号工字钢"
                GetModelSteelHuiZhuanY = 2.27


            Case "25a号工字钢"
                GetModelSteelHuiZhuanY = 2.403

            Case "25b号工字钢"
                GetModelSteelHuiZhuanY = 2.404

            Case "28a号工字钢"
                GetModelSteelHuiZhuanY = 2.495

            Case "28b号工字钢"
                GetModelSteelHuiZhuanY = 2.493


            ' Sizes 32 through 63 each have grades a, b and c, and within each of those sizes the
            ' value falls from a to c, e.g. 32a 2.619, 32b 2.614, 32c 2.608, which scale to 26.19,
            ' 26.14 and 26.08.
            Case "32a号工字钢"
                GetModelSteelHuiZhuanY = 2.619

            Case "32b号工字钢"
                GetModelSteelHuiZhuanY = 2.614

            Case "32c号工字钢"
                GetModelSteelHuiZhuanY = 2.608

            Case "36a号工字钢"
                GetModelSteelHuiZhuanY = 2.69

            Case "36b号工字钢"
                GetModelSteelHuiZhuanY = 2.64

            Case "36c号工字钢"
                GetModelSteelHuiZhuanY = 2.6

            Case "40a号工字钢"
                GetModelSteelHuiZhuanY = 2.77

            Case "40b号工字钢"
                GetModelSteelHuiZhuanY = 2.71

            Case "40c号工字钢"
                GetModelSteelHuiZhuanY = 2.65

            Case "45a号工字钢"
                GetModelSteelHuiZhuanY = 2.89

            Case "45b号工字钢"
                GetModelSteelHuiZhuanY = 2.84

            Case "45c号工字钢"
                GetModelSteelHuiZhuanY = 2.79


            Case "50a号工字钢"
                GetModelSteelHuiZhuanY = 3.07

            Case "50b号工字钢"
                GetModelSteelHuiZhuanY = 3.01

            Case "50c号工字钢"
                GetModelSteelHuiZhuanY = 2.96


            Case "56a号工字钢"
                GetModelSteelHuiZhuanY = 3.182

            Case "56b号工字钢"
                GetModelSteelHuiZhuanY = 3.162

            Case "56c号工字钢"
                GetModelSteelHuiZhuanY = 3.158

            Case "63a号工字钢"
                GetModelSteelHuiZhuanY = 3.314


            Case "63b号工字钢"
                GetModelSteelHuiZhuanY = 3.289


            ' 63c closes the I-beam family. The commented list that follows is not read by the
            ' code, so editing it changes no result; only the Case branches below it count.
            Case "63c号工字钢"
                GetModelSteelHuiZhuanY = 3.268


                '5、槽钢
                '①、热轧普通槽钢
                '[5槽钢 则cⅠ=1.1
                '[6.3槽钢 则cⅠ=1.185
                '[8槽钢 则cⅠ=1.27
                '[10槽钢 则cⅠ=1.41
                '[12.6槽钢 则cⅠ=1.567
                '[14a槽钢 则cⅠ=1.7
                '[14b槽钢 则cⅠ=1.69
                '[16a槽钢 则cⅠ=1.83
                '[16b槽钢 则cⅠ=1.82
                '[18a槽钢 则cⅠ=1.96
                '[18b槽钢 则cⅠ=1.95
                '[20a槽钢 则cⅠ=2.11
                '[20b槽钢 则cⅠ=2.09
                '[22a槽钢 则cⅠ=2.23
                '[22b槽钢 则cⅠ=2.21
                '[25a槽钢 则cⅠ=2.243
                '[25b槽钢 则cⅠ=2.218
                '[25c槽钢 则cⅠ=2.206
                '[28a槽钢 则cⅠ=2.333
                '[28b槽钢 则cⅠ=2.304
                '[28c槽钢 则cⅠ=2.286
                '[32a槽钢 则cⅠ=2.502
                '[32b槽钢 则cⅠ=2.471
                '[32c槽钢 则cⅠ=2.467
                '[36a槽钢 则cⅠ=2.73
                '[36b槽钢 则cⅠ=2.7
                '[36c槽钢 则cⅠ=2.67
                '[40a槽钢 则cⅠ=2.81
                '[40b槽钢 则cⅠ=2.78
                '[40c槽钢 则cⅠ=2.75

            Case "[5槽钢"
                ' Channel labels begin with the '[' character, which is part of the matched text,
                ' so '5槽钢' without it is not recognised. This value scales as 1.1 * 10 = 11. The
                ' branch values follow the commented list above entry for entry, so both must be
                ' kept in step when either changes.
                GetModelSteelHuiZhuanY = 1.1
            Case "[6.3槽钢"
                GetModelSteelHuiZhuanY = 1.185
            Case "[8槽钢"
                GetModelSteelHuiZhuanY = 1.27
            Case "[10槽钢"
                GetModelSteelHuiZhuanY = 1.41
            Case "[12.6槽钢"
                GetModelSteelHuiZhuanY = 1.567
            ' From 14 upward channel labels need the a/b/c letter; '[14槽钢' alone matches nothing
            ' and returns 39.
            Case "[14a槽钢"
                GetModelSteelHuiZhuanY = 1.7
            Case "[14b槽钢"
                GetModelSteelHuiZhuanY = 1.69
            Case "[16a槽钢"
                GetModelSteelHuiZhuanY = 1.83
            Case "[16b槽钢"
                GetModelSteelHuiZhuanY = 1.82
            Case "[18a槽钢"
                GetModelSteelHuiZhuanY = 1.96
            Case "[18b槽钢"
                GetModelSteelHuiZhuanY = 1.95
            Case "[20a槽钢"
                GetModelSteelHuiZhuanY = 2.11
            Case "[20b槽钢"
                GetModelSteelHuiZhuanY = 2.09
            Case "[22a槽钢"
                GetModelSteelHuiZhuanY = 2.23
            Case "[22b槽钢"
                GetModelSteelHuiZhuanY = 2.21
            ' Sizes 25 to 40 add a c grade, and within each of these sizes the value falls from a
            ' to c, e.g. [28a 2.333, [28b 2.304, [28c 2.286, scaled to 23.33, 23.04 and 22.86.
            Case "[25a槽钢"
                GetModelSteelHuiZhuanY = 2.243
            Case "[25b槽钢"
                GetModelSteelHuiZhuanY = 2.218
            Case "[25c槽钢"
                GetModelSteelHuiZhuanY = 2.206
            Case "[28a槽钢"
                GetModelSteelHuiZhuanY = 2.333
            Case "[28b槽钢"
                GetModelSteelHuiZhuanY = 2.304
            Case "[28c槽钢"
                GetModelSteelHuiZhuanY = 2.286
            Case "[32a槽钢"
                GetModelSteelHuiZhuanY = 2.502
            Case "[32b槽钢"
                GetModelSteelHuiZhuanY = 2.471
            Case "[32c槽钢"
                GetModelSteelHuiZhuanY = 2.467
            Case "[36a槽钢"
                GetModelSteelHuiZhuanY = 2.73
            Case "[36b槽钢"
                GetModelSteelHuiZhuanY = 2.7
            Case "[36c槽钢"
                GetModelSteelHuiZhuanY = 2.67
            ' [40a at 2.81, scaled to 28.1, is the largest channel result. The fallback gives 39,
            ' so an unrecognised channel label returns more than any listed channel.
            Case "[40a槽钢"
                GetModelSteelHuiZhuanY = 2.81
            Case "[40b槽钢"
                GetModelSteelHuiZhuanY = 2.78
            Case "[40c槽钢"
                GetModelSteelHuiZhuanY = 2.75


                '②、热轧等边角钢
                '2号角钢b×d×r=20×3×3.5mm 则cⅠ=0.39  
                '2号角钢 b×d×r=20×4×3.5mm 则cⅠ=0.38  
                '2.5号角钢b×d×r=25×3×3.5mm 则cⅠ=0.49  
                '2.5号角钢b×d×r=25×4×3.5mm 则cⅠ=0.48  
                '3号角钢b×d×r=30×3×4.5mm 则cⅠ=0.59  
                '3号角钢b×d×r=30×4×4.5mm 则cⅠ=0.58  
                '3.6号角钢b×d×r=36×3×4.5mm 则cⅠ=0.71  
                '3.6号角钢b×d×r=36×4×4.5mm 则cⅠ=0.7  
                '3.6号角钢b×d×r=36×5×4.5mm 则cⅠ=0.7  
                '4号角钢b×d×r=40×3×5mm 则cⅠ=0.79  
                '4号角钢b×d×r=40×4×5mm 则cⅠ=0.79  
                '4号角钢b×d×r=40×5×5mm 则cⅠ=0.78  
                '4.5号角钢b×d×r=45×3×5mm 则cⅠ=0.9  
                '4.5号角钢b×d×r=45×4×5mm 则cⅠ=0.89  
                '4.5号角钢b×d×r=45×5×5mm 则cⅠ=0.88  
                '4.5号角钢b×d×r=45×6×5mm 则cⅠ=0.88  
                '5号角钢b×d×r=50×3×5.5mm 则cⅠ=1  
                '5号角钢b×d×r=50×4×5.5mm 则cⅠ=0.99  
                '5号角钢b×d×r=50×5×5.5mm 则cⅠ=0.98  
                '5号角钢b×d×r=50×6×5.5mm 则cⅠ=0.98  
                '5.6号角钢b×d×r=56×3×6mm 则cⅠ=1.13  
                '5.6号角钢b×d×r=56×4×6mm 则cⅠ=1.11  
                '5.6号角钢b×d×r=56×5×6mm 则cⅠ=1.1  
                '5.6号角钢b×d×r=56×8×6mm 则cⅠ=1.09  
                '6.3号角钢b×d×r=63×4×7mm 则cⅠ=1.26  
                '6.3号角钢b×d×r=63×5×7mm 则cⅠ=1.25  
                '6.3号角钢b×d×r=63×6×7mm 则cⅠ=1.24  
                '6.3号角钢b×d×r=63×8×7mm 则cⅠ=1.23  
                '6.3号角钢b×d×r=63×10×7mm 则cⅠ=1.22  
                '7号角钢b×d×r=70×4×8mm 则cⅠ=1.4  
                '7号角钢b×d×r=70×5×8mm 则cⅠ=1.39  
                '7号角钢b×d×r=70×6×8mm 则cⅠ=1.38  
                '7号角钢b×d×r=70×7×8mm 则cⅠ=1.38  
                '7号角钢b×d×r=70×8×8mm 则cⅠ=1.37  
                '7.5号角钢b×d×r=75×5×9mm 则cⅠ=1.5  
                '7.5号角钢b×d×r=75×6×9mm 则cⅠ=1.49  
                '7.5号角钢b×d×r=75×7×9mm 则cⅠ=1.48  
                '7.5号角钢b×d×r=75×8×9mm 则cⅠ=1.47  
                '7.5号角钢b×d×r=75×10×9mm 则cⅠ=1.46  
                '8号角钢b×d×r=80×5×9mm 则cⅠ=1.6  
                '8号角钢b×d×r=80×6×9mm 则cⅠ=1.59  
                '8号角钢b×d×r=80×7×9mm 则cⅠ=1.58  
                '8号角钢b×d×r=80×8×9mm 则cⅠ=1.57  
                '8号角钢b×d×r=80×10×9mm 则cⅠ=1.56  
                '9号角钢b×d×r=90×6×10mm 则cⅠ=1.8  
                '9号角钢b×d×r=90×7×10mm 则cⅠ=1.78  
                '9号角钢b×d×r=90×8×10mm 则cⅠ=1.78  
                '9号角钢b×d×r=90×10×10mm 则cⅠ=1.76  
                '9号角钢b×d×r=90×12×10mm 则cⅠ=1.75  
                '10号角钢b×d×r=100×6×12mm 则cⅠ=2  
                '10号角钢b×d×r=100×7×12mm 则cⅠ=1.99  
                '10号角钢b×d×r=100×8×12mm 则cⅠ=1.98  
                '10号角钢b×d×r=100×10×12mm 则cⅠ=1.96  
                '10号角钢b×d×r=100×12×12mm 则cⅠ=1.95  
                '10号角钢b×d×r=100×14×12mm 则cⅠ=1.94  
                '10号角钢b×d×r=100×16×12mm 则cⅠ=1.94  
                '11号角钢b×d×r=110×7×12mm 则cⅠ=2.2  
                '11号角钢b×d×r=110×8×12mm 则cⅠ=2.19  
                '11号角钢b×d×r=110×10×12mm 则cⅠ=2.17  
                '11号角钢b×d×r=110×12×12mm 则cⅠ=2.15  
                '11号角钢b×d×r=110×14×12mm 则cⅠ=2.14  
                '12.5号角钢b×d×r=125×8×14mm 则cⅠ=2.5  
                '12.5号角钢b×d×r=125×10×14mm 则cⅠ=2.48  
                '12.5号角钢b×d×r=125×12×14mm 则cⅠ=2.46  
                '12.5号角钢b×d×r=125×14×14mm 则cⅠ=2.45  
                '14号角钢b×d×r=140×10×14mm 则cⅠ=2.78  
                '14号角钢b×d×r=140×12×14mm 则cⅠ=2.76  
                '14号角钢b×d×r=140×14×14mm 则cⅠ=2.75  
                '14号角钢b×d×r=140×16×14mm 则cⅠ=2.74  
                '16号角钢b×d×r=160×10×16mm 则cⅠ=3.2  
                '16号角钢b×d×r=160×12×16mm 则cⅠ=3.18  
                '16号角钢b×d×r=160×14×16mm 则cⅠ=3.16  
                '16号角钢b×d×r=160×16×16mm 则cⅠ=3.14  
                '18号角钢b×d×r=180×12×16mm 则cⅠ=3.58  
                '18号角钢b×d×r=180×14×16mm 则cⅠ=3.56  
                '18号角钢b×d×r=180×16×16mm 则cⅠ=3.55  
                '18号角钢b×d×r=180×18×16mm 则cⅠ=3.51  
                '20号角钢b×d×r=200×14×18mm 则cⅠ=3.98  
                '20号角钢b×d×r=200×16×18mm 则cⅠ=3.96  
                '20号角钢b×d×r=200×18×18mm 则cⅠ=3.94  
                '20号角钢b×d×r=200×20×18mm 则cⅠ=3.93  
                '20号角钢b×d×r=200×24×18mm 则cⅠ=3.9  


            Case "2号角钢b×d×r=20×3×3.5mm"
                ' Angle labels embed the full dimension string, with the literal prefix 'b×d×r=',
                ' the '×' multiplication sign and the 'mm' suffix, so a caller must build the
                ' label exactly as written. Two angles with the same nominal number are told apart
                ' only by these dimensions, e.g. 20×3 gives 3.9 and 20×4 gives 3.8.
                GetModelSteelHuiZhuanY = 0.39
            Case "2号角钢b×d×r=20×4×3.5mm"
                GetModelSteelHuiZhuanY = 0.38
            Case "2.5号角钢b×d×r=25×3×3.5mm"
                GetModelSteelHuiZhuanY = 0.49
            Case "2.5号角钢b×d×r=25×4×3.5mm"
                GetModelSteelHuiZhuanY = 0.48
            Case "3号角钢b×d×r=30×3×4.5mm"
                GetModelSteelHuiZhuanY = 0.59
            Case "3号角钢b×d×r=30×4×4.5mm"
                GetModelSteelHuiZhuanY = 0.58
            Case "3.6号角钢b×d×r=36×3×4.5mm"
                GetModelSteelHuiZhuanY = 0.71
            Case "3.6号角钢b×d×r=36×4×4.5mm"
                GetModelSteelHuiZhuanY = 0.7
            ' Distinct sections can share a value, as 36×4 and 36×5 both give 0.7, so the result
            ' cannot be used to recover which label was passed.
            Case "3.6号角钢b×d×r=36×5×4.5mm"
                GetModelSteelHuiZhuanY = 0.7
            Case "4号角钢b×d×r=40×3×5mm"
                GetModelSteelHuiZhuanY = 0.79
            Case "4号角钢b×d×r=40×4×5mm"
                GetModelSteelHuiZhuanY = 0.79
            Case "4号角钢b×d×r=40×5×5mm"
                GetModelSteelHuiZhuanY = 0.78
            Case "4.5号角钢b×d×r=45×3×5mm"
                GetModelSteelHuiZhuanY = 0.9
            Case "4.5号角钢b×d×r=45×4×5mm"
                GetModelSteelHuiZhuanY = 0.89
            Case "4.5号角钢b×d×r=45×5×5mm"
                GetModelSteelHuiZhuanY = 0.88
            Case "4.5号角钢b×d×r=45×6×5mm"
                GetModelSteelHuiZhuanY = 0.88
            ' Within each nominal angle size the value never rises as the middle dimension grows.
            ' For size 5, d = 3, 4, 5, 6 gives 1.0, 0.99, 0.98, 0.98, returned as 10, 9.9, 9.8 and
            ' 9.8.
            Case "5号角钢b×d×r=50×3×5.5mm"
                GetModelSteelHuiZhuanY = 1.0
            Case "5号角钢b×d×r=50×4×5.5mm"
                GetModelSteelHuiZhuanY = 0.99
            Case "5号角钢b×d×r=50×5×5.5mm"
                GetModelSteelHuiZhuanY = 0.98
            Case "5号角钢b×d×r=50×6×5.5mm"
                GetModelSteelHuiZhuanY = 0.98
            Case "5.6号角钢b×d×r=56×3×6mm"
                GetModelSteelHuiZhuanY = 1.13
            Case "5.6号角钢b×d×r=56×4×6mm"
                GetModelSteelHuiZhuanY = 1.11
            Case "5.6号角钢b×d×r=56×5×6mm"
                GetModelSteelHuiZhuanY = 1.1
            Case "5.6号角钢b×d×r=56×8×6mm"
                GetModelSteelHuiZhuanY = 1.09
            Case "6.3号角钢b×d×r=63×4×7mm"
                GetModelSteelHuiZhuanY = 1.26
            Case "6.3号角钢b×d×r=63×5×7mm"
                GetModelSteelHuiZhuanY = 1.25
            Case "6.3号角钢b×d×r=63×6×7mm"
                GetModelSteelHuiZhuanY = 1.24
            Case "6.3号角钢b×d×r=63×8×7mm"
                GetModelSteelHuiZhuanY = 1.23
            Case "6.3号角钢b×d×r=63×10×7mm"
                GetModelSteelHuiZhuanY = 1.22
            Case "7号角钢b×d×r=70×4×8mm"
                GetModelSteelHuiZhuanY = 1.4
            Case "7号角钢b×d×r=70×5×8mm"
                GetModelSteelHuiZhuanY = 1.39
            Case "7号角钢b×d×r=70×6×8mm"
                GetModelSteelHuiZhuanY = 1.38
            Case "7号角钢b×d×r=70×7×8mm"
                GetModelSteelHuiZhuanY = 1.38
            Case "7号角钢b×d×r=70×8×8mm"
                GetModelSteelHuiZhuanY = 1.37
            Case "7.5号角钢b×d×r=75×5×9mm"
                GetModelSteelHuiZhuanY = 1.5
            Case "7.5号角钢b×d×r=75×6×9mm"
                GetModelSteelHuiZhuanY = 1.49
            Case "7.5号角钢b×d×r=75×7×9mm"
                GetModelSteelHuiZhuanY = 1.48
            Case "7.5号角钢b×d×r=75×8×9mm"
                GetModelSteelHuiZhuanY = 1.47
            Case "7.5号角钢b×d×r=75×10×9mm"
                GetModelSteelHuiZhuanY = 1.46
            Case "8号角钢b×d×r=80×5×9mm"
                GetModelSteelHuiZhuanY = 1.6
            Case "8号角钢b×d×r=80×6×9mm"
                GetModelSteelHuiZhuanY = 1.59
            Case "8号角钢b×d×r=80×7×9mm"
                GetModelSteelHuiZhuanY = 1.58
            Case "8号角钢b×d×r=80×8×9mm"
                GetModelSteelHuiZhuanY = 1.57
            Case "8号角钢b×d×r=80×10×9mm"
                GetModelSteelHuiZhuanY = 1.56
            Case "9号角钢b×d×r=90×6×10mm"
                GetModelSteelHuiZhuanY = 1.8
            Case "9号角钢b×d×r=90×7×10mm"
                GetModelSteelHuiZhuanY = 1.78
            Case "9号角钢b×d×r=90×8×10mm"
                GetModelSteelHuiZhuanY = 1.78
            Case "9号角钢b×d×r=90×10×10mm"
                GetModelSteelHuiZhuanY = 1.76
            Case "9号角钢b×d×r=90×12×10mm"
                GetModelSteelHuiZhuanY = 1.75
            ' Size 10 is the longest angle group, with seven thicknesses from 6 to 16. The 14 and
            ' 16 entries both hold 1.94, returned as 19.4.
            Case "10号角钢b×d×r=100×6×12mm"
                GetModelSteelHuiZhuanY = 2.0
            Case "10号角钢b×d×r=100×7×12mm"
                GetModelSteelHuiZhuanY = 1.99
            Case "10号角钢b×d×r=100×8×12mm"
                GetModelSteelHuiZhuanY = 1.98
            Case "10号角钢b×d×r=100×10×12mm"
                GetModelSteelHuiZhuanY = 1.96
            Case "10号角钢b×d×r=100×12×12mm"
                GetModelSteelHuiZhuanY = 1.95
            Case "10号角钢b×d×r=100×14×12mm"
                GetModelSteelHuiZhuanY = 1.94
            Case "10号角钢b×d×r=100×16×12mm"
                GetModelSteelHuiZhuanY = 1.94
            Case "11号角钢b×d×r=110×7×12mm"
                GetModelSteelHuiZhuanY = 2.2
            Case "11号角钢b×d×r=110×8×12mm"
                GetModelSteelHuiZhuanY = 2.19
            Case "11号角钢b×d×r=110×10×12mm"
                GetModelSteelHuiZhuanY = 2.17
            Case "11号角钢b×d×r=110×12×12mm"
                GetModelSteelHuiZhuanY = 2.15
            Case "11号角钢b×d×r=110×14×12mm"
                GetModelSteelHuiZhuanY = 2.14
            Case "12.5号角钢b×d×r=125×8×14mm"
                GetModelSteelHuiZhuanY = 2.5
            Case "12.5号角钢b×d×r=125×10×14mm"
                GetModelSteelHuiZhuanY = 2.48
            Case "12.5号角钢b×d×r=125×12×14mm"
                GetModelSteelHuiZhuanY = 2.46
            Case "12.5号角钢b×d×r=125×14×14mm"
                GetModelSteelHuiZhuanY = 2.45
            Case "14号角钢b×d×r=140×10×14mm"
                GetModelSteelHuiZhuanY = 2.78
            Case "14号角钢b×d×r=140×12×14mm"
                GetModelSteelHuiZhuanY = 2.76
            Case "14号角钢b×d×r=140×14×14mm"
                GetModelSteelHuiZhuanY = 2.75
            Case "14号角钢b×d×r=140×16×14mm"
                GetModelSteelHuiZhuanY = 2.74
            Case "16号角钢b×d×r=160×10×16mm"
                GetModelSteelHuiZhuanY = 3.2
            Case "16号角钢b×d×r=160×12×16mm"
                GetModelSteelHuiZhuanY = 3.18
            Case "16号角钢b×d×r=160×14×16mm"
                GetModelSteelHuiZhuanY = 3.16
            Case "16号角钢b×d×r=160×16×16mm"
                GetModelSteelHuiZhuanY = 3.14
            Case "18号角钢b×d×r=180×12×16mm"
                GetModelSteelHuiZhuanY = 3.58
            Case "18号角钢b×d×r=180×14×16mm"
                GetModelSteelHuiZhuanY = 3.56
            Case "18号角钢b×d×r=180×16×16mm"
                GetModelSteelHuiZhuanY = 3.55
            Case "18号角钢b×d×r=180×18×16mm"
                GetModelSteelHuiZhuanY = 3.51
            ' The size 20 angles hold the largest values in the whole table, running from 3.98
            ' down to 3.9. 3.98 scales to 39.8, above the top I-beam result of 33.14 from 63a.
            Case "20号角钢b×d×r=200×14×18mm"
                GetModelSteelHuiZhuanY = 3.98
            Case "20号角钢b×d×r=200×16×18mm"
                GetModelSteelHuiZhuanY = 3.96
            Case "20号角钢b×d×r=200×18×18mm"
                GetModelSteelHuiZhuanY = 3.94
            Case "20号角钢b×d×r=200×20×18mm"
                GetModelSteelHuiZhuanY = 3.93
            ' The 200×24 angle stores 3.9, the same raw value Case Else assigns. Both therefore
            ' return 39, and a caller cannot tell this section from an unmatched label by the
            ' result alone.
            Case "20号角钢b×d×r=200×24×18mm"
                GetModelSteelHuiZhuanY = 3.9
            ' Any label not listed reaches this branch without raising an error. That includes an
            ' empty string and Nothing, since Visual Basic string comparison treats Nothing as an
            ' empty string.
            Case Else
                ' The fallback 3.9 yields 39 after scaling. That is above every I-beam and channel
                ' result and below only the 200×14, 200×16, 200×18 and 200×20 angles.
                GetModelSteelHuiZhuanY = 3.9

        End Select

        ' Scaling sits in this one place, so every branch, the fallback included, is multiplied by
        ' exactly ten, e.g. '[12.6槽钢' stores 1.567 and returns 15.67. Removing this line would
        ' return the raw table values and shrink every caller's input by a factor of ten.
        GetModelSteelHuiZhuanY = GetModelSteelHuiZhuanY * 10
    End Function


End Module
