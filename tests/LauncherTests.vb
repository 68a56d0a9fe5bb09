Imports DPIScaling

''' <summary>
''' The launcher's jobs, through Form1, INI_write and Globals with the stubs in stubs/ loaded
''' (see README.md). Knj.ini lies beside the running exe, here the test host.
''' </summary>
<Collection("Windows")>
Public Class LauncherTests
    Implements IDisposable

    Private ReadOnly IniPath As String = Path.Combine(Application.StartupPath, "Knj.ini")
    Private ReadOnly SavedIni As String

    Public Sub New()
        If File.Exists(IniPath) Then SavedIni = File.ReadAllText(IniPath)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If SavedIni Is Nothing Then File.Delete(IniPath) Else File.WriteAllText(IniPath, SavedIni)
    End Sub

    <Fact>
    Public Sub LoadReadsTheStoredKeyAndKeepsSourceOutputLockedWhenItDoesNotMatch()
        File.WriteAllText(IniPath, "[Passwd]" & vbLf & "Prompt=not-the-key" & vbLf)
        Using form As New Form1()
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
            form.Radio3.Enabled = True
            Run_SW = 0
            form.PwdKey.Text = "not-the-key"
            GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
                .Invoke(form.PwdKey, {New KeyPressEventArgs("x"c)})
            Assert.False(form.Radio3.Enabled)
            Assert.Equal(1, Run_SW)
        End Using
    End Sub

    <Fact>
    Public Sub QuitWithAKeyThatDoesNotMatchWritesNothingAndCloses()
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
        WriteIni("Test", "Key", "first", Application.StartupPath + INIfile)
        WriteIni("Test", "Key", "second", Application.StartupPath + INIfile)
        Assert.Equal("second", ReadINI("Test", "Key", "", Application.StartupPath + INIfile))
        Assert.Equal("default", ReadINI("Test", "Other", "default", Application.StartupPath + INIfile))
        Assert.Equal("default", ReadINI("Other", "Key", "default", Application.StartupPath + INIfile))
    End Sub

    <Fact>
    Public Sub SetDpiScalingSendsTheStepFromTheCurrentScale()
        Dim stepFile As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("DPI_STEP_FILE", stepFile)
        Try
            Dim stepFor = Function(percent As Integer)
                              SetDpiScaling(percent)
                              Return File.ReadAllText(stepFile).Trim()
                          End Function
            Assert.Equal(100, GetRecommendedDPIScaling())
            Assert.Equal("1", stepFor(125))
            Assert.Equal("0", stepFor(100))
            Assert.Equal("0", stepFor(110))
        Finally
            Environment.SetEnvironmentVariable("DPI_STEP_FILE", Nothing)
            File.Delete(stepFile)
        End Try
    End Sub
End Class
