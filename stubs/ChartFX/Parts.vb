' Stand-in for the ChartFX gauge controls: the parts, styles and settings the gauge designers set,
' held as plain values.
Public Class GaugeBorder
    Public Property Style As Object
    Public Property Visible As Boolean = True
End Class

Public Class ScaleBar
    Public Property Color As Color
    Public Property Visible As Boolean = True
    Public ReadOnly Property Border As New GaugeBorder
End Class

Public Class ScaleCap
    Public Property Color As Color
    Public Property Size As Single
    Public Property Style As RadialCapStyle
    Public Property Visible As Boolean = True
End Class

Public Class Tickmarks
    Public Property Color As Color
    Public ReadOnly Property Format As New TickmarkFormat
    Public ReadOnly Property Major As New Tickmark
    Public ReadOnly Property Medium As New Tickmark
    Public ReadOnly Property Minor As New Tickmark
End Class

Public Class TickmarkFormat
    Public Property Decimals As Integer
End Class

Public Class Tickmark
    Public Property Color As Color
    Public Property Size As Single
    Public Property [Step] As Double
    Public Property Style As TickmarkStyle
    Public Property Visible As Boolean = True
    Public ReadOnly Property Label As New TickmarkLabel
End Class

Public Class TickmarkLabel
    Public Property Orientation As LabelOrientation
    Public Property Position As Position
End Class

Public Class CustomLabels
    Public Property SerializedValue As String
End Class

Public Class GaugeLayout
    Public Property Alignment As ContentAlignment
    Public Property Target As LayoutTarget
    Public Property SerializableAnchorPoint As Internal.GfxPointF
End Class

Public Class PanelAppearance
    Public Property Color As Color
End Class

''' <summary>A look picked by its name.</summary>
Public MustInherit Class NamedStyle
    Protected Sub New(name As String)
        Me.Name = name
    End Sub

    Public ReadOnly Property Name As String
End Class

Public Class Palette
    Inherits NamedStyle
    Public Sub New(name As String)
        MyBase.New(name)
    End Sub
End Class

Public Class LinearBorderStyle
    Inherits NamedStyle
    Public Sub New(name As String)
        MyBase.New(name)
    End Sub
End Class

Public Class RadialBorderStyle
    Inherits NamedStyle
    Public Sub New(name As String)
        MyBase.New(name)
    End Sub
End Class

Public Class RadialCapStyle
    Inherits NamedStyle
    Public Sub New(name As String)
        MyBase.New(name)
    End Sub
End Class

Public Class TickmarkStyle
    Inherits NamedStyle
    Public Sub New(name As String)
        MyBase.New(name)
    End Sub
End Class

Public Class FillerStyle
    Inherits NamedStyle
    Public Sub New(name As String)
        MyBase.New(name)
    End Sub
End Class

Public Class NeedleStyle
    Inherits NamedStyle
    Public Sub New(name As String)
        MyBase.New(name)
    End Sub
End Class

Public Class MarkerStyle
    Inherits NamedStyle
    Public Sub New(name As String)
        MyBase.New(name)
    End Sub
End Class

Public Enum ShadowEffect
    Outset
    Medium
    DownRight
    Glass
End Enum

Public Enum LabelOrientation
    PerpendicularToScale
End Enum

Public Enum Position
    InsideEndScale
End Enum

Public Enum StripFillType
    MaxValue
End Enum

Public Enum LayoutTarget
    Gauge
End Enum

Public Enum RangeType
    Bars
End Enum

Namespace Internal
    Public Structure GfxPointF
        Public Sub New(x As Single, y As Single)
            Me.X = x
            Me.Y = y
        End Sub

        Public ReadOnly Property X As Single
        Public ReadOnly Property Y As Single
    End Structure

    Public Structure GfxSizeF
        Public Sub New(width As Single, height As Single)
            Me.Width = width
            Me.Height = height
        End Sub

        Public ReadOnly Property Width As Single
        Public ReadOnly Property Height As Single
    End Structure
End Namespace
