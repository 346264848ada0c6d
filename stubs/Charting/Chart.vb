' Stand-in for the chart control (System.Windows.Forms.DataVisualization.Charting.Chart), whose Mono build does not run:
' DataBind reads each series' points from the data source; the control draws them as plain flat columns with a legend.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private Shared ReadOnly Colors As Color() = {Color.SteelBlue, Color.DarkOrange, Color.SeaGreen, Color.Firebrick}

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
            BackColor = Color.White
        End Sub

        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New Collection(Of Series)
        Public Property DataSource As Object

        ''' <summary>Fills each series' points from the data source's items, one point per item whose members all hold a value.</summary>
        Public Sub DataBind()
            Dim items = TryCast(ListBindingHelper.GetList(DataSource), IEnumerable)
            For Each s In Series
                s.Points.Clear()
                If items Is Nothing Then Continue For
                For Each item In items
                    Dim x = Value(item, s.XValueMember)
                    Dim ys = s.YValueMembers.Split(","c).Select(Function(m) Value(item, m.Trim())).ToArray()
                    If x Is Nothing OrElse ys.Contains(Nothing) Then Continue For
                    s.Points.Add(New DataPoint(Convert.ToDouble(x), ys.Select(Function(y) Convert.ToDouble(y)).ToArray()))
                Next
            Next
            Invalidate()
        End Sub

        Private Shared Function Value(item As Object, member As String) As Object
            Dim v = TypeDescriptor.GetProperties(item)(member).GetValue(item)
            Return If(v Is DBNull.Value, Nothing, v)
        End Function

        ''' <summary>
        ''' Every series is drawn as flat columns from its points' first Y value only, in one plot
        ''' area with a fixed four-colour cycle; the real Chart draws each series by its chart type,
        ''' chart area and 3D style.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g = e.Graphics
            ' Legend on the right: one coloured box and name per series.
            Dim legendWidth = 0
            If Legends.Count > 0 AndAlso Series.Count > 0 Then
                legendWidth = CInt(Series.Max(Function(s) g.MeasureString(s.Name, Font).Width)) + 34
                For i = 0 To Series.Count - 1
                    Dim y = 12 + i * (Font.Height + 6)
                    Using b As New SolidBrush(Colors(i Mod Colors.Length))
                        g.FillRectangle(b, Width - legendWidth, y, 12, 12)
                    End Using
                    g.DrawString(Series(i).Name, Font, Brushes.Black, Width - legendWidth + 16, y - 1)
                Next
            End If
            ' Plot area with the value axis on the left and the X values below.
            Dim plot = New Rectangle(50, 10, Width - legendWidth - 60, Height - 10 - Font.Height - 14)
            If plot.Width <= 0 OrElse plot.Height <= 0 Then Return
            Dim all = Series.SelectMany(Function(s) s.Points).ToList()
            Dim xs = all.Select(Function(p) p.XValue).Distinct().OrderBy(Function(x) x).ToList()
            Dim top = Math.Max(0, If(all.Count = 0, 0, all.Max(Function(p) p.YValues(0))))
            Dim bottom = Math.Min(0, If(all.Count = 0, 0, all.Min(Function(p) p.YValues(0))))
            If top = bottom Then top = bottom + 1
            Dim yPos = Function(v As Double) CSng(plot.Bottom - (v - bottom) / (top - bottom) * plot.Height)
            For i = 0 To 4
                Dim v = bottom + (top - bottom) * i / 4
                g.DrawLine(Pens.Gainsboro, plot.Left, yPos(v), plot.Right, yPos(v))
                Dim label = v.ToString("G4")
                g.DrawString(label, Font, Brushes.Black, plot.Left - 4 - g.MeasureString(label, Font).Width, yPos(v) - Font.Height \ 2)
            Next
            g.DrawLine(Pens.Black, plot.Left, plot.Top, plot.Left, plot.Bottom)
            g.DrawLine(Pens.Black, plot.Left, yPos(0), plot.Right, yPos(0))
            If xs.Count = 0 Then Return
            Dim groupWidth = plot.Width / xs.Count
            Dim barWidth = groupWidth * 0.8 / Series.Count
            For Each x In xs
                Dim left = plot.Left + xs.IndexOf(x) * groupWidth
                For i = 0 To Series.Count - 1
                    For Each p In Series(i).Points.Where(Function(q) q.XValue = x)
                        Dim y1 = Math.Min(yPos(p.YValues(0)), yPos(0)), y2 = Math.Max(yPos(p.YValues(0)), yPos(0))
                        Using b As New SolidBrush(Colors(i Mod Colors.Length))
                            g.FillRectangle(b, CSng(left + groupWidth * 0.1 + i * barWidth), y1, CSng(barWidth), y2 - y1)
                        End Using
                    Next
                Next
                Dim text = x.ToString()
                g.DrawString(text, Font, Brushes.Black, CSng(left + (groupWidth - g.MeasureString(text, Font).Width) / 2), plot.Bottom + 4)
            Next
        End Sub

        ''' <summary>
        ''' Both ISupportInitialize methods are empty in this stub, so setting properties during
        ''' designer initialization is not deferred.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
