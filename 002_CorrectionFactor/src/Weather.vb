Imports System.Math

Public Class Weather

    Private _CF As Single

    ''' <summary>
    ''' With every reading at zero, CF returns 0 and CalculateWeather throws at its first Decimal
    ''' division, so ABP must be set before calling it. Day and Time both start at the same current
    ''' moment.
    ''' </summary>
    Public Sub New()
        Me.Time = Now
        Me.Day = Now
        Me.ABP = 0
        Me.TEMP = 0
        Me.RH = 0
        Me.AA = 0
        Me.AH = 0
        Me.GR = 0
        Me.VP = 0
        Me.DP = 0
        Me.ADR = 0
        Me.DA = 0
        Me.PA = 0
        Me.WD = 0
        Me.WS = 0
        Me.WG = 0
        Me.AL = 0
        Me._CF = 0
        Me.NorlaVikCF = 0
    End Sub

    Public Property Day As DateTime
    Public Property Time As DateTime
    Public Property ABP As Single
    Public Property TEMP As Single
    Public Property RH As Single
    Public Property AA As Single
    Public Property AH As Single
    Public Property GR As Single
    Public Property VP As Single
    Public Property DP As Single
    Public Property ADR As Single
    Public Property DA As Single
    Public Property PA As Single
    Public Property WD As Single
    Public Property WS As Single
    Public Property WG As Single
    Public Property AL As Single

    Public Property NorlaVikCF As Single

    ''' <summary>
    ''' ABP, TEMP, RH, WD, WS, WG and AL print unrounded. The derived values round away from zero to
    ''' 0 or 3 decimals, so a DP of 45.5 prints as 46.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return String.Format("ABP={0} Temp={1} RH={2} AA={3} AH={4} GR={5} VP={6} DP={7} ADR={8} DA={9} PA={10} WD={11} WS={12} WG={13} AL={14}",
                             ABP, TEMP, RH, Round(AA, 0, MidpointRounding.AwayFromZero), Round(AH, 3, MidpointRounding.AwayFromZero), Round(GR, 0, MidpointRounding.AwayFromZero), Round(VP, 3, MidpointRounding.AwayFromZero),
                             Round(DP, 0, MidpointRounding.AwayFromZero), Round(ADR, 3, MidpointRounding.AwayFromZero), Round(DA, 0, MidpointRounding.AwayFromZero), Round(PA, 0, MidpointRounding.AwayFromZero),
                             WD, WS, WG, AL)
    End Function

    ''' <summary>
    ''' Reads VP, so CalculateWeather must run first. Otherwise VP is 0 and Term3 is 1, leaving
    ''' humidity out.
    ''' </summary>
    Public ReadOnly Property CF As Double
        Get
            Try
                If ABP = 0 Then Return 0
                ' At TEMP 60, ABP 29.92 and VP 0, every term is 1 and CF is 1.
                Dim Term1 As Double = Sqrt((459.7 + TEMP) / 519.7)
                Dim Term2 As Double = 29.92 / ABP
                ' As VP nears ABP this term grows without bound.
                Dim Term3 As Double = ABP / (ABP - VP)
                Return Term1 * Term2 * Term3
            Catch ex As Exception
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Recomputes DP, VP, AH, PA, AA, GR, ADR, DA and NorlaVikCF from ABP, TEMP and RH. WD, WS, WG
    ''' and AL are left untouched. VP must come before AH, and the ratio tmp must come before PA,
    ''' AA, ADR and DA.
    ''' </summary>
    Public Sub CalculateWeather()
        Dim tmppresstemp As Decimal
        Dim tmptemp As Decimal
        Dim celsius As Decimal
        Dim tmppercent As Decimal
        Dim temp As Decimal
        Dim temp2 As Decimal

        ' Equals 1 at ABP 29.92. This variable is overwritten at 127 and 135.
        tmppresstemp = CDec(ABP) / 29.92D
        tmptemp = 1.06804D - (CDec(Me.TEMP) / 881.7564589D)
        ' Celsius, so 77 °F gives 25.
        celsius = 0.5555556F * (Me.TEMP - 32)
        ' Dryness fraction. At RH 100 it is 0, every correction term drops out, and DP equals
        ' TEMP.
        tmppercent = 1 - 0.01F * RH

        ' Starts from celsius minus three humidity corrections, then converts back through ×1.8 +
        ' 32. At RH 100 and 77 °F this gives 25 × 1.8 + 32 = 77.
        temp = celsius - ((14.55D + (0.114D * celsius)) * tmppercent)
        temp2 = (2.5D + (0.007D * celsius)) * tmppercent
        temp = temp - CDec(temp2 ^ 3)
        temp2 = (15.9D + (0.117D * celsius)) * CDec(tmppercent ^ 14)
        temp = temp - temp2
        temp = temp * 1.8D
        DP = temp + 32

        ' Grows linearly with RH, so RH 0 gives a VP of 0.
        temp = 1.0007F + 0.00011716898F * ABP
        temp = temp * 0.1804903D
        temp = temp * CDec(Exp((17.502D * celsius) / (240.9D + celsius)))
        temp = temp * 0.01D * CDec(RH)
        VP = temp

        Dim tmp As Decimal
        ' ABP must be nonzero and differ from VP. These Decimal divisions throw, where CF returns
        ' 0 instead.
        tmp = temp / (CDec(ABP) - temp)
        AH = tmp * 100

        ' Reduces to 1 − VP/(ABP − VP). With ABP 30 and VP 0.6, AH is about 2.04 and tmp is about
        ' 0.9796.
        tmp = (CDec(ABP) - (CDec(ABP) * tmp)) / CDec(ABP)

        Dim densityRatio As Decimal
        ' At ABP 29.92, TEMP 60 and VP 0, each of the three factors is about 1.
        densityRatio = tmppresstemp * tmptemp * tmp
        ' 29.92 × ABP/29.92, so PA's cubic is fed ABP itself.
        tmppercent = 29.92D * tmppresstemp
        temp2 = CDec(tmppercent ^ 2)
        ' PA, AA and DA share this cubic, each fed a different pressure. At 29.92 it gives about
        ' -1.
        PA = (49526.5D - (2776.38D * tmppercent) + (50.6445D * temp2)) - (0.440397D * tmppercent * temp2)
        tmppercent = 29.92D * densityRatio
        temp2 = CDec(tmppercent ^ 2)
        AA = (49526.5D - (2776.38D * tmppercent) + (50.6445D * temp2)) - (0.440397D * tmppercent * temp2)

        GR = CSng(2.712248F * RH * Exp(0.0355669F * Me.TEMP)) / ABP

        ' Replaces the old pressure ratio with a cubic in ABP.
        tmppercent = ABP ^ 2
        tmppresstemp = (0.295366D - (0.00950999D * CDec(ABP)) + (0.00162101D * tmppercent)) - (0.0000172464D * CDec(ABP) * tmppercent)
        ' At 59 °F this factor is about 1.0.
        tmptemp = 1.13613D - (0.0022688D * (CDec(Me.TEMP) + 1))
        ADR = tmppresstemp * tmptemp * tmp
        ' DA's cubic input equals 29.92 × ADR.
        tmppercent = 29.92D * tmppresstemp * tmptemp * tmp
        temp2 = CDec(tmppercent ^ 2)
        DA = (49526.5D - (2776.38D * tmppercent) + (50.6445D * temp2)) - (0.440397D * tmppercent * temp2)

        ' temp still holds VP from 102.
        tmppresstemp = 29.235D / (CDec(ABP) - temp)
        ' Equals 1 at 25 °C.
        tmptemp = Sqrt((celsius + 273) / 298)
        Dim tmp1 As Decimal
        ' When ABP − VP is 29.235 at 25 °C, both factors are 1 and the result is (1.18 − 0.18) ×
        ' 1.0416 = 1.0416.
        tmp1 = ((1.18D * (tmppresstemp * tmptemp)) - 0.18D) * 1.0416D

        ' Unlike CF, this value is stored, so it goes stale until CalculateWeather runs again.
        NorlaVikCF = tmp1

    End Sub

End Class
