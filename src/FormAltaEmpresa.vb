' Maintains the companies in the gastoempresa table: create, edit and deactivate. Limpiar resets
' the form to insert mode and shows the value cnx.ultimo_id returns for the table. The search
' button fills the id and name from active rows, then MostrarEmpresa loads the clave and switches
' the toolbar to save and delete. Each write asks for confirmation before running and then calls
' Limpiar. On closing, the Gasto flag decides whether FormCompraGastos reloads its company list.
Imports MySql.Data.MySqlClient
Public Class FormAltaEmpresa
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' When True at closing, FormCompraGastos.LlenarGastoEmpresa runs; FormClosing always sets it
    ''' back to False.
    ''' </summary>
    Public Gasto As Boolean = False

    Private Sub FormAltaEmpresa_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub FormAltaEmpresa_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Limpiar()

    End Sub

    Private Sub MostrarID()
        txtID.Text = cnx.ultimo_id("gastoempresa", "lannenexadministrativo")
    End Sub

    Private Sub btnBuscarEmpresa_Click(sender As System.Object, e As System.EventArgs) Handles btnBuscarEmpresa.Click
        ' Only rows with status = 1 are offered, so companies removed by Baja never appear here.
        ' Columns 0 and 1 of the result go to txtID and txtEmpresa.
        ClassBusquedas.MuestraInventario(cnx.DataTable(" select id_gastoempresa, empresa, clave from gastoempresa where status = 1;"), txtID, txtEmpresa, 0, 1, Me, 5)
        ' Details are loaded only when the search left both an id and a name; otherwise the form
        ' stays in its current mode.
        If txtID.Text.Length > 0 And Trim(txtEmpresa.Text.Length) > 0 Then
            MostrarEmpresa()
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to insert mode: MostrarBotones(False) shows Insertar and hides Guardar and
    ''' Eliminar.
    ''' </summary>
    Private Sub Limpiar()
        MostrarID()
        txtEmpresa.Text = ""
        txtClave.Text = ""
        MostrarBotones(False)
        txtEmpresa.Focus()
    End Sub

    Private Sub TSInsertar_Click(sender As System.Object, e As System.EventArgs) Handles TSInsertar.Click
        AltaEmpresa()
    End Sub

    Private Sub TSGuardar_Click(sender As System.Object, e As System.EventArgs) Handles TSGuardar.Click
        ModificaEmpresa()
    End Sub

    Private Sub AltaEmpresa()
        Try
            ' Name is checked before clave, so the user is sent to the first empty field and
            ' nothing is asked or written.
            If Trim(txtEmpresa.Text).Length = 0 Then
                funciones.Mensaje("Favor de escribir el nombre de la empresa", 1) : txtEmpresa.Focus() : Exit Sub
            End If
            If Trim(txtClave.Text).Length = 0 Then
                funciones.Mensaje("Favor de escribir la clave de la empresa", 1) : txtClave.Focus() : Exit Sub
            End If
            If funciones.MensajeRespuesta("¿Desea guardar la empresa '" & txtEmpresa.Text & "' ?") = MsgBoxResult.Ok Then
                ' New rows get status = 1 so the search query can find them. The text values go
                ' through MySqlHelper.EscapeString before being joined into the SQL.
                cnx.manipuladorDatos(" insert into gastoempresa set  empresa = '" & MySqlHelper.EscapeString(Trim(txtEmpresa.Text)) & "',  clave = '" & MySqlHelper.EscapeString(txtClave.Text) & "'  ,  status = 1,  fechaalta=now(); ", False)
                Limpiar()
            End If
        Catch ex As Exception
            ' Failures are logged, and the user is told the company was not saved.
            cnx.Log(ex.Message, Name, "AltaEmpresa()")
            funciones.Mensaje("No se pudo guardar la empresa", 1)
        End Try
    End Sub

    Private Sub ModificaEmpresa()
        If Trim(txtEmpresa.Text).Length = 0 Then
            funciones.Mensaje("Favor de escribir el nombre de la empresa", 1) : txtEmpresa.Focus() : Exit Sub
        End If
        If Trim(txtClave.Text).Length = 0 Then
            funciones.Mensaje("Favor de escribir la clave de la empresa", 1) : txtClave.Focus() : Exit Sub
        End If
        If funciones.MensajeRespuesta("¿Desea modificar la empresa?") = MsgBoxResult.Ok Then
            ' The WHERE uses txtID as loaded by the search; Guardar is only visible after
            ' MostrarEmpresa has found that id.
            cnx.manipuladorDatos(" update gastoempresa set  empresa = '" & MySqlHelper.EscapeString(Trim(txtEmpresa.Text)) & "',  clave = '" & MySqlHelper.EscapeString(Trim(txtClave.Text)) & "',  actualizacion = now()  where id_gastoempresa = " & txtID.Text & " ;", False)
            Limpiar()
        End If
    End Sub

    Private Sub TSSalir_Click(sender As System.Object, e As System.EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub MostrarEmpresa()
        Dim msDR As MySqlDataReader
        ' txtID is joined straight into the query, so it must hold the numeric id set by the
        ' search.
        msDR = cnx.consulta("select status, clave from gastoempresa where id_gastoempresa =" & txtID.Text & " ")
        If msDR.HasRows = True Then
            msDR.Read()
            ' Edit mode is switched on only when the id exists; with no rows the buttons stay as
            ' they were.
            MostrarBotones(True)
            If Not msDR.GetValue(0) Is DBNull.Value Then
            End If
            ' A NULL clave leaves txtClave unchanged instead of failing the assignment.
            If Not msDR.GetValue(1) Is DBNull.Value Then
                txtClave.Text = msDR.GetValue(1)
            End If
        End If
        ' The reader is closed before Desconectar so the connection is not released while still
        ' being read.
        msDR.Close()
        cnx.Desconectar()
    End Sub

    Private Sub MostrarBotones(Optional ByVal Mostrar As Boolean = False)
        TSInsertar.Visible = Not Mostrar
        TSGuardar.Visible = Mostrar
        TSEliminar.Visible = Mostrar
    End Sub

    Private Sub btnNuevo_Click(sender As System.Object, e As System.EventArgs) Handles btnNuevo.Click
        Limpiar()
    End Sub

    Private Sub TSEliminar_Click(sender As System.Object, e As System.EventArgs) Handles TSEliminar.Click
        Baja()
    End Sub

    Private Sub Baja()
        If funciones.MensajeRespuesta("¿Desea dar de baja la empresa?") = MsgBoxResult.Ok Then
            ' Soft delete: setting status to 0 keeps the row but hides it from the search.
            cnx.manipuladorDatos("update gastoempresa set status = 0 , actualizacion = now() where id_gastoempresa = " & txtID.Text & "; ", False)
            Limpiar()
        End If
    End Sub

    Private Sub FormAltaEmpresa_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Gasto = True Then
            FormCompraGastos.LlenarGastoEmpresa()
        End If
        Gasto = False
    End Sub
End Class
