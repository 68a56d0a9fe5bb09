Namespace DPIScaling
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Exe_cmd = New System.Windows.Forms.Button()
        Me.Radio3 = New System.Windows.Forms.RadioButton()
        Me.Radio2 = New System.Windows.Forms.RadioButton()
        Me.Radio1 = New System.Windows.Forms.RadioButton()
        Me.PwdKey = New System.Windows.Forms.TextBox()
        Me.OK_cmd = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Exe_cmd
        '
        Me.Exe_cmd.BackColor = System.Drawing.SystemColors.Control
        Me.Exe_cmd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Exe_cmd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Exe_cmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Exe_cmd.Location = New System.Drawing.Point(49, 356)
        Me.Exe_cmd.Margin = New System.Windows.Forms.Padding(4)
        Me.Exe_cmd.Name = "Exe_cmd"
        Me.Exe_cmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Exe_cmd.Size = New System.Drawing.Size(124, 51)
        Me.Exe_cmd.TabIndex = 19
        Me.Exe_cmd.Text = "実 行"
        Me.Exe_cmd.UseVisualStyleBackColor = False
        '
        'Radio3
        '
        Me.Radio3.AutoSize = True
        Me.Radio3.Enabled = False
        Me.Radio3.Location = New System.Drawing.Point(127, 249)
        Me.Radio3.Margin = New System.Windows.Forms.Padding(4)
        Me.Radio3.Name = "Radio3"
        Me.Radio3.Size = New System.Drawing.Size(109, 19)
        Me.Radio3.TabIndex = 18
        Me.Radio3.TabStop = True
        Me.Radio3.Text = "ソースコードの出力"
        Me.Radio3.UseVisualStyleBackColor = True
        '
        'Radio2
        '
        Me.Radio2.AutoSize = True
        Me.Radio2.Location = New System.Drawing.Point(127, 215)
        Me.Radio2.Margin = New System.Windows.Forms.Padding(4)
        Me.Radio2.Name = "Radio2"
        Me.Radio2.Size = New System.Drawing.Size(155, 19)
        Me.Radio2.TabIndex = 17
        Me.Radio2.TabStop = True
        Me.Radio2.Text = "サンプルを鮮明に表示させる"
        Me.Radio2.UseVisualStyleBackColor = True
        '
        'Radio1
        '
        Me.Radio1.AutoSize = True
        Me.Radio1.Location = New System.Drawing.Point(127, 182)
        Me.Radio1.Margin = New System.Windows.Forms.Padding(4)
        Me.Radio1.Name = "Radio1"
        Me.Radio1.Size = New System.Drawing.Size(157, 19)
        Me.Radio1.TabIndex = 16
        Me.Radio1.TabStop = True
        Me.Radio1.Text = "サンプルを従来のままで表示"
        Me.Radio1.UseVisualStyleBackColor = True
        '
        'PwdKey
        '
        Me.PwdKey.AcceptsReturn = True
        Me.PwdKey.BackColor = System.Drawing.SystemColors.Window
        Me.PwdKey.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.PwdKey.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.PwdKey.ForeColor = System.Drawing.SystemColors.WindowText
        Me.PwdKey.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.PwdKey.Location = New System.Drawing.Point(190, 119)
        Me.PwdKey.Margin = New System.Windows.Forms.Padding(4)
        Me.PwdKey.MaxLength = 0
        Me.PwdKey.Name = "PwdKey"
        Me.PwdKey.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PwdKey.Size = New System.Drawing.Size(206, 22)
        Me.PwdKey.TabIndex = 12
        '
        'OK_cmd
        '
        Me.OK_cmd.BackColor = System.Drawing.SystemColors.Control
        Me.OK_cmd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OK_cmd.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.OK_cmd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OK_cmd.Location = New System.Drawing.Point(239, 356)
        Me.OK_cmd.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_cmd.Name = "OK_cmd"
        Me.OK_cmd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OK_cmd.Size = New System.Drawing.Size(124, 51)
        Me.OK_cmd.TabIndex = 13
        Me.OK_cmd.Text = "終 了"
        Me.OK_cmd.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point)
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(49, 20)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(324, 71)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "　料金を御支払して頂くと、本プログラムの全ソースコードを入手出来ます。御自由に変更されて構いません。" &
    ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("ＭＳ Ｐゴシック", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(46, 124)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(150, 31)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "ライセンスキー　："
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(443, 426)
        Me.ControlBox = False
        Me.Controls.Add(Me.Exe_cmd)
        Me.Controls.Add(Me.Radio3)
        Me.Controls.Add(Me.Radio2)
        Me.Controls.Add(Me.Radio1)
        Me.Controls.Add(Me.PwdKey)
        Me.Controls.Add(Me.OK_cmd)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
