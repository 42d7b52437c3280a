Imports SGJSnet
Imports System.Windows.Forms

' The section picker of the support-pole forms (frmSuportPoleJM) is built from the editor
' stand-ins: its radio group enables the inputs of the chosen kind, and OK hands back the section.
Public Class EditorTests

    <Fact>
    Public Sub SectionPickerHandsBackTheChosenChannel()
        Using host As New Form
            Dim pick As New frmSuportPoleJM
            host.Controls.Add(pick)      ' OK needs a parent; the host stays hidden
            ' The designer gives the channel list its value before its items; that item is chosen.
            Assert.Equal(0, pick.ComboBoxEdit1.SelectedIndex)

            pick.RadioGroup1.SelectedIndex = 1      ' channel
            Assert.True(pick.ComboBoxEdit1.Enabled)
            Assert.False(pick.ComboBoxEdit2.Enabled)
            Assert.False(pick.TextEdit4.Enabled)

            pick.ComboBoxEdit1.SelectedIndex = 2
            GetType(frmSuportPoleJM).GetMethod("SimpleButton1_Click", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                .Invoke(pick, New Object() {pick.SimpleButton1, EventArgs.Empty})
            Assert.Equal("[8槽钢", gstrReturnVal)
            Assert.Equal("1,2", gstrReturnVal1)
        End Using
    End Sub

    ' The beam forms' material picker (frmMainMatterSel): a C-steel with its opening upright is
    ' bent about its width, so its section modulus is I over half the width.
    <Fact>
    Public Sub MaterialPickerGivesTheUprightCSteelItsModulusOverTheWidth()
        Using pick As New frmMainMatterSel
            pick.matCTubeB.Text = "40"
            pick.matCTubeH.Text = "80"
            pick.matCTubeC.Text = "20"
            pick.matCTubeT.Text = "3"
            pick.matType.SelectedIndex = 8      ' C型钢U口竖向
            Assert.Equal("14.31", pick.mat_II.Text)
            Assert.Equal("7.16", pick.mat_WW.Text)
        End Using
    End Sub

End Class
