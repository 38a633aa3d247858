Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Main design window. The three CT types share one set of input and output boxes, and each type's
''' CheckedChanged handler relabels them. For example, txtVoltage holds burden resistance for a
''' traditional CT, sensor output for Hall, and output voltage for SMPS.
''' </summary>
Friend Class frmCTDesign
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Ohms per thousand feet for the last wire gauge passed to WireDia. It is only valid after
    ''' WireDia has run, because every call overwrites it.
    ''' </summary>
    Public DCR As Single
    ''' <summary>
    ''' The constructor sets this True while InitializeComponent runs. The designer checks optSMPS,
    ''' optJperm and opt1mil there, and without this flag their CheckedChanged handlers would
    ''' relabel boxes and recalculate before the form exists.
    ''' </summary>
    Private IsInitializing As Boolean

    ''' <summary>
    ''' The summary is printed through this document, not PrintDocument1. Its PrintPage handler
    ''' below draws the page.
    ''' </summary>
    Private WithEvents DocToPrint As New Printing.PrintDocument
    ''' <summary>
    ''' Checks the traditional CT inputs and prompts with InputBox until each is numeric and above
    ''' zero. intError is always returned as 0. txtVoltage is read here as burden resistance.
    ''' </summary>
    Private Sub ErrorTradCT(ByRef intError As Integer)
        Dim NewVal As String
        intError = 0
        ' Each IsNumeric loop runs before the matching "<= 0" loop. That loop tests for a number
        ' again before CDbl, which throws on text, because its reply can be any text.
        Do While IsNumeric(txtVoltage.Text) = False
            NewVal = InputBox("Burden Resistance field requires a numeric entry." & Chr(13) & Chr(13) & "Please enter a value for Burden Resistance.", "Invalid Entry", "5")
            txtVoltage.Text = NewVal
        Loop
        ' NewVal is the reply as typed. Text, or the empty reply that Cancel gives, is asked for
        ' again until it is numeric.
        Do While Not IsNumeric(txtVoltage.Text) OrElse CDbl(txtVoltage.Text) <= 0
            NewVal = InputBox("Burden Resistance field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for Burden Resistance.", "Invalid Entry", "5")
            txtVoltage.Text = NewVal
        Loop
        Do While IsNumeric(txtFrequency.Text) = False
            NewVal = InputBox("Frequency field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for Frequency.", "Invalid Entry", "60")
            txtFrequency.Text = NewVal
        Loop
        Do While Not IsNumeric(txtFrequency.Text) OrElse CDbl(txtFrequency.Text) <= 0
            NewVal = InputBox("Frequency field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for Frequency.", "Invalid Entry", "60")
            txtFrequency.Text = NewVal
        Loop
        Do While IsNumeric(txtPriCurrent.Text) = False
            NewVal = InputBox("Current field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for the Primary Current.", "Invalid Entry", "10")
            txtPriCurrent.Text = NewVal
        Loop
        Do While Not IsNumeric(txtPriCurrent.Text) OrElse CDbl(txtPriCurrent.Text) <= 0
            NewVal = InputBox("Current field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for the Primary Current.", "Invalid Entry", "10")
            txtPriCurrent.Text = NewVal
        Loop
        Do While IsNumeric(txtRatio.Text) = False
            NewVal = InputBox("Turns Ratio field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for the Turns Ratio.", "Invalid Entry", "100")
            txtRatio.Text = NewVal
        Loop
        Do While Not IsNumeric(txtRatio.Text) OrElse CDbl(txtRatio.Text) <= 0
            NewVal = InputBox("Turns Ratio field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for the Turns Ratio.", "Invalid Entry", "100")
            txtRatio.Text = NewVal
        Loop
        Do While IsNumeric(txtCurDens.Text) = False
            NewVal = InputBox("Current Density field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for Current Density.", "Invalid Entry", "400")
            txtCurDens.Text = NewVal
        Loop
        Do While Not IsNumeric(txtCurDens.Text) OrElse CDbl(txtCurDens.Text) <= 0
            NewVal = InputBox("Current Density field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for Current Density.", "Invalid Entry", "400")
            txtCurDens.Text = NewVal
        Loop
    End Sub
    ''' <summary>
    ''' Checks the Hall inputs in the same two-pass way, first numeric and then greater than zero.
    ''' The boxes carry Hall meanings: txtFrequency is sensitivity, txtRatio is primary turns,
    ''' txtCurDens is primary size, and txtDutyCyc is sensor thickness. intError is always returned
    ''' as 0.
    ''' </summary>
    Private Sub ErrorHall(ByRef intError As Integer)
        Dim NewVal As String
        intError = 0
        Do While IsNumeric(txtVoltage.Text) = False
            NewVal = InputBox("Sensor output field requires a numeric entry." & Chr(13) & Chr(13) & "Please enter a value for sensor output.", "Invalid Entry", "2")
            txtVoltage.Text = NewVal
        Loop
        Do While Not IsNumeric(txtVoltage.Text) OrElse CDbl(txtVoltage.Text) <= 0
            NewVal = InputBox("Sensor output field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for sensor output.", "Invalid Entry", "2")
            txtVoltage.Text = NewVal
        Loop
        Do While IsNumeric(txtFrequency.Text) = False
            NewVal = InputBox("Sensitivity field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for sensitivity.", "Invalid Entry", "10")
            txtFrequency.Text = NewVal
        Loop
        Do While Not IsNumeric(txtFrequency.Text) OrElse CDbl(txtFrequency.Text) <= 0
            NewVal = InputBox("Sensitivity field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for sensitivity.", "Invalid Entry", "10")
            txtFrequency.Text = NewVal
        Loop
        Do While IsNumeric(txtPriCurrent.Text) = False
            NewVal = InputBox("Current field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for the primary current.", "Invalid Entry", "100")
            txtPriCurrent.Text = NewVal
        Loop
        Do While Not IsNumeric(txtPriCurrent.Text) OrElse CDbl(txtPriCurrent.Text) <= 0
            NewVal = InputBox("Current field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for the primary current.", "Invalid Entry", "100")
            txtPriCurrent.Text = NewVal
        Loop
        Do While IsNumeric(txtRatio.Text) = False
            NewVal = InputBox("Primary turns field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for primary turns.", "Invalid Entry", "1")
            txtRatio.Text = NewVal
        Loop
        Do While Not IsNumeric(txtRatio.Text) OrElse CDbl(txtRatio.Text) <= 0
            NewVal = InputBox("Primary turns field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for primary turns.", "Invalid Entry", "1")
            txtRatio.Text = NewVal
        Loop
        Do While IsNumeric(txtCurDens.Text) = False
            ' The suggested reply is 0.1 formatted as "0.100", which matches the default that
            ' optHall_CheckedChanged puts in this box.
            NewVal = InputBox("Conductor size field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for conductor size.", "Invalid Entry", VB6.Format(0.1, "0.000"))
            txtCurDens.Text = NewVal
        Loop
        Do While Not IsNumeric(txtCurDens.Text) OrElse CDbl(txtCurDens.Text) <= 0
            NewVal = InputBox("Conductor Size field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for conductor size.", "Invalid Entry", VB6.Format(0.1, "0.000"))
            txtCurDens.Text = NewVal
        Loop
        Do While IsNumeric(txtDutyCyc.Text) = False
            NewVal = InputBox("Sensor thickness field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for sensor thickness.", "Invalid Entry", ".5")
            txtDutyCyc.Text = NewVal
        Loop
        Do While Not IsNumeric(txtDutyCyc.Text) OrElse CDbl(txtDutyCyc.Text) <= 0
            NewVal = InputBox("Sensor thickness field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for sensor thickness.", "Invalid Entry", ".5")
            txtDutyCyc.Text = NewVal
        Loop

    End Sub
    ''' <summary>
    ''' Checks the SMPS inputs. Output voltage and duty cycle are only required to be numeric, so
    ''' zero and negative values pass. Frequency, primary current, turns ratio and current density
    ''' must also be above zero. intError is always returned as 0.
    ''' </summary>
    Private Sub ErrorSMPS(ByRef intError As Integer)
        Dim NewVal As String
        intError = 0
        Do While IsNumeric(txtVoltage.Text) = False
            NewVal = InputBox("Voltage field requires a numeric entry." & Chr(13) & Chr(13) & "Please enter a value for Output Voltage.", "Invalid Entry", "0.5")
            txtVoltage.Text = NewVal
        Loop
        Do While IsNumeric(txtFrequency.Text) = False
            NewVal = InputBox("Frequency field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for Frequency.", "Invalid Entry", "50")
            txtFrequency.Text = NewVal
        Loop
        Do While Not IsNumeric(txtFrequency.Text) OrElse CDbl(txtFrequency.Text) <= 0
            NewVal = InputBox("Frequency field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for Frequency.", "Invalid Entry", "50")
            txtFrequency.Text = NewVal
        Loop
        Do While IsNumeric(txtPriCurrent.Text) = False
            NewVal = InputBox("Current field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for the Primary Current.", "Invalid Entry", "10")
            txtPriCurrent.Text = NewVal
        Loop
        Do While Not IsNumeric(txtPriCurrent.Text) OrElse CDbl(txtPriCurrent.Text) <= 0
            NewVal = InputBox("Current field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a new value for the Primary Current.", "Invalid Entry", "10")
            txtPriCurrent.Text = NewVal
        Loop
        Do While IsNumeric(txtDutyCyc.Text) = False
            NewVal = InputBox("Duty Cycle field requires a numeric entry." & Chr(13) & Chr(13) & "Please enter a value for the Duty Cycle.", "Invalid Entry", "0.5")
            txtDutyCyc.Text = NewVal
        Loop
        Do While IsNumeric(txtRatio.Text) = False
            NewVal = InputBox("Turns Ratio field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for the Turns Ratio.", "Invalid Entry", "100")
            txtRatio.Text = NewVal
        Loop
        Do While Not IsNumeric(txtRatio.Text) OrElse CDbl(txtRatio.Text) <= 0
            NewVal = InputBox("Turns Ratio field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for the Turns Ratio.", "Invalid Entry", "100")
            txtRatio.Text = NewVal
        Loop
        Do While IsNumeric(txtCurDens.Text) = False
            NewVal = InputBox("Current Density field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for Current Density.", "Invalid Entry", "400")
            txtCurDens.Text = NewVal
        Loop
        Do While Not IsNumeric(txtCurDens.Text) OrElse CDbl(txtCurDens.Text) <= 0
            NewVal = InputBox("Current Density field requires a numeric entry greater than zero." & Chr(13) & Chr(13) & "Please enter a value for Current Density.", "Invalid Entry", "400")
            txtCurDens.Text = NewVal
        Loop
    End Sub
    ''' <summary>
    ''' Runs the calculation for whichever CT type is checked. The three options share one group
    ''' box, so at most one branch runs. Open, the material and thickness handlers, and the type
    ''' switches all call this to recalculate.
    ''' </summary>
    Private Sub cmdCalculate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalculate.Click
        If optSMPS.Checked = True Then 'this means the user is designing the CT for a SMPS
            SMPS()
        ElseIf optTradCT.Checked = True Then 'this means the user is designing the CT standard or in-line
            TradCT()
        ElseIf optHall.Checked = True Then 'THis means the user is designing a Hall Sensor
            Hall()
        End If
        'Any changes to output information must go above...here.
    End Sub
    ''' <summary>
    ''' Looks up the bare diameter in inches for a gauge and, as a side effect, stores its
    ''' resistance in DCR. AWG is rounded to an Integer index, so 22.5 becomes 22 by
    ''' round-half-to-even. Only gauges 12 through 42 are filled. Rows 0 to 11 and row 43 are
    ''' Nothing, which converts to 0 for both the diameter and DCR. An index below 0 or above 43
    ''' throws.
    ''' </summary>
    Function WireDia(ByRef AWG As Single) As Single
        'This function returns the wire diameter (in inches) given the AWG, and sets the DCR global variable
        'to be the DCR at 20deg-C

        'If the 2nd or 3rd array label is changed then the indexes below must also be changed
        Dim AWGTable(43, 3) As Object
        ' Column 2 is the diameter in inches and column 3 is ohms per kft. Column 1 is never read
        ' in this function. For example, gauge 30 returns 0.0119 and sets DCR to 103.7.
        AWGTable(12, 2) = 0.0847 : AWGTable(12, 1) = 6529 : AWGTable(12, 3) = 1.589
        AWGTable(13, 2) = 0.0757 : AWGTable(13, 1) = 5184 : AWGTable(13, 3) = 2.001
        AWGTable(14, 2) = 0.0682 : AWGTable(14, 1) = 4109 : AWGTable(14, 3) = 2.524
        AWGTable(15, 2) = 0.0609 : AWGTable(15, 1) = 3260 : AWGTable(15, 3) = 3.181
        AWGTable(16, 2) = 0.0545 : AWGTable(16, 1) = 2581 : AWGTable(16, 3) = 4.019
        AWGTable(17, 2) = 0.0488 : AWGTable(17, 1) = 2052 : AWGTable(17, 3) = 5.054
        ' From here on, each row assigns its columns in a different order. Only the indexes
        ' matter, not the order of the assignments.
        AWGTable(18, 1) = 1624 : AWGTable(18, 2) = 0.0437 : AWGTable(18, 3) = 6.386
        AWGTable(19, 1) = 1289 : AWGTable(19, 2) = 0.0391 : AWGTable(19, 3) = 8.047
        AWGTable(20, 1) = 1024 : AWGTable(20, 2) = 0.0351 : AWGTable(20, 3) = 10.13
        AWGTable(21, 1) = 812.3 : AWGTable(21, 2) = 0.0314 : AWGTable(21, 3) = 12.77
        AWGTable(22, 1) = 640.1 : AWGTable(22, 2) = 0.0281 : AWGTable(22, 3) = 16.2
        AWGTable(23, 1) = 510.8 : AWGTable(23, 2) = 0.0253 : AWGTable(23, 3) = 20.31
        AWGTable(24, 1) = 404 : AWGTable(24, 2) = 0.0227 : AWGTable(24, 3) = 25.67
        AWGTable(25, 1) = 320.4 : AWGTable(25, 2) = 0.0203 : AWGTable(25, 3) = 32.37
        AWGTable(26, 1) = 252.8 : AWGTable(26, 2) = 0.0182 : AWGTable(26, 3) = 41.02
        AWGTable(27, 1) = 201.6 : AWGTable(27, 2) = 0.0164 : AWGTable(27, 3) = 51.43
        AWGTable(28, 1) = 158.8 : AWGTable(28, 2) = 0.0147 : AWGTable(28, 3) = 65.33
        AWGTable(29, 1) = 127.7 : AWGTable(29, 2) = 0.0133 : AWGTable(29, 3) = 81.22
        AWGTable(30, 1) = 100 : AWGTable(30, 2) = 0.0119 : AWGTable(30, 3) = 103.7
        AWGTable(31, 1) = 79.21 : AWGTable(31, 2) = 0.0108 : AWGTable(31, 3) = 130.9
        AWGTable(32, 1) = 64 : AWGTable(32, 2) = 0.0098 : AWGTable(32, 3) = 162
        AWGTable(33, 1) = 50.41 : AWGTable(33, 2) = 0.0088 : AWGTable(33, 3) = 205.7
        AWGTable(34, 1) = 39.69 : AWGTable(34, 2) = 0.0078 : AWGTable(34, 3) = 261.3
        AWGTable(35, 1) = 31.36 : AWGTable(35, 2) = 0.007 : AWGTable(35, 3) = 330.7
        AWGTable(36, 1) = 25 : AWGTable(36, 2) = 0.0063 : AWGTable(36, 3) = 414.8
        AWGTable(37, 1) = 20.25 : AWGTable(37, 2) = 0.0057 : AWGTable(37, 3) = 512.1
        AWGTable(38, 1) = 16 : AWGTable(38, 2) = 0.0051 : AWGTable(38, 3) = 648.2
        AWGTable(39, 1) = 12.25 : AWGTable(39, 2) = 0.0045 : AWGTable(39, 3) = 846.6
        AWGTable(40, 1) = 9.61 : AWGTable(40, 2) = 0.004 : AWGTable(40, 3) = 1079
        AWGTable(41, 1) = 7.84 : AWGTable(41, 2) = 0.0036 : AWGTable(41, 3) = 1423
        AWGTable(42, 1) = 6.25 : AWGTable(42, 2) = 0.0032 : AWGTable(42, 3) = 1659

        ' CInt rounds before indexing. The next line relies on the implicit Single-to-Integer
        ' conversion allowed by Option Strict Off, which rounds the same way, so both lookups hit
        ' the same row.
        WireDia = CSng(AWGTable(CInt(AWG), 2))
        DCR = CSng(AWGTable(AWG, 3)) 'DCR is in ohms per kft. this must be entered into the function with the value of DCR the function returns
        'dcr becomes a module-level variable
    End Function
    ''' <summary>
    ''' Designs a CT for a switching power supply. txtFrequency is in kHz and txtDutyCyc is the
    ''' duty cycle, so the on time is D / (1000 * f) seconds. The core is the first ferrite toroid
    ''' of the checked material that holds the secondary and gives at least the required L.
    ''' </summary>
    Private Sub SMPS()
        Dim intError As Integer
        Dim sngTurns As Single
        Dim sngIsec As Single
        Dim sngReqL As Single
        Dim sngActL As Single
        Dim AWG As Single
        Dim sngDia As Single
        Dim sngResID As Single
        Dim sngR As Single
        Dim rsCores As DAO.Recordset

        ErrorSMPS(intError)
        sngTurns = CSng(txtRatio.Text)
        sngIsec = CSng(txtPriCurrent.Text) / sngTurns
        sngReqL = 1000 * CSng(txtVoltage.Text) * (CSng(txtDutyCyc.Text) / (1000 * CSng(txtFrequency.Text))) / (0.1 * sngIsec)
        AWG = WireGauge(sngIsec)
        sngDia = WireDia(AWG)

        rsCores = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath, False, True, "Text;").OpenRecordset("Cores#csv")
        Do While Not rsCores.EOF
            ' AL is in mH per thousand turns.
            sngActL = rsCores.Fields("AL").Value * (sngTurns / 1000) ^ 2
            If CoreMatches(rsCores, "S") AndAlso Winding(rsCores, sngTurns, sngDia, sngResID, sngR) AndAlso sngActL >= sngReqL Then Exit Do
            rsCores.MoveNext()
        Loop
        If ShowCore(rsCores) Then
            txtRequiredL.Text = VB6.Format(sngReqL, "0.000")
            txtWireSize.Text = VB6.Format(AWG, "0")
            txtActualL.Text = VB6.Format(sngActL, "0.000")
            txtResID.Text = VB6.Format(sngResID, "0.000")
        End If
    End Sub
    ''' <summary>
    ''' Designs a traditional CT. txtVoltage is the burden in ohms and txtDutyCyc is Bmax in gauss.
    ''' The core is the first tape-wound core of the checked material and thickness that holds the
    ''' secondary and stays at or below Bmax while driving the burden and the winding.
    ''' </summary>
    Private Sub TradCT()
        Dim intError As Integer
        Dim sngTurns As Single
        Dim sngIsec As Single
        Dim sngFreq As Single
        Dim sngB As Single
        Dim sngAccuracy As Single
        Dim sngLosses As Single
        Dim AWG As Single
        Dim sngDia As Single
        Dim sngResID As Single
        Dim sngR As Single
        Dim rsCores As DAO.Recordset

        ErrorTradCT(intError)
        sngTurns = CSng(txtRatio.Text)
        sngIsec = CSng(txtPriCurrent.Text) / sngTurns
        sngFreq = CSng(txtFrequency.Text)
        AWG = WireGauge(sngIsec)
        sngDia = WireDia(AWG)

        rsCores = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath, False, True, "Text;").OpenRecordset("Cores#csv")
        Do While Not rsCores.EOF
            If CoreMatches(rsCores, "T") AndAlso Winding(rsCores, sngTurns, sngDia, sngResID, sngR) Then
                ' Peak flux density in gauss for the secondary voltage across burden and winding.
                sngB = sngIsec * (CSng(txtVoltage.Text) + sngR) * 100000000.0 / (4.44 * sngFreq * sngTurns * rsCores.Fields("Ae").Value)
                If sngB <= CSng(txtDutyCyc.Text) Then
                    ' The magnetizing current is what the core takes from the secondary current.
                    sngAccuracy = 100 * (1 - (sngB / rsCores.Fields("Mu").Value) * rsCores.Fields("le").Value / (0.4 * System.Math.PI * sngTurns) / sngIsec)
                    ' Copper loss, plus core loss scaled from 60 Hz and 10,000 gauss.
                    sngLosses = 1000 * sngIsec ^ 2 * sngR + rsCores.Fields("Pc").Value * (sngFreq / 60) * (sngB / 10000) ^ 2 * rsCores.Fields("Ae").Value * rsCores.Fields("le").Value
                    Exit Do
                End If
            End If
            rsCores.MoveNext()
        Loop
        If ShowCore(rsCores) Then
            txtRequiredL.Text = VB6.Format(sngAccuracy, "0.00")
            txtWireSize.Text = VB6.Format(AWG, "0")
            txtActualL.Text = VB6.Format(sngLosses, "0.00")
            txtResID.Text = VB6.Format(sngResID, "0.000")
        End If
    End Sub
    ''' <summary>
    ''' Designs a gapped core for a Hall effect sensor. The sensor's output and sensitivity set the
    ''' largest flux density in the gap, and the gap is the larger of what that allows and the
    ''' sensor's thickness. The primary winding is txtRatio turns of the size in txtCurDens.
    ''' </summary>
    Private Sub Hall()
        Dim intError As Integer
        Dim sngTurns As Single
        Dim sngIpri As Single
        Dim sngBmax As Single
        Dim sngGap As Single
        Dim sngMuEff As Single
        Dim sngResID As Single
        Dim sngR As Single
        Dim rsCores As DAO.Recordset

        ErrorHall(intError)
        sngTurns = CSng(txtRatio.Text)
        sngIpri = CSng(txtPriCurrent.Text)
        sngBmax = 1000 * CSng(txtVoltage.Text) / CSng(txtFrequency.Text)
        sngGap = 0.4 * System.Math.PI * sngTurns * sngIpri / sngBmax / 2.54
        If sngGap < CSng(txtDutyCyc.Text) / 25.4 Then sngGap = CSng(txtDutyCyc.Text) / 25.4

        rsCores = DAODBEngine_definst.OpenDatabase(My.Application.Info.DirectoryPath, False, True, "Text;").OpenRecordset("Cores#csv")
        Do While Not rsCores.EOF
            If CoreMatches(rsCores, "H") AndAlso Winding(rsCores, sngTurns, CSng(txtCurDens.Text), sngResID, sngR) AndAlso rsCores.Fields("le").Value > 2.54 * sngGap Then
                sngMuEff = rsCores.Fields("Mu").Value / (1 + rsCores.Fields("Mu").Value * 2.54 * sngGap / rsCores.Fields("le").Value)
                Exit Do
            End If
            rsCores.MoveNext()
        Loop
        If ShowCore(rsCores) Then
            txtRequiredL.Text = VB6.Format(sngGap, "0.000")
            txtWireSize.Text = VB6.Format(sngMuEff, "0.00")
            txtActualL.Text = VB6.Format(sngTurns * sngIpri / sngBmax, "0.000")
        End If
    End Sub
    ''' <summary>
    ''' Returns the finest gauge from 42 down to 12 whose copper area, 10370 / DCR circular mils,
    ''' carries the secondary current at the density in txtCurDens. Gauge 12 is returned when none
    ''' does.
    ''' </summary>
    Private Function WireGauge(ByVal sngIsec As Single) As Single
        Dim AWG As Single
        AWG = 42
        Do While AWG > 12
            WireDia(AWG)
            If 10370 / DCR >= sngIsec / CSng(txtCurDens.Text) * 197353 Then Exit Do
            AWG = AWG - 1
        Loop
        WireGauge = AWG
    End Function
    ''' <summary>
    ''' Winds Turns turns of diameter Dia on the core at the current row. It fits when a layer holds
    ''' at least one turn and the layers leave some of the ID open. ResID and R, the winding
    ''' resistance in ohms from the DCR that WireDia last set, are returned for a fitting core.
    ''' </summary>
    Private Function Winding(ByVal rsCores As DAO.Recordset, ByVal Turns As Single, ByVal Dia As Single, ByRef ResID As Single, ByRef R As Single) As Boolean
        Dim TPL As Single
        TPL = Int(System.Math.PI * (rsCores.Fields("ID").Value - Dia) / Dia)
        If TPL < 1 Then Return False
        ResID = rsCores.Fields("ID").Value - 2 * ExcelGlobal_definst.WorksheetFunction.RoundUp(Turns / TPL, 0) * Dia
        ' The mean turn length in inches is (OD - ID) + 2 * Ht, and DCR is ohms per thousand feet.
        R = Turns * ((rsCores.Fields("OD").Value - rsCores.Fields("ID").Value) + 2 * rsCores.Fields("Ht").Value) / 12 * DCR / 1000
        Winding = ResID > 0
    End Function
    ''' <summary>
    ''' True when the current row is a core of the given type in the checked material and, for
    ''' tape-wound cores, the checked thickness. The material codes are the ones the design files
    ''' keep, 1 to 3 for the first to the third option, and other types have thickness 0.
    ''' </summary>
    Private Function CoreMatches(ByVal rsCores As DAO.Recordset, ByVal strType As String) As Boolean
        Dim intMatType As Integer
        Dim intThickness As Integer
        If optFperm.Checked Then
            intMatType = 1
        ElseIf optJperm.Checked Then
            intMatType = 2
        ElseIf optWperm.Checked Then
            intMatType = 3
        End If
        If strType = "T" Then
            If opt1mil.Checked Then
                intThickness = 1
            ElseIf opt2mil.Checked Then
                intThickness = 2
            ElseIf opt4mil.Checked Then
                intThickness = 4
            End If
        End If
        CoreMatches = rsCores.Fields("Type").Value = strType And rsCores.Fields("Mat").Value = intMatType And rsCores.Fields("Mil").Value = intThickness
    End Function
    ''' <summary>
    ''' Fills the core boxes from the current row and closes the table. Past the last row no core
    ''' met the design: the user is told, every output box is cleared and False is returned.
    ''' </summary>
    Private Function ShowCore(ByVal rsCores As DAO.Recordset) As Boolean
        If rsCores.EOF Then
            rsCores.Close()
            For Each txtOutput As TextBox In New TextBox() {txtRequiredL, txtWireSize, txtCore, txtActualL, txtResID, txtPartNum, txtID, txtOD, txtHt, txtAe, txtle, txtAL}
                txtOutput.Text = ""
            Next
            MsgBox("No core in the table meets this design." & Chr(13) & Chr(13) & "Please change the design inputs or the material.", MsgBoxStyle.OkOnly, "No Core Found")
            Return False
        End If
        txtPartNum.Text = rsCores.Fields("PartNum").Value
        txtCore.Text = txtPartNum.Text
        txtID.Text = VB6.Format(rsCores.Fields("ID").Value, "0.000")
        txtOD.Text = VB6.Format(rsCores.Fields("OD").Value, "0.000")
        txtHt.Text = VB6.Format(rsCores.Fields("Ht").Value, "0.000")
        txtAe.Text = VB6.Format(rsCores.Fields("Ae").Value, "0.000")
        txtle.Text = VB6.Format(rsCores.Fields("le").Value, "0.00")
        txtAL.Text = VB6.Format(rsCores.Fields("AL").Value, "0")
        rsCores.Close()
        ShowCore = True
    End Function
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Shares the print path with the menu item, so the printer dialog appears here too.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPrint.Click
        Call mnuPrint_Click(mnuPrint, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Shows the disclaimer as a modal box during Load, before the form is displayed. The form
    ''' appears only after the user presses OK.
    ''' </summary>
    Private Sub frmCTDesign_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Give user a disclaimer regarding design and program
        MsgBox("Designs generated by this software are believed to be accurate.  However, FABRIKAM will not be held liable for any errors in judgement made by the operator or for the design achieved.  The design parameters, core size calculations, wire size calculations, and all other information are a function of the circuitry under consideration.  Any further design questions should be directed to:" & Chr(13) & Chr(13) & "The FABRIKAM Applications Engineering Group at:  (555) 555-0100", MsgBoxStyle.OkOnly, "***FABRIKAM Disclaimer***")
    End Sub
    Sub mnuAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuAbout.Click
        'This Menu Item describes this software
        MsgBox("Fabrikam Current Transformer Design Software." & Chr(13) & Chr(13) & "Version 2.0, 2009, ABC", MsgBoxStyle.OkOnly, "About CT Design")
    End Sub
    Sub mnuContact_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContact.Click
        MsgBox("Contact FABRIKAM Applications Engineering and Sales at:" & Chr(13) & Chr(13) & "Phone: (555) 555-0100" & Chr(13) & "Fax:     555-555-0101" & Chr(13) & "Email: info@fabrikam.example")
    End Sub
    Sub mnuContents_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuContents.Click
        ' The help file is looked up next to the executable, not in the current directory, which
        ' optHall, optSMPS and optTradCT change with ChDir.
        Help.ShowHelp(Me, Application.StartupPath & "\CT.chm")
    End Sub
    Sub mnuExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExit.Click
        'CT menu exit item
        Me.Close()
    End Sub
    Sub mnuIndex_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuIndex.Click
        Help.ShowHelpIndex(Me, Application.StartupPath & "\CT.chm")
    End Sub
    ''' <summary>
    ''' Reads a design file written by mnuSaveAs. The first value is the type code: 2 is
    ''' traditional, 3 is Hall, 4 is SMPS. Then come six input values in a fixed order, then a
    ''' material code of 1 to 3, and for traditional CTs only, a thickness code of 1, 2 or 4. This
    ''' order must stay in step with mnuSaveAs_Click.
    ''' </summary>
    Sub mnuOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuOpen.Click
        Dim intFilter As Integer
        Dim intMatType As Integer
        Dim intThickness As Integer
        Dim sngVoutValue As Single
        Dim sngFreqValue As Single
        Dim sngIpriValue As Single
        Dim sinDutyCycValue As Single
        Dim sinTurnsRatioValue As Single
        Dim sinCurDensitiesValue As Single
        Dim sinHallVoutValue As Single
        Dim sngHallFreqValue As Single
        Dim sngHallCurDensValue As Single
        Dim sinOutVolts As Single
        Dim sngSwitchingFreq As Single

        ' Any failure from here on jumps to ErrorHandler, which closes the file and says why.
        On Error GoTo ErrorHandler

        'Open common dialog control and then access avisual fil
        cmnDialog1Open.Filter = "All Files (*.*)|*.*|Trad CT Files (*.tct)|*.tct|Hall Effect Files (*.hef)|*.hef|SMPS Files (*.sps)|*.sps"
        cmnDialog1Save.Filter = "All Files (*.*)|*.*|Trad CT Files (*.tct)|*.tct|Hall Effect Files (*.hef)|*.hef|SMPS Files (*.sps)|*.sps"

        ' The filter only preselects the file type that matches the current CT type. The type
        ' actually loaded comes from the first value in the file, which overwrites intFilter.
        If optTradCT.Checked = True Then
            intFilter = 2
        ElseIf optHall.Checked = True Then
            intFilter = 3
        ElseIf optSMPS.Checked = True Then
            intFilter = 4
        End If

        cmnDialog1Open.FilterIndex = intFilter
        cmnDialog1Save.FilterIndex = intFilter

        ' Cancel leaves the design as it is. The same name is copied to the save dialog so that a
        ' later Save As starts on the file just opened.
        If cmnDialog1Open.ShowDialog() <> DialogResult.OK Then Exit Sub
        cmnDialog1Save.FileName = cmnDialog1Open.FileName

        'open the file (read-only)
        FileOpen(2, cmnDialog1Open.FileName, OpenMode.Input)

        'Start decoding contents of the file
        Input(2, intFilter)
        ' A type code other than 2, 3 or 4 loads no fields, but the form is still recalculated
        ' below.
        Select Case intFilter
            Case 2 'This is for a traditional CT file
                ' The type option has to be checked before the boxes are filled. Its handler
                ' writes default values into every input box, and if it ran afterwards it would
                ' wipe out the loaded values.
                optTradCT.Checked = True
                ' Each value is read into a Single and written back with CStr, so the text is
                ' normalized. For example, "0.50" comes back as "0.5".
                Input(2, sngVoutValue)
                txtVoltage.Text = CStr(sngVoutValue)
                Input(2, sngFreqValue)
                txtFrequency.Text = CStr(sngFreqValue)
                Input(2, sngIpriValue)
                txtPriCurrent.Text = CStr(sngIpriValue)
                Input(2, sinDutyCycValue)
                txtDutyCyc.Text = CStr(sinDutyCycValue)
                Input(2, sinTurnsRatioValue)
                txtRatio.Text = CStr(sinTurnsRatioValue)
                Input(2, sinCurDensitiesValue)
                txtCurDens.Text = CStr(sinCurDensitiesValue)
                ' A material code outside 1 to 3 leaves the current material selected. Checking a
                ' material fires its handler, which recalculates.
                Input(2, intMatType)
                Select Case intMatType
                    Case 1
                        optFperm.Checked = True
                    Case 2
                        optJperm.Checked = True
                    Case 3
                        optWperm.Checked = True
                End Select
                ' Thickness is read after material on purpose. In traditional mode, the material
                ' handlers force 2 mil, and only this later read can restore a saved 1 mil or 4
                ' mil.
                Input(2, intThickness)
                Select Case intThickness
                    Case 1
                        opt1mil.Checked = True
                    Case 2
                        opt2mil.Checked = True
                    Case 4
                        opt4mil.Checked = True
                End Select
            Case 3 'This is for a Hall Effect CT file
                ' The Hall type has no thickness field. The file ends after the material code.
                optHall.Checked = True
                Input(2, sinHallVoutValue)
                txtVoltage.Text = CStr(sinHallVoutValue)
                Input(2, sngHallFreqValue)
                txtFrequency.Text = CStr(sngHallFreqValue)
                Input(2, sngIpriValue)
                txtPriCurrent.Text = CStr(sngIpriValue)
                Input(2, sinDutyCycValue)
                txtDutyCyc.Text = CStr(sinDutyCycValue)
                Input(2, sinTurnsRatioValue)
                txtRatio.Text = CStr(sinTurnsRatioValue)
                Input(2, sngHallCurDensValue)
                txtCurDens.Text = CStr(sngHallCurDensValue)
                Input(2, intMatType)
                Select Case intMatType
                    Case 1
                        optFperm.Checked = True
                    Case 2
                        optJperm.Checked = True
                    Case 3
                        optWperm.Checked = True
                End Select
            Case 4 'This is for an SMPS CT file
                optSMPS.Checked = True
                Input(2, sinOutVolts)
                txtVoltage.Text = CStr(sinOutVolts)
                Input(2, sngSwitchingFreq)
                txtFrequency.Text = CStr(sngSwitchingFreq)
                Input(2, sngIpriValue)
                txtPriCurrent.Text = CStr(sngIpriValue)
                Input(2, sinDutyCycValue)
                txtDutyCyc.Text = CStr(sinDutyCycValue)
                Input(2, sinTurnsRatioValue)
                txtRatio.Text = CStr(sinTurnsRatioValue)
                Input(2, sinCurDensitiesValue)
                txtCurDens.Text = CStr(sinCurDensitiesValue)
                Input(2, intMatType)
                Select Case intMatType
                    Case 1
                        optFperm.Checked = True
                    Case 2
                        optJperm.Checked = True
                    Case 3
                        optWperm.Checked = True
                End Select
        End Select

        ' File number 2 is fixed and is shared with mnuSaveAs. It has to be closed before either
        ' handler can open it again.
        FileClose(2) 'close the opened file

        'recalculate the design based on current data
        Call cmdCalculate_Click(cmdCalculate, New System.EventArgs())

        ' The recalculation is in the success path only. A failed load leaves whatever the option
        ' handlers have already put in the boxes.
        Exit Sub

' The file is closed so that Open and Save As can use number 2 again.
ErrorHandler:
        FileClose(2)
        MsgBox("The design file could not be read." & Chr(13) & Chr(13) & Err.Description, MsgBoxStyle.OkOnly, "Open Design")

    End Sub

    'PrintPage event happens each sheet of paper you are printing
    Private Sub DocToPrint_PrintPage(ByVal Sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles DocToPrint.PrintPage
        ' Prints one page, since HasMorePages is never set. Coordinates are in the printer's
        ' default units of hundredths of an inch. Labels sit at x 120 and values at x 295, with
        ' rows 20 apart.
        Dim fontHeader As Font = New Font("Arial", 10, FontStyle.Bold)
        Dim fontBody As Font = New Font("Arial", 10)
        ' The same output boxes mean different things in each mode, so each branch chooses its own
        ' captions for them.
        If optTradCT.Checked Then
            ' DateString is the current system date, not the date of the design.
            e.Graphics.DrawString("Traditional Current Transformer Design   " & DateString, fontHeader, Brushes.Black, 120, 120)

            e.Graphics.DrawString("   Part Number:", fontBody, Brushes.Black, 120, 180)
            e.Graphics.DrawString(txtPartNum.Text, fontBody, Brushes.Black, 295, 180)
            e.Graphics.DrawString("   Secondary Turns:", fontBody, Brushes.Black, 120, 200)
            e.Graphics.DrawString(txtRatio.Text, fontBody, Brushes.Black, 295, 200)
            e.Graphics.DrawString("   Wire Size:", fontBody, Brushes.Black, 120, 220)
            e.Graphics.DrawString("#" & txtWireSize.Text & " AWG", fontBody, Brushes.Black, 295, 220)
            e.Graphics.DrawString("   Residual ID:", fontBody, Brushes.Black, 120, 240)
            e.Graphics.DrawString(txtResID.Text & " inches", fontBody, Brushes.Black, 295, 240)
            e.Graphics.DrawString("   Accuracy:", fontBody, Brushes.Black, 120, 260)
            ' In traditional mode, txtRequiredL holds the accuracy figure, as labelled by
            ' optTradCT_CheckedChanged.
            e.Graphics.DrawString(txtRequiredL.Text, fontBody, Brushes.Black, 295, 260)

            e.Graphics.DrawString("Core parameters", fontHeader, Brushes.Black, 120, 300)
            e.Graphics.DrawString("   ID:", fontBody, Brushes.Black, 120, 340)
            ' Formats numeric box text to three decimals. For example, "1.5" prints as "1.500".
            e.Graphics.DrawString(VB6.Format(txtID.Text, "0.000") & " inches (bare, nominal)", fontBody, Brushes.Black, 295, 340)
            e.Graphics.DrawString("   OD:", fontBody, Brushes.Black, 120, 360)
            e.Graphics.DrawString(VB6.Format(txtOD.Text, "0.000") & " inches (bare, nominal)", fontBody, Brushes.Black, 295, 360)
            e.Graphics.DrawString("   Ht:", fontBody, Brushes.Black, 120, 380)
            e.Graphics.DrawString(VB6.Format(txtHt.Text, "0.000") & " inches (bare, nominal)", fontBody, Brushes.Black, 295, 380)
            e.Graphics.DrawString("   Core Area:", fontBody, Brushes.Black, 120, 400)
            e.Graphics.DrawString(txtAe.Text & " sq cm", fontBody, Brushes.Black, 295, 400)
            e.Graphics.DrawString("   Path Length:", fontBody, Brushes.Black, 120, 420)
            e.Graphics.DrawString(txtle.Text & " cm", fontBody, Brushes.Black, 295, 420)

        ElseIf optHall.Checked Then
            e.Graphics.DrawString("Hall Effect Current Transformer Design   " & DateString, fontHeader, Brushes.Black, 120, 120)

            e.Graphics.DrawString("   Part Number:", fontBody, Brushes.Black, 120, 180)
            e.Graphics.DrawString(txtPartNum.Text, fontBody, Brushes.Black, 295, 180)
            ' In Hall mode, txtRequiredL is the gap length, txtWireSize is the effective
            ' permeability, and txtActualL is the sensitivity range.
            e.Graphics.DrawString("   Gap Length:", fontBody, Brushes.Black, 120, 200)
            e.Graphics.DrawString(txtRequiredL.Text & " inches", fontBody, Brushes.Black, 295, 200)
            e.Graphics.DrawString("   Effective Permeability:", fontBody, Brushes.Black, 120, 220)
            e.Graphics.DrawString(txtWireSize.Text, fontBody, Brushes.Black, 295, 220)
            e.Graphics.DrawString("   Sensitivity Range (A*T/G):", fontBody, Brushes.Black, 120, 240)
            e.Graphics.DrawString(txtActualL.Text, fontBody, Brushes.Black, 295, 240)

            e.Graphics.DrawString("Core parameters", fontHeader, Brushes.Black, 120, 280)
            e.Graphics.DrawString("   ID:", fontBody, Brushes.Black, 120, 320)
            e.Graphics.DrawString(VB6.Format(txtID.Text, "0.000") & " inches (nominal)", fontBody, Brushes.Black, 295, 320)
            e.Graphics.DrawString("   OD:", fontBody, Brushes.Black, 120, 340)
            e.Graphics.DrawString(VB6.Format(txtOD.Text, "0.000") & " inches (nominal)", fontBody, Brushes.Black, 295, 340)
            e.Graphics.DrawString("   Ht:", fontBody, Brushes.Black, 120, 360)
            e.Graphics.DrawString(VB6.Format(txtHt.Text, "0.000") & " inches (nominal)", fontBody, Brushes.Black, 295, 360)
            e.Graphics.DrawString("   Core Area:", fontBody, Brushes.Black, 120, 380)
            e.Graphics.DrawString(txtAe.Text & " sq cm", fontBody, Brushes.Black, 295, 380)
            e.Graphics.DrawString("   Path Length:", fontBody, Brushes.Black, 120, 400)
            e.Graphics.DrawString(txtle.Text & " cm", fontBody, Brushes.Black, 295, 400)

        ElseIf optSMPS.Checked Then
            e.Graphics.DrawString("SMPS Current Transformer Design   " & DateString, fontHeader, Brushes.Black, 120, 120)

            e.Graphics.DrawString("   Part Number:", fontBody, Brushes.Black, 120, 180)
            e.Graphics.DrawString(txtPartNum.Text, fontBody, Brushes.Black, 295, 180)
            e.Graphics.DrawString("   Secondary Turns:", fontBody, Brushes.Black, 120, 200)
            e.Graphics.DrawString(txtRatio.Text, fontBody, Brushes.Black, 295, 200)
            e.Graphics.DrawString("   Wire Size:", fontBody, Brushes.Black, 120, 220)
            e.Graphics.DrawString("#" & txtWireSize.Text & " AWG", fontBody, Brushes.Black, 295, 220)
            e.Graphics.DrawString("   Residual ID:", fontBody, Brushes.Black, 120, 240)
            e.Graphics.DrawString(txtResID.Text & " inches", fontBody, Brushes.Black, 295, 240)

            e.Graphics.DrawString("Core parameters", fontHeader, Brushes.Black, 120, 280)
            e.Graphics.DrawString("   ID:", fontBody, Brushes.Black, 120, 320)
            e.Graphics.DrawString(VB6.Format(txtID.Text, "0.000") & " inches (nominal)", fontBody, Brushes.Black, 295, 320)
            e.Graphics.DrawString("   OD:", fontBody, Brushes.Black, 120, 340)
            e.Graphics.DrawString(VB6.Format(txtOD.Text, "0.000") & " inches (nominal)", fontBody, Brushes.Black, 295, 340)
            e.Graphics.DrawString("   Ht:", fontBody, Brushes.Black, 120, 360)
            e.Graphics.DrawString(VB6.Format(txtHt.Text, "0.000") & " inches (nominal)", fontBody, Brushes.Black, 295, 360)
            e.Graphics.DrawString("   Core Area:", fontBody, Brushes.Black, 120, 380)
            e.Graphics.DrawString(txtAe.Text & " sq cm", fontBody, Brushes.Black, 295, 380)
            e.Graphics.DrawString("   Path Length:", fontBody, Brushes.Black, 120, 400)
            e.Graphics.DrawString(txtle.Text & " cm", fontBody, Brushes.Black, 295, 400)
            e.Graphics.DrawString("   AL:", fontBody, Brushes.Black, 120, 420)
            e.Graphics.DrawString(txtAL.Text & " mH/1000T, nom", fontBody, Brushes.Black, 295, 420)
        End If
    End Sub

    ''' <summary>
    ''' Prints only if the user confirms the printer dialog. The chosen printer settings are copied
    ''' onto DocToPrint before Print is called.
    ''' </summary>
    Public Sub mnuPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPrint.Click
        Dim PrinterDialog As New Windows.Forms.PrintDialog

        'MAKE SURE THERE IS A PRINTER INSTALLED
        If PrinterDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DocToPrint.PrinterSettings = PrinterDialog.PrinterSettings
            DocToPrint.Print()
        End If
    End Sub
    ''' <summary>
    ''' Writes the current design in the format that mnuOpen_Click reads. The type code is written
    ''' first, then six box values, then the material code, and for traditional CTs only, the
    ''' thickness code.
    ''' </summary>
    Public Sub mnuSaveAs_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuSaveAs.Click
        On Error GoTo ErrorHandler

        Dim intFilter As Integer
        Dim intMatType As Short
        Dim intThickness As Short

        'Open common dialog control and then access avisual fil
        cmnDialog1Open.Filter = "All Files (*.*)|*.*|Trad CT Files (*.tct)|*.tct|Hall Effect Files (*.hef)|*.hef|SMPS Files (*.sps)|*.sps"
        cmnDialog1Save.Filter = "All Files (*.*)|*.*|Trad CT Files (*.tct)|*.tct|Hall Effect Files (*.hef)|*.hef|SMPS Files (*.sps)|*.sps"

        ' If no type option is checked, intFilter stays 0. Only that 0 is written and no fields
        ' follow.
        If optTradCT.Checked = True Then
            intFilter = 2
            cmnDialog1Open.DefaultExt = ".tct"
            cmnDialog1Save.DefaultExt = ".tct"
        ElseIf optHall.Checked = True Then
            intFilter = 3
            cmnDialog1Open.DefaultExt = ".hef"
            cmnDialog1Save.DefaultExt = ".hef"
        ElseIf optSMPS.Checked = True Then
            intFilter = 4
            cmnDialog1Open.DefaultExt = ".sps"
            cmnDialog1Save.DefaultExt = ".sps"
        End If

        cmnDialog1Open.FilterIndex = intFilter
        cmnDialog1Save.FilterIndex = intFilter

        ' OpenMode.Output creates or truncates the file, so Cancel leaves before it is opened.
        If cmnDialog1Save.ShowDialog() <> DialogResult.OK Then Exit Sub
        cmnDialog1Open.FileName = cmnDialog1Save.FileName

        'open the file (write-only)
        FileOpen(2, cmnDialog1Open.FileName, OpenMode.Output)

        'Start encoding the file
        WriteLine(2, intFilter)
        ' WriteLine wraps the text values in quotes and writes numbers bare. Input in mnuOpen
        ' reads either form back.
        Select Case intFilter
            Case 2 'this is a traditional CT file
                ' The box text is saved exactly as typed, without validation. mnuOpen stores each
                ' value in a Single, so text that is not numeric makes the load fail.
                WriteLine(2, txtVoltage.Text)
                WriteLine(2, txtFrequency.Text)
                WriteLine(2, txtPriCurrent.Text)
                WriteLine(2, txtDutyCyc.Text)
                WriteLine(2, txtRatio.Text)
                WriteLine(2, txtCurDens.Text)
                ' Material codes are 1 for the first option, 2 for the second and 3 for the third,
                ' whatever the options are labelled in the current mode. If none is checked, 0 is
                ' written, and on open that leaves the selection unchanged.
                If optFperm.Checked = True Then
                    intMatType = 1
                ElseIf optJperm.Checked = True Then
                    intMatType = 2
                ElseIf optWperm.Checked Then
                    intMatType = 3
                End If
                ' On reading the file, this code has to come before the thickness. See the
                ' thickness read in mnuOpen_Click.
                WriteLine(2, intMatType)
                If opt1mil.Checked = True Then
                    intThickness = 1
                ElseIf opt2mil.Checked = True Then
                    intThickness = 2
                ElseIf opt4mil.Checked = True Then
                    intThickness = 4
                End If
                ' Thickness codes are 1, 2 or 4 for 1, 2 and 4 mil. If no thickness option is
                ' checked, 0 is written.
                WriteLine(2, intThickness)
            Case 3 'this is a hall effect transformer file
                WriteLine(2, txtVoltage.Text)
                WriteLine(2, txtFrequency.Text)
                WriteLine(2, txtPriCurrent.Text)
                WriteLine(2, txtDutyCyc.Text)
                WriteLine(2, txtRatio.Text)
                WriteLine(2, txtCurDens.Text)
                If optFperm.Checked = True Then
                    intMatType = 1
                ElseIf optJperm.Checked = True Then
                    intMatType = 2
                ElseIf optWperm.Checked Then
                    intMatType = 3
                End If
                WriteLine(2, intMatType)
                cmnDialog1Open.FileName = Nothing
                cmnDialog1Save.FileName = Nothing
            Case 4 'this is an SMPS CT file
                WriteLine(2, txtVoltage.Text)
                WriteLine(2, txtFrequency.Text)
                WriteLine(2, txtPriCurrent.Text)
                WriteLine(2, txtDutyCyc.Text)
                WriteLine(2, txtRatio.Text)
                WriteLine(2, txtCurDens.Text)
                If optFperm.Checked = True Then
                    intMatType = 1
                ElseIf optJperm.Checked = True Then
                    intMatType = 2
                ElseIf optWperm.Checked Then
                    intMatType = 3
                End If
                WriteLine(2, intMatType)
        End Select
        ' Clears both dialog names after every save, so the next Open or Save As starts without a
        ' preselected file.
        cmnDialog1Open.FileName = Nothing
        cmnDialog1Save.FileName = Nothing
        ' This frees file number 2, which mnuOpen_Click also uses.
        FileClose(2)

        Exit Sub

