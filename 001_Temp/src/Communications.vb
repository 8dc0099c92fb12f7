Imports System.Globalization
Imports System.Reflection

''' <summary>
''' Reads the weather server's messages. Written once and linked into every gauge.
''' </summary>
Module Communications

    ''' <summary>
    ''' Turns one line from the server, such as "ABP=29.92 Temp=77 RH=50 WD=90 WS=5.5 WG=9 AL=0", into
    ''' a new Weather. Each key sets the property of that name (case ignored, unknown keys ignored), then
    ''' CalculateWeather works out DP, VP, AH, PA, AA, GR, ADR and DA from ABP, TEMP and RH. Returns
    ''' Nothing when the line lacks a numeric ABP, Temp or RH, or when the calculation fails (ABP 0).
    ''' </summary>
    Public Function ProcessMessage(text As String) As Weather
        Dim reading As New Weather()
        Dim found As New List(Of String)

        For Each pair As String In text.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim parts() As String = pair.Split("="c)
            Dim value As Single
            If parts.Length <> 2 OrElse Not Single.TryParse(parts(1), NumberStyles.Float, CultureInfo.InvariantCulture, value) Then Continue For

            Dim field As PropertyInfo = GetType(Weather).GetProperty(parts(0), BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
            If field Is Nothing OrElse Not field.CanWrite OrElse field.PropertyType IsNot GetType(Single) Then Continue For

            field.SetValue(reading, value)
            found.Add(field.Name)
        Next

        If Not (found.Contains("ABP") AndAlso found.Contains("TEMP") AndAlso found.Contains("RH")) Then Return Nothing

        Try
            reading.CalculateWeather()
        Catch ex As ArithmeticException
            Return Nothing
        End Try
        Return reading
    End Function

End Module
