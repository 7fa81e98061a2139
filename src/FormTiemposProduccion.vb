''' <summary>
''' Maintains one production time per article in the tiempoproduccion table. On load and on btnNuevo
''' the form proposes the next folio, and the two search buttons fill txtFolio, txtIDArticulo and
''' txtArticulo through ClassBusquedas.MuestraInventario. TSGuardar inserts or updates depending on
''' whether the shown folio already exists, and TSEliminar sets status to 0 instead of removing the
''' row. Both save and delete finish by calling btnNuevo_Click, so the form always returns to a
''' blank entry with a fresh folio. The text boxes are the only shared state, and their text is
''' concatenated straight into the SQL.
''' </summary>
Public Class FormTiemposProduccion
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Private Sub btnBuscarFolio_Click(sender As Object, e As EventArgs) Handles btnBuscarFolio.Click
        ' Only rows with status 1 are listed; columns 0 and 1, folio and article id, are written
        ' into txtFolio and txtIDArticulo.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select tp.id_tiempoproduccion as FOLIO, tp.id_articulo as IDENTIFICADOR, a.nombre as ARTICULO, tp.tiempo_produccion as TIEMPO from tiempoproduccion tp inner join articulo a on tp.id_articulo = a.id_articulo where tp.status = 1;"), txtFolio, txtIDArticulo, 0, 1, Me, 2)
        ' Both boxes are filled only when a row was picked. The name and time are then re-read
        ' from the database, and TSEliminar is shown because an existing record is now loaded.
        If txtFolio.Text <> "" AndAlso txtIDArticulo.Text <> "" Then
            txtArticulo.Text = cnx.DevolverCAMPO(Me.Name, "Select nombre from articulo where id_Articulo = " & txtIDArticulo.Text)
            MaskedTextBox1.Text = cnx.DevolverCAMPO(Me.Name, "Select tiempo_produccion from tiempoproduccion where id_tiempoproduccion = " & txtFolio.Text)
            txtArticulo.Enabled = False
            TSEliminar.Visible = True

            MaskedTextBox1.Focus()
        End If
    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Articles are listed whatever their status, newest first, and columns 0 and 1 go to
        ' txtIDArticulo and txtArticulo. txtFolio is left as it was, so a later save still inserts
        ' or updates according to the folio on screen.
        ClassBusquedas.MuestraInventario(cnx.DataTable("select a.id_articulo,a.nombre,a.clave, " & _
                                                       " ta.tipo, ti.tipo, if(a.compuesto=0,'NO','SI') as compuesto, if(a.status=0,'INACTIVO','ACTIVO') as status, " & _
                                                       " a.puntos, a.identificador, " & _
                                                       " tm.tipo, u.unidad " & _
                                                       " from articulo a " & _
                                                       " inner join tipoarticulo ta on (ta.id_tipoarticulo = a.id_tipoarticulo) " & _
                                                       " inner join tipoinventario ti on (ti.id_tipoinventario = a.id_tipoinventario) " & _
                                                       " left join tipomedidaarticulo tm on (tm.id_tipomedidaarticulo = a.id_tipomedidaarticulo) " & _
                                                       " inner join unidad u on (u.id_unidad = a.id_unidad) " & _
                                                       "/*where a.status=1*/ order by a.id_articulo desc;"), txtIDArticulo, txtArticulo, 0, 1, Me, 5)
        MaskedTextBox1.Focus()
    End Sub

    Private Sub btnNuevo_Click(sender As Object, e As EventArgs) Handles btnNuevo.Click
        TSEliminar.Visible = False
        MaskedTextBox1.Clear()
        txtArticulo.Clear()
        txtIDArticulo.Clear()
        txtArticulo.Enabled = True
        txtArticulo.Focus()
        ' The next folio is the highest existing id plus one; if the highest is 41 the form shows
        ' 42. Rows deleted through TSEliminar keep their ids and still count toward this.
        txtFolio.Text = cnx.DevolverCAMPO(Me.Name, "Select id_tiempoproduccion from tiempoproduccion order by id_tiempoproduccion desc limit 1") + 1
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        Dim existeRegistro As Boolean = False
        Dim existeregistroFolio As Boolean = False
        Try
            If txtIDArticulo.Text = "" Then
                ShowMessage.ShowMsg("Es necesario capturar el articulo.", ShowMsgImage.Alert)
                txtArticulo.Focus()
                Exit Sub
            End If

            If MaskedTextBox1.Text = "" Then
                ShowMessage.ShowMsg("Es necesario especificar el tiempo de produccion.", ShowMsgImage.Alert)
                MaskedTextBox1.Focus()
                Exit Sub
            End If

            ' This lookup chooses the path: an unknown folio inserts a new row, while a known
            ' folio updates that row.
            existeregistroFolio = cnx.devolverRegistro(Me.Name, "Select id_tiempoproduccion from tiempoproduccion where id_tiempoproduccion = " & txtFolio.Text)
            Dim mensaje As String
            If Not existeregistroFolio Then
                ' The duplicate check runs only on the insert path and only against active rows,
                ' so an article whose record was deleted can be registered again.
                existeRegistro = cnx.devolverRegistro(Me.Name, "Select id_articulo from tiempoproduccion where id_articulo = " & txtIDArticulo.Text & " and status = 1")
                If existeRegistro Then
                    ShowMessage.ShowMsg("El articulo seleccionado ya se encuentra registrado.", ShowMsgImage.Alert)
                    Exit Sub
                End If
                ' The masked text is stored as a quoted string, together with the creating user
                ' and branch user and the server time.
                cnx.manipuladorDatos("Insert into tiempoproduccion set id_articulo=" & txtIDArticulo.Text & ",tiempo_produccion='" & MaskedTextBox1.Text & "',fechaalta=now(),id_usuarioalta=" & IDUsuario & ",id_usuarioaltasucursal=" & IDUsuarioSucursal & ",status=1", False)
                mensaje = "Información guardada correctamente."
            Else
                ' status is forced back to 1 here, so saving a folio that had been deleted
                ' reactivates it.
                cnx.manipuladorDatos("update tiempoproduccion set id_articulo=" & txtIDArticulo.Text & ",tiempo_produccion='" & MaskedTextBox1.Text & "',id_usuarioactualizacion=" & IDUsuario & ",id_usuariosucursalactualizacion=" & IDUsuarioSucursal & ",status=1 where id_tiempoproduccion=" & txtFolio.Text, False)
                mensaje = "Registro actualizado correctamente."
            End If
            ShowMessage.ShowMsg(mensaje, ShowMsgImage.Info)
            btnNuevo_Click(sender, e)
        Catch ex As Exception
            ' The detail goes only to the log, tagged with form and handler names, and the user
            ' sees a generic message.
            cnx.Log(ex.Message, Me.Name, "TSGuardar_Click")

            ShowMessage.ShowMsg("Surgio un error al realizar proceso", ShowMsgImage.Critical)
        End Try
    End Sub

    Private Sub TSEliminar_Click(sender As Object, e As EventArgs) Handles TSEliminar.Click
        Try
            ' The row must match both folio and article, so if either box differs from the stored
            ' row nothing changes, yet the form is still reset.
            cnx.manipuladorDatos("update tiempoproduccion set status = 0 where id_tiempoproduccion = " & txtFolio.Text & " and id_articulo = " & txtIDArticulo.Text, False)
            btnNuevo_Click(sender, e)
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "TSEliminar_Click")

            ShowMessage.ShowMsg("Surgio un error al realizar proceso", ShowMsgImage.Critical)
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub FormTiemposProduccion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' This uses the same next-folio rule as btnNuevo_Click. A failure here is only logged,
            ' and txtFolio keeps its designer value.
            txtFolio.Text = cnx.DevolverCAMPO(Me.Name, "Select id_tiempoproduccion from tiempoproduccion order by id_tiempoproduccion desc limit 1") + 1
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "FormTiemposProduccion_Load")
        End Try
    End Sub
End Class
