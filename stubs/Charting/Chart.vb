' Stand-in for the framework's chart control (System.Windows.Forms.DataVisualization), whose
' Mono build is an empty shell. Not a chart renderer: it keeps what Form1 sets and draws one
' plain picture of series 0, a bar a point with its value beside it.
Imports System.ComponentModel
Imports System.Drawing.Imaging
Imports System.IO

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Bar
        Doughnut
    End Enum

    Public Enum ChartColorPalette
        None
        Bright
        EarthTones
    End Enum

    Public Enum ChartValueType
        [Double]
    End Enum

    Public Enum ChartImageFormat
        Png
    End Enum

    Public Class ChartNamedElement
        Public Property Name As String
    End Class

    ''' <summary>
    ''' Elements reachable by index and by name.
    ''' </summary>
    Public Class ChartNamedElementCollection(Of T As ChartNamedElement)
        Inherits Collection(Of T)

        Default Public Overloads ReadOnly Property Item(name As String) As T
            Get
                For Each element As T In Me
                    If element.Name = name Then Return element
                Next
                Throw New ArgumentException("No chart element named " & name)
            End Get
        End Property
    End Class

    Public Class Grid
        Public Property LineColor As Color
    End Class

    Public Class TickMark
        Inherits Grid
    End Class

    Public Class Axis
        Public Property Minimum As Double
        Public Property Maximum As Double
        Public Property Interval As Double
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property MinorGrid As New Grid
        Public ReadOnly Property MajorTickMark As New TickMark
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
    End Class

    Public Class ChartArea
        Inherits ChartNamedElement
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    End Class

    Public Class Legend
        Inherits ChartNamedElement
        Public Property Enabled As Boolean = True
    End Class

    ''' <summary>
    ''' Title keeps no text here, unlike the library's Title, which has a Text property.
    ''' </summary>
    Public Class Title
    End Class

    Public Class DataPoint
        Public Property Color As Color
        Public Property LabelForeColor As Color
        Public Property LabelFormat As String
        Public Property XValue As Object
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)

        Friend Event Changed As EventHandler

        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        ''' <summary>
        ''' Adds a point with the X value and the Y values given; an array among them gives its
        ''' items.
        ''' </summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Dim values As New List(Of Double)
            For Each value As Object In yValue
                If TypeOf value Is Array Then
                    For Each item As Object In CType(value, Array)
                        values.Add(Convert.ToDouble(item))
                    Next
                Else
                    values.Add(Convert.ToDouble(value))
                End If
            Next
            Add(New DataPoint With {.XValue = xValue, .YValues = values.ToArray()})
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Inherits ChartNamedElement
        Private ReadOnly customValues As New Dictionary(Of String, String)

        Public Property ChartArea As String
        Public Property ChartType As SeriesChartType
        Public Property CustomProperties As String
        Public Property Legend As String
        Public Property Font As Font
        Public Property IsXValueIndexed As Boolean
        Public Property Palette As ChartColorPalette
        Public Property XValueType As ChartValueType
        Public Property ToolTip As String
        Public ReadOnly Property Points As New DataPointCollection

        ''' <summary>
        ''' The indexer keeps its own store, so it neither reads nor changes CustomProperties as the
        ''' library's series does.
        ''' </summary>
        Default Public Property Item(name As String) As String
            Get
                Dim value As String = Nothing
                customValues.TryGetValue(name, value)
                Return value
            End Get
            Set(value As String)
                customValues(name) = value
            End Set
        End Property
    End Class

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property BackSecondaryColor As Color
        Public Property Palette As ChartColorPalette
        Public ReadOnly Property ChartAreas As New ChartNamedElementCollection(Of ChartArea)
        Public ReadOnly Property Legends As New ChartNamedElementCollection(Of Legend)
        Public ReadOnly Property Series As New ChartNamedElementCollection(Of Global.System.Windows.Forms.DataVisualization.Charting.Series)
        Public ReadOnly Property Titles As New Collection(Of Title)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        ''' <summary>
        ''' Repaints the chart whenever the points of one of its series change.
        ''' </summary>
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            For Each chartSeries In Series
                AddHandler chartSeries.Points.Changed, Sub() Invalidate()
            Next
        End Sub

        ''' <summary>
        ''' The format argument is ignored and PNG is always written, whereas the library's
        ''' SaveImage encodes the image in the format it is given.
        ''' </summary>
        Public Sub SaveImage(imageStream As Stream, format As ChartImageFormat)
            Using picture As New Bitmap(Width, Height, PixelFormat.Format32bppArgb)
                Using g As Graphics = Graphics.FromImage(picture)
                    Draw(g)
                End Using
                picture.Save(imageStream, ImageFormat.Png)
            End Using
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Draw(e.Graphics)
        End Sub

        ''' <summary>
        ''' Only the first series is drawn, always as horizontal bars scaled to the largest first Y
        ''' value; unlike the library, chart type, palette, areas, axes, legends and titles play no
        ''' part.
        ''' </summary>
        Private Sub Draw(g As Graphics)
            If Series.Count = 0 OrElse Series(0).Points.Count = 0 Then Return
            Dim points As DataPointCollection = Series(0).Points
            Dim largest As Double = 0
            For Each point As DataPoint In points
                largest = Math.Max(largest, point.YValues(0))
            Next
            Dim rowHeight As Single = CSng(Height / points.Count)
            For i As Integer = 0 To points.Count - 1
                Dim value As Double = points(i).YValues(0)
                Dim length As Single = If(largest > 0, CSng(value / largest * (Width - 60)), 0)
                Using brush As New SolidBrush(If(points(i).Color.IsEmpty, Color.SteelBlue, points(i).Color))
                    g.FillRectangle(brush, 0, i * rowHeight + 2, length, rowHeight - 4)
                End Using
                ' Labels always use the format 0.## in black, whereas the library applies a
                ' point's LabelFormat and LabelForeColor.
                g.DrawString(value.ToString("0.##"), Font, Brushes.Black, length + 4, i * rowHeight + (rowHeight - Font.Height) / 2)
            Next
        End Sub
    End Class
End Namespace
