Namespace DPIResolution
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Exe_cmd = New Button()
        Radio3 = New RadioButton()
        Radio2 = New RadioButton()
        Radio1 = New RadioButton()
        PwdKey = New TextBox()
        OK_cmd = New Button()
        Label2 = New Label()
        Label1 = New Label()
        SuspendLayout()
        ' 
        ' Exe_cmd
        ' 
        Exe_cmd.BackColor = SystemColors.Control
        Exe_cmd.FlatStyle = FlatStyle.System
        Exe_cmd.Font = New Font("ＭＳ Ｐゴシック", 9.75F, FontStyle.Bold)
        Exe_cmd.ForeColor = SystemColors.ControlText
        Exe_cmd.Location = New Point(49, 356)
        Exe_cmd.Margin = New Padding(4)
        Exe_cmd.Name = "Exe_cmd"
        Exe_cmd.RightToLeft = RightToLeft.No
        Exe_cmd.Size = New Size(124, 51)
        Exe_cmd.TabIndex = 19
        Exe_cmd.Text = "実 行"
        Exe_cmd.UseVisualStyleBackColor = False
        ' 
        ' Radio3
        ' 
        Radio3.AutoSize = True
        Radio3.Enabled = False
        Radio3.Location = New Point(127, 249)
        Radio3.Margin = New Padding(4)
        Radio3.Name = "Radio3"
        Radio3.Size = New Size(109, 19)
        Radio3.TabIndex = 18
        Radio3.TabStop = True
        Radio3.Text = "ソースコードの出力"
        Radio3.UseVisualStyleBackColor = True
        ' 
        ' Radio2
        ' 
        Radio2.AutoSize = True
        Radio2.Location = New Point(127, 215)
        Radio2.Margin = New Padding(4)
        Radio2.Name = "Radio2"
        Radio2.Size = New Size(155, 19)
        Radio2.TabIndex = 17
        Radio2.TabStop = True
        Radio2.Text = "サンプルを鮮明に表示させる"
        Radio2.UseVisualStyleBackColor = True
        ' 
        ' Radio1
        ' 
        Radio1.AutoSize = True
        Radio1.Location = New Point(127, 182)
        Radio1.Margin = New Padding(4)
        Radio1.Name = "Radio1"
        Radio1.Size = New Size(157, 19)
        Radio1.TabIndex = 16
        Radio1.TabStop = True
        Radio1.Text = "サンプルを従来のままで表示"
        Radio1.UseVisualStyleBackColor = True
        ' 
        ' PwdKey
        ' 
        PwdKey.AcceptsReturn = True
        PwdKey.BackColor = SystemColors.Window
        PwdKey.Cursor = Cursors.IBeam
        PwdKey.Font = New Font("ＭＳ ゴシック", 11.25F)
        PwdKey.ForeColor = SystemColors.WindowText
        PwdKey.ImeMode = ImeMode.Off
        PwdKey.Location = New Point(190, 119)
        PwdKey.Margin = New Padding(4)
        PwdKey.MaxLength = 0
        PwdKey.Name = "PwdKey"
        PwdKey.RightToLeft = RightToLeft.No
        PwdKey.Size = New Size(206, 22)
        PwdKey.TabIndex = 12
        ' 
        ' OK_cmd
        ' 
        OK_cmd.BackColor = SystemColors.Control
        OK_cmd.FlatStyle = FlatStyle.System
        OK_cmd.Font = New Font("ＭＳ Ｐゴシック", 9.75F, FontStyle.Bold)
        OK_cmd.ForeColor = SystemColors.ControlText
        OK_cmd.Location = New Point(239, 356)
        OK_cmd.Margin = New Padding(4)
        OK_cmd.Name = "OK_cmd"
        OK_cmd.RightToLeft = RightToLeft.No
        OK_cmd.Size = New Size(124, 51)
        OK_cmd.TabIndex = 13
        OK_cmd.Text = "終 了"
        OK_cmd.UseVisualStyleBackColor = False
        ' 
        ' Label2
        ' 
        Label2.BackColor = Color.Transparent
        Label2.BorderStyle = BorderStyle.Fixed3D
        Label2.Font = New Font("ＭＳ Ｐゴシック", 11.25F)
        Label2.ForeColor = Color.Blue
        Label2.Location = New Point(49, 25)
        Label2.Margin = New Padding(4, 0, 4, 0)
        Label2.Name = "Label2"
        Label2.RightToLeft = RightToLeft.No
        Label2.Size = New Size(331, 50)
        Label2.TabIndex = 15
        Label2.Text = "　料金を御支払して頂くと、本プログラムの全ソースコードを入手出来ます。御自由に変更されて構いません。"
        ' 
        ' Label1
        ' 
        Label1.BackColor = Color.Transparent
        Label1.Font = New Font("ＭＳ Ｐゴシック", 11.25F, FontStyle.Bold)
        Label1.ForeColor = Color.Red
        Label1.Location = New Point(46, 124)
        Label1.Margin = New Padding(4, 0, 4, 0)
        Label1.Name = "Label1"
        Label1.RightToLeft = RightToLeft.No
        Label1.Size = New Size(150, 31)
        Label1.TabIndex = 14
        Label1.Text = "ライセンスキー　："
        ' 
        ' Form1
        ' 
        AutoScaleDimensions = New SizeF(7F, 15F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(443, 426)
        ControlBox = False
        Controls.Add(Exe_cmd)
        Controls.Add(Radio3)
        Controls.Add(Radio2)
        Controls.Add(Radio1)
        Controls.Add(PwdKey)
        Controls.Add(OK_cmd)
        Controls.Add(Label2)
        Controls.Add(Label1)
        FormBorderStyle = FormBorderStyle.None
        Name = "Form1"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Form1"
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Public WithEvents Exe_cmd As Button
    Friend WithEvents Radio3 As RadioButton
    Friend WithEvents Radio2 As RadioButton
    Friend WithEvents Radio1 As RadioButton
    Public WithEvents PwdKey As TextBox
    Public WithEvents OK_cmd As Button
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
End Class
End Namespace
