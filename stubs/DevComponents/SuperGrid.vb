' Replacement for DevComponents DotNetBar built on WinForms: the SuperGrid control and the object model
' the program uses. Bound to a DataSet table, it lists the rows in a TreeView and nests under each row
' the rows of its child relations, each group headed by its column headers.
Imports System.Collections.ObjectModel
Imports System.Linq
Imports DevComponents.DotNetBar.SuperGrid.Style

Namespace DevComponents.DotNetBar.SuperGrid
    Public Class SuperGridControl
        Inherits Control
        Private ReadOnly _header As New Label With {.Dock = DockStyle.Top, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft, .BackColor = SystemColors.ControlLight}
        Private ReadOnly _tree As New TreeView With {.Dock = DockStyle.Fill, .HideSelection = False}
        Private _queued As Boolean
        Public ReadOnly Property PrimaryGrid As New GridPanel
        Public ReadOnly Property FilterExprColors As New FilterColors
        Public Event CellValueChanged As EventHandler(Of GridCellValueChangedEventArgs)
        Public Event GetCellStyle As EventHandler(Of GridGetCellStyleEventArgs)
        Public Event DataBindingComplete As EventHandler(Of GridDataBindingCompleteEventArgs)

        Public Class FilterColors
            Public Property SysFunction As Color
        End Class

        Public Sub New()
            PrimaryGrid.Grid = Me
            Controls.Add(_tree)
            Controls.Add(_header)
        End Sub

        ''' <summary>The data may be set from a worker thread: the binding then runs on the UI thread.</summary>
        Friend Sub DataChanged()
            If IsHandleCreated AndAlso InvokeRequired Then
                If Not _queued Then
                    _queued = True
                    BeginInvoke(New MethodInvoker(AddressOf Bind))
                End If
            Else
                Bind()
            End If
        End Sub

        Friend Sub OnCellValueChanged(panel As GridPanel)
            RaiseEvent CellValueChanged(Me, New GridCellValueChangedEventArgs(panel))
        End Sub

        Private Sub Bind()
            _queued = False
            Dim g = PrimaryGrid
            g.Rows.Clear()
            _tree.Nodes.Clear()
            _header.Text = ""
            Dim t = TryCast(g.DataSource, DataTable)
            Dim ds = TryCast(g.DataSource, DataSet)
            If ds IsNot Nothing AndAlso Not String.IsNullOrEmpty(g.DataMember) AndAlso ds.Tables.Contains(g.DataMember) Then t = ds.Tables(g.DataMember)
            If t Is Nothing Then Return
            Dim panels As New List(Of GridPanel)
            Fill(g, t, t.Select(), panels)
            For Each p In panels
                RaiseEvent DataBindingComplete(Me, New GridDataBindingCompleteEventArgs(p))
            Next
            ' Column headers become one line of text joined by " | ", led by the caption, and each
            ' row becomes one tree node of its visible cell texts, with child rows as nested
            ' nodes. DotNetBar draws a grid of separate cells instead. Here the width, frozen
            ' column, row height, row header, footer and sort settings the program makes are
            ' stored but never read.
            _header.Text = Headers(g)
            _tree.BeginUpdate()
            For Each r As GridRow In g.Rows
                AddRow(_tree.Nodes, r)
            Next
            _tree.EndUpdate()
        End Sub

        Private Sub Fill(p As GridPanel, t As DataTable, rows As DataRow(), panels As List(Of GridPanel))
            panels.Add(p)
            If p.AutoGenerateColumns Then
                For Each c As DataColumn In t.Columns
                    If p.Columns(c.ColumnName) Is Nothing Then p.Columns.Add(New GridColumn With {.Name = c.ColumnName, .HeaderText = c.ColumnName})
                Next
            End If
            For Each dr In rows
                Dim r As New GridRow With {.Panel = p}
                For Each col In p.Columns
                    Dim v = If(t.Columns.Contains(col.Name), dr(col.Name), Nothing)
                    r.Cells.Add(New GridCell(r, col, If(TypeOf v Is DBNull, Nothing, v)))
                Next
                p.Rows.Add(r)
                For Each rel As DataRelation In t.ChildRelations
                    Dim kids = dr.GetChildRows(rel)
                    If kids.Length = 0 Then Continue For
                    Dim sp As New GridPanel With {.Grid = Me, .AutoGenerateColumns = True, .Name = rel.ChildTable.TableName, .DataMember = rel.ChildTable.TableName}
                    r.Rows.Add(sp)
                    Fill(sp, rel.ChildTable, kids, panels)
                Next
            Next
        End Sub

        Private Shared Function Headers(p As GridPanel) As String
            Dim s = String.Join(" | ", p.Columns.Where(Function(c) c.Visible).Select(Function(c) c.HeaderText))
            If p.Caption IsNot Nothing AndAlso Not String.IsNullOrEmpty(p.Caption.Text) Then s = p.Caption.Text & ": " & s
            Return s
        End Function

        Private Sub AddRow(nodes As TreeNodeCollection, r As GridRow)
            Dim node As New TreeNode With {.Tag = r}
            Dim texts As New List(Of String)
            For Each c In r.Cells.Where(Function(x) x.GridColumn.Visible)
                Dim e As New GridGetCellStyleEventArgs(r.Panel, c, New CellVisualStyle)
                RaiseEvent GetCellStyle(Me, e)
                ' Only the style's TextColor is used, and it colours the whole row. The last
                ' visible cell whose style sets one decides that colour, and Background and
                ' Alignment are ignored. DotNetBar applies the style to that one cell.
                If e.Style IsNot Nothing AndAlso Not e.Style.TextColor.IsEmpty Then node.ForeColor = e.Style.TextColor
                texts.Add(If(c.Value Is Nothing, c.GridColumn.NullString, c.Value.ToString()))
            Next
            node.Text = String.Join(" | ", texts)
            nodes.Add(node)
            For Each sp As GridPanel In r.Rows
                Dim pn = node.Nodes.Add(Headers(sp))
                Dim b = sp.DefaultVisualStyles.GroupByStyles.Default.Background
                ' Only the first colour is shown. A Background made with two colours and an angle
                ' draws no gradient here, unlike DotNetBar, which blends between them.
                If b IsNot Nothing Then pn.BackColor = b.Color1
                For Each cr As GridRow In sp.Rows
                    AddRow(pn.Nodes, cr)
                Next
            Next
        End Sub
    End Class

    Public Class GridElement
    End Class

    Public Class GridContainer
        Inherits GridElement
        ''' <summary>A panel's rows, or the nested panels of a row.</summary>
        Public ReadOnly Property Rows As New GridItemsCollection
    End Class

    Public Class GridItemsCollection
        Inherits Collection(Of GridElement)
    End Class

    Public Class GridPanel
        Inherits GridContainer
        Friend Grid As SuperGridControl
        Private _dataSource As Object, _dataMember As String
        Public Property Name As String
        Public Property ShowToolTips As Boolean
        Public Property MinRowHeight As Integer
        Public Property AutoGenerateColumns As Boolean
        Public Property SelectionGranularity As SelectionGranularity
        Public Property FrozenColumnCount As Integer
        Public Property ShowRowGridIndex As Boolean
        Public Property ShowRowDirtyMarker As Boolean
        Public Property RowHeaderWidth As Integer
        Public Property Caption As GridCaption
        Public Property Footer As GridFooter
        Public ReadOnly Property DefaultVisualStyles As New DefaultVisualStyles
        Public ReadOnly Property GroupByRow As New GridGroupByRow
        Public ReadOnly Property ColumnHeader As New GridColumnHeader
        Public ReadOnly Property Columns As New GridColumnCollection
        Public ReadOnly Property Title As New GridTitle

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                Rebind()
            End Set
        End Property

        Public Property DataMember As String
            Get
                Return _dataMember
            End Get
            Set(value As String)
                _dataMember = value
                Rebind()
            End Set
        End Property

        Private Sub Rebind()
            If Grid IsNot Nothing AndAlso Grid.PrimaryGrid Is Me Then Grid.DataChanged()
        End Sub
    End Class

    Public Class GridRow
        Inherits GridContainer
        Friend Panel As GridPanel
        Friend ReadOnly Cells As New List(Of GridCell)
        Default Public ReadOnly Property Item(index As Integer) As GridCell
            Get
                Return Cells(index)
            End Get
        End Property
    End Class

    Public Class GridCell
        Private ReadOnly _row As GridRow
        Private _value As Object
        Public ReadOnly Property GridColumn As GridColumn

        Friend Sub New(row As GridRow, column As GridColumn, value As Object)
            _row = row
            GridColumn = column
            _value = value
        End Sub

        Public Property Value As Object
            Get
                Return _value
            End Get
            Set(v As Object)
                If Object.Equals(_value, v) Then Return
                _value = v
                If _row.Panel.Grid IsNot Nothing Then _row.Panel.Grid.OnCellValueChanged(_row.Panel)
            End Set
        End Property
    End Class

    Public Class GridColumn
        Inherits GridElement
        Public Property Name As String
        Public Property HeaderText As String
        Public Property NullString As String = ""
        Public Property [ReadOnly] As Boolean
        Public Property Visible As Boolean = True
        Public Property Width As Integer = 100
        Public Property ColumnSortMode As ColumnSortMode
        Public Property GroupBoxEffects As GroupBoxEffects
        Public ReadOnly Property CellStyles As New CellVisualStyles
    End Class

    Public Class GridColumnCollection
        Inherits Collection(Of GridColumn)
        ''' <summary>The column of that name, or Nothing.</summary>
        Default Public Overloads ReadOnly Property Item(name As String) As GridColumn
            Get
                Return Me.FirstOrDefault(Function(c) String.Equals(c.Name, name, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property
    End Class

    Public Class GridColumnHeader
        Public Property RowHeight As Integer
    End Class

    Public Class GridGroupByRow
        Public Property Visible As Boolean
    End Class

    Public Class GridCaption
        Public Property Text As String
    End Class

    Public Class GridFooter
        Public Property Text As String
    End Class

    Public Class GridTitle
        Public Property RowHeaderVisibility As RowHeaderVisibility
    End Class

    Public Class CellVisualStyles
        Public ReadOnly Property [Default] As New CellVisualStyle
    End Class

    Public Class DefaultVisualStyles
        Public ReadOnly Property CaptionStyles As New CellVisualStyles
        Public ReadOnly Property CellStyles As New CellVisualStyles
        Public ReadOnly Property GroupByStyles As New CellVisualStyles
    End Class

    Public Enum ColumnSortMode
        Multiple
    End Enum

    Public Enum GroupBoxEffects
        None
    End Enum

    Public Enum SelectionGranularity
        Cell
    End Enum

    Public Enum RowHeaderVisibility
        Never
    End Enum

    ''' <summary>
    ''' These arguments carry only the panel, not the cell or its old and new values that
    ''' DotNetBar's version provides.
    ''' </summary>
    Public Class GridCellValueChangedEventArgs
        Inherits EventArgs
        Public ReadOnly Property GridPanel As GridPanel
        Friend Sub New(panel As GridPanel)
            GridPanel = panel
        End Sub
    End Class

    Public Class GridGetCellStyleEventArgs
        Inherits EventArgs
        Public ReadOnly Property GridPanel As GridPanel
        Public ReadOnly Property GridCell As GridCell
        Public Property Style As CellVisualStyle
        Friend Sub New(panel As GridPanel, cell As GridCell, style As CellVisualStyle)
            GridPanel = panel
            GridCell = cell
            Me.Style = style
        End Sub
    End Class

    Public Class GridDataBindingCompleteEventArgs
        Inherits EventArgs
        Public ReadOnly Property GridPanel As GridPanel
        Friend Sub New(panel As GridPanel)
            GridPanel = panel
        End Sub
    End Class
End Namespace

Namespace DevComponents.DotNetBar.SuperGrid.Style
    Public Class Background
        Friend ReadOnly Color1, Color2 As Color
        Friend ReadOnly Angle As Integer
        Public Sub New()
        End Sub
        Public Sub New(color1 As Color)
            Me.Color1 = color1
        End Sub
        Public Sub New(color1 As Color, color2 As Color, angle As Integer)
            Me.Color1 = color1
            Me.Color2 = color2
            Me.Angle = angle
        End Sub
    End Class

    Public Class VisualStyle
        Public Property TextColor As Color
    End Class

    Public Class CellVisualStyle
        Inherits VisualStyle
        Public Property Background As Background
        Public Property Alignment As Alignment
    End Class

    Public Enum Alignment
        MiddleLeft
        MiddleRight
    End Enum
End Namespace
