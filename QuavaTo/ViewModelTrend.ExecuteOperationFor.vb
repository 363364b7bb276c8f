' Adds to the trend view model a private two-member enum with Measures as 0 and Series as 1.
Imports ModbusProtocol
Imports OxyPlot
Imports OxyPlot.Annotations
Imports OxyPlot.Axes
Imports OxyPlot.Series
Partial Public Class ViewModelTrend
    Inherits BaseViewModel
#Region "Private Enums"
    ''' <summary>
    ''' Being private and nested, it is visible only inside this class, across all its partial
    ''' files.
    ''' </summary>
    Private Enum ExecuteOperationFor
        Measures = 0
        Series = 1
    End Enum
#End Region 'Private Enums

End Class
