' Stand-in for the ChartFX gauge controls (a renderer, not to be had here): the types and members the
' gauge forms use, as plain properties and collections. A gauge paints its main value and the range of
' its main scale (and the value of each inner digital panel) as text.
Imports System.ComponentModel

Public MustInherit Class BaseGauge
    Inherits Control
    Implements ISupportInitialize

    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public ReadOnly Property Border As New GaugeBorder
    Public Property Palette As Palette
    Public Property Shadow As ShadowEffect
    Public ReadOnly Property Scales As New List(Of Scale)
    Public ReadOnly Property Titles As New List(Of Title)
    Public ReadOnly Property InnerGauges As New List(Of InnerBaseGauge)

    ''' <summary>The first scale marked Main.</summary>
    Public ReadOnly Property MainScale As Scale
        Get
            Return Scales.FirstOrDefault(Function(s) s.Main)
        End Get
    End Property

    ''' <summary>The value of the main scale's first indicator.</summary>
    Public Property MainValue As Double
        Get
            Return MainScale.Indicators(0).Value
        End Get
        Set(value As Double)
            MainScale.Indicators(0).Value = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Paints the main value (six significant digits), the main scale's range and each inner
    ''' digital panel's value as centred lines of text, where the ChartFX control draws the gauge
    ''' itself.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim main As Scale = MainScale
        Dim lines As New List(Of String)
        If main IsNot Nothing Then
            lines.Add(MainValue.ToString("G6"))
            lines.Add(String.Format("{0} - {1}", main.Min, main.Max))
        End If
        For Each panel As InnerDigitalPanel In InnerGauges.OfType(Of InnerDigitalPanel)()
            lines.Add(String.Format("{0}", panel.DigitalPanel.Value))
        Next
        TextRenderer.DrawText(e.Graphics, String.Join(Environment.NewLine, lines), Font, ClientRectangle, ForeColor,
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class VerticalGauge
    Inherits BaseGauge
End Class

Public Class RadialGauge
    Inherits BaseGauge
End Class

Public Class Scale
    Public Property Main As Boolean = True
    Public Property Min As Double
    Public Property Max As Double
    Public ReadOnly Property Indicators As New List(Of Indicator)
    Public ReadOnly Property Stripes As New List(Of RadialStrip)
    Public ReadOnly Property Bar As New ScaleBar
    Public ReadOnly Property Cap As New ScaleCap
    Public ReadOnly Property Tickmarks As New Tickmarks
    Public ReadOnly Property CustomLabels As New CustomLabels
    Public Property AutoScaleInterval As Object
    Public Property Color As Color
    Public Property Size As Single
    Public Property MaxAlwaysDisplayed As Boolean
    Public Property MinAlwaysDisplayed As Boolean
    Public Property Radius As Single
    Public Property StartAngle As Single
    Public Property SweepAngle As Single
    Public Property Thickness As Single
End Class

Public Class LinearScale
    Inherits Scale
End Class

Public Class RadialScale
    Inherits Scale
End Class

Public Class Indicator
    Public Property Value As Double
    Public Property SerializableAnimationSpan As Integer
    Public Property Size As Single
    Public Property Color As Color
    Public Property Style As Object
End Class

Public Class Filler
    Inherits Indicator
End Class

Public Class Needle
    Inherits Indicator
End Class

Public Class Marker
    Inherits Indicator
    Public Property UseRangeColor As RangeType
End Class

Public Class RadialStrip
    Public Property Min As Double
    Public Property Color As Color
    Public Property AlternateColor As Color
    Public Property FillType As StripFillType
    Public Property Radius As Single
    Public Property Thickness As Single
End Class

Public Class Title
    Public Property Text As String
    Public Property Color As Color
    Public ReadOnly Property Layout As New GaugeLayout
End Class

Public MustInherit Class InnerBaseGauge
    Implements ISupportInitialize

    Public ReadOnly Property Layout As New GaugeLayout
    Public Property SerializedSize As Internal.GfxSizeF

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

Public Class InnerDigitalPanel
    Inherits InnerBaseGauge
    Public ReadOnly Property DigitalPanel As New DigitalPanel
End Class

Public Class DigitalPanel
    Inherits Control
    Implements ISupportInitialize

    Public Property Value As Object
    Public ReadOnly Property Appearance As New PanelAppearance
    Public ReadOnly Property Border As New GaugeBorder

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
