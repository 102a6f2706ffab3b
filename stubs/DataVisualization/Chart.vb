' Stand-in for the chart control of System.Windows.Forms.DataVisualization: Mono's copy of that assembly
' throws NotImplementedException in BeginInit, ChartAreas, Legends and Series. Only the members the program
' calls; the points of the first series are drawn as a plain line with their labels.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' Only None is declared here, while the library's ChartColorPalette has many named palettes.
    ''' </summary>
    Public Enum ChartColorPalette
        None
    End Enum

    Public Class BorderSkin
        Public Property BackColor As Color
        Public Property BackImageTransparentColor As Color
        Public Property PageColor As Color
    End Class

    Public Class ChartArea
        Public Property Name As String
    End Class

    Public Class Legend
        Public Property Name As String
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Public Function AddXY(xValue As Object, yValue As Object) As Integer
            Add(New DataPoint With {.AxisLabel = CStr(xValue), .YValues = {CDbl(yValue)}})
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public Property BackImageTransparentColor As Color
        Public Property BackSecondaryColor As Color
        Public Property BorderlineColor As Color
        Public Property Palette As ChartColorPalette
        Public ReadOnly Property BorderSkin As New BorderSkin
        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Series As New Collection(Of Series)

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        ''' <summary>
        ''' These do nothing here, so nothing is deferred between BeginInit and EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        ''' <summary>
        ''' Only the first series is drawn, as one line scaled to its largest Y value (at least 1).
        ''' Chart areas, legends, palette and chart type are ignored, unlike the library control,
        ''' which draws every series.
        ''' </summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Series.Count = 0 OrElse Series(0).Points.Count = 0 Then Return
            Dim points = Series(0).Points
            Dim top = Math.Max(1.0, points.Max(Function(p) p.YValues(0)))
            Dim stepX = (Width - 40) / Math.Max(1, points.Count - 1)
            Dim corners = points.Select(Function(p, i) New PointF(CSng(20 + i * stepX), CSng(Height - 20 - (Height - 40) * p.YValues(0) / top))).ToArray()
            If corners.Length > 1 Then e.Graphics.DrawLines(Pens.SteelBlue, corners)
            For i = 0 To corners.Length - 1
                e.Graphics.DrawString(points(i).AxisLabel, Font, Brushes.Gray, corners(i).X - 20, Height - 18)
            Next
        End Sub
    End Class

End Namespace
