<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.GradientLabel1 = New ローテーション管理.GradientLabel()
        Me.VisualTabControl1 = New ローテーション管理.VisualTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DataGridViewEx1 = New ローテーション管理.DataGridViewEx()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDate = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.VisualTabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.DataGridViewEx1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GradientLabel1
        '
        Me.GradientLabel1.AutoSize = False
        Me.GradientLabel1.Location = New System.Drawing.Point(12, 4)
        Me.GradientLabel1.Name = "GradientLabel1"
        Me.GradientLabel1.Size = New System.Drawing.Size(400, 32)
        Me.GradientLabel1.TabIndex = 0
        Me.GradientLabel1.xText = "ローテーション管理"
        '
        'VisualTabControl1
        '
        Me.VisualTabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisualTabControl1.Controls.Add(Me.TabPage1)
        Me.VisualTabControl1.Location = New System.Drawing.Point(12, 42)
        Me.VisualTabControl1.Name = "VisualTabControl1"
        Me.VisualTabControl1.SelectedIndex = 0
        Me.VisualTabControl1.Size = New System.Drawing.Size(560, 300)
        Me.VisualTabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DataGridViewEx1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(552, 274)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "データ入力"
        '
        'DataGridViewEx1
        '
        Me.DataGridViewEx1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.DataGridViewEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewEx1.Name = "DataGridViewEx1"
        Me.DataGridViewEx1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "課名"
        Me.Column1.Name = "Column1"
        '
        'Column2
        '
        Me.Column2.HeaderText = "開始時刻"
        Me.Column2.Name = "Column2"
        '
        'Column3
        '
        Me.Column3.HeaderText = "終了時刻"
        Me.Column3.Name = "Column3"
        '
        'Column4
        '
        Me.Column4.HeaderText = "必要人員数"
        Me.Column4.Name = "Column4"
        '
        'btnDate
        '
        Me.btnDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDate.Location = New System.Drawing.Point(12, 350)
        Me.btnDate.Name = "btnDate"
        Me.btnDate.Size = New System.Drawing.Size(120, 28)
        Me.btnDate.TabIndex = 2
        Me.btnDate.Text = "開始年月の変更"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Image = Global.ローテーション管理.My.Resources.Resources.HELP16
        Me.btnHelp.Location = New System.Drawing.Point(544, 350)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(28, 28)
        Me.btnHelp.TabIndex = 3
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 390)
        Me.Controls.Add(Me.GradientLabel1)
        Me.Controls.Add(Me.VisualTabControl1)
        Me.Controls.Add(Me.btnDate)
        Me.Controls.Add(Me.btnHelp)
        Me.Name = "frmMain"
        Me.Text = "ローテーション管理"
        Me.VisualTabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.DataGridViewEx1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GradientLabel1 As ローテーション管理.GradientLabel
    Friend WithEvents VisualTabControl1 As ローテーション管理.VisualTabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents DataGridViewEx1 As ローテーション管理.DataGridViewEx
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDate As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
End Class
