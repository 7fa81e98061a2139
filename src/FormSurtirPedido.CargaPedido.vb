' Loads the lines of one or more orders into DataGridSurtirPedido, totals them and checks them
' before a save. When the form is shown, grid columns are added and CargarPedido loads the single
' order IDPedido. CargarPedido2 instead builds folio lists from the checked rows of grdFolios.
' Both loaders pass PedidoPara, IDSucursal and the shared Restriccion to ConsultaOptimizada, fill
' the grid the same way and then call ActivarBotones and cambiarColores. ExisteInventario reuses
' Restriccion, and saving passes three inventory and hour checks before GuardarVentaInterna.
Imports System.Drawing.Printing
Imports BarcodeLib
Imports DPFP
Imports DPFP.Capture
Imports DPFP.Processing
Imports DPFP.Verification
Imports System.Data.OleDb

Imports MySql.Data.MySqlClient

Partial Public Class FormSurtirPedido
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Item search helper, bound in Load to txtNombreArticulo and DataGridBusquedaCodigo.
    ''' </summary>
    Dim WithEvents mClassArticulo As BusquedaGrid
    Dim WithEvents cellTextBox As System.Windows.Forms.DataGridViewTextBoxEditingControl

    ''' <summary>
    ''' Declared As Object but only ever returns a Boolean. Any exception is logged and treated as a
    ''' refusal.
    ''' </summary>
    Private Function Autorizar(ByVal permiso As String) As Object
        Try
            FormAutorizacionesSimples.opcion = permiso
            FormAutorizacionesSimples.id_sucursal = ComboPedidoPara.SelectedValue
            FormAutorizacionesSimples.ShowDialog()
            If Not FormAutorizacionesSimples.permiso Then
                Return False
            End If
            ' Picks the authorizing user by priority: audit, then processing, then warehouse. If
            ' none is above zero, idusuarioAutoriza keeps its previous value and True is still
            ' returned.
            If IDUsuarioAuditoria > 0 Then
                idusuarioAutoriza = IDUsuarioAuditoria
            Else
                If IDUsuarioProcesadora > 0 Then
                    idusuarioAutoriza = IDUsuarioProcesadora
                Else
                    If IDUsuarioAlmacen > 0 Then
                        idusuarioAutoriza = IDUsuarioAlmacen
                    End If
                End If

            End If
            Return True
        Catch ex As MySqlException
            cnx.Log(ex.Message, "FormSurtirPedido", "Autorizar")
            Return False
        Catch ex As Exception
            cnx.Log(ex.Message, "FormSurtirPedido", "Autorizar")
            Return False
        End Try

    End Function

    Private Sub FormSurtirPedido_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtNombreArticulo, DataGridBusquedaCodigo)
            .AltoLista = 400
            .ColumnaDefault = 1
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 32
        End With
    End Sub

    ''' <summary>
    ''' Loads only IDPedido and passes "0" as the frozen-folio list.
    ''' </summary>
    Private Sub CargarPedido()
        txtID.Text = IDPedido
        DataGridSurtirPedido.Rows.Clear()
        Dim Ids As String
        Ids = ""
        Try
            formulario = Me
            ' The form stays disabled while the wait worker runs, until the splash is removed; on
            ' an exception only detenerEspera is called.
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            ' Restriccion is read before the query because the query takes it as an argument and
            ' ExisteInventario checks it later.
            Restriccion = cnx.DevolverCAMPO(Me.Name, "select restriccion from sucursal where id_sucursal = " & PedidoPara & "; ")
            cnx.LlenarCombo("select * from sucursal where id_sucursal=" & IDSucursal & "", ComboSucursal, "nombre", "id_sucursal")

            cnx.LlenarCombo("select * from sucursal where id_sucursal = " & PedidoPara & "; ", ComboPedidoPara, "nombre", "id_sucursal")
            txtFecha.Text = FechaPedido
            Dim folios As String
            folios = IDPedido
            Dim dr As MySqlDataReader
            dr = cnx.consulta(ConsultaOptimizada(folios, PedidoPara, IDSucursal, Restriccion, "0"))
            Dim sumaTotal As Decimal = 0
            If dr.HasRows Then
                Do While dr.Read
                    ' Reader columns 0–11 fill grid cells 0–11, an empty string fills cell 12, and
                    ' reader columns 12 and 13 shift to cells 13 and 14.
                    Me.DataGridSurtirPedido.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7), dr.GetValue(8), dr.GetValue(9), dr.GetValue(10), dr.GetValue(11), "", dr.GetValue(12), dr.GetValue(13))
                    ' Line total is column 7 × column 11, e.g. 3 × 12.50 adds 37.50. "#,###.00"
                    ' shows 1234.5 as "1,234.50" and zero as ".00".
                    sumaTotal = sumaTotal + CDec(dr.GetValue(7)) * CDec(dr.GetValue(11))
                Loop
            End If
            ' The reader is closed before the connection is released.
            dr.Close()
            cnx.Desconectar()
            txtTotal.Text = Format(sumaTotal, "#,###.00")

            ActivarBotones()
            funciones.quitarSplashEspera()

            cambiarColores()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "CargarPedido")
            cnx.detenerEspera()
        End Try
    End Sub

    ''' <summary>
    ''' Loads several folios at once, taken from the checked rows of grdFolios, together with
    ''' IDPedido.
    ''' </summary>
    Private Sub CargarPedido2()
        Dim Ids As String
        Dim Restringido As Boolean
        Dim folios As String
        Dim idcongelado As String
        Dim chkCongelados As Boolean
        Dim dr As MySqlDataReader
        Dim sumaTotal As Decimal = 0
        Ids = ""
        folios = ""
        idcongelado = ""
        chkCongelados = False
        Restringido = False
        Try
            If grdFolios.Rows.Count = 0 Then
                ShowMessage.ShowMsg("NO SE HAN SELECCIONADO FOLIOS", "", ShowMsgButtons.OkOnly, ShowMsgDefaultButton.Button3)
                Exit Sub

            End If
            folios = IDPedido
            ' For checked rows only, ordinary folios are appended to folios and "only frozen"
            ' folios to idcongelado. For example, with IDPedido 10, ordinary row 11 then
            ' frozen-only row 12 give folios "10,11" and idcongelado "0,12". In the reverse order
            ' idcongelado is just "12", because "0" is set only while the list is still empty.
            For i As Integer = 0 To grdFolios.Rows.Count - 1
                If Me.grdFolios.Rows(i).Cells("CHK").Value Then
                    chkCongelados = True
                    If Not Me.grdFolios.Rows(i).Cells("CHKSOLOCONGELADO").Value Then
                        folios = folios & "," & Me.grdFolios.Rows(i).Cells("ID_PEDIDOSUCURSAL").Value.ToString()
                        If idcongelado = "" Then
                            idcongelado = "0"
                        End If
                    Else
                        If idcongelado = "" Then
                            idcongelado = Me.grdFolios.Rows(i).Cells("ID_PEDIDOSUCURSAL").Value.ToString()
                        Else
                            idcongelado = idcongelado & "," & Me.grdFolios.Rows(i).Cells("ID_PEDIDOSUCURSAL").Value.ToString()
                        End If
                    End If
                End If
            Next
            ' Despite its name, chkCongelados becomes true for any checked row, frozen or not.
            If Not chkCongelados Then
                ShowMessage.ShowMsg("NO SE HAN SELECCIONADO FOLIOS", "", ShowMsgButtons.OkOnly, ShowMsgDefaultButton.Button3)
                Exit Sub
            End If
            formulario = Me
            Me.Enabled = False
            FormPrincipal.bgwEspera.RunWorkerAsync()
            ' The grid is cleared only after the selection checks pass, so an empty selection
            ' keeps the rows already shown.
            Me.DataGridSurtirPedido.Rows.Clear()
            Restriccion = cnx.DevolverCAMPO(Me.Name, "select restriccion from sucursal where id_sucursal = " & PedidoPara & "; ")

            dr = cnx.consulta(ConsultaOptimizada(folios, PedidoPara, IDSucursal, Restriccion, idcongelado))
            If dr.HasRows Then
                Do While dr.Read
                    Me.DataGridSurtirPedido.Rows.Add(dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4), dr.GetValue(5), dr.GetValue(6), dr.GetValue(7), dr.GetValue(8), dr.GetValue(9), dr.GetValue(10), dr.GetValue(11), "", dr.GetValue(12), dr.GetValue(13))
                    sumaTotal = sumaTotal + CDec(dr.GetValue(7)) * CDec(dr.GetValue(11))
                Loop
            End If
            dr.Close()
            cnx.Desconectar()
            txtTotal.Text = Format(sumaTotal, "#,###.00")

            ActivarBotones()

            funciones.quitarSplashEspera()

            cambiarColores()
        Catch ex As Exception
            ' Errors are logged under the name "CargarPedido".
            cnx.Log(ex.Message, Me.Name, "CargarPedido")
            cnx.detenerEspera()

        End Try
    End Sub


    ''' <summary>
    ''' Recomputes the loaders' sum from the named cells "total" and "costo". On any exception it
    ''' returns "0" rather than the ".00" format.
    ''' </summary>
    Private Function calcularTotal() As String
        Dim sumaTotal As Decimal
        sumaTotal = 0
        Try

            For Each row As DataGridViewRow In DataGridSurtirPedido.Rows
                sumaTotal = sumaTotal + (row.Cells("total").Value * row.Cells("costo").Value)
            Next
            Return Format(sumaTotal, "#,###.00")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "calcularTotal")
            Return "0"
        End Try
    End Function

    ''' <summary>
    ''' Returns False at the first row whose EXISTE is 0, or whose EXISTEMAYOR is 0 when Restriccion
    ''' is 1. An empty grid returns True.
    ''' </summary>
    Private Function ExisteInventario() As Boolean
        For Each row As DataGridViewRow In DataGridSurtirPedido.Rows
            If row.Cells("EXISTE").Value = 0 Then
                Return False
            End If
            If Restriccion = 1 Then
                If row.Cells("EXISTEMAYOR").Value = 0 Then
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Returns active inventory items of the branch in ComboPedidoPara. With Filtrar, the escaped
    ''' search text adds a LIKE '%text%' on the name. Only MySqlException is caught, and then the
    ''' table returned is the empty one.
    ''' </summary>
    Private Function DataTableArticulos(Optional ByVal Filtrar As Boolean = False) As DataTable
        Dim DataTabla As DataTable
        DataTabla = New DataTable
        Dim cadena As String
        Try
            If Filtrar Then
                cadena = " and nombre like '%" & MySqlHelper.EscapeString(txtNombreArticulo.Text) & "%'"
            Else
                cadena = ""
            End If

            DataTabla = cnx.DataTable(" select i.id_articulo, a.nombre  " & _
                                       " from inventario i  " & _
                                       " inner join articulo a on (i.id_articulo=a.id_articulo) " & _
                                       " where id_sucursal=" & ComboPedidoPara.SelectedValue & " and i.status=1 " & _
                                       " " & cadena & ";")
            Return DataTabla
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataTableArticulos")
            Return DataTabla
        End Try

    End Function

    ''' <summary>
    ''' Columns must exist before CargarPedido adds rows, because rows are added by position.
    ''' </summary>
    Private Sub FormSurtirPedido_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        AgregarColumnasTabla()
        TSGuardar.Enabled = True
        TSSalir.Enabled = True
        CheckSurtir.Checked = False
        CargarPedido()
    End Sub

    Private Sub TSSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Close()
    End Sub

    ''' <summary>
    ''' The save is blocked if the supplying area has captured its physical inventory or is outside
    ''' its operating hours, or if the receiving branch has captured its physical inventory.
    ''' </summary>
    Private Sub TSGuardar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSGuardar.Click
        If inv.pararOperaciones(Me.Name, ComboPedidoPara.SelectedValue, "YA NO PUEDES REALIZAR VENTAS, YA HAS CAPTURADO TU INVENTARIO FISICO") Then Exit Sub
        If Not inv.checarHoraOperacion(Me.Name, ComboPedidoPara.SelectedValue, "YA HA TERMINADO LA HORA " & vbCrLf & "DE OPERACIÓN DEL ÁREA: " & ComboPedidoPara.Text) Then Exit Sub
        If inv.pararOperaciones(Me.Name, ComboSucursal.SelectedValue, ComboSucursal.Text & " YA NO PUEDE RECIBIR VENTAS, " & vbCrLf & "YA HA REGISTRADO SU INVENTARIO FISICO.") Then Exit Sub

        GuardarVentaInterna()


    End Sub


    ''' <summary>
    ''' Commits each edit as soon as the cell changes, so cell values such as checkboxes are current
    ''' before the user leaves the cell.
    ''' </summary>
    Private Sub DataGridSurtirPedido_CurrentCellDirtyStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridSurtirPedido.CurrentCellDirtyStateChanged
        Try
            If DataGridSurtirPedido.IsCurrentCellDirty Then
                DataGridSurtirPedido.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        Catch ex As MySqlException
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_CurrentCellDirtyStateChanged")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "DataGridPedidos_CurrentCellDirtyStateChanged")
        End Try
    End Sub

End Class
