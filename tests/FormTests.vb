Imports System.IO

''' <summary>
''' The window's other jobs: start, the option buttons, design files, print, help and the menus.
''' </summary>
Public Class FormTests

    ''' <summary>
    ''' Drives the design window through its work outside the design formulas: start-up, the mode
    ''' and material buttons, saving and reopening designs, cancelled and failing file dialogs,
    ''' printing, the compiled help file and the menus. Each test creates a Dialogs before the form
    ''' so that every modal box the form opens, including the one shown at start, is answered and
    ''' logged in Seen. Tests that write files use a fresh temporary name and delete it after the
    ''' Using block, once the form is disposed.
    ''' </summary>
    <Fact>
    Public Sub Start_ShowsTheDisclaimerThenTheSmpsWindow()
        ' Dialogs must exist before Show, because the disclaimer box opens during Show and would
        ' otherwise block; it has no label text, so its entry ends in ": ".
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Assert.Equal({"***FABRIKAM Disclaimer***: "}, Boxes.Seen)
            Assert.True(Main.optSMPS.Checked And Main.optJperm.Checked And Main.Visible)
            Assert.Equal("Required Min L (mH)", Main.lblReqL.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Options_RelabelResetSetTheIconAndRecalculate()
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            ' The icon is kept so the test can tell that changing mode assigns a different icon
            ' object.
            Dim StartIcon As Object = Main.Icon
            Main.txtRatio.Text = "7"
            Main.optTradCT.Checked = True
            ' Entering the traditional mode resets the edited ratio from 7 back to 100 and
            ' relabels the duty box and the first material button.
            Assert.Equal("Bmax (Gauss)|100|5000|K (Magnesil)", Main.lblDuty.Text & "|" & Main.txtRatio.Text & "|" & Main.txtDutyCyc.Text & "|" & Main.optFperm.Text)
            Assert.NotSame(StartIcon, Main.Icon)
            Assert.Equal("FT12-1000", Main.txtPartNum.Text)
            ' With the default J material, the traditional mode checks 2 mil and offers 4 mil but
            ' not 1 mil; W material swaps the offered thickness, as the next check shows.
            Assert.True(Main.opt2mil.Checked And Main.opt4mil.Visible And Not Main.opt1mil.Visible)
            Main.optWperm.Checked = True
            Assert.True(Main.opt2mil.Checked And Main.opt1mil.Visible And Not Main.opt4mil.Visible)
            Assert.Equal("FT32-1000", Main.txtPartNum.Text)
            Main.opt1mil.Checked = True
            Assert.Equal("FT31-1500", Main.txtPartNum.Text)
            Main.optHall.Checked = True
            Assert.Equal("Gap Length (in)|0.100", Main.lblReqL.Text & "|" & Main.txtCurDens.Text)
            ' The Hall mode hides residual ID, AL and the thickness frame, so Outputs leaves those
            ' boxes out.
            Assert.False(Main.txtResID.Visible Or Main.txtAL.Visible Or Main.frameThick.Visible)
            Main.optSMPS.Checked = True
            Assert.True(Main.txtResID.Visible And Main.txtAL.Visible And Main.optJperm.Checked)
            ' Going back to SMPS restores the J material and recalculates, giving 0.500 and
            ' FS2-0250 as at start.
            Assert.Equal("0.500|FS2-0250", Main.txtRequiredL.Text & "|" & Main.txtPartNum.Text)
        End Using
    End Sub

    <Theory>
    <InlineData(0, ".tct")>
    <InlineData(1, ".hef")>
    <InlineData(2, ".sps")>
    Public Sub SaveThenOpen_BringsBackTheDesign(ByVal Mode As Integer, ByVal Extension As String)
        ' A new GUID per case keeps the three theory cases from writing to the same file.
        Dim DesignFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & Extension)
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Dim Modes As RadioButton() = {Main.optTradCT, Main.optHall, Main.optSMPS}
            Modes(Mode).Checked = True
            Main.optWperm.Checked = True
            Main.opt1mil.Checked = True
            ' Entered as "0.50" but read back as "0.5", because the opened value passes through a
            ' Single.
            Main.txtVoltage.Text = "0.50"
            Main.txtPriCurrent.Text = "12"
            Main.cmdCalculate.PerformClick()
            Dim Saved As String = Dialogs.Outputs(Main)
            Main.cmnDialog1Save.FileName = DesignFile
            Main.mnuSaveAs_Click(Main.mnuSaveAs, EventArgs.Empty)
            ' Mode and material are changed before opening, so the asserts show that Open restores
            ' them.
            Modes((Mode + 1) Mod 3).Checked = True
            Main.optJperm.Checked = True
            Main.cmnDialog1Open.FileName = DesignFile
            Main.mnuOpen_Click(Main.mnuOpen, EventArgs.Empty)
            ' Thickness is only checked in mode 0, the traditional mode, the only one that shows
            ' it.
            Assert.True(Modes(Mode).Checked And Main.optWperm.Checked And (Main.opt1mil.Checked Or Mode > 0))
            Assert.Equal("0.5|12", Main.txtVoltage.Text & "|" & Main.txtPriCurrent.Text)
            Assert.Equal(Saved, Dialogs.Outputs(Main))
            ' No empty visible box in the saved outputs, so the equality compares real values.
            Assert.DoesNotContain("||", Saved)
        End Using
        File.Delete(DesignFile)
    End Sub

    <Fact>
    Public Sub CancelledOpenAndSaveAs_KeepTheEditsAndTheFile()
        Dim DesignFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".sps")
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Main.cmnDialog1Save.FileName = DesignFile
            Main.mnuSaveAs_Click(Main.mnuSaveAs, EventArgs.Empty)
            Main.cmnDialog1Open.FileName = DesignFile
            Main.mnuOpen_Click(Main.mnuOpen, EventArgs.Empty)
            ' Saving and reopening first gives the file text that the cancelled dialogs must leave
            ' untouched.
            Dim Saved As String = File.ReadAllText(DesignFile)
            Main.txtVoltage.Text = "3"
            ' From here every box is cancelled: Open must keep the edited voltage and Save As must
            ' not rewrite the file.
            Boxes.Cancelling = True
            Main.mnuOpen_Click(Main.mnuOpen, EventArgs.Empty)
            Assert.Equal("3", Main.txtVoltage.Text)
            Main.mnuSaveAs_Click(Main.mnuSaveAs, EventArgs.Empty)
            Assert.Equal(Saved, File.ReadAllText(DesignFile))
        End Using
        File.Delete(DesignFile)
    End Sub

    ''' <summary>
    ''' The file ends after a burden that is not a number, and no file can be made in /proc.
    ''' </summary>
    <Fact>
    Public Sub FailedOpenAndSave_SayWhyAndFreeTheFile()
        Dim DesignFile As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".tct")
        ' A voltage of 2, then a quoted non-number where a number is read, then the end of the
        ' file.
        File.WriteAllText(DesignFile, "2" & vbCrLf & """x""" & vbCrLf)
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Main.cmnDialog1Open.FileName = DesignFile
            Main.mnuOpen_Click(Main.mnuOpen, EventArgs.Empty)
            Assert.StartsWith("Open Design: ", Boxes.Seen.Last())
            ' A file cannot be created under /proc, so Save As fails and reports in its own box.
            Main.cmnDialog1Save.FileName = "/proc/" & Path.GetFileName(DesignFile)
            Main.mnuSaveAs_Click(Main.mnuSaveAs, EventArgs.Empty)
            Assert.StartsWith("Save Design As: ", Boxes.Seen.Last())
            Main.cmnDialog1Save.FileName = DesignFile
            Main.mnuSaveAs_Click(Main.mnuSaveAs, EventArgs.Empty)
            ' Saving to the same path works, so the failed open released the file, and the 2 it
            ' read before failing stays in the form.
            Assert.StartsWith("2" & vbCrLf & """5""", File.ReadAllText(DesignFile))
        End Using
        File.Delete(DesignFile)
    End Sub

    ''' <summary>
    ''' Prints to the system's default printer, which .ci/run sets up as cups-pdf writing to ~/PDF,
    ''' and reads the page back with pdftotext.
    ''' </summary>
    <Fact>
    Public Sub Print_SendsTheModesSummaryToThePrinter()
        Dim Folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' Files already in the folder are excluded, so only the newly printed page is read.
        Dim Before As String() = If(Directory.Exists(Folder), Directory.GetFiles(Folder), New String() {})
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Main.optTradCT.Checked = True
            Main.cmdPrint.PerformClick()
            Assert.StartsWith("Print: ", Boxes.Seen.Last())
        End Using
        Dim Page As String = ""
        ' Printing finishes outside this process, so the folder is polled every half second for up
        ' to a minute until the page text holds "Path Length".
        For Wait As Integer = 1 To 120
            Threading.Thread.Sleep(500)
            If Not Directory.Exists(Folder) Then Continue For
            For Each Printed As String In Directory.GetFiles(Folder).Except(Before)
                Using Reader As Process = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & Printed & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Page = Reader.StandardOutput.ReadToEnd()
                    Reader.WaitForExit()
                End Using
            Next
            If Page.Contains("Path Length") Then Exit For
        Next
        ' DateString is today's date, which the printout puts after its heading.
        Assert.Matches("Traditional Current Transformer Design\s+" & DateString, Page)
        Assert.Matches("Part Number:\s+FT12-1000\s+Secondary Turns:\s+100\s+Wire Size:\s+#33 AWG\s+Residual ID:\s+0.982 inches\s+Accuracy:\s+87.58", Page)
        Assert.Matches("ID:\s+1.000 inches \(bare, nominal\)", Page)
    End Sub

    <Fact>
    Public Sub Help_IsCompiledBesideTheExecutable()
        ' Read as ASCII because only the compiled help's "ITSF" signature and its internal path
        ' names are checked.
        Dim Chm As String = Text.Encoding.ASCII.GetString(File.ReadAllBytes(Path.Combine(Path.GetDirectoryName(GetType(frmCTDesign).Assembly.Location), "CT.chm")))
        Assert.StartsWith("ITSF", Chm)
        Assert.Contains("/CT.html", Chm)
        Assert.Contains("/CT.hhc", Chm)
        Assert.Contains("/CT.hhk", Chm)
    End Sub

    <Fact>
    Public Sub AboutContactAndExit()
        Using Boxes As New Dialogs(), Main As New frmCTDesign
            Main.Show()
            Main.mnuAbout.PerformClick()
            Main.mnuContact.PerformClick()
            Assert.Equal("About CT Design: ", Boxes.Seen(1))
            ' Seen holds the disclaimer, About and Contact boxes, so exactly three.
            Assert.Equal(3, Boxes.Seen.Count)
            Main.cmdExit.PerformClick()
            ' Exit closes and disposes the form.
            Assert.True(Main.IsDisposed)
        End Using
    End Sub

End Class
