<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The three designs, their input checks and the rules they rest on, driven through the window.
''' Enter takes the boxes top to bottom: txtVoltage, txtFrequency, txtPriCurrent, txtCurDens,
''' txtRatio, txtDutyCyc.
''' </summary>
Public Class DesignTests

    <Fact>
    Public Sub Smps_Calculate_FillsTheDesign()
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Dialogs.Enter(Main, "0.8", "50", "10", "400", "100", "0.5")
            Main.cmdCalculate.PerformClick()
            ' L = 1000 * 0.8 V * 10 us / (0.1 * 0.1 A); 10370 / 205.7 = 50.4 cmil >= 0.1 / 400 * 197353.
            Assert.Equal("0.800|33|FS2-0250|31.830|0.215|FS2-0250|0.250|0.500|0.188|0.152|2.99|3183", Dialogs.Outputs(Main))
        End Using
    End Sub

    <Fact>
    Public Sub Traditional_Calculate_FillsTheDesign()
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Main.optTradCT.Checked = True
            Dialogs.Enter(Main, "5", "60", "10", "400", "100", "5000")
            Main.cmdCalculate.PerformClick()
            Assert.Equal("87.58|33|FT12-1000|33.70|0.982|FT12-1000|1.000|1.500|0.500|0.605|9.97", Dialogs.Outputs(Main))
        End Using
    End Sub

    <Fact>
    Public Sub Hall_Calculate_FillsTheDesign()
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Main.optHall.Checked = True
            Main.optFperm.Checked = True
            Dialogs.Enter(Main, "2", "10", "100", "0.1", "1", "0.5")
            Main.cmdCalculate.PerformClick()
            ' Bmax 200 G; gap 0.4 * pi * 100 A / 200 G / 2.54 in; Mu 125 / (1 + 125 * 2.54 * gap / 2.99).
            Assert.Equal("0.247|4.58|FH1-0250|0.500|FH1-0250|0.250|0.500|0.188|0.152|2.99", Dialogs.Outputs(Main))
        End Using
    End Sub

    <Fact>
    Public Sub Calculate_PromptsUntilEachBoxIsValid()
        Using Boxes As New Dialogs("x", "0", "25", "", "7", "4"), Main As New frmCTDesign
            Main.Show()
            Main.txtFrequency.Text = ""
            Main.cmdCalculate.PerformClick()
            Main.optTradCT.Checked = True
            Main.txtVoltage.Text = "-1"
            Main.cmdCalculate.PerformClick()
            Main.optHall.Checked = True
            Main.txtRatio.Text = "x"
            Main.cmdCalculate.PerformClick()
            ' Text and an empty reply, as Cancel gives, are asked for again.
            Dim Frequency As String = "Frequency field requires a numeric entry greater than zero."
            Dim Burden As String = "Burden Resistance field requires a numeric entry greater than zero."
            Assert.Equal({Frequency, Frequency, Frequency, Burden, Burden, "Primary turns field requires a numeric entry greater than zero."}, Boxes.Seen.Skip(1).Select(Function(Box) Box.Split({": ", "Please"}, StringSplitOptions.None)(1).Trim()))
            Assert.Equal("4", Main.txtRatio.Text)
            ' Four primary turns: the sensitivity range is 4 * 100 A / 200 G.
            Assert.Equal("2.000", Main.txtActualL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub MaterialAndThickness_ChooseTheCoreRows()
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Dim Materials As RadioButton() = {Main.optFperm, Main.optJperm, Main.optWperm}
            For Each Mode As RadioButton In {Main.optSMPS, Main.optHall}
                Mode.Checked = True
                For Code As Integer = 1 To 3
                    Materials(Code - 1).Checked = True
                    Assert.StartsWith(If(Mode Is Main.optSMPS, "FS", "FH") & Code & "-", Main.txtPartNum.Text)
                Next
            Next
            Main.optTradCT.Checked = True
            Dim Thicknesses As RadioButton() = {Main.opt4mil, Main.opt2mil, Main.opt4mil, Main.opt1mil, Main.opt2mil}
            For Index As Integer = 0 To 4
                Dim Code As Integer = {1, 2, 2, 3, 3}(Index)
                Materials(Code - 1).Checked = True
                Thicknesses(Index).Checked = True
                Assert.StartsWith("FT" & Code & Thicknesses(Index).Text.Substring(0, 1) & "-", Main.txtPartNum.Text)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Wire_IsTheFinestGaugeThatCarriesTheSecondaryCurrent()
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            ' Gauge 33 carries 50.41 cmil; 10.2 A needs 50.33 and 10.24 A needs 50.52.
            Dialogs.Enter(Main, "0.5", "50", "10.2", "400", "100", "0.5")
            Main.cmdCalculate.PerformClick()
            Assert.Equal("33", Main.txtWireSize.Text)
            Main.txtPriCurrent.Text = "10.24"
            Main.cmdCalculate.PerformClick()
            Assert.Equal("32", Main.txtWireSize.Text)
            ' No gauge carries 1000 A: gauge 12 is taken, and the smallest core cannot hold it.
            Main.txtPriCurrent.Text = "100000"
            Main.cmdCalculate.PerformClick()
            Assert.Equal("12|FS2-1000|1.000", Main.txtWireSize.Text & "|" & Main.txtPartNum.Text & "|" & Main.txtID.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Core_GrowsUntilItMeetsTheModesTest()
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            ' SMPS: 40 mH needs AL of at least 4000 at 100 turns.
            Main.txtVoltage.Text = "40"
            Main.cmdCalculate.PerformClick()
            Assert.Equal("40.000|FS2-1000|50.800", Main.txtRequiredL.Text & "|" & Main.txtPartNum.Text & "|" & Main.txtActualL.Text)
            ' Traditional: a larger burden needs more core area to stay under Bmax.
            Main.optTradCT.Checked = True
            Main.txtVoltage.Text = "10"
            Main.cmdCalculate.PerformClick()
            Assert.Equal("FT12-2000", Main.txtPartNum.Text)
            ' Hall: the path length must exceed the gap, and the sensor's thickness is the least gap.
            Main.optHall.Checked = True
            Main.txtPriCurrent.Text = "1000"
            Main.cmdCalculate.PerformClick()
            Assert.Equal("2.474|FH1-0750", Main.txtRequiredL.Text & "|" & Main.txtPartNum.Text)
            Main.txtPriCurrent.Text = "10"
            Main.txtDutyCyc.Text = "10"
            Main.cmdCalculate.PerformClick()
            Assert.Equal("0.394|FH1-0250", Main.txtRequiredL.Text & "|" & Main.txtPartNum.Text)
        End Using
    End Sub

    <Fact>
    Public Sub NoCore_SaysSoAndClearsTheOutputs()
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Main.optHall.Checked = True
            Main.txtCurDens.Text = "3"
            Main.cmdCalculate.PerformClick()
            Assert.Equal("No Core Found: ", Boxes.Seen.Last())
            Assert.Equal("|||||||||", Dialogs.Outputs(Main))
        End Using
    End Sub

End Class
