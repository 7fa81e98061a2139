Imports MySql.Data.MySqlClient
''' <summary>
''' Adjusts one article of a selling branch's inventory up or down, as FormAjustesInventario does
''' for the areas: an adjustment movement (ajuste = 1, tipooperacion 1 or 2) with its detail, and
''' the stock moved by ClassInventario. Refused once the branch's daily count is captured.
''' </summary>
Public Class FormAjustesInventarioSucursal
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim inventario As New ClassInventario
    ''' <summary>
    ''' Shared by the two TextChanged handlers: while True, exactly one change of txtCodigo passes
    ''' without a new search.
    ''' </summary>
    Dim busqueda As Boolean
    Private WithEvents mClassArticulo As BusquedaGrid

    Private Sub FormAjustesInventarioSucursal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mClassArticulo = New BusquedaGrid
        With mClassArticulo
            .Iniciar(txtCodigo, DataGridBusquedaCodigo)
            .AltoLista = 400
            ' In the search query's columns (id_articulo, clave, nombre), index 2 is the name.
            .ColumnaDefault = 2
            .ShowToolTip = False
            .ShowDialog = True
            .Forma = 33
        End With
    End Sub

    Private Sub FormAjustesInventarioSucursal_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only active selling branches are listed: with Servidor = 1 all of them, otherwise just
        ' IDSucursal (Servidor 0, IDSucursal 4 gives only branch 4).
        cnx.LlenarComboParametros(ComboSucursal, "nombre", "id_sucursal", "select id_sucursal, nombre from sucursal where status = 1 and venta = 1 and (?p0 = 1 or id_sucursal = ?p1) order by nombre;", Servidor, IDSucursal)
        ' Cleared after the combo is filled, so the form opens on an empty entry set to increase.
        Limpiar()
    End Sub

    Private Sub Limpiar()
        txtCodigo.Text = ""
        lblIDArticulo.Text = ""
        txtCantidad.Text = ""
        txtDetalles.Text = ""
        RadioAumentar.Checked = True
        txtCodigo.Focus()
    End Sub

    ''' <summary>
    ''' BusquedaGrid (Forma 33) sets the article id and then writes its name in the search box; that
    ''' name is not searched again.
    ''' </summary>
    Private Sub lblIDArticulo_TextChanged(sender As Object, e As EventArgs) Handles lblIDArticulo.TextChanged
        ' A non-empty id raises the flag; clearing the id (see txtCodigo_TextChanged) leaves it
        ' False.
        busqueda = lblIDArticulo.Text <> ""
    End Sub

    Private Sub txtCodigo_TextChanged(sender As Object, e As EventArgs) Handles txtCodigo.TextChanged
        Try
            ' The flag is consumed here, so only the one change after a selection is skipped and
            ' later typing searches again.
            If busqueda Then
                busqueda = False
            ElseIf txtCodigo.Text.Length > 0 Then
                ' Substring search by name within the chosen branch's active inventory: typing
                ' "pan" searches like '%pan%' for that branch only.
                mClassArticulo.LlenarGrid(cnx.DataTableParametros("select a.id_articulo, a.clave, a.nombre from inventario i inner join articulo a on (i.id_articulo = a.id_articulo) " &
                                                                  "where i.status = 1 and a.nombre like ?p0 and i.id_sucursal = ?p1;", "%" & txtCodigo.Text & "%", ComboSucursal.SelectedValue))
                mClassArticulo.showList()
            Else
                ' Emptying the box drops the chosen article, so saving is refused until a new one
                ' is picked.
                lblIDArticulo.Text = ""
            End If
        Catch ex As MySqlException
            ' Only MySqlException is caught here; other errors propagate.
            cnx.Log(ex.Message, Me.Name, "txtCodigo_TextChanged")
        End Try
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' Val gives 0 for non-numeric text, so "abc" or "0" both fail the quantity check; the
        ' reason must be non-blank.
        If lblIDArticulo.Text = "" Or Val(txtCantidad.Text) <= 0 Or Trim(txtDetalles.Text) = "" Then
            ShowMessage.ShowMsg("Favor de capturar el artículo, la cantidad y el motivo del ajuste.", ShowMsgImage.Alert)
            Exit Sub
        End If
        ' Checked before asking for confirmation; on False the save stops here without any message
        ' from this handler.
        If Not inventario.fnInventarioCapturado(Me.Name, ComboSucursal.SelectedValue, ComboSucursal.Text) Then Exit Sub
        If ShowMessage.ShowMsg("¿Desea guardar el ajuste de inventario?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            With inventario
                ' The movement type is the first one flagged as an adjustment with tipooperacion 1
                ' for an increase or 2 for a decrease; a missing row becomes 0 through Val.
                .iID_TIPOMOVIMIENTOINVENTARIO = Val(cnx.DevolverCampoParametros("select id_tipomovimientoinventario from tipomovimientoinventario where ajuste = 1 and tipooperacion = ?p0 limit 1;", If(RadioAumentar.Checked, 1, 2)))
                .iID_SUCURSAL = ComboSucursal.SelectedValue
                .sDETALLES = txtDetalles.Text
                ' The header is written before the article, quantity and price fields are set; the
                ' stock change and then the detail follow, in that order.
                .AltaMovimientoInventario("", "", 0, "", 1, 0)
                .iID_ARTICULO = lblIDArticulo.Text
                .dCANTIDAD = Val(txtCantidad.Text)
                ' The total is simply the entered amount, with production and conversion both off.
                .dCANTIDADTOTAL = .dCANTIDAD
                .iPRODUCCION = 0
                .iCONVERSION = 0
                If RadioAumentar.Checked Then
                    ' An increase enters at the article's latest purchase price in the branch.
                    Dim precio As DataTable = cnx.DataTableParametros("select id_compraprecioarticulo, preciounitario from compraprecioarticulo where id_articulo = ?p0 and id_sucursal = ?p1 order by fechaalta desc limit 1;", .iID_ARTICULO, .iID_SUCURSAL)
                    ' With no purchase price recorded for the article in this branch, the id and
                    ' the price both fall back to 0, so the increase enters at price 0.
                    .iID_COMPRAPRECIOARTICULO = If(precio.Rows.Count > 0, precio.Rows(0)(0), 0)
                    .dPRECIOUNITARIO = If(precio.Rows.Count > 0, precio.Rows(0)(1), 0)
                    .ActualizaAumentaInventario()
                Else
                    ' A decrease takes no price lookup.
                    .ActualizaDisminuyeInventario()
                End If
                .AltaDetallesMovimientoInventario("", 0, False, "", "", 1, "", "")
            End With
            ShowMessage.ShowMsg("Ajuste guardado correctamente.", ShowMsgImage.Info)
            ' The branch is kept, so several adjustments can be entered for it in a row.
            Limpiar()
        Catch ex As Exception
            ' Any failure is only logged, and the entries stay on the form.
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")
        End Try
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        ' Only digits and a single decimal point get through.
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(txtCantidad.Text, e)
    End Sub

    Private Sub ComboSucursal_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboSucursal.SelectionChangeCommitted
        ' Changing branch clears the article, because both the search and the price lookup depend
        ' on the branch.
        Limpiar()
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub
End Class
