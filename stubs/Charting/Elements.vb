' Stand-in for the chart control's elements (System.Windows.Forms.DataVisualization.Charting):
' chart area, legend, series and data point, with only the members part 032 uses.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class ChartArea
        Public Property Name As String
        ''' <summary>Kept as set; the stand-in draws its columns flat.</summary>
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property Inclination As Integer
        Public Property Rotation As Integer
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        ''' <summary>Data source field giving each point's X value.</summary>
        Public Property XValueMember As String
        ''' <summary>Data source fields (comma separated) giving each point's Y values.</summary>
        Public Property YValueMembers As String
        Public ReadOnly Property Points As New Collection(Of DataPoint)
    End Class

    Public Class DataPoint
        Public Sub New(xValue As Double, yValues As Double())
            Me.XValue = xValue
            Me.YValues = yValues
        End Sub

        Public Property XValue As Double
        Public Property YValues As Double()
    End Class
End Namespace
