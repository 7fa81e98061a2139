' Looks up home-delivery orders through a web service and shows one order's details on this form.
' Accepting runs one of two queries: a single order by the typed sale number, or every order of
' the branch picked in the combo. Either way, each order's "orden" value goes into the list.
' Double-clicking a list entry, or pressing refresh, queries that order again and fills the detail
' boxes. The list and the detail boxes are cleared whenever a new query starts or the branch
' changes, and the map button reads the position text that the detail step wrote.
Imports System
Imports System.Data.SqlClient
Public Class TestService
    Private cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private WebService As New ClassWebService

    Private Sub TestService_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Only branches with venta = 1 are loaded, so SelectedValue is the id_sucursal of one of
        ' those branches.
        cnx.LlenarCombo("SELECT id_sucursal, nombre FROM sucursal WHERE venta = 1", cmbTipoBusqueda, "nombre", "id_sucursal")

    End Sub
    Private Sub chkVentas_CheckedChanged(sender As Object, e As EventArgs) Handles chkVentas.CheckedChanged
        ' Checked means "all orders of the selected branch", so the sale number is disabled and
        ' emptied.
        If chkVentas.Checked Then
            txtIdventa.Enabled = False
            txtIdventa.Clear()
        Else
            txtIdventa.Enabled = True
            txtIdventa.Focus()
            txtIdventa.Clear()
        End If

    End Sub
    Private Sub TSAceptar_Click(sender As Object, e As EventArgs) Handles TSAceptar.Click
        ' One Datos instance is reused for every row, and only its pedido string is added, so the
        ' list holds plain strings.
        Dim ItemPedido As New Datos
        Call ClearControls()
        ListBoxPedidos.Items.Clear()
        Dim PedidosWS As Object = Nothing
        Dim Contador As Integer
        If chkVentas.Checked = False Then 'consulta por idventa
            If txtIdventa.Text.Trim() = "" Then
                ShowMessage.ShowMsg("FAVOR DE CAPTURAR EL NUMERO DE VENTA", ShowMsgImage.Info)
                Return
            Else
                PedidosWS = WebService.ConsultaPedido(TipoConsulta.IDPedido, IDSucursal, txtIdventa.Text.Trim(), "")
            End If
        Else 'consulta todos
            PedidosWS = WebService.ConsultaPedido(TipoConsulta.Sucursal, cmbTipoBusqueda.SelectedValue, "", "")
        End If
        ' PedidosWS is late-bound, so Count and the positional then keyed indexing are resolved at
        ' run time.
        If PedidosWS.Count = 0 Then
            ShowMessage.ShowMsg("No hay ventas a Domicilio de esta Sucursal", ShowMsgImage.Alert)
            Return
        Else
            For Contador = 0 To PedidosWS.Count - 1
                ItemPedido.pedido = PedidosWS(Contador)("orden").ToString()
                ListBoxPedidos.Items.Add(ItemPedido.pedido)
            Next
        End If
    End Sub
    Private Sub ListBoxPedidos_DoubleClick(sender As Object, e As EventArgs) Handles ListBoxPedidos.DoubleClick
        Dim Pedido As Object = ListBoxPedidos.SelectedItem
        If Pedido Is Nothing Then
            ShowMessage.ShowMsg("FAVOR DE SELECCIONAR UN PEDIDO", ShowMsgImage.Info)
            Return
        End If
        ' The selected list string itself is sent as the order id, with branch 0.
        Dim PedidoWS As Object = WebService.ConsultaPedido(TipoConsulta.IDPedido, 0, Pedido, "")
        Dim Contador As Integer
        ' If several rows come back, each pass overwrites the boxes, so the last row's values
        ' remain.
        For Contador = 0 To PedidoWS.count - 1
            txtIdventa.Text = PedidoWS(Contador)("orden").ToString()
            txtSucursal.Text = GetSucursal(PedidoWS(Contador)("sucursal").ToString())
            txtDestino.Text = PedidoWS(Contador)("direccion").ToString()
            txtSalida.Text = PedidoWS(Contador)("salio").ToString()
            ' An empty "salio" is left blank; otherwise it is read as Unix seconds, e.g. "86400"
            ' becomes 1970-01-02 00:00:00.
            If txtSalida.Text <> "" Then
                txtSalida.Text = UnixToDate(txtSalida.Text)
            End If

            txtTelefono.Text = PedidoWS(Contador)("telefono").ToString()
            ' The "lat ,lng" format written here is what btnMapa later splits on the comma.
            txtPosicion.Text = PedidoWS(Contador)("lat").ToString() + " ," + PedidoWS(Contador)("lng").ToString()
        Next
    End Sub

    Private Sub cmbTipoBusqueda_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoBusqueda.SelectedIndexChanged
        ClearControls()
        ListBoxPedidos.Items.Clear()
    End Sub

    Private Sub btnActualizar_Click(sender As Object, e As EventArgs) Handles btnActualizar.Click
        ' Refresh re-queries whichever list item is selected, or shows the selection prompt if
        ' none is.
        ListBoxPedidos_DoubleClick(sender, e)
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        ListBoxPedidos.Items.Clear()
        ClearControls()
        Close()
    End Sub
    ''' <summary>
    ''' The text passed in is converted implicitly to Double before seconds are added to the epoch.
    ''' </summary>
    Private Function UnixToDate(ByVal time As Double) As Object
        Dim DateOK As New DateTime(1970, 1, 1, 0, 0, 0, 0)
        Dim MyDate As DateTime = DateOK.AddSeconds(time)
        Return MyDate
    End Function

    Public Function GetSucursal(idsucursal As String) As Object
        Dim cadsucursal As String
        Dim numSucursal As Long
        ' If parsing fails, numSucursal stays 0, and the query looks up id_sucursal = 0; the SQL
        ' gets the parsed number, not the raw text.
        Long.TryParse(idsucursal, numSucursal)
        cadsucursal = cnx.DevolverCAMPO("", "SELECT nombre FROM sucursal WHERE id_sucursal = " & numSucursal)
        Return cadsucursal
    End Function
    Public Sub ClearControls()
        txtDestino.Clear()
        txtPosicion.Clear()
        txtSalida.Clear()
        txtTelefono.Clear()
        txtSucursal.Clear()
    End Sub

    Private Sub txtIdventa_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtIdventa.KeyPress
        ' Digits and control keys such as Backspace are accepted; every other key press is
        ' discarded.
        If Char.IsDigit(e.KeyChar) Then

            e.Handled = False

        ElseIf Char.IsControl(e.KeyChar) Then

            e.Handled = False

        Else

            e.Handled = True

        End If
    End Sub

    Private Sub btnMapa_Click(sender As Object, e As EventArgs) Handles btnMapa.Click
        Dim pruebaMapa As New MapView
        ' With "19.4 ,-99.1", latlng(0) is "19.4 " and latlng(1) is "-99.1", both passed as
        ' strings to GetLatLng.
        Dim latlng As String() = txtPosicion.Text.Split(","c)
        If txtPosicion.Text.Trim = "" Then
            ShowMessage.ShowMsg("No hay información de ""Posición Actual"" Cargada", ShowMsgImage.Alert)
        Else
            pruebaMapa.GetLatLng(latlng(0), latlng(1))
            pruebaMapa.ShowDialog()
        End If
    End Sub
End Class
