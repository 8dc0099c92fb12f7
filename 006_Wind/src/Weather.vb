Option Strict Off
Option Explicit On

Public Class Weather

	Public Property Time() As Date = Now()
	Public Property Day() As Date = Now()
	Public Property ABP() As Single = 0
	Public Property TEMP() As Single = 0
	Public Property RH() As Single = 0
	Public Property AA() As Single = 0 'Air Altitude
	Public Property AH() As Single = 0
	Public Property GR() As Single = 0 'Gradiant (Light Rays)
	Public Property VP() As Single = 0 'Vapor Pressure (mb & in. Hg)
	Public Property DP() As Single = 0
	Public Property ADR() As Single = 0
	Public Property DA() As Single = 0 'Density Altitude
	Public Property PA() As Single = 0 'Preasure Altitude
	Public Property WD() As Single = 0 'Wind Direction
	Public Property WS() As Single = 0 'Wind Speed
	Public Property WG() As Single = 0 'Wind Gust
	Public Property AL() As Single = 0
    Public Property AltaLabCF() As Single = 0

	Private _CF As Single = 0
	''' <summary>
	''' Returns 0 when ABP is 0. At 60 °F, 29.92 in. Hg and no vapour pressure each factor is 1, so
	''' CF is 1.
	''' </summary>
	Public ReadOnly Property CF As Double
		Get
			Try
				If ABP = 0 Then Return 0
				Dim A As Double = Math.Sqrt((459.7 + TEMP) / 519.7)
				Dim B As Double = (29.92 / ABP)
				Dim C As Double = (ABP / (ABP - VP))
				Return A * B * C
			Catch ex As Exception
				Return 0
			End Try
		End Get
    End Property

    ''' <summary>
    ''' Expects ABP in in. Hg, TEMP in °F and RH in percent. A zero ABP throws DivideByZeroException
    ''' at the Decimal division for DryRatio.
    ''' </summary>
    Public Sub CalculateWeather()

        'local barometric pressure as a ratio of the standard 29.92 in. Hg
        Dim A As Decimal = CDec(ABP) / 29.92D
        ' Close to 1 at 59 °F (about 1.001).
        Dim B As Decimal = 1.06804D - CDec(TEMP) / 881.7564589D

        'Converts Fahrenheit to Celsuis = (°F – 32) x 0.5555556
        Dim RHTEMP2 As Decimal = 0.5555556F * (TEMP - 32)

        'dewpoint temp
        'VB wants a double for the ^ so the values are converted to and from a double.
        Dim X As Decimal = 1 - 0.01F * RH
        ' Dew point is worked in Celsius. At RH 100, X is 0 and DP comes back equal to TEMP.
        Dim DPTemp As Decimal = RHTEMP2 - (14.55D + 0.114D * RHTEMP2) * X
        Dim Y As Decimal = (2.5D + 0.007D * RHTEMP2) * X
        DPTemp = DPTemp - CDec(Y ^ 3)
        Y = (15.9D + 0.117D * RHTEMP2) * CDec(X ^ 14)
        DPTemp = DPTemp - Y
        DPTemp = DPTemp * 1.8D
        DP = DPTemp + 32

        'vapor pressure in in. Hg, VP = (RH * VPsat) / 100
        Dim VPSat As Decimal = 1.0007F + 0.00011716898F * ABP
        VPSat = VPSat * 0.1804903D
        VPSat = VPSat * CDec(Math.Exp(17.502D * RHTEMP2 / (240.9D + RHTEMP2)))
        VPSat = VPSat * 0.01D * CDec(RH)
        VP = VPSat

        Dim I As Decimal = VPSat / (CDec(ABP) - VPSat)
        AH = I * 100

        ' Equals 1 - I.
        Dim DryRatio As Decimal = (CDec(ABP) - CDec(ABP) * I) / CDec(ABP)
        Dim DensityRatio As Decimal = A * B * DryRatio

        'pressure altitude
        X = 29.92D * A
        Y = CDec(X ^ 2)
        ' The same polynomial gives PA, AA and DA from a pressure in in. Hg. X = 29.92 gives about
        ' 0.
        PA = 49526.5D - 2776.38D * X + 50.6445D * Y - 0.440397D * X * Y

        'air altitude
        X = 29.92D * DensityRatio
        Y = CDec(X ^ 2)
        AA = 49526.5D - 2776.38D * X + 50.6445D * Y - 0.440397D * X * Y

        GR = CSng(2.712248F * RH * Math.Exp(0.0355669F * TEMP)) / ABP

        'ADR is the relative density and the temp
        Dim ABP2 As Decimal = CDec(ABP ^ 2)
        ' A and B are reused from here on, so DensityRatio must be computed before this point.
        A = 0.295366D - 0.00950999D * CDec(ABP) + 0.00162101D * ABP2 - 0.0000172464D * CDec(ABP) * ABP2
        B = 1.13613D - 0.0022688D * (CDec(TEMP) + 1)
        ADR = A * B * DryRatio

        'density altitude
        X = 29.92D * A * B * DryRatio
        Y = CDec(X ^ 2)
        DA = 49526.5D - 2776.38D * X + 50.6445D * Y - 0.440397D * X * Y

        ' A and B are reused again. B works in kelvin against 298.
        A = 29.235D / (CDec(ABP) - VPSat)
        B = CDec(Math.Sqrt((RHTEMP2 + 273) / 298))

        Dim SX As Decimal = (1.18D * (A * B) - 0.18D) * 1.0416D

        AltaLabCF = SX

    End Sub
     
    Public Overrides Function ToString() As String
        Return String.Format("ABP={0} Temp={1} RH={2} AA={3} AH={4} GR={5} VP={6} DP={7} ADR={8} DA={9} PA={10} WD={11} WS={12} WG={13} AL={14}", ABP, TEMP, RH, Math.Round(AA, 0, MidpointRounding.AwayFromZero), Math.Round(AH, 3, MidpointRounding.AwayFromZero), Math.Round(GR, 0, MidpointRounding.AwayFromZero), Math.Round(VP, 3, MidpointRounding.AwayFromZero), Math.Round(DP, 0, MidpointRounding.AwayFromZero), Math.Round(ADR, 3, MidpointRounding.AwayFromZero), Math.Round(DA, 0, MidpointRounding.AwayFromZero), Math.Round(PA, 0, MidpointRounding.AwayFromZero), WD, WS, WG, AL)
    End Function
End Class
