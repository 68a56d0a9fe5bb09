''' <summary>
''' Holds one bar's settings as read-write properties: row text, FromTime and ToTime, the Kyukei
''' count, a normal Color and a HoverColor, and an Index. The constructor takes all seven in that
''' order and stores each unchecked, so a ToTime before FromTime is kept.
''' </summary>
Public Class BarInformation
    '課名
    Public Property RowText As String
    '開始項目
    Public Property FromTime As DateTime
    '終了項目
    Public Property ToTime As DateTime
    '必要人員数
    Public Property Kyukei As Integer
    '色
    Public Property Color As Color
    Public Property HoverColor As Color

    Public Property Index As Integer
    '課名,開始時刻,終了時刻,必要人員数,,色,色

    Public Sub New(rowText As String, fromTime As DateTime, totime As DateTime, kyukei As Integer,
                   color As Color, hoverColor As Color, index As Integer)
        Me.RowText = rowText
        Me.FromTime = fromTime
        Me.ToTime = totime
        Me.Kyukei = kyukei
        Me.Color = color
        Me.HoverColor = hoverColor
        Me.Index = index
    End Sub

End Class
