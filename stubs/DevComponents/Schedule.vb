' Replacement for DevComponents DotNetBar built on WinForms: the month calendar, the month navigator and
' the appointment model the program uses. The calendar draws each appointment in its day, selects one on
' a click (raising that appointment's PropertyChanged, the others' selection cleared unannounced) and colours
' it by its category.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Linq
Imports DevComponents.DotNetBar
Imports DevComponents.Schedule.Model

Namespace DevComponents.Schedule.Model
    Public Class Appointment
        Public Event PropertyChanged As PropertyChangedEventHandler
        Private _categoryColor, _description, _subject, _tooltip As String
        Private _start, _end As Date
        Private _selected As Boolean

        ''' <summary>Stores the value and raises PropertyChanged when it differs.</summary>
        Private Sub SetValue(Of T)(ByRef field As T, value As T, name As String)
            If Object.Equals(field, value) Then Return
            field = value
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(name))
        End Sub

        Public Property CategoryColor As String
            Get
                Return _categoryColor
            End Get
            Set(value As String)
                SetValue(_categoryColor, value, "CategoryColor")
            End Set
        End Property
        Public Property Description As String
            Get
                Return _description
            End Get
            Set(value As String)
                SetValue(_description, value, "Description")
            End Set
        End Property
        Public Property Subject As String
            Get
                Return _subject
            End Get
            Set(value As String)
                SetValue(_subject, value, "Subject")
            End Set
        End Property
        Public Property Tooltip As String
            Get
                Return _tooltip
            End Get
            Set(value As String)
                SetValue(_tooltip, value, "Tooltip")
            End Set
        End Property
        Public Property StartTime As Date
            Get
                Return _start
            End Get
            Set(value As Date)
                SetValue(_start, value, "StartTime")
            End Set
        End Property
        Public Property EndTime As Date
            Get
                Return _end
            End Get
            Set(value As Date)
                SetValue(_end, value, "EndTime")
            End Set
        End Property
        Public Property IsSelected As Boolean
            Get
                Return _selected
            End Get
            Set(value As Boolean)
                SetValue(_selected, value, "IsSelected")
            End Set
        End Property
        ''' <summary>Clears the selection without raising PropertyChanged (a click elsewhere is no change of this appointment).</summary>
        Friend Sub Deselect()
            _selected = False
        End Sub
    End Class

    Public Class CalendarModel
        Public ReadOnly Property Appointments As New AppointmentCollection
    End Class

    Public Class AppointmentCollection
        Inherits Collection(Of Appointment)
        ''' <summary>Raised when an appointment is added, removed or changed.</summary>
        Friend Event Changed As EventHandler

        Protected Overrides Sub InsertItem(index As Integer, item As Appointment)
            MyBase.InsertItem(index, item)
            AddHandler item.PropertyChanged, AddressOf ItemChanged
            ItemChanged(item, EventArgs.Empty)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            RemoveHandler Me(index).PropertyChanged, AddressOf ItemChanged
            MyBase.RemoveItem(index)
            ItemChanged(Me, EventArgs.Empty)
        End Sub
        Protected Overrides Sub ClearItems()
            For Each a In Me
                RemoveHandler a.PropertyChanged, AddressOf ItemChanged
            Next
            MyBase.ClearItems()
            ItemChanged(Me, EventArgs.Empty)
        End Sub
        Private Sub ItemChanged(sender As Object, e As EventArgs)
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Schedule
    Public Enum eCalendarView
        Month
    End Enum

    Public Class TimeIndicator
        Public Property BorderColor As Color
        Public Property Tag As Object
    End Class

    Public Class ColorDef
        Friend ReadOnly Colors As Color()
        Friend ReadOnly Positions As Single()
        ''' <summary>A gradient: RGB values and their positions from 0 to 1.</summary>
        Public Sub New(colors As Integer(), positions As Single())
            Me.Colors = colors.Select(Function(c) Color.FromArgb(255, Color.FromArgb(c))).ToArray()
            Me.Positions = positions
        End Sub
    End Class

    Public Class AppointmentCategoryColor
        Friend ReadOnly Name As String
        Friend ReadOnly TextColor, BorderColor As Color
        Friend ReadOnly BackColor As ColorDef
        Public Sub New(colorName As String, textColor As Color, borderColor As Color, backColor As ColorDef)
            Name = colorName
            Me.TextColor = textColor
            Me.BorderColor = borderColor
            Me.BackColor = backColor
        End Sub
    End Class

    Public Class AppointmentCategoryColorCollection
        Inherits Collection(Of AppointmentCategoryColor)
        Friend Function Find(name As String) As AppointmentCategoryColor
            Return Me.LastOrDefault(Function(c) c.Name = name)
        End Function
    End Class

    ''' <summary>The month view: six weeks from the Sunday on or before the first of the month shown.</summary>
    Public Class CalendarView
        Inherits Control
        Private Const HeadHeight As Integer = 20
        Private _model As CalendarModel
        Private _monthStart As Date = New Date(Date.Today.Year, Date.Today.Month, 1)
        Private ReadOnly _tip As New ToolTip
        Private _tipFor As Appointment
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public ReadOnly Property CategoryColors As New AppointmentCategoryColorCollection
        ''' <summary>
        ''' TimeIndicator, SelectedView, TimeSlotDuration, MultiUserTabHeight and
        ''' ContainerControlProcessDialogKey are only stored, and this control always draws the
        ''' six-week month grid; DotNetBar's CalendarView also has day, week, timeline and year
        ''' views and draws the time indicator as a current-time marker.
        ''' </summary>
        Public ReadOnly Property TimeIndicator As New TimeIndicator
        Public Property ContainerControlProcessDialogKey As Boolean
        Public Property MultiUserTabHeight As Integer
        Public Property SelectedView As eCalendarView
        Public Property TimeSlotDuration As Integer

        Public Sub New()
            DoubleBuffered = True
            BackColor = Color.White
            CalendarModel = New CalendarModel
        End Sub

        Public Property CalendarModel As CalendarModel
            Get
                Return _model
            End Get
            Set(value As CalendarModel)
                If _model IsNot Nothing Then RemoveHandler _model.Appointments.Changed, AddressOf ModelChanged
                _model = value
                If _model IsNot Nothing Then AddHandler _model.Appointments.Changed, AddressOf ModelChanged
                Invalidate()
            End Set
        End Property

        Public Property MonthViewStartDate As Date
            Get
                Return _monthStart
            End Get
            Set(value As Date)
                _monthStart = value
                Invalidate()
            End Set
        End Property

        Private Sub ModelChanged(sender As Object, e As EventArgs)
            Invalidate()
        End Sub

        Private Function FirstDay() As Date
            Dim m As New Date(_monthStart.Year, _monthStart.Month, 1)
            Return m.AddDays(-CInt(m.DayOfWeek))
        End Function

        Private Function DayRect(i As Integer) As Rectangle
            Dim w = (ClientSize.Width - 1) \ 7, h = (ClientSize.Height - HeadHeight - 1) \ 6
            Return New Rectangle((i Mod 7) * w, HeadHeight + (i \ 7) * h, w, h)
        End Function

        ''' <summary>Where each appointment is drawn: in each day it overlaps, below the day number, while room is left.</summary>
        Private Function Boxes() As List(Of KeyValuePair(Of Rectangle, Appointment))
            Dim list As New List(Of KeyValuePair(Of Rectangle, Appointment))
            If _model Is Nothing Then Return list
            Dim first = FirstDay(), lh = Font.Height + 4
            For i = 0 To 41
                Dim d = first.AddDays(i), r = DayRect(i), y = r.Top + lh
                For Each a In _model.Appointments
                    If a.StartTime < d.AddDays(1) AndAlso (a.EndTime > d OrElse a.StartTime >= d) AndAlso y + lh <= r.Bottom Then
                        list.Add(New KeyValuePair(Of Rectangle, Appointment)(New Rectangle(r.X + 2, y, r.Width - 4, lh - 2), a))
                        y += lh
                    End If
                Next
            Next
            Return list
        End Function

        Private Function HitTest(p As Point) As Appointment
            Return Boxes().Where(Function(b) b.Key.Contains(p)).Select(Function(b) b.Value).FirstOrDefault()
        End Function

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics, first = FirstDay()
            Dim names = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.AbbreviatedDayNames
            Dim fmt As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter, .FormatFlags = StringFormatFlags.NoWrap}
            For i = 0 To 41
                Dim d = first.AddDays(i), r = DayRect(i)
                If i < 7 Then g.DrawString(names(i), Font, Brushes.Black, New RectangleF(r.X + 2, 2, r.Width - 4, HeadHeight - 2), fmt)
                If d = Date.Today Then g.FillRectangle(Brushes.LemonChiffon, r)
                g.DrawRectangle(Pens.Silver, r)
                g.DrawString(d.Day.ToString(), Font, If(d.Month = _monthStart.Month, Brushes.Black, Brushes.Gray), r.X + 2, r.Y + 2)
            Next
            For Each b In Boxes()
                Dim a = b.Value, r = b.Key
                Dim cat = CategoryColors.Find(a.CategoryColor)
                Dim fore = Color.Black, border = Color.SteelBlue
                If cat IsNot Nothing Then
                    fore = cat.TextColor
                    border = cat.BorderColor
                    Dim cs = cat.BackColor.Colors
                    Using br As New LinearGradientBrush(r, cs(0), cs(cs.Length - 1), LinearGradientMode.Vertical)
                        If cs.Length > 2 AndAlso cat.BackColor.Positions.Length = cs.Length Then br.InterpolationColors = New ColorBlend With {.Colors = cs, .Positions = cat.BackColor.Positions}
                        g.FillRectangle(br, r)
                    End Using
                Else
                    g.FillRectangle(Brushes.AliceBlue, r)
                End If
                Using p As New Pen(If(a.IsSelected, Color.Black, border), If(a.IsSelected, 2, 1)), tb As New SolidBrush(fore)
                    g.DrawRectangle(p, r)
                    g.DrawString(a.Subject, Font, tb, New RectangleF(r.X + 2, r.Y + 1, r.Width - 4, r.Height - 1), fmt)
                End Using
            Next
        End Sub

        ''' <summary>A click selects the appointment under the mouse, raising its PropertyChanged even when it was selected, and clears the others' selection quietly.</summary>
        Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
            MyBase.OnMouseClick(e)
            Dim hit = HitTest(e.Location)
            If hit Is Nothing Then Return
            For Each a In _model.Appointments
                a.Deselect()
            Next
            hit.IsSelected = True
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim hit = HitTest(e.Location)
            If hit Is _tipFor Then Return
            _tipFor = hit
            _tip.SetToolTip(Me, If(hit Is Nothing, Nothing, hit.Tooltip))
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Invalidate()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A month title between previous and next buttons; moving sets the calendar's month and raises DateChanged.</summary>
    Public Class DateNavigator
        Inherits Control
        Private ReadOnly _title As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}
        Private _view As CalendarView
        Public Property CanvasColor As Color
        Public Property DisabledBackColor As Color
        Public ReadOnly Property Style As New ElementStyle
        Public Event DateChanged As EventHandler(Of DateChangedEventArgs)

        Public Class DateChangedEventArgs
            Inherits EventArgs
        End Class

        Public Sub New()
            Dim prev As New Button With {.Text = "<", .Dock = DockStyle.Left, .Width = 40}
            Dim nxt As New Button With {.Text = ">", .Dock = DockStyle.Right, .Width = 40}
            AddHandler prev.Click, Sub() Go(-1)
            AddHandler nxt.Click, Sub() Go(1)
            Controls.Add(_title)
            Controls.Add(prev)
            Controls.Add(nxt)
        End Sub

        Public Property CalendarView As CalendarView
            Get
                Return _view
            End Get
            Set(value As CalendarView)
                _view = value
                ShowMonth()
            End Set
        End Property

        Private Sub Go(months As Integer)
            If _view Is Nothing Then Return
            Dim d = _view.MonthViewStartDate
            _view.MonthViewStartDate = New Date(d.Year, d.Month, 1).AddMonths(months)
            ShowMonth()
            RaiseEvent DateChanged(Me, New DateChangedEventArgs)
        End Sub

        Private Sub ShowMonth()
            _title.Text = If(_view Is Nothing, "", _view.MonthViewStartDate.ToString("MMMM yyyy"))
        End Sub

        Protected Overrides Sub OnCreateControl()
            MyBase.OnCreateControl()
            If Not Style.BackColor1.Color.IsEmpty Then BackColor = Style.BackColor1.Color
        End Sub
    End Class
End Namespace
