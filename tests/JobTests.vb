Imports System.IO
Imports System.Windows.Forms
Imports Cartridge_Manipulator
Imports Xunit

Public Class JobTests
    ''' <summary>
    ''' The default instance that Module1 also works on, so text set on its controls here is what
    ''' Module1 reads; every test changes this one shared form.
    ''' </summary>
    Private ReadOnly form As Form1 = Global.Cartridge_Manipulator.My.MyProject.Forms.Form1

    ' A new folder holding the given files, each of the given size.
    Private Shared Function Folder(ParamArray files As Object()) As String
        ' The inner folder name contains a space, so every path given to the code under test has
        ' one.
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName(), "rom dir")
        Directory.CreateDirectory(dir)
        ' Arguments alternate name and size, so each step of 2 takes one pair; an odd count fails
        ' at files(i + 1).
        For i As Integer = 0 To files.Length - 1 Step 2
            ' New Byte(n - 1) holds n zero bytes, e.g. 1000 gives a 1000-byte file.
            File.WriteAllBytes(Path.Combine(dir, files(i)), New Byte(files(i + 1) - 1) {})
        Next
        Return dir
    End Function

    Private Shared Function Listed(list As ListView) As String()
        ' Each item becomes "name extension size" and the results are sorted, so the test does not
        ' depend on listing order.
        Return list.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & i.SubItems(1).Text & " " & i.SubItems(2).Text).OrderBy(Function(s) s).ToArray()
    End Function

    Private Shared ReadOnly Roms As Object() = {"a.bin", 1000, "B.BIN", 300, "c.Bin", 5, "d.bIn", 1, "readme.txt", 2}
    ''' <summary>
    ''' Only three of the five files are expected: the 1-byte d.bIn and readme.txt are left out, and
    ''' extensions keep their original case.
    ''' </summary>
    Private Shared ReadOnly RomsListed As String() = {"a.bin .bin 1000", "B.BIN .BIN 300", "c.Bin .Bin 5"}

    <Fact>
    Public Sub StartShowsSplashThenKeepsRunning()
        Dim program As Process = Process.Start("mono", """" & Path.Combine(AppContext.BaseDirectory, "CartridgeManipulator.exe") & """")
        Try
            ' Passes only if the program is still running after 6 seconds.
            Assert.False(program.WaitForExit(6000))
        Finally
            If Not program.HasExited Then Process.GetProcessById(program.Id).Kill()
        End Try
    End Sub

    <Fact>
    Public Sub RefreshListsRomFolder()
        form.txtsdir.Text = Folder(Roms)
        Module1.Refresh()
        Assert.Equal(RomsListed, Listed(form.ListView1))
        ' Appending " missing" points at a folder that does not exist, and the list must then be
        ' empty.
        form.txtsdir.Text &= " missing"
        Module1.Refresh()
        Assert.Empty(form.ListView1.Items)
    End Sub

    <Fact>
    Public Sub Refresh2ListsPadFolder()
        form.txtpaddir.Text = Folder(Roms)
        Module1.Refresh2()
        Assert.Equal(RomsListed, Listed(form.ListView2))
        form.txtpaddir.Text &= " missing"
        Module1.Refresh2()
        Assert.Empty(form.ListView2.Items)
    End Sub

    ''' <summary>
    ''' Only a Yes answer with the item focused pads 1000 bytes to 32768; No, or no focus, leaves
    ''' 1000.
    ''' </summary>
    <Theory>
    <InlineData(DialogResult.Yes, True, "pad32k", "a.bin .bin 32768")>
    <InlineData(DialogResult.No, True, "pad32k", "a.bin .bin 1000")>
    <InlineData(DialogResult.Yes, False, "pad32k", "a.bin .bin 1000")>
    <InlineData(DialogResult.Yes, True, "noisy", "a.bin .bin 32768")>
    Public Sub PadfileAsksThenPadsSelectedFile(answer As DialogResult, focus As Boolean, script As String, expected As String)
        form.txtpaddir.Text = Folder("a.bin", 1000)
        Module1.Refresh2()
        form.ListView2.Items(0).Focused = focus
        form.cmbpad.Text = script
        If script = "noisy" Then
            ' A pad script whose output overfills the pipe before it pads; it gives up after 10 s unread.
            form.cmbpad.Text = Path.Combine(Path.GetDirectoryName(form.txtpaddir.Text), script)
            File.WriteAllText(form.cmbpad.Text & ".bat", "timeout 10 head -c 100000 /dev/zero && pad32k.bat ""$1""")
            Process.Start("chmod", "+x " & form.cmbpad.Text & ".bat").WaitForExit()
        End If
        ' padfile blocks on a modal question, so this timer answers the first other open form;
        ' setting its DialogResult closes it.
        Dim answerer As New Timer With {.Interval = 300}
        AddHandler answerer.Tick, Sub()
                                      Dim question As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f IsNot form)
                                      If question IsNot Nothing Then answerer.Stop() : question.DialogResult = answer
                                  End Sub
        answerer.Start()
        Module1.padfile()
        answerer.Stop()
        Assert.Equal({expected}, Listed(form.ListView2))
    End Sub

    <Fact>
    Public Sub RunCommandComRunsScriptThroughCmd()
        Dim rom As String = Path.Combine(Folder("b.bin", 40000), "b.bin")
        MyUtilities.RunCommandCom("pad64k.bat", """" & rom & """", False)
        ' Allows up to 50 × 200 ms, so the script may finish after RunCommandCom returns.
        For i As Integer = 1 To 50
            If FileLen(rom) = 65536 Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Assert.Equal(65536, FileLen(rom))
    End Sub

    <Fact>
    Public Sub GetShortPathFileGivesBackThePath()
        Dim rom As String = Path.Combine(Folder("a.bin", 1), "a.bin")
        ' The expected short path equals the full path given.
        Assert.Equal(rom, Module1.GetShortPathFile(rom))
    End Sub
End Class
