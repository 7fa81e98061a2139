' Replacement for DevComponents DotNetBar built on WinForms: the form base, style manager, style values,
' Line and CircularProgress controls that the program uses. Only the names and members it uses.
Imports System.ComponentModel

Namespace DevComponents.DotNetBar
    Public Class Office2007Form
        Inherits Form
        ''' <summary>
        ''' This property is only stored, so unlike DotNetBar's form, setting it gives the form no
        ''' glass effect.
        ''' </summary>
        Public Property EnableGlass As Boolean
    End Class

    Public Class StyleManager
        Inherits Component
        Public Sub New()
        End Sub
        Public Sub New(container As IContainer)
            container.Add(Me)
        End Sub
        Public Property ManagerStyle As eStyle
        ''' <summary>
        ''' ManagerStyle and MetroColorParameters are only stored here, whereas the real
        ''' StyleManager applies them to the DotNetBar controls of the application.
        ''' </summary>
        Public Property MetroColorParameters As Metro.ColorTables.MetroColorGeneratorParameters
    End Class

    Public Enum eStyle
        Office2010Black
    End Enum

    Public Enum eCornerType
        Square
    End Enum

    Public Enum eDotNetBarStyle
        OfficeXP
    End Enum

    Public Class ElementStyle
        Public Property CornerType As eCornerType
        Public ReadOnly Property BackColor1 As New ColorValue
        Public Class ColorValue
            Public Property Color As Color
        End Class
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Metro.ColorTables
    Public Class MetroColorGeneratorParameters
        Friend ReadOnly CanvasColor, BaseColor As Color
        Public Sub New(canvasColor As Color, baseColor As Color)
            Me.CanvasColor = canvasColor
            Me.BaseColor = baseColor
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.Controls
    ''' <summary>A straight line in ForeColor across the middle of the control.</summary>
    Public Class Line
        Inherits Control
        Private _vertical As Boolean
        Public Property VerticalLine As Boolean
            Get
                Return _vertical
            End Get
            Set(value As Boolean)
                _vertical = value
                Invalidate()
            End Set
        End Property
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Using p As New Pen(ForeColor)
                If _vertical Then
                    e.Graphics.DrawLine(p, Width \ 2, 0, Width \ 2, Height)
                Else
                    e.Graphics.DrawLine(p, 0, Height \ 2, Width, Height \ 2)
                End If
            End Using
        End Sub
    End Class

    ''' <summary>A spinner: twelve spokes turning while IsRunning.</summary>
    Public Class CircularProgress
        Inherits Control
        Private ReadOnly _timer As New Timer With {.Interval = 80}
        Private _step As Integer
        ''' <summary>
        ''' BackgroundStyle and Style are never read by OnPaint, which always draws the same
        ''' SteelBlue spokes, while DotNetBar's control takes its look from them.
        ''' </summary>
        Public ReadOnly Property BackgroundStyle As New ElementStyle
        Public Property Style As eDotNetBarStyle

        Public Sub New()
            DoubleBuffered = True
            AddHandler _timer.Tick, Sub()
                                        _step = (_step + 1) Mod 12
                                        Invalidate()
                                    End Sub
        End Sub

        Public Property IsRunning As Boolean
            Get
                Return _timer.Enabled
            End Get
            Set(value As Boolean)
                _timer.Enabled = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not IsRunning Then Return
            Dim g = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim r = Math.Min(Width, Height) / 2.0F - 4
            Dim cx = Width / 2.0F, cy = Height / 2.0F
            For i = 0 To 11
                Dim a = (i * 30) * Math.PI / 180
                Dim alpha = 255 - ((_step - i + 12) Mod 12) * 20
                Using p As New Pen(Color.FromArgb(alpha, Color.SteelBlue), Math.Max(2.0F, r / 6))
                    g.DrawLine(p, CSng(cx + Math.Cos(a) * r / 2), CSng(cy + Math.Sin(a) * r / 2), CSng(cx + Math.Cos(a) * r), CSng(cy + Math.Sin(a) * r))
                End Using
            Next
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace
