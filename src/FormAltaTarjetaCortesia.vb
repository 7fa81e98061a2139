' Windows form that registers, edits and retires courtesy point cards. A new card first inserts a
' cliente row, then a tarjetapuntos row with clave 1 that links to that client's id. A search
' loads an existing card into the text boxes and switches the toolbar to edit mode. Modificar and
' Eliminar then act on the card identified by txtID and txtIDSucursal. Limpiar returns the form to
' insert mode with a fresh card number.
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient

Public Class FormAltaTarjetaCortesia
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones



    Private Sub FormAltaTarjetaCortesia_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


    End Sub

    Private Sub TSInsertar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSInsertar.Click
        AltaTarjeta()
    End Sub

    ''' <summary>
    ''' Resetting on Shown means a generated card number is ready before the user types anything.
    ''' </summary>
    Private Sub FormAltaTarjetaCortesia_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Limpiar()
    End Sub
    ''' <summary>
    ''' The save goes ahead only when the shared validar flag comes back False from the control
    ''' pass. If it is True, the flag is reset and nothing is written.
    ''' </summary>
    Private Sub AltaTarjeta()
        ' The two id boxes are marked with 1 for the RecorrerControles pass. They are restored to
        ' 0 only on the path that saves.
        txtID.AccessibleName = 1
        txtIDSucursal.AccessibleName = 1
        funciones.RecorrerControles(Me, True)
        If validar = True Then
            validar = False
        Else
            txtID.AccessibleName = 0
            txtIDSucursal.AccessibleName = 0
            If funciones.MensajeRespuesta("¿Desea guardar la tarjeta de Cortesia?") = MsgBoxResult.Ok Then
                ' Passing True makes the call's return value the new client id. That is why this
                ' insert must come before the card insert that uses it.
                Dim IDCliente As Integer = cnx.manipuladorDatos(" insert into cliente set  nombre='" & MySqlHelper.EscapeString(Trim(txtNombre.Text)) & "', apellido ='" & MySqlHelper.EscapeString(Trim(txtApellido.Text)) & "', fechaalta=now(), id_sucursal = " & IDSucursal & ", status=1  ; ", True)
                cnx.manipuladorDatos(" insert into tarjetapuntos set id_sucursal = " & IDSucursal & ", clave = '1',  numero = '" & txtNumero.Text & "',  id_cliente = " & IDCliente & ", id_clientesucursal= " & IDSucursal & ",  fechaalta=now(),  status = 1  ;", False)
                Limpiar()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Clears the controls, generates a new number and returns to insert mode. It runs after every
    ''' successful save.
    ''' </summary>
    Private Sub Limpiar()
        funciones.RecorrerControles(Me, False)

        GenerarNumero()
        MostrarBotones()
        txtNombre.Focus()
    End Sub

    Private Sub GenerarNumero()
        ' The final number is the two generated parts joined by a dash.
        Dim Numero As String = funciones.GenerarNumero(9)
        Dim Verificador As String = funciones.GenerarNumero(2)
        txtNumero.Text = Numero & "-" & Verificador
    End Sub

    Private Sub TSSalir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub btnNuevo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    Private Sub txtNombre_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNombre.KeyPress
        funciones.TAB(e)
    End Sub

    Private Sub btnBuscar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuscar.Click
        ' Only active cards with clave 1 are listed. Columns 0 to 4 fill txtID, txtIDSucursal,
        ' txtNumero, txtNombre and txtApellido in that order.
        ClassBusquedas.MuestraCliente(cnx.DataTable("select id_tarjetapuntos,tp.id_sucursal,tp.numero,nombre,apellido  from tarjetapuntos tp inner join cliente c on (c.id_cliente = tp.id_cliente and c.id_sucursal = tp.id_clientesucursal)  where tp.clave=1 and tp.status=1;"), txtID, txtIDSucursal, txtNumero, txtNombre, txtApellido, 0, 1, 2, 3, 4, Me, 5)
        ' Edit mode is entered only when both id boxes were filled. An empty selection resets the
        ' form.
        If txtID.Text.Length > 0 And txtIDSucursal.Text.Length > 0 Then
            MostrarBotones(False)
        Else
            Limpiar()
        End If
    End Sub
    ''' <summary>
    ''' The default True is insert mode. False shows Guardar and Eliminar instead.
    ''' </summary>
    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = True)
        TSInsertar.Visible = Mostrar
        TSGuardar.Visible = Not Mostrar
        TSEliminar.Visible = Not Mostrar
    End Sub
    Private Sub Modificar()
        If funciones.MensajeRespuesta("¿Desea modificar la tarjeta de Cortesia?") = MsgBoxResult.Ok Then
            cnx.manipuladorDatos(" update tarjetapuntos tp  inner join cliente c on (c.id_cliente = tp.id_cliente and c.id_sucursal = tp.id_clientesucursal) " & _
                                 " set nombre='" & MySqlHelper.EscapeString(txtNombre.Text) & "',  apellido ='" & MySqlHelper.EscapeString(txtApellido.Text) & "', " & _
                                 " tp.actualizacion = now()  where id_tarjetapuntos = " & txtID.Text & " and tp.id_sucursal = " & txtIDSucursal.Text & " ;", False)
            Limpiar()
        End If
    End Sub

    ''' <summary>
    ''' This is a soft delete through status 0. The card then drops out of the search, which filters
    ''' on status 1.
    ''' </summary>
    Private Sub Eliminar()
        If funciones.MensajeRespuesta("¿Desea dar de baja la tarjeta de Cortesia?") = MsgBoxResult.Ok Then
            cnx.manipuladorDatos(" update tarjetapuntos set " & _
                                 " status=0,  " & _
                                 " actualizacion = now()  where id_tarjetapuntos = " & txtID.Text & "  and id_sucursal = " & txtIDSucursal.Text & ";", False)
            Limpiar()
        End If
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Modificar()
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Eliminar()
    End Sub
End Class
