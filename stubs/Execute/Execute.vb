' Stand-in for Execute.exe, the continuous-injection calculator, which cannot be had. It works in its
' working directory (the program's ContinuousInjection folder): it reads duration.dat, the length of
' the injection in the units of the instantaneous curve, and residuals.dat, the arrival times of the
' instantaneous run whose count input.dat gives. Releases spread evenly over the injection are
' superposed, and the curve is written with x counted from the end of the injection:
' MassFluxCummulativeEnd.dat (101 rows of x and mass fraction, 0 to 1) and MassFluxFractionsEnd.dat
' (21 rows of value and fraction).
Imports System.Globalization
Imports System.IO
Imports System.Linq
Imports System.Text.RegularExpressions

Module Execute

    Private ReadOnly Fractions As Double() = {0.8, 0.82, 0.84, 0.86, 0.88, 0.9, 0.91, 0.92, 0.93, 0.94, 0.95, 0.96, 0.97, 0.98, 0.99, 0.995, 0.999, 0.9995, 0.9999, 0.99995, 0.99999}

    Sub Main()
        Dim duration As Double = Double.Parse(File.ReadAllText("duration.dat").Trim(), NumberStyles.Float, CultureInfo.CurrentCulture)
        Dim count As Integer = CInt(Regex.Match(File.ReadAllText("input.dat"), "particles\s+(\d+)", RegexOptions.IgnoreCase).Groups(1).Value)
        Dim arrivals As Double() = Regex.Split(File.ReadAllText("residuals.dat").Trim(), "\s+").Take(count).Select(Function(t) Double.Parse(t, CultureInfo.InvariantCulture)).ToArray()

        Using oWriter As New StreamWriter("MassFluxCummulativeEnd.dat")
            oWriter.WriteLine("{0,16}{1,16}", "x", "MassFraction")
            For i As Integer = 0 To 100
                oWriter.WriteLine(Row(Position(arrivals, duration, i / 100), i / 100))
            Next
        End Using
        Using oWriter As New StreamWriter("MassFluxFractionsEnd.dat")
            oWriter.WriteLine("{0,16}{1,16}", "x", "Fraction")
            For Each fraction As Double In Fractions
                oWriter.WriteLine(Row(Position(arrivals, duration, fraction), fraction))
            Next
        End Using
    End Sub

    Private Function Row(ByVal x As Double, ByVal y As Double) As String
        Return String.Format(CultureInfo.InvariantCulture, "{0,16:0.000000}{1,16:0.000000}", x, y)
    End Function

    ''' <summary>
    ''' Mass that has left by x, counted from the end of the injection: the mass released at s in
    ''' [0, duration] along the path that takes t arrives at t + s - duration.
    ''' </summary>
    Private Function Fraction(ByVal arrivals As Double(), ByVal duration As Double, ByVal x As Double) As Double
        If duration <= 0 Then Return arrivals.Count(Function(t) t <= x) / arrivals.Length
        Return arrivals.Sum(Function(t) Math.Min(1, Math.Max(0, (x - t + duration) / duration))) / arrivals.Length
    End Function

    ''' <summary>
    ''' The x at which the fraction is first reached, found by bisection.
    ''' </summary>
    Private Function Position(ByVal arrivals As Double(), ByVal duration As Double, ByVal target As Double) As Double
        Dim low As Double = arrivals.Min() - Math.Max(duration, 0)
        Dim high As Double = arrivals.Max()
        For i As Integer = 1 To 60
            Dim middle As Double = (low + high) / 2
            If Fraction(arrivals, duration, middle) >= target Then high = middle Else low = middle
        Next
        Return high
    End Function

End Module
