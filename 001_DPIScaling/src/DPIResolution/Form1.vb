Namespace DPIResolution
Public Class Form1

    ''' <summary>
    ''' Runs one action chosen by the radio buttons, tested in order Radio1, Radio2, Radio3, and
    ''' does nothing if none matches. The Radio3 branch also needs Run_SW = 0, which Form1_Load and
    ''' PwdKey_KeyPress set only when the stored or typed key equals PasswordKey.
    ''' </summary>
    Private Sub Exe_cmd_Click(sender As Object, e As EventArgs) Handles Exe_cmd.Click

        If Radio1.Checked = True Then

            ' The program is named by a relative file name, so it is looked up from the current
            ' working directory. WaitForExit blocks this form until the program closes.
            Dim prc As New System.Diagnostics.Process()
            prc.StartInfo.FileName = "ローテーション管理.exe"
            prc.StartInfo.Arguments = ""
            prc.Start()
            prc.WaitForExit()
            prc.Close()

        ElseIf Radio2.Checked = True Then

            ' This scaling value is passed to SetDpiScaling only while the launched program runs.
            Dim intDPI As Integer = 125
            Dim str実行FileName1 As String
            str実行FileName1 = "ローテーション管理.exe"
            '推奨設定値を取得する（Windows 10や11で有効）
            Dim dpi As Integer = GetRecommendedDPIScaling()
            ' When the value read is not 100, the scaling is first set to 100 and then to 125, so
            ' the order of calls is 100 then intDPI.
            If dpi <> 100 Then
                '推奨値でないのなら、ウィンドウが表示されないので、100%に変更する
                SetDpiScaling(100)
            End If
            SetDpiScaling(intDPI)

            Dim prc As New System.Diagnostics.Process()
            prc.StartInfo.FileName = str実行FileName1
            prc.StartInfo.Arguments = ""
            prc.StartInfo.UseShellExecute = True
            ' Finally restores the value read before any change, even if Start throws (for example
            ' when the file is missing), so the scaling is not left at 125.
            Try
                prc.Start()
                prc.WaitForExit()
                prc.Close()
            Finally
                SetDpiScaling(dpi)
            End Try

        ElseIf Run_SW = 0 And Radio3.Checked = True Then

            '解説のためのソースコードの出力（ソースコードを見るだけの配布の製品）

            SourceOut()

            Exit Sub

        End If

        Exit Sub

    End Sub

    Private Sub OK_cmd_Click(sender As Object, e As EventArgs) Handles OK_cmd.Click

        If PwdKey.Text = PasswordKey Then
            ' Saving the key means GetPassword returns it on the next start, so Form1_Load enables
            ' Radio3 without retyping.
            Call WriteIni("Passwd", "Prompt", PasswordKey, Application.StartupPath & INIfile)

        End If
        ' The form closes and End stops the whole application whether or not the key matched.
        Me.Close()

        End

    End Sub

    ''' <summary>
    ''' Copies an embedded manifest resource into a MemoryStream with one Read call, and returns
    ''' Nothing when no resource has that name. readLength caps the result at the bytes actually
    ''' read.
    ''' </summary>
    Protected Friend Shared Function LoadResource(ByVal ResourceName As String) As System.IO.MemoryStream
        Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim stream As System.IO.Stream = asm.GetManifestResourceStream(ResourceName)
        If stream Is Nothing Then Return Nothing
        Dim buffer() As Byte
        ReDim buffer(CInt(stream.Length - 1))
        Dim readLength As Integer = stream.Read(buffer, 0, CInt(stream.Length))
        stream.Close()
        LoadResource = New System.IO.MemoryStream(buffer, 0, readLength)
    End Function

    Private Sub SourceOut()

        Cursor.Current = Cursors.WaitCursor

        Const resourceFile As String = "DPIScaling-2022.NET8.EXE"

        ' The name is namespace, dot, file name, for example
        ' "DPIResolution.DPIScaling-2022.NET8.EXE".
        Dim stream As System.IO.Stream = LoadResource(Me.GetType().Namespace & "." & resourceFile)

        Dim filename As String = "Ymrnk.exe"

        Dim data() As Byte

        Dim pos As Integer = 0
        Dim dataLength As Integer
        dataLength = CInt(stream.Length)
        Dim readLength As Integer

        ReDim data(CInt(stream.Length) - 1)

        ' Removes a copy left over from an earlier run before writing a new one.
        If Dir(filename) <> "" Then

            Kill(filename)

        End If

        ' Each read moves pos forward and reduces dataLength by the bytes read. The condition
        ' stays true when dataLength reaches 0, so the loop ends through readLength = 0.
        Do While dataLength + 1 > 0
            readLength = stream.Read(data, pos, dataLength)
            If readLength = 0 Then
                Exit Do
            End If
            pos += readLength
            dataLength -= readLength
        Loop


        ' FileMode.Create overwrites any existing file in the current directory.
        Dim fs As New System.IO.FileStream(filename, System.IO.FileMode.Create)
        fs.Write(data, 0, data.Length)
        fs.Close()


        ' Runs the extracted program and waits for it. It is then deleted, so the file exists only
        ' while that program runs.
        Dim prc As New System.Diagnostics.Process()
        prc.StartInfo.FileName = filename
        prc.Start()
        prc.WaitForExit()
        prc.Close()
        Kill(filename)

        Cursor.Current = Cursors.Default

        Exit Sub

    End Sub

    ''' <summary>
    ''' Radio3 starts enabled only when the key saved in the INI file equals PasswordKey.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If ((GetPassword() = PasswordKey)) Then
            Run_SW = 0
            Radio3.Enabled = True
        Else
            Run_SW = 1
            Radio3.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' KeyPress fires before the typed character is added to Text, so these checks see the text as
    ''' it was before this key.
    ''' </summary>
    Private Sub PwdKey_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PwdKey.KeyPress

        If PwdKey.Text.Length <> 12 Then

            Run_SW = 1
            Radio3.Enabled = False

        Else

            If PwdKey.Text = PasswordKey Then
                Run_SW = 0
                Radio3.Enabled = True
            Else
                Run_SW = 1
                Radio3.Enabled = False
            End If

        End If

    End Sub

End Class
End Namespace
