''' <summary>
''' Bundles the inputs for one simulation: variance, the ab, ki/kb and ri/rb ratios, the Peclet
''' value kept as a string, and two flags for the injection mode. The constructor copies each
''' argument into the field of the same role.
''' </summary>
Public Class SimulationObj
    Public oVariance As Decimal = 0
    Public oAbRatio As Decimal = 0
    Public oKiKbRatio As Decimal = 0
    Public oPe As String = String.Empty
    Public oRiRb As Decimal = 0
    Public oInjectionInstan As Boolean = False
    Public oInjectionFlushing As Boolean = False

    Public Sub New(ByVal Variance As Decimal, ByVal AbRatio As Decimal, ByVal KiKb As Decimal, ByVal Pe As String, ByVal RiRb As Decimal, ByVal Instan As Boolean, ByVal Flushing As Boolean)
        oVariance = Variance
        oAbRatio = AbRatio
        oKiKbRatio = KiKb
        oPe = Pe
        oRiRb = RiRb
        oInjectionInstan = Instan
        oInjectionFlushing = Flushing

    End Sub

End Class
