Imports DPIScaling

''' <summary>
''' The launcher's jobs, through Form1, INI_write and Globals with the stubs in stubs/ loaded
''' (see README.md). Knj.ini lies beside the running exe, here the test host.
''' </summary>
<Collection("Windows")>
Public Class LauncherTests
    Implements IDisposable

    ''' <summary>
    ''' Every test in this class reads and writes this one real file, so the constructor takes a
    ''' snapshot of it and Dispose puts it back.
    ''' </summary>
    Private ReadOnly IniPath As String = Path.Combine(Application.StartupPath, "Knj.ini")
    ''' <summary>
    ''' Stays Nothing when no Knj.ini existed before the test, and Dispose treats that as a sign to
    ''' delete whatever the test wrote.
    ''' </summary>
    Private ReadOnly SavedIni As String

    ''' <summary>
    ''' xUnit makes a new instance for each Fact, so the snapshot is taken again before every test.
    ''' </summary>
    Public Sub New()
        If File.Exists(IniPath) Then SavedIni = File.ReadAllText(IniPath)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The file returns to its state before the test: saved text is rewritten as it was, and a
        ' missing file is brought back by deleting it, which File.Delete does without error if
        ' nothing is there.
        If SavedIni Is Nothing Then File.Delete(IniPath) Else File.WriteAllText(IniPath, SavedIni)
    End Sub

    <Fact>
    Public Sub LoadReadsTheStoredKeyAndKeepsSourceOutputLockedWhenItDoesNotMatch()
        ' A minimal INI with LF line endings whose Prompt key under Passwd holds a value that does
        ' not match the key.
        File.WriteAllText(IniPath, "[Passwd]" & vbLf & "Prompt=not-the-key" & vbLf)
        Using form As New Form1()
            ' Show raises Load, so the three checks below see the form after loading, not just
            ' after construction.
            form.Show()
            Assert.Equal("not-the-key", GetPassword())
            Assert.False(form.Radio3.Enabled)
            Assert.Equal(1, Run_SW)
        End Using
    End Sub

    <Fact>
    Public Sub TypingAKeyThatDoesNotMatchLocksSourceOutput()
        Using form As New Form1()
            form.Show()
            ' Radio3 is enabled and Run_SW is cleared first, so the assertions can pass only if
            ' the key press itself locks them again.
            form.Radio3.Enabled = True
            Run_SW = 0
            form.PwdKey.Text = "not-the-key"
            ' OnKeyPress is protected on Control, so reflection calls it on the text box to raise
            ' KeyPress without real keyboard input or focus.
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                .Invoke(form.PwdKey, {New KeyPressEventArgs("x"c)})
            Assert.False(form.Radio3.Enabled)
            Assert.Equal(1, Run_SW)
        End Using
    End Sub

    <Fact>
    Public Sub QuitWithAKeyThatDoesNotMatchWritesNothingAndCloses()
        ' With no Knj.ini present, the File.Exists check afterwards shows whether quitting wrote
        ' one.
        File.Delete(IniPath)
        Dim form As New Form1()
        form.Show()
        form.PwdKey.Text = "not-the-key"
        form.OK_cmd.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.False(File.Exists(IniPath))
    End Sub

    <Fact>
    Public Sub IniValuesWrittenAreReadBackAndMissingKeysGiveTheDefault()
        File.Delete(IniPath)
        ' The same section and key are written twice to check that the second write replaces the
        ' value.
        WriteIni("Test", "Key", "first", Application.StartupPath + INIfile)
        WriteIni("Test", "Key", "second", Application.StartupPath + INIfile)
        Assert.Equal("second", ReadINI("Test", "Key", "", Application.StartupPath + INIfile))
        ' Two kinds of miss, an unknown key in a known section and an unknown section, must both
        ' return the caller's default.
        Assert.Equal("default", ReadINI("Test", "Other", "default", Application.StartupPath + INIfile))
        Assert.Equal("default", ReadINI("Other", "Key", "default", Application.StartupPath + INIfile))
    End Sub

    <Fact>
    Public Sub SetDpiScalingSendsTheStepFromTheRecommendedScale()
        ' SetDpiScaling's result is read back from the file that DPI_STEP_FILE names.
        Dim stepFile As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("DPI_STEP_FILE", stepFile)
        Try
            Dim stepFor = Function(percent As Integer)
                              SetDpiScaling(percent)
                              Return File.ReadAllText(stepFile).Trim()
                          End Function
            ' With DPI_RECOMMENDED_INDEX unset the base is 100%, so 125 is one step up and 100 is
            ' zero steps.
            Assert.Equal(100, GetRecommendedDPIScaling())
            Assert.Equal("1", stepFor(125))
            Assert.Equal("0", stepFor(100))
            ' 110% gives the same step as 100%, so it is not rounded up to 125.
            Assert.Equal("0", stepFor(110))
            ' The system reports 125% as its recommended scale: steps are taken from there.
            Environment.SetEnvironmentVariable("DPI_RECOMMENDED_INDEX", "1")
            Assert.Equal(125, GetRecommendedDPIScaling())
            ' From a 125% base, 100% is one step down, hence -1.
            Assert.Equal("-1", stepFor(100))
        Finally
            ' Environment variables are process-wide, so they are cleared even when an assertion
            ' fails, or later tests would see a 125% base.
            Environment.SetEnvironmentVariable("DPI_RECOMMENDED_INDEX", Nothing)
            Environment.SetEnvironmentVariable("DPI_STEP_FILE", Nothing)
            File.Delete(stepFile)
        End Try
    End Sub

    <Fact>
    Public Sub ScalingIsRestoredWhenTheSampleCannotStart()
        Dim stepFile As String = Path.GetTempFileName()
        Dim folder As String = Environment.CurrentDirectory
        Environment.SetEnvironmentVariable("DPI_STEP_FILE", stepFile)
        ' A folder without ローテーション管理.exe.
        Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
        Try
            ' Run against both launchers: it selects Radio2, expects the run click to throw, and
            ' then requires step 0 in the file, meaning scaling was set back.
            Dim runAt125 = Sub(form As Form, radio As RadioButton, run As Button)
                               form.Show()
                               radio.Checked = True
                               ' ThrowsAny accepts any exception type, because only the failure
                               ' matters here.
                               Assert.ThrowsAny(Of Exception)(Sub() run.PerformClick())
                               Assert.Equal("0", File.ReadAllText(stepFile).Trim())
                               form.Dispose()
                           End Sub
            Dim launcher As New Form1()
            runAt125(launcher, launcher.Radio2, launcher.Exe_cmd)
            ' The same check runs on DPIResolution.Form1, which has matching Radio2 and Exe_cmd
            ' controls.
            Dim other As New DPIResolution.Form1()
            runAt125(other, other.Radio2, other.Exe_cmd)
        Finally
            ' The empty temporary folder is removed before the original working directory is
            ' restored.
            Directory.Delete(Environment.CurrentDirectory)
            Environment.CurrentDirectory = folder
            Environment.SetEnvironmentVariable("DPI_STEP_FILE", Nothing)
            File.Delete(stepFile)
        End Try
    End Sub
End Class
