' Holds one weather reading and derives further air values from its pressure (ABP), Fahrenheit
' temperature (TEMP) and relative humidity (RH). A caller sets those three, then calls
' CalculateWeather, which writes DP, VP, AH, PA, AA, GR, ADR, DA and AltaLabCF through their
' setters. CF is computed on each read from ABP, TEMP and VP, so it matches the inputs only after
' CalculateWeather has run. Day, Time, WD, WS, WG and AL are only stored and shown by ToString.
' The calculations mix Decimal, Single and Double and convert between them explicitly, as Option
' Strict requires.
Option Explicit On
Option Strict On
Option Infer Off

Imports System.Math

Public Class Weather
    ''' <summary>
    ''' Time and Day both start as the moment the object is built, with date and time of day, until
    ''' a caller sets them.
    ''' </summary>
    Private _Time As Date = Now
    Private _Day As Date = Now
    Private _ABP As Single = 0
    Private _TEMP As Single = 0
    Private _RH As Single = 0
    Private _AA As Single = 0
    Private _AH As Single = 0
    Private _GR As Single = 0
    Private _VP As Single = 0
    Private _DP As Single = 0
    Private _ADR As Single = 0
    Private _DA As Single = 0
    Private _PA As Single = 0
    Private _WD As Single = 0
    Private _WS As Single = 0
    Private _WG As Single = 0
    Private _AL As Single = 0
    Private _CF As Single = 0
    Private _AltaLabCF As Single = 0


    Public Property Day() As Date
        Get
            Return _Day
        End Get
        Set(ByVal value As Date)
            _Day = value
        End Set
    End Property
    Public Property Time() As Date
        Get
            Return _Time
        End Get
        Set(ByVal value As Date)
            _Time = value
        End Set
    End Property
    Public Property ABP() As Single
        Get
            Return _ABP
        End Get
        Set(ByVal value As Single)
            _ABP = value
        End Set
    End Property
    Public Property TEMP() As Single
        Get
            Return _TEMP
        End Get
        Set(ByVal value As Single)
            _TEMP = value
        End Set
    End Property
    Public Property RH() As Single
        Get
            Return _RH
        End Get
        Set(ByVal value As Single)
            _RH = value
        End Set
    End Property
    Public Property AA() As Single
        Get
            Return _AA
        End Get
        Set(ByVal value As Single)
            _AA = value
        End Set
    End Property
    Public Property AH() As Single
        Get
            Return _AH
        End Get
        Set(ByVal value As Single)
            _AH = value
        End Set
    End Property
    Public Property GR() As Single
        Get
            Return _GR
        End Get
        Set(ByVal value As Single)
            _GR = value
        End Set
    End Property
    Public Property VP() As Single
        Get
            Return _VP
        End Get
        Set(ByVal value As Single)
            _VP = value
        End Set
    End Property
    Public Property DP() As Single
        Get
            Return _DP
        End Get
        Set(ByVal value As Single)
            _DP = value
        End Set
    End Property
    Public Property ADR() As Single
        Get
            Return _ADR
        End Get
        Set(ByVal value As Single)
            _ADR = value
        End Set
    End Property
    Public Property DA() As Single
        Get
            Return _DA
        End Get
        Set(ByVal value As Single)
            _DA = value
        End Set
    End Property
    Public Property PA() As Single
        Get
            Return _PA
        End Get
        Set(ByVal value As Single)
            _PA = value
        End Set
    End Property
    Public Property WD() As Single
        Get
            Return _WD
        End Get
        Set(ByVal value As Single)
            _WD = value
        End Set
    End Property
    Public Property WS() As Single
        Get
            Return _WS
        End Get
        Set(ByVal value As Single)
            _WS = value
        End Set
    End Property
    Public Property WG() As Single
        Get
            Return _WG
        End Get
        Set(ByVal value As Single)
            _WG = value
        End Set
    End Property
    Public Property AL() As Single
        Get
            Return _AL
        End Get
        Set(ByVal value As Single)
            _AL = value
        End Set
    End Property
    Public Property AltaLabCF() As Single
        Get
            Return _AltaLabCF
        End Get
        Set(ByVal value As Single)
            _AltaLabCF = value
        End Set
    End Property
    Public ReadOnly Property CF() As Double
        Get
            ' Assigning to CF inside its own Get sets the value that the later Return CF hands
            ' back; any exception gives 0.
            Try
                If ABP = 0 Then
                    Return 0
                End If
                ' With TEMP = 60, ABP = 29.92 and VP = 0, every factor is 1, so CF = 1; a higher
                ' temperature or a lower pressure raises it.
                CF = Sqrt((459.7 + TEMP) / 519.7) * (29.92 / ABP) * (ABP / (ABP - VP))
            Catch ex As Exception
                Return 0
            End Try
            Return CF
        End Get
    End Property


    ''' <summary>
    ''' ABP must be nonzero, because the Decimal divisions by ABP below throw DivideByZeroException,
    ''' and nothing here catches it.
    ''' </summary>
    Public Sub CalculateWeather() ' Calculate weather from ABP, TEMP and RH
        Dim pressureRatio As Decimal = CDec(ABP) / 29.92D
        Dim temperatureRatio As Decimal = 1.06804D - (CDec(TEMP) / 881.7564589D)
        ' Treats TEMP as Fahrenheit: 50 gives 0.5555556 * 18 = 10 Celsius; the dew point is worked
        ' in Celsius and converted back at the end.
        Dim celsius As Decimal = CDec(0.5555556F * (TEMP - 32.0F))
        Dim dryness As Decimal = CDec(1.0F - (0.01F * RH))
        ' dryness is the missing share of saturation; at RH = 100 it is 0, every correction term
        ' vanishes, and DP equals TEMP.
        Dim dewPoint As Decimal = celsius - ((14.55D + (0.114D * celsius)) * dryness)
        Dim e1 As Decimal = (2.5D + (0.007D * celsius)) * dryness
        ' VB's ^ operator returns Double, so its result is converted back with CDec before it is
        ' mixed with Decimal.
        dewPoint = dewPoint - CDec(e1 ^ 3)
        e1 = (15.9D + (0.117D * celsius)) * CDec(dryness ^ 14)
        dewPoint = dewPoint - e1
        dewPoint = dewPoint * 1.8D

        DP = CSng(dewPoint + 32)

        ' Calculate VP 

        Dim vaporPressure As Decimal = CDec(1.0007F + (0.00011716898F * ABP))
        vaporPressure = vaporPressure * 0.1804903D
        ' At 0 Celsius the exponent is 0, so this factor is 1 and VP is just the pressure term
        ' times RH / 100.
        vaporPressure = vaporPressure * CDec(Math.Exp(CDbl(17.502D * celsius / (240.9D + celsius))))
        vaporPressure = vaporPressure * 0.01D * CDec(RH)
        VP = CSng(vaporPressure)

        ' Calculate AH from ABP, TEMP, RH
        Dim vaporRatio As Decimal = vaporPressure / (CDec(ABP) - vaporPressure)
        ' AH is vapor pressure over dry pressure, in percent; with RH = 0, VP and AH are both 0.
        AH = CSng(vaporRatio * 100D)
        ' Equals 1 - vaporRatio, the dry share of the pressure.
        Dim dryRatio As Decimal = (CDec(ABP) - (CDec(ABP) * vaporRatio)) / CDec(ABP)
        ' Scales standard pressure by the measured pressure, a temperature factor and the dry
        ' share; AA is derived from it.
        Dim density As Decimal = pressureRatio * temperatureRatio * dryRatio

        ' Calculate AA from ABP, TEMP, RH
        Dim dc As Decimal = 29.92D * pressureRatio
        e1 = CDec(dc ^ 2)
        ' dc here equals ABP, since pressureRatio was ABP / 29.92; the same cubic is reused for AA
        ' and DA with other inputs.
        PA = CSng(49526.5D - 2776.38D * dc + 50.6445D * e1 - 0.440397D * dc * e1)
        dc = 29.92D * density
        e1 = CDec(dc ^ 2)
        AA = CSng(49526.5D - 2776.38D * dc + 50.6445D * e1 - 0.440397D * dc * e1)
        ' Single arithmetic, so a zero ABP would give infinity here, though the Decimal divisions
        ' above fail first.
        GR = CSng(2.712248F * RH * Math.Exp(0.0355669F * TEMP)) / ABP

        Dim abpSquared As Decimal = CDec(ABP ^ 2)
        Dim alFactor As Decimal = (0.295366D - (0.00950999D * CDec(ABP)) + (0.00162101D * abpSquared) - (0.0000172464D * CDec(ABP) * abpSquared))
        dc = (1.13613D - (0.0022688D * (CDec(TEMP) + 1)))
        ADR = CSng(alFactor * dc * dryRatio)

        ' Equals 29.92 * ADR at full Decimal precision, so DA is the shared cubic applied to ADR
        ' scaled to pressure.
        dc = 29.92D * alFactor * dc * dryRatio
        e1 = CDec(dc ^ 2)
        DA = CSng(49526.5D - 2776.38D * dc + 50.6445D * e1 - 0.440397D * dc * e1)

        Dim dryPressureRatio As Decimal = 29.235D / (CDec(ABP) - vaporPressure)
        Dim kelvinRatio As Decimal = CDec(Math.Sqrt(CDbl((celsius + 273) / 298)))
        ' When dryPressureRatio * kelvinRatio = 1, this gives (1.18 - 0.18) * 1.0416 = 1.0416.
        Dim alcf As Decimal = ((1.18D * (dryPressureRatio * kelvinRatio)) - 0.18D) * 1.0416D


        AltaLabCF = CSng(alcf)
    End Sub
    ''' <summary>
    ''' AA, GR, DP, DA and PA are rounded to whole numbers and AH, VP and ADR to three places,
    ''' halves away from zero; the other values print unrounded in the current culture.
    ''' </summary>
    Public Overloads Overrides Function ToString() As String
        Return $"ABP={ABP} Temp={TEMP} RH={RH} AA={Math.Round(CDbl(AA), 0, MidpointRounding.AwayFromZero)} AH={Math.Round(CDbl(AH), 3, MidpointRounding.AwayFromZero)} GR={Math.Round(CDbl(GR), 0, MidpointRounding.AwayFromZero)} VP={Math.Round(CDbl(VP), 3, MidpointRounding.AwayFromZero)} DP={Math.Round(CDbl(DP), 0, MidpointRounding.AwayFromZero)} ADR={Math.Round(CDbl(ADR), 3, MidpointRounding.AwayFromZero)} DA={Math.Round(CDbl(DA), 0, MidpointRounding.AwayFromZero)} PA={Math.Round(CDbl(PA), 0, MidpointRounding.AwayFromZero)} WD={WD} WS={WS} WG={WG} AL={AL}"
    End Function


End Class
