' Stand-in for the Windows Forms Chart control (System.Windows.Forms.DataVisualization.Charting), a renderer that
' Mono does not implement: a plain control holding the areas, series, legends and titles the code sets. Setting
' DataSource binds each series' points from the source's XValueMember/YValueMembers columns; it paints the titles
' and each point as a labelled bar. Only the names and members the program uses.
Imports System.Collections.ObjectModel
Imports System.Linq

Namespace Global.System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements Global.System.ComponentModel.ISupportInitialize

        Private _datos As Object
        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Series As New Collection(Of Series)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public ReadOnly Property Titles As New TitleCollection
        Public Property Palette As ChartColorPalette

        Public Sub New()
            BackColor = Color.White
            DoubleBuffered = True
        End Sub

        Public Sub BeginInit() Implements Global.System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements Global.System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        ''' <summary>The rows the series take their points from (a DataTable, DataView or list of rows).</summary>
        Public Property DataSource As Object
            Get
                Return _datos
            End Get
            Set(value As Object)
                ' The points are rebuilt in this setter, and each row must be a DataRowView, so
                ' only a DataTable or DataView binds here; the real Chart binds when it is
                ' rendered or when DataBind is called, and it also accepts other enumerable
                ' sources.
                _datos = value
                For Each s In Series.Where(Function(x) Not String.IsNullOrEmpty(x.YValueMembers))
                    s.Points.Clear()
                    If TypeOf value Is DataTable Then value = CType(value, DataTable).DefaultView
                    If value Is Nothing Then Continue For
                    For Each fila In CType(value, IEnumerable)
                        Dim celda = Function(c As String) CType(fila, DataRowView)(c)
                        s.Points.Add(New DataPoint With {.AxisLabel = If(String.IsNullOrEmpty(s.XValueMember), "", CStr(celda(s.XValueMember))),
                                                         .YValues = s.YValueMembers.Split(","c).Select(Function(c) CDbl(celda(c.Trim()))).ToArray()})
                    Next
                Next
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim y = 4
            For Each t In Titles
                e.Graphics.DrawString(t.Text, If(t.Font, Font), Brushes.Black, 4, y)
                y += CInt(If(t.Font, Font).GetHeight(e.Graphics)) + 4
            Next
            ' Every series is drawn as labelled horizontal bars scaled to the largest first Y
            ' value, whatever its ChartType, Palette, chart area, legend or 3D style says; the
            ' real Chart draws each series by its type, for example as a pie.
            Dim puntos = Series.SelectMany(Function(s) s.Points.Select(Function(p) New With {s, p})).ToList()
            Dim maximo = puntos.Select(Function(x) x.p.YValues(0)).DefaultIfEmpty(0).Max()
            If maximo <= 0 Then Return
            Dim alto = Math.Max(12, (Height - y - 4) \ Math.Max(1, puntos.Count))
            For Each x In puntos
                Dim largo = CInt((Width - 8) * x.p.YValues(0) / maximo)
                Using b As New SolidBrush(If(x.s.Color.IsEmpty, Color.SteelBlue, x.s.Color))
                    e.Graphics.FillRectangle(b, 4, y, largo, alto - 2)
                End Using
                e.Graphics.DrawString(x.p.AxisLabel & If(x.s.IsValueShownAsLabel, " " & x.p.YValues(0), ""), If(x.s.Font, Font), Brushes.Black, 4, y)
                y += alto
            Next
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisX2 As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
        Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    End Class

    Public Class Axis
        Public Property TitleFont As Font
        Public Property TitleAlignment As StringAlignment
        Public ReadOnly Property LabelStyle As New LabelStyle
    End Class

    Public Class LabelStyle
        Public Property Font As Font
    End Class

    Public Class ChartArea3DStyle
        Public Property Enable3D As Boolean
        Public Property Inclination As Integer
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property DockedToChartArea As String
        Public Property Docking As Docking
        Public Property IsDockedInsideChartArea As Boolean
    End Class

    Public Class Title
        Public Property Name As String
        Public Property Text As String
        Public Property Font As Font
    End Class

    Public Class TitleCollection
        Inherits Collection(Of Title)

        Public Overloads Function Add(text As String) As Title
            Dim t As New Title With {.Text = text}
            Add(t)
            Return t
        End Function
    End Class

    Public Class Series
        Private ReadOnly atributos As New Dictionary(Of String, String)
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property Font As Font
        Public Property Color As Color
        Public Property ChartType As SeriesChartType
        Public Property IsValueShownAsLabel As Boolean
        Public Property XValueMember As String
        Public Property YValueMembers As String
        Public ReadOnly Property Points As New Collection(Of DataPoint)

        ''' <summary>A custom attribute of the series (e.g. "PieLabelStyle").</summary>
        Default Public Property Item(nombre As String) As String
            Get
                Return If(atributos.ContainsKey(nombre), atributos(nombre), Nothing)
            End Get
            Set(value As String)
                atributos(nombre) = value
            End Set
        End Property
    End Class

    Public Class DataPoint
        Public Property AxisLabel As String
        Public Property YValues As Double()
    End Class

    Public Enum SeriesChartType
        Pie
    End Enum

    Public Enum ChartColorPalette
        Berry
        SemiTransparent
    End Enum

    Public Enum Docking
        Bottom
    End Enum

End Namespace
