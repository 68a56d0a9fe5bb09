Imports System.Runtime.InteropServices.Marshal

Namespace DPIResolution
''' <summary>
''' Holds the constants and the Run_SW flag that Form1 reads and sets.
''' </summary>
Module INI_write

    ' // SetUpProgramで作成したiniファイル名
    Public Const INIfile As String = "Knj.ini"
    Public Const PasswordKey As String = "My7Ru7Nk2Ki2"

    ''' <summary>
    ''' 0 unlocks the Radio3 branch in Exe_cmd_Click and 1 locks it. Only Form1 assigns it.
    ''' </summary>
    Public Run_SW As Integer
    ' /*-----------------------------------------------------------------------------*/

    ' /*-----------------------------------------------------------------------------*/
    Public Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    ''' <summary>
    ''' These are the ANSI entry points, so strings are marshalled as ANSI.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer

    ' /*-----------------------------------------------------------------------------*/
    Public Function ReadINI(ByVal ApName As String, ByVal KeyName As String, ByVal Defaults As String, ByVal Filename As String) As String
        Dim ret_Defau As String, ret_Length As Integer, definichar As Char
        definichar = System.Convert.ToChar(0)
        ' iniファイルから指定されたアプリケーションのの値を取り出す
        ret_Defau = Space(255)
        ' The API copies the value, or Defaults when the key is missing, into the 255-space buffer
        ' and ends it with a null. Left keeps the text before that null, so "abc" plus a null plus
        ' spaces gives "abc".
        ret_Length = GetPrivateProfileString(ApName, KeyName, Defaults, ret_Defau,
            Len(ret_Defau), Filename)
        ' 文字列に不用な部分文字列があれば消去
        ReadINI = Left(ret_Defau, InStr(ret_Defau, definichar) - 1)
    End Function

    ' /*-----------------------------------------------------------------------------*/
    Public Sub WriteIni(ApName As String, KeyName As String, Param As String, Filename As String)
        ' The API result is stored but never checked, so a failed write goes unnoticed.
        Dim result As Integer

        ' iniファイルに値を書き込む場合
        result = WritePrivateProfileString(ApName, KeyName, Param, Filename)

    End Sub

    Public Function GetPassword() As String

        ' Any error while reading makes the function return "True". That text does not equal
        ' PasswordKey, so Radio3 stays disabled.
        On Error GoTo L0

        GetPassword = ReadINI("Passwd", "Prompt", "", Application.StartupPath & INIfile)

        Exit Function

L0:
        GetPassword = CStr(True)

    End Function


End Module
End Namespace
