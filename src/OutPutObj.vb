''' <summary>
''' Holds plain data with no behaviour. GraphData pairs lists of x and y coordinates. OutPutObj
''' carries five decimal results, or a simulation number, depending on which constructor is used.
''' Fields not set by a constructor keep their zero defaults.
''' </summary>
Public Class GraphData
    Public xCords As New List(Of Decimal)
    Public yCords As New List(Of Decimal)

    Public Sub New(ByVal xValues As List(Of Decimal), ByVal yValues As List(Of Decimal))
        ' The caller's lists are stored by reference and replace the initializer lists, so later
        ' changes made by the caller show through here.
        Me.xCords = xValues
        Me.yCords = yValues
    End Sub
End Class
Public Class OutPutObj
    Public or1 As Decimal = 0
    Public or2 As Decimal = 0
    Public or3 As Decimal = 0
    Public or4 As Decimal = 0
    Public or5 As Decimal = 0
    Public oSimulationNum As Integer = 0

    Public Sub New()

    End Sub
    Public Sub New(ByVal SimulationNumber As Integer)
        Me.oSimulationNum = SimulationNumber
    End Sub
    Public Sub New(ByVal R1 As Decimal, ByVal R2 As Decimal, ByVal R3 As Decimal, ByVal R4 As Decimal, ByVal R5 As Decimal)
        Me.or1 = R1
        Me.or2 = R2
        Me.or3 = R3
        Me.or4 = R4
        Me.or5 = R5
    End Sub
End Class
