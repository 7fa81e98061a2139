' Stand-in for the Crystal Reports engine (CrystalDecisions.CrystalReports.Engine): there is no .rpt layout, so a
' report keeps what the program gives it (data, parameters, text objects) and renders it as plain text. The viewer
' shows that text and PrintToPrinter appends it to <printer name>.txt in the folder named by the environment variable
' PRINT_SPOOL (default: "spool" under the current folder).
Imports System.ComponentModel
Imports System.IO
Imports System.Linq
Imports System.Text

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly data As New List(Of DataTable)
        Private ReadOnly parameters As New List(Of KeyValuePair(Of String, Object))
        Private ReadOnly definition As New ReportDefinition
        Private ReadOnly dataDef As New DataDefinition
        Private ReadOnly options As New PrintOptions
        Private ReadOnly subs As New Subreports
        Private ReadOnly db As New Database(Me)
        Friend Name As String

        ''' <summary>Raised when the data or the parameters change, so a viewer can show the new text.</summary>
        Friend Event Changed As EventHandler

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return definition
            End Get
        End Property

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return dataDef
            End Get
        End Property

        Public ReadOnly Property PrintOptions As PrintOptions
            Get
                Return options
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                Return subs
            End Get
        End Property

        Public ReadOnly Property Database As Database
            Get
                Return db
            End Get
        End Property

        ''' <summary>The data is copied, as the engine loads it: later changes to the caller's DataSet do not reach the report.</summary>
        Public Sub SetDataSource(dataSet As DataSet)
            data.Clear()
            For Each t As DataTable In dataSet.Tables
                data.Add(t.Copy())
            Next
            Refresh()
        End Sub

        Public Sub SetDataSource(dataTable As DataTable)
            data.Clear()
            data.Add(dataTable.Copy())
            Refresh()
        End Sub

        Friend Sub SetTable(index As Integer, dataTable As DataTable)
            While data.Count <= index
                data.Add(New DataTable)
            End While
            data(index) = dataTable.Copy()
            Refresh()
        End Sub

        ''' <summary>
        ''' Any name is accepted and stored, unlike the engine, which throws for a parameter the
        ''' report does not define. A discrete value is unwrapped, but a range value is stored as
        ''' the object itself.
        ''' </summary>
        Public Sub SetParameterValue(name As String, val As Object)
            Dim discrete = TryCast(val, CrystalDecisions.Shared.ParameterDiscreteValue)
            If discrete IsNot Nothing Then val = discrete.Value
            parameters.RemoveAll(Function(p) String.Equals(p.Key, name, StringComparison.OrdinalIgnoreCase))
            parameters.Add(New KeyValuePair(Of String, Object)(name, val))
            Refresh()
        End Sub

        ''' <summary>
        ''' The index becomes a name such as "0" rather than selecting the report's parameter at
        ''' that position.
        ''' </summary>
        Public Sub SetParameterValue(index As Integer, val As Object)
            SetParameterValue(index.ToString(), val)
        End Sub

        Public Sub Refresh()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub

        Public Sub Close()
            Dispose()
        End Sub

        ''' <summary>
        ''' Sends the rendered text n times to the spool file named after PrintOptions.PrinterName, or else after the
        ''' default printer (environment variable PRINTER), or else after the report.
        ''' </summary>
        Public Sub PrintToPrinter(nCopies As Integer, collated As Boolean, startPageN As Integer, endPageN As Integer)
            ' Nothing is sent to a printer: collated and the page range are ignored, and every
            ' copy is appended to a text file.
            Dim folder = Environment.GetEnvironmentVariable("PRINT_SPOOL")
            If String.IsNullOrEmpty(folder) Then folder = Path.Combine(Directory.GetCurrentDirectory(), "spool")
            Directory.CreateDirectory(folder)
            Dim fileName = options.PrinterName
            If String.IsNullOrEmpty(fileName) Then fileName = Environment.GetEnvironmentVariable("PRINTER")
            If String.IsNullOrEmpty(fileName) Then fileName = ReportName
            For Each c In "\/:*?""<>|" & New String(Path.GetInvalidFileNameChars())
                fileName = fileName.Replace(c, "_"c)
            Next
            Dim text = Render()
            For i = 1 To nCopies
                File.AppendAllText(Path.Combine(folder, fileName & ".txt"), text)
            Next
        End Sub

        Private ReadOnly Property ReportName As String
            Get
                Return If(Name, Me.GetType().Name)
            End Get
        End Property

        Friend Function Render() As String
            Dim sb As New StringBuilder
            Render(sb, "")
            Return sb.ToString()
        End Function

        Private Sub Render(sb As StringBuilder, indent As String)
            sb.AppendLine(indent & "Report: " & ReportName)
            For Each o In definition.ReportObjects.Items
                If Not o.ObjectFormat.EnableSuppress Then sb.AppendLine(indent & o.Name & ": " & o.Text)
            Next
            For Each p In parameters
                sb.AppendLine(indent & "Parameter " & p.Key & ": " & Convert.ToString(p.Value))
            Next
            For Each t In data
                sb.AppendLine(indent & "Table " & t.TableName & " (" & t.Rows.Count & " rows)")
                sb.AppendLine(indent & String.Join(" | ", t.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)))
                For Each r As DataRow In t.Rows
                    sb.AppendLine(indent & String.Join(" | ", r.ItemArray.Select(Function(v) Convert.ToString(v))))
                Next
            Next
            For Each s In subs.Items
                s.Render(sb, indent & "  ")
            Next
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument

        ''' <summary>
        ''' Nothing in this stub reads these three, whereas the engine's ReportClass loads its
        ''' layout from the embedded resource they name.
        ''' </summary>
        Public Overridable Property ResourceName As String
        Public Overridable Property NewGenerator As Boolean
        Public Overridable Property FullResourceName As String
    End Class

    Public Class ReportDefinition
        Private ReadOnly secs As New Sections
        Private ReadOnly objs As New ReportObjects

        Public ReadOnly Property Sections As Sections
            Get
                Return secs
            End Get
        End Property

        Public ReadOnly Property ReportObjects As ReportObjects
            Get
                Return objs
            End Get
        End Property
    End Class

    ''' <summary>With no layout, a section exists once it is asked for.</summary>
    Public Class Sections
        Private ReadOnly items As New List(Of Section)

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                While items.Count <= index
                    items.Add(New Section)
                End While
                Return items(index)
            End Get
        End Property
    End Class

    Public Class Section
        Public ReadOnly Property SectionFormat As New SectionFormat
    End Class

    Public Class SectionFormat
        ''' <summary>
        ''' Render never reads sections, so suppressing one here hides nothing, unlike the engine.
        ''' </summary>
        Public Property EnableSuppress As Boolean
    End Class

    ''' <summary>With no layout, a text object exists once it is asked for by name.</summary>
    Public Class ReportObjects
        Friend ReadOnly Items As New List(Of TextObject)

        Default Public ReadOnly Property Item(name As String) As ReportObject
            Get
                Dim o = Items.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If o Is Nothing Then
                    o = New TextObject With {.Name = name}
                    Items.Add(o)
                End If
                Return o
            End Get
        End Property
    End Class

    Public Class ReportObject
        Friend Name As String
    End Class

    Public Class TextObject
        Inherits ReportObject

        Public Property Text As String = ""
        Public ReadOnly Property ObjectFormat As New ObjectFormat
    End Class

    Public Class ObjectFormat
        Public Property EnableSuppress As Boolean
    End Class

    Public Class DataDefinition
        Public ReadOnly Property ParameterFields As New ParameterFieldDefinitions
    End Class

    Public Class ParameterFieldDefinitions
        Private ReadOnly items As New List(Of ParameterFieldDefinition)

        Default Public ReadOnly Property Item(index As Integer) As ParameterFieldDefinition
            Get
                While items.Count <= index
                    items.Add(New ParameterFieldDefinition)
                End While
                Return items(index)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Empty here, unlike the engine's class, which has CurrentValues and ApplyCurrentValues.
    ''' </summary>
    Public Class ParameterFieldDefinition
        Implements CrystalDecisions.Shared.IParameterField
    End Class

    Public Class Subreports
        Friend ReadOnly Items As New List(Of ReportDocument)

        Default Public ReadOnly Property Item(name As String) As ReportDocument
            Get
                Dim s = Items.Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If s Is Nothing Then
                    s = New ReportDocument With {.Name = name}
                    Items.Add(s)
                End If
                Return s
            End Get
        End Property
    End Class

    Public Class Database
        Private ReadOnly list As Tables

        Friend Sub New(owner As ReportDocument)
            list = New Tables(owner)
        End Sub

        Public ReadOnly Property Tables As Tables
            Get
                Return list
            End Get
        End Property
    End Class

    Public Class Tables
        Private ReadOnly owner As ReportDocument

        Friend Sub New(owner As ReportDocument)
            Me.owner = owner
        End Sub

        Default Public ReadOnly Property Item(index As Integer) As Table
            Get
                ' Any index works and gives a new Table each time. Setting its data pads the
                ' report with empty tables up to that index, whereas the engine has only the
                ' tables its layout defines.
                Return New Table(owner, index)
            End Get
        End Property
    End Class

    Public Class Table
        Private ReadOnly owner As ReportDocument
        Private ReadOnly index As Integer

        Friend Sub New(owner As ReportDocument, index As Integer)
            Me.owner = owner
            Me.index = index
        End Sub

        Public Sub SetDataSource(dataTable As DataTable)
            owner.SetTable(index, dataTable)
        End Sub
    End Class

    Public Class PrintOptions
        Public Property PrinterName As String = ""
    End Class

End Namespace
