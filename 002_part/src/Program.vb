''' <summary>
''' Holds two public string fields and the STA entry point that runs frmMain as the application's
''' main window.
''' </summary>
Module Program
    Public Start_YYYY As String
    Public Start_MM As String
    <STAThread()> _
    Sub Main()
        Application.EnableVisualStyles() '各コントロールのVisual Style を有効にする
        Application.DoEvents()           '表示中のWindowsメッセージを処理する
        Application.Run(New frmMain())   'メインフォームを表示し、閉じられるまで実行する
    End Sub
End Module
