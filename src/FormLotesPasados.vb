Imports MySql.Data.MySqlClient
''' <summary>
''' Prints labels of earlier lots: once an article is chosen (BusquedaGrid Forma 70 fills
''' lblIDArticulo and the family, calls Cons and shows TSImprimir), the lots of its family are
''' listed and each one marked is printed as many times as asked.
''' </summary>
Public Class FormLotesPasados
    Dim cnx As New ClassConexion
    Public busqueda As Boolean
    Private WithEvents mClassArticulo As BusquedaGrid

    Private Sub FormLotesPasados_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 70
        End With
    End Sub

    Private Sub txtArticulo_TextChanged(sender As Object, e As EventArgs) Handles txtArticulo.TextChanged
        If busqueda Then
            busqueda = False
        ElseIf txtArticulo.Text.Length > 0 Then
            ' Column 3 carries the family that BusquedaGrid hands to txtFamilia.
            mClassArticulo.LlenarGrid(cnx.DataTableParametros("select id_articulo, nombre, clave, id_familia from articulo where status = 1 and id_familia is not null and nombre like ?p0 order by nombre;", "%" & txtArticulo.Text & "%"))
            mClassArticulo.showList()
        End If
    End Sub

    ''' <summary>
    ''' Lists the active lots of the article's family, newest first, each with a box to mark it.
    ''' </summary>
    Public Sub Cons()
        Try
            Dim lotes As DataTable = cnx.DataTableParametros("select num_lote as LOTE, date(fechaalta) as FECHA, date(fechacaduca) as CADUCA from lote where id_familia = ?p0 and status = 1 order by fechaalta desc;", Val(txtFamilia.Text))
            lotes.Columns.Add("IMPRIMIR", GetType(Boolean))
            For Each fila As DataRow In lotes.Rows
                fila("IMPRIMIR") = False
            Next
            DataGridLotes.DataSource = lotes
            For Each columna As DataGridViewColumn In DataGridLotes.Columns
                columna.ReadOnly = columna.Name <> "IMPRIMIR"
            Next
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "Cons")
        End Try
    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        Dim etiquetas As New List(Of String)
        DataGridLotes.EndEdit()
        For Each fila As DataGridViewRow In DataGridLotes.Rows
            If fila.Cells("IMPRIMIR").Value = True Then
                For i As Integer = 1 To Val(txtCantidad.Text)
                    etiquetas.Add(fila.Cells("LOTE").Value & "|" & txtArticulo.Text)
                Next
            End If
        Next
        FormReporteCodigosBarra.ImprimirEtiquetas(etiquetas)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