ErrorHandler:
        MsgBox("The design could not be saved." & Chr(13) & Chr(13) & Err.Description, MsgBoxStyle.OkOnly, "Save Design As")
    End Sub
    ''' <summary>
    ''' Each thickness handler recalculates only when its button becomes checked. CheckedChanged
    ''' also fires on the button being unchecked, and without the Checked test each change would
    ''' calculate twice.
    ''' </summary>
    Private Sub opt1mil_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt1mil.CheckedChanged
        If IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Call cmdCalculate_Click(cmdCalculate, New System.EventArgs())
        End If
    End Sub
    Private Sub opt2mil_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt2mil.CheckedChanged
        If IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Call cmdCalculate_Click(cmdCalculate, New System.EventArgs())
        End If
    End Sub
    Private Sub opt4mil_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles opt4mil.CheckedChanged
        If IsInitializing Then Exit Sub

        If eventSender.Checked Then
            Call cmdCalculate_Click(cmdCalculate, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' In traditional mode, F and J materials offer 2 mil and 4 mil but not 1 mil. 2 mil is forced
    ''' because it is valid for every material, so the thickness selection never stays on a hidden
    ''' option.
    ''' </summary>
    Private Sub optFperm_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optFperm.CheckedChanged
        If IsInitializing Then Exit Sub

        If eventSender.Checked Then
            If optTradCT.Checked Then
                opt1mil.Visible = False
                ' If 2 mil was not already checked, this fires opt2mil_CheckedChanged, which
                ' recalculates once before the call below.
                opt2mil.Checked = True
                opt4mil.Visible = True
            End If
            Call cmdCalculate_Click(cmdCalculate, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Switches the form to Hall mode. It relabels the shared boxes and resets every input to its
    ''' Hall default, so values entered in another mode are lost. The current material selection is
    ''' kept.
    ''' </summary>
    Private Sub optHall_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optHall.CheckedChanged
        If IsInitializing Then Exit Sub
        'This routine defines the labels and ToolTips for the various forms
        If eventSender.Checked Then
            ' Changes the process working directory so that the relative icon name resolves next
            ' to the executable. The new directory stays in effect for the rest of the run.
            ChDir(My.Application.Info.DirectoryPath)
            Me.Icon = New Icon("Hall.ico")
            lblVout.Text = "Max Sensor Vout (V)" 'max output voltage of Hall Sensor at maximum current, input to calculate sensor thickness (duty cycle frame)
            ToolTip1.SetToolTip(lblVout, "Output voltage of Hall Sensor at maximum current")
            ' Option Strict Off turns these numeric defaults into box text. For example, 2 becomes
            ' "2".
            txtVoltage.Text = 2 'default value for sensor output voltage
            lblFrequency.Text = "Sensitivity (mV/G)" 'resolution of hall effect sensor (in millivolts per gauss), input to calculate sensor thickness (duty cycle frame)
            ToolTip1.SetToolTip(lblFrequency, "Resolution of the Hall Effect Sensor")
            txtFrequency.Text = 10 'default value for sensitivity
            lblIpri.Text = "Primary Current (A)" 'primary current (in Amps), input to calculate required max gauss level
            ToolTip1.SetToolTip(lblIpri, "Primary current to be sensed")
            txtPriCurrent.Text = 100 'default value for primary current for Hall effect
            lblCurDens.Text = "Primary Size (in)" 'long dimension of primary wire (in inches), required distance between primary wire and hall sensor
            ToolTip1.SetToolTip(lblCurDens, "OD (or largest diagonal dimension if rectangular) of primary wire")
            txtCurDens.Text = VB6.Format(0.1, "0.000")
            lblTurnsRatio.Text = "Primary Turns" 'number of primary turns
            ToolTip1.SetToolTip(lblTurnsRatio, "Number of Primary Turns")
            txtRatio.Text = 1 'default value for primary turns
            lblDuty.Text = "Sensor Thickness (mm)" 'required sensor thickness for the required sensitivity range
            ToolTip1.SetToolTip(lblDuty, "Thickness of the Hall Effect Sensor")
            txtDutyCyc.Text = 0.5 'default value for sensor thickness
            lblReqL.Text = "Gap Length (in)" 'gap to be used between primary OD and sensor (in inches), should be equal to insulation level of wire
            lblWireSize.Text = "Effective Permeability" 'effective permeability is input in million, determined from core material and length to diameter ratio
            lblCore.Text = "Core P/N" ' ---------------------------------------------------------------------------------------read-only------
            lblActL.Text = "Sensitivity range (A*T/G)" 'determined by number of turns and allowable sensitivity range at hall sensor
            lblResID.Visible = False ' -------------------------------------------------------------------------------------readoly------
            txtResID.Visible = False
            lblAL.Visible = False ' ----------------------------------------------------------------------------------------read-only----
            txtAL.Visible = False

            ' The three material options keep codes 1 to 3 in saved files, whatever captions they
            ' show in this mode.
            optFperm.Text = "Molypermalloy" 'defines option button one and gives user the chance to change permeability
            optJperm.Text = "Kool M" & Chr(181) 'defines option button two and gives user the chance to change permeability
            optWperm.Text = "Ferrite (F Material)" 'defines option button three and gives user the chance to change permeability

            frameThick.Visible = False
            opt1mil.Visible = False
            opt2mil.Visible = False
            opt4mil.Visible = False


            Call cmdCalculate_Click(cmdCalculate, New System.EventArgs())
        End If
    End Sub
    Private Sub optJperm_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optJperm.CheckedChanged
        If IsInitializing Then Exit Sub

        If eventSender.Checked Then
            If optTradCT.Checked Then
                opt1mil.Visible = False
                opt2mil.Checked = True
                opt4mil.Visible = True
            End If
            Call cmdCalculate_Click(cmdCalculate, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Switches the form to SMPS mode. It restores the SMPS labels and defaults and shows the
    ''' residual ID and AL boxes that Hall mode hides.
    ''' </summary>
    Private Sub optSMPS_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSMPS.CheckedChanged
        If IsInitializing Then Exit Sub
        'This routine defines the labels and ToolTips for the various forms
        If eventSender.Checked Then
            ChDir(My.Application.Info.DirectoryPath)
            Me.Icon = New Icon("SMPS.ico")
            lblVout.Text = "Output Voltage (V)" 'defines form label for SMPS output voltage
            ToolTip1.SetToolTip(lblVout, "Secondary voltage of the current transformer")
            txtVoltage.Text = 0.5 'defines default value for SMPS output voltage
            lblFrequency.Text = "Frequency (kHz)" 'defines form label for SMPS switching frequency
            ToolTip1.SetToolTip(lblFrequency, "Switching frequency of the SMPS")
            txtFrequency.Text = 50 'defines default value for SMPS switching frequency
            lblIpri.Text = "Primary Current (A)" 'defines form label for SMPS primary current
            ToolTip1.SetToolTip(lblIpri, "Primary current into the current transformer")
            txtPriCurrent.Text = 10 'defines default value for SMPS primary current
            lblCurDens.Text = "Current Density (A/sq cm)" 'defines form label for SMPS current density
            ToolTip1.SetToolTip(lblCurDens, "Current density for the secondary")
            txtCurDens.Text = 400 'defines default value for SMPS current density in A/sq cm
            lblTurnsRatio.Text = "Turns Ratio (1:xx)" 'defines form label for SMPS turns ratio
            ToolTip1.SetToolTip(lblTurnsRatio, "Number of Secondary Turns")
            txtRatio.Text = 100 'defines default value for SMPS turns ratio
            lblDuty.Text = "Duty Cycle" 'defines form label for SMPS duty cycle
            ToolTip1.SetToolTip(lblDuty, "Duty cycle of the SMPS")
            txtDutyCyc.Text = 0.5 'defines default value for SMPS duty cycle
            lblReqL.Text = "Required Min L (mH)" 'defines form label for SMPS required minimum inductance
            lblWireSize.Text = "Wire Size (AWG)"
            lblCore.Text = "Core P/N"
            lblActL.Text = "Actual L (mH)"
            lblResID.Text = "Residual ID (in)"
            lblResID.Visible = True
            txtResID.Visible = True
            lblAL.Visible = True
            txtAL.Visible = True

            optFperm.Text = "F (3K)" 'defines option button one and gives user the chance to change permeability
            optJperm.Text = "J (5K)" 'defines option button two and gives user the chance to change permeability
            optWperm.Text = "W (10K)" 'defines option button three and gives user the chance to change permeability

            frameThick.Visible = False
            opt1mil.Visible = False
            opt2mil.Visible = False
            opt4mil.Visible = False
            ' Fires optJperm_CheckedChanged, and so a recalculation, only if J was not already
            ' checked. The explicit call below makes sure a recalculation always happens.
            optJperm.Checked = True

            Call cmdCalculate_Click(cmdCalculate, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Switches the form to traditional mode. txtDutyCyc is relabelled as Bmax in gauss and
    ''' txtRequiredL as accuracy. The thickness options are shown here.
    ''' </summary>
    Private Sub optTradCT_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optTradCT.CheckedChanged
        If IsInitializing Then Exit Sub
        'Traditional Current Transformer Inputs
        If eventSender.Checked Then
            ChDir(My.Application.Info.DirectoryPath)
            Me.Icon = New Icon("TradCT.ico")
            lblVout.Text = "Burden R (Ohm)"
            ToolTip1.SetToolTip(lblVout, "Output, or burden, resistance")
            txtVoltage.Text = 5 'defines default value for TradCT Output Resistance (burden)
            lblFrequency.Text = "Frequency (Hz)"
            ToolTip1.SetToolTip(lblFrequency, "Frequency of current being sensed")
            txtFrequency.Text = 60 'defines default value for TradCT Frequency in Hz
            lblIpri.Text = "Primary Current (A)"
            ToolTip1.SetToolTip(lblIpri, "Primary current into the current transformer")
            txtPriCurrent.Text = 10 'defines default value for TradCT Primary Current
            lblCurDens.Text = "Current Density (A/sq cm)"
            ToolTip1.SetToolTip(lblCurDens, "Current density for the secondary")
            txtCurDens.Text = 400 'defines default value for TradCT Current Density in A/sq cm
            lblTurnsRatio.Text = "Turns Ratio (1:xx)"
            ToolTip1.SetToolTip(lblTurnsRatio, "Number of Secondary Turns")
            txtRatio.Text = 100
            lblDuty.Text = "Bmax (Gauss)"
            ToolTip1.SetToolTip(lblDuty, "Operating flux density of the core")
            ' The duty cycle box holds Bmax in this mode, so it defaults to 5000 gauss.
            txtDutyCyc.Text = 5000
            lblReqL.Text = "Accuracy"
            lblWireSize.Text = "Wire Size (AWG)"
            lblCore.Text = "Core P/N"
            lblActL.Text = "Total Losses (mW)"
            lblResID.Text = "Residual ID (in)"
            lblResID.Visible = True
            txtResID.Visible = True
            lblAL.Visible = False
            txtAL.Visible = False

            optFperm.Text = "K (Magnesil)"
            optJperm.Text = "H (48 Alloy)"
            optWperm.Text = "F (Supermalloy)"
            frameThick.Visible = True
            opt1mil.Visible = True
            opt2mil.Visible = True
            opt4mil.Visible = True
            ' Fires optFperm_CheckedChanged only if F was not already selected. Checking an option
            ' that is already selected raises no event.
            optFperm.Checked = True

            ' This direct call runs the thickness set-up and the recalculation even when F was
            ' already checked and the line above raised no event.
            optFperm_CheckedChanged(optFperm, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' In traditional mode, W material offers 1 mil and 2 mil but not 4 mil. The other materials do
    ''' the reverse, and 2 mil is the one thickness shared by all of them.
    ''' </summary>
    Private Sub optWperm_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optWperm.CheckedChanged
        If IsInitializing Then Exit Sub

        If eventSender.Checked Then
            ' Thickness options are only changed in traditional mode. In the other modes the frame
            ' stays hidden and only the recalculation runs.
            If optTradCT.Checked Then
                opt1mil.Visible = True
                opt2mil.Checked = True
                opt4mil.Visible = False
            End If
            Call cmdCalculate_Click(cmdCalculate, New System.EventArgs())
        End If
    End Sub
End Class
