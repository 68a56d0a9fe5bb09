' Reads and writes string values in a private INI file through the ANSI kernel32 profile
' functions, and holds the key and switch that Form1 uses.
Namespace DPIScaling
Friend Module INI_write
    Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" Alias _
        "GetPrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String,
                                    ByVal lpDefault As String,
                                    ByVal lpReturnedString As String,
                                    ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" Alias _
        "WritePrivateProfileStringA" (ByVal lpAppName As String, ByVal lpKeyName As String,
                                      ByVal lpString As String, ByVal lpFileName As String) As Integer
    Public Const INIfile As String = "\Knj.ini"
    Public Const PasswordKey As String = "YOUR_LICENSE_KEY"
    ''' <summary>
    ''' 0 unlocks the resource option in Form1 and 1 keeps it locked; Form1 sets it on load and on
    ''' each key press.
    ''' </summary>
    Public Run_SW As Integer

    Public Function ReadINI(ApName As String, ByVal KeyName As String,
                            ByVal Defaults As String, ByVal Filename As String) As String
        Dim ret As String
        Dim L As Integer
        ' A buffer of 255 spaces is handed to the API to fill, and the result is cut at the first
        ' null character it writes.
        ret = Space(255)
        L = GetPrivateProfileString(ApName, KeyName, Defaults, ret, Len(ret), Filename)
        ReadINI = Left$(ret, InStr(ret, Chr(0)) - 1)
    End Function

    Public Sub WriteIni(ApName As String, ByVal KeyName As String,
                        ByVal Param As String, ByVal Filename As String)
        Dim ret As Integer
        ret = WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub

    Public Function GetPassword() As String
        On Error GoTo L0
        ' The file is looked up in the program's startup folder, and an empty string comes back
        ' when the key is absent.
        GetPassword = ReadINI("Passwd", "Prompt", "", Application.StartupPath + INIfile)
        Exit Function
L0:
        GetPassword = True
    End Function
End Module
End Namespace
