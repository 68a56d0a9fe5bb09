' Renders the label's text with a two-colour linear gradient brush, optionally behind a black copy
' offset in one of six directions as a shadow. Every property setter stores its value and calls
' Invalidate, so each change ends in OnPaint. OnPaint measures the text, may resize the control,
' and draws through a Graphics from CreateGraphics instead of the one in the paint arguments. That
' Graphics is first made in the constructor and replaced on every paint.
Imports System.ComponentModel

Public Class GradientLabel
#Region "Property"
    Private UserText As String = "Gradient Control Beta"
    Private xGra As Graphics
    Private BS As Color = Color.WhiteSmoke
    Private BE As Color = Color.BlueViolet
    Private IsGradient As Boolean = True
    Private IsShawdo As Boolean = True
    Private Style As Drawing2D.LinearGradientMode
    Private xContrast As Integer = 5
    Private e As PaintEventArgs

    Private ShoPos As ShadowPostion

    Public Enum Styles
        ' Numbered as the LinearGradientMode of the same direction, which ColorStyle converts to.
        Backward = 3
        Forward = 2
        Horizantol = 0
        Vertical = 1
    End Enum

    Public Enum ShadowPostion
        Up = 0
        Down = 1
        Left = 2
        LeftHalf = 3
        Right = 4
        RightHalf = 5
    End Enum

    <Category("Gradient Control"), Description("Set The Text For User")> _
    Public Property xText() As String
        Get
            Return UserText
        End Get
        Set(ByVal value As String)
            UserText = value
            ' Nothing compares equal to an empty string in VB, so both null and empty text become
            ' a single space, leaving MeasureString a character to measure.
            If UserText = "" Then
                UserText = " "
            End If
            Me.Invalidate()
        End Set
    End Property

    <Category("Gradient Control")> _
    Public Property ColorStyle() As Styles
        Get
            Return Style
        End Get
        Set(ByVal value As Styles)
            Style = value
            Me.Invalidate()
        End Set
    End Property

    <Category("Gradient Control")> _
    Public Property SetContrast() As Integer
        Get
            Return xContrast
        End Get
        Set(ByVal value As Integer)
            ' TextContrast takes 0 to 12; a value outside that range only shows an error box, and
            ' the previous contrast stays.
            If value < 0 Or value > 12 Then
                MsgBox("Invalid Value", MsgBoxStyle.Critical)
            Else
                xContrast = value
                Me.Invalidate()
            End If
        End Set
    End Property

    <Category("Gradient Control")> _
    Public Property FirstColor() As Color
        Get
            Return BS
        End Get
        Set(ByVal value As Color)
            BS = value
            Me.Invalidate()
        End Set
    End Property

    <Category("Gradient Control")> _
    Public Property LastColor() As Color
        Get
            Return BE
        End Get
        Set(ByVal value As Color)
            BE = value
            Me.Invalidate()
        End Set
    End Property

    <Category("Gradient Control")> _
    Public Property ShowGradient() As Boolean
        Get
            Return IsGradient
        End Get
        Set(ByVal value As Boolean)
            IsGradient = value
            Me.Invalidate()
        End Set
    End Property

    <Category("Gradient Control")> _
    Public Property ShowShawdo() As Boolean
        Get
            Return IsShawdo
        End Get
        Set(ByVal value As Boolean)
            IsShawdo = value
            Me.Invalidate()
        End Set
    End Property

    <Category("Gradient Control")> _
    Public Property ShadowPos() As ShadowPostion
        Get
            Return ShoPos
        End Get
        Set(ByVal value As ShadowPostion)
            ShoPos = value
            Me.Invalidate()
        End Set
    End Property

#End Region

    Public Sub New()

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()
        ' This Graphics serves only the first MeasureString; OnPaint disposes it and takes a new
        ' one on each paint.
        xGra = Me.CreateGraphics
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub


    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        ' Any exception while painting is swallowed, so a failed paint simply leaves the text
        ' partly or wholly undrawn.
        Try
            ' With ShowGradient off nothing is drawn at all, not even plain text.
            If IsGradient Then
                ' Measured with the Graphics left from the previous paint; with AutoSize on, the
                ' control takes exactly this size.
                Dim SF As SizeF = xGra.MeasureString(UserText, Me.Font)
                If Me.AutoSize Then
                    Me.Size = SF.ToSize
                End If
                ' The old Graphics is released and a new one taken after any resize above, so the
                ' draws below go through a fresh one.
                xGra.Dispose()
                xGra = Me.CreateGraphics
                ' The gradient spans the measured text box from the top-left corner, so the first
                ' colour starts at the text's near edge and the last ends at its far edge,
                ' whatever the control's size.
                Dim LGB As New System.Drawing.Drawing2D.LinearGradientBrush(New RectangleF(0, 0, SF.Width, SF.Height), BS, BE, Style)

                xGra.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
                xGra.SmoothingMode = Drawing2D.SmoothingMode.HighQuality
                xGra.TextContrast = xContrast
                ' The main text sits at (0,5), and each shadow is the same text in black offset
                ' from it: Up 2 px higher, Down 2 px lower, Left 3 px and LeftHalf 1 px left,
                ' Right 3 px and RightHalf 2 px right. It is drawn first so the gradient text
                ' covers it.
                If IsShawdo Then
                    If ShoPos = ShadowPostion.Up Then
                        xGra.DrawString(UserText, Me.Font, Brushes.Black, 0, 3)
                    End If
                    If ShoPos = ShadowPostion.Down Then
                        xGra.DrawString(UserText, Me.Font, Brushes.Black, 0, 7)
                    End If
                    If ShoPos = ShadowPostion.Left Then
                        xGra.DrawString(UserText, Me.Font, Brushes.Black, -3, 5)
                    End If
                    If ShoPos = ShadowPostion.LeftHalf Then
                        xGra.DrawString(UserText, Me.Font, Brushes.Black, -1, 5)
                    End If
                    If ShoPos = ShadowPostion.Right Then
                        xGra.DrawString(UserText, Me.Font, Brushes.Black, 3, 5)
                    End If
                    If ShoPos = ShadowPostion.RightHalf Then
                        xGra.DrawString(UserText, Me.Font, Brushes.Black, 2, 5)
                    End If
                End If
                xGra.DrawString(UserText, Me.Font, LGB, 0, 5)
                LGB.Dispose()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reapplies the current size and invalidates, so the text is redrawn after every size change.
    ''' </summary>
    Private Sub GradientLabel_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim Rec As New Size(Me.Width, Me.Height)
        Me.Width = Rec.Width
        Me.Height = Rec.Height
        Me.Invalidate()
    End Sub
End Class
