' Starts an external program in one of three ways, picked by the checked radio button: as is,
' under a temporary 125% system DPI scaling, or written out from an embedded resource first. Each
' launch waits for the process to exit. Run_SW and Radio3's enabled state are set together from a
' password check, and only then is the third way allowed.
Imports System.IO

Namespace DPIScaling
Public Class Form1

    Private Sub Exe_cmd_Click(sender As Object, e As EventArgs) Handles Exe_cmd.Click
        If Radio1.Checked Then
            '標準DPIのテスト
            Dim p As System.Diagnostics.Process = New System.Diagnostics.Process
            p.StartInfo.FileName = "ローテーション管理.exe"
            p.StartInfo.Arguments = ""
            p.Start()
            p.WaitForExit()
            p.Close()
        ElseIf Radio2.Checked Then
            ' ファイル名を設定します。

            Dim FileName As String
            Dim Percent125 As Integer = 125
            FileName = "ローテーション管理.exe"
            Dim RecommendedDpi As Integer

            ' Saved before any change so the Finally block can restore it; the getter returns -1
            ' when the system query fails.
            RecommendedDpi = GetRecommendedDPIScaling()

            If RecommendedDpi <> 100 Then
                ' Set to 100%
                SetDpiScaling(100)
            End If

            ' Set to 125%
            SetDpiScaling(Percent125)

            Dim RunApp As System.Diagnostics.Process = New System.Diagnostics.Process()
            RunApp.StartInfo.FileName = FileName
            RunApp.StartInfo.Arguments = ""
            RunApp.StartInfo.UseShellExecute = True
            ' This start sits inside Try, so the DPI is restored even if starting throws.
            Try
                RunApp.Start()
                RunApp.WaitForExit()
                RunApp.Close()
            Finally
                ' Reset the DPI back to the System Recommended Setting, also when the start fails
                SetDpiScaling(RecommendedDpi)
            End Try
        Else
            If Run_SW = 0 And Radio3.Checked Then
                SourceOut()
            End If
        End If
    End Sub

    Private Sub OK_cmd_Click(sender As Object, e As EventArgs) Handles OK_cmd.Click
        ' Only a matching key is stored, so the next Form1_Load finds it through GetPassword and
        ' enables Radio3 at once; the form closes either way.
        If PwdKey.Text = PasswordKey Then
            WriteIni("Passwd", "Prompt", PasswordKey, Application.StartupPath + INIfile)
        End If
        Close()
    End Sub

    ''' <summary>
    ''' Returns Nothing when the assembly has no resource by that name; otherwise one Read fills the
    ''' buffer and the stream's length is the count it returned.
    ''' </summary>
    Protected Friend Shared Function LoadResource(ResourceName As String) As MemoryStream
        Dim ResourceStream As Stream = Reflection.Assembly.GetExecutingAssembly.GetManifestResourceStream(ResourceName)
        If ResourceStream Is Nothing Then Return Nothing
        Dim Buffer(ResourceStream.Length - 1) As Byte
        Dim Result As Integer

        Result = ResourceStream.Read(Buffer, 0, CInt(ResourceStream.Length)) 'read all data
        ResourceStream.Close()
        Return New MemoryStream(Buffer, 0, Result)
    End Function


    Private Sub SourceOut()
        Cursor.Current = Cursors.WaitCursor
        'リソースを抽出し書庫にストリームをコピーする
        Dim st As IO.Stream = LoadResource(Me.GetType().Namespace & ".DPIScaling-2022. NET6.EXE")
        ' The resource is written to this fixed name in the current directory, replacing any
        ' earlier copy, then started and deleted once it exits.
        Dim writerFileName As String = "Pelneto.exe"

        Dim pos As Integer = 0
        Dim dataLength As Integer = CInt(st.Length)
        Dim data(CInt(st.Length) - 1) As Byte
        If Dir(writerFileName, vbNormal) <> "" Then
            Kill(writerFileName)
        End If
        ' Each chunk advances pos so that partial reads fill the buffer in order; a zero-length
        ' read ends the loop.
        Do While dataLength + 1 > 0
            Dim readLength As Integer = st.Read(data, pos, dataLength)
            If readLength = 0 Then
                Exit Do
            End If
            pos += readLength
            dataLength -= readLength
        Loop
        Dim fs As New IO.FileStream(writerFileName, IO.FileMode.Create)
        fs.Write(data, 0, data.Length)
        'ファイルを閉じる
        fs.Close()
        Dim ApExe As System.Diagnostics.Process = New System.Diagnostics.Process
        ApExe.StartInfo.FileName = writerFileName
        ApExe.Start()
        ApExe.WaitForExit()
        ApExe.Close()
        Kill(writerFileName)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim pwd As String
        pwd = GetPassword()
        If pwd = PasswordKey Then
            Run_SW = 0
            Radio3.Enabled = True
        Else
            Run_SW = 1
            Radio3.Enabled = False
        End If
    End Sub


    ' パスワードチェック
    Private Sub PwdKey_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PwdKey.KeyPress
        ' KeyPress fires before the typed character reaches Text, so the check sees the text as it
        ' was before this key.
        Dim pwd As String
        pwd = PwdKey.Text()
        If pwd = PasswordKey Then
            Run_SW = 0
            Radio3.Enabled = True
        Else
            Run_SW = 1
            Radio3.Enabled = False
        End If
    End Sub

End Class
End Namespace
