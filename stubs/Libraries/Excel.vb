' Replacement for the Excel interop (Microsoft.Office.Interop.Excel, reached through COM): the same object model, as
' far as the program uses it, handing on to the ClosedXML package. SaveAs writes a real .xlsx; Visible = True opens
' the workbook with the desktop's handler, after saving it to a temporary .xlsx when it was never saved.
Imports System.IO
Imports ClosedXML.Excel

Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlSaveAsAccessMode
        xlNoChange = 1
        xlShared = 2
        xlExclusive = 3
    End Enum

    Public Class Application
        Public ReadOnly Property Workbooks As New Workbooks

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(value As Boolean)
                _Visible = value
                If Not value Then Return
                For Each book In Workbooks.Items
                    If book.FileName Is Nothing Then book.SaveAs(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() & ".xlsx"))
                    Try
                        Process.Start(book.FileName)
                    Catch ex As Exception
                    End Try
                Next
            End Set
        End Property
        Private _Visible As Boolean

        ''' <summary>Closes the workbooks without saving them.</summary>
        Public Sub Quit()
            Workbooks.Items.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Friend ReadOnly Items As New List(Of Workbook)

        Public Function Add(Optional Template As Object = Nothing) As Workbook
            Dim book As New Workbook
            Items.Add(book)
            Return book
        End Function
    End Class

    Public Class Workbook
        Friend ReadOnly Book As New XLWorkbook
        Friend FileName As String

        Public ReadOnly Property Worksheets As New Sheets(Me)

        Public Sub SaveAs(Optional Filename As Object = Nothing, Optional FileFormat As Object = Nothing, Optional Password As Object = Nothing, Optional WriteResPassword As Object = Nothing, Optional ReadOnlyRecommended As Object = Nothing, Optional CreateBackup As Object = Nothing, Optional AccessMode As XlSaveAsAccessMode = XlSaveAsAccessMode.xlNoChange, Optional ConflictResolution As Object = Nothing, Optional AddToMru As Object = Nothing, Optional TextCodepage As Object = Nothing, Optional TextVisualLayout As Object = Nothing, Optional Local As Object = Nothing)
            Me.FileName = CStr(Filename)
            If Path.GetExtension(Me.FileName) = "" Then Me.FileName &= ".xlsx"
            Book.SaveAs(Me.FileName)
        End Sub
    End Class

    Public Class Sheets
        Private ReadOnly Book As Workbook

        ''' <summary>A new workbook has one empty sheet, as in Excel.</summary>
        Friend Sub New(book As Workbook)
            Me.Book = book
            Add()
        End Sub

        ''' <summary>The new sheet goes before the active one, that is the last one added, and becomes active.</summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing, Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Worksheet
            Dim n = Book.Book.Worksheets.Count + 1
            While Book.Book.Worksheets.Contains("Hoja" & n)
                n += 1
            End While
            Return New Worksheet(Book.Book.Worksheets.Add("Hoja" & n, 1))
        End Function
    End Class

    Public Class Worksheet
        Private ReadOnly Sheet As IXLWorksheet

        Friend Sub New(sheet As IXLWorksheet)
            Me.Sheet = sheet
        End Sub

        Public Property Name As String
            Get
                Return Sheet.Name
            End Get
            Set(value As String)
                Sheet.Name = value
            End Set
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Sheet, "Cells")
            End Get
        End Property

        Public ReadOnly Property Rows As Range
            Get
                Return New Range(Sheet, "Rows")
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Sheet, "Columns")
            End Get
        End Property
    End Class

    ''' <summary>All the cells, rows or columns of a sheet, or one cell, row or column (Part).</summary>
    Public Class Range
        Private ReadOnly Sheet As IXLWorksheet
        Private ReadOnly Kind As String
        Private ReadOnly Part As IXLRangeBase

        Friend Sub New(sheet As IXLWorksheet, kind As String, Optional part As IXLRangeBase = Nothing)
            Me.Sheet = sheet
            Me.Kind = kind
            Me.Part = part
        End Sub

        ''' <summary>
        ''' Cells(row, column), Rows(n) or Columns(n); setting Cells(row, column) sets the cell's value. A text that is a
        ''' plain number becomes a number; other texts (codes with leading zeros, amounts with $, dates) stay as given.
        ''' </summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                Select Case Kind
                    Case "Rows" : Return New Range(Sheet, Nothing, Sheet.Row(CInt(RowIndex)))
                    Case "Columns" : Return New Range(Sheet, Nothing, Sheet.Column(CInt(RowIndex)))
                    Case Else : Return New Range(Sheet, Nothing, Sheet.Cell(CInt(RowIndex), CInt(ColumnIndex)).AsRange())
                End Select
            End Get
            Set(value As Object)
                Dim cell = Sheet.Cell(CInt(RowIndex), CInt(ColumnIndex))
                Dim number As Double
                If TypeOf value Is String AndAlso Double.TryParse(CStr(value), number) AndAlso number.ToString() = CStr(value) Then
                    cell.Value = number
                ElseIf TypeOf value Is String Then
                    cell.SetValue(CStr(value))
                Else
                    cell.Value = If(value, "")
                End If
            End Set
        End Property

        Public ReadOnly Property Interior As Object
            Get
                Return New InteriorFormat(Part.Style)
            End Get
        End Property

        Public ReadOnly Property Font As Object
            Get
                Return New FontFormat(Part.Style)
            End Get
        End Property

        ''' <summary>Excel's alignment numbers: 2 or -4131 left, 3 or -4108 centre, 4 or -4152 right.</summary>
        Public WriteOnly Property HorizontalAlignment As Object
            Set(value As Object)
                Select Case CInt(value)
                    Case 2, -4131 : Part.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Left
                    Case 3, -4108 : Part.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                    Case 4, -4152 : Part.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Right
                    Case Else : Part.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.General
                End Select
            End Set
        End Property

        Public WriteOnly Property NumberFormat As Object
            Set(value As Object)
                Part.Style.NumberFormat.Format = CStr(value)
            End Set
        End Property

        ''' <summary>Widens the columns to their contents.</summary>
        Public Function AutoFit() As Object
            Sheet.ColumnsUsed().AdjustToContents()
            Return True
        End Function

        Public Class InteriorFormat
            Private ReadOnly Style As IXLStyle

            Friend Sub New(style As IXLStyle)
                Me.Style = style
            End Sub

            ''' <summary>An Excel colour number: red, green and blue in the low, middle and high byte.</summary>
            Public WriteOnly Property Color As Object
                Set(value As Object)
                    Dim c = CInt(value)
                    Style.Fill.BackgroundColor = XLColor.FromArgb(c And &HFF, (c >> 8) And &HFF, (c >> 16) And &HFF)
                End Set
            End Property
        End Class

        Public Class FontFormat
            Private ReadOnly Style As IXLStyle

            Friend Sub New(style As IXLStyle)
                Me.Style = style
            End Sub

            Public WriteOnly Property Bold As Object
                Set(value As Object)
                    Style.Font.Bold = CBool(value)
                End Set
            End Property
        End Class
    End Class

End Namespace
