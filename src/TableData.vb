''' <summary>
''' Pairs a column of percent labels with their decimal values. Both lists are kept by reference.
''' </summary>
Public Class TableData
    Public oPercentsColumn As List(Of String) = Nothing
    Public oPercentValues As List(Of Decimal) = Nothing

    Public Sub New(ByVal Percents As List(Of String), _
                   ByVal Values As List(Of Decimal))
        oPercentsColumn = Percents
        oPercentValues = Values
    End Sub
End Class
