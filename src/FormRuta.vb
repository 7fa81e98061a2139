''' <summary>
''' Lists active selling branches (sucursal rows with status=1 and venta=1) that have internal sales
''' (ventainterna) not yet on a route, and saves the ticked ones as a new route. MostrarRutaDia or
''' MostrarRutaExtra fills DataGridRuta with one row per branch, holding comma-joined sale IDs from
''' source branches 16, 17 and 36, and cantidadextra writes the extra-sales count into CheckExtra's
''' caption. The user ticks rows in the ACEPTAR column, TSInsertar_Click checks that at least one
''' row is ticked and opens FormRutaConfirma, and Guardar writes ruta, rutadetalle and
''' rutadetalleventa rows in one transaction. Guardar needs IDUSer, IDUSerSuc and NombreUser set
''' before it runs, and every query goes through the single cnx instance.
''' </summary>
Public Class FormRuta
    ''' <summary>
    ''' One helper shared by every query on the form. The loaders close it with Desconectar after
    ''' reading, and Guardar opens and closes its own transactional connection through it.
    ''' </summary>
    Dim cnx As New ClassConexion
    ''' <summary>
    ''' Used only in Guardar, where GenerarCadena(9) makes the CODIGO for each rutadetalle row.
    ''' </summary>
    Dim funciones As New ClassFunciones
    ''' <summary>
    ''' User who accepts the route; Guardar writes it to ID_USUARIOACEPTA. It must be set before
    ''' Guardar runs, and it is reset to 0 when the save prompt is declined.
    ''' </summary>
    Public IDUSer As Integer
    ''' <summary>
    ''' Branch of the accepting user; Guardar writes it to ID_USUARIOACEPTASUCURSAL and clears it
    ''' together with IDUSer.
    ''' </summary>
    Public IDUSerSuc As Integer
    ''' <summary>
    ''' Shown in Guardar's confirmation prompt so the operator can check who the route is assigned
    ''' to.
    ''' </summary>
    Public NombreUser As String
    ''' <summary>
    ''' Set to True by ValidarFolioComisariato when a ticked row carries source-17 folios, then
    ''' handed to FormRutaConfirma. Nothing in the form sets it back to False.
    ''' </summary>
    Public FComisariato As Boolean = False
    ''' <summary>
    ''' Runs once the form is first displayed, so the grid loads after the window appears. The
    ''' CheckExtra state picks which loader runs.
    ''' </summary>
    Private Sub FormRuta_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If CheckExtra.Checked = False Then
            MostrarRutaDia()
        Else
            MostrarRutaExtra()
        End If
        ' Refreshes the caption count in both modes. In extra mode MostrarRutaExtra has already
        ' called it, so the count query runs twice.
        cantidadextra()


    End Sub
    ''' <summary>
    ''' Fills the grid with branches that have pending sales and are not already on an open route (a
    ''' ruta with status=1 through rutadetalle). This is the default view.
    ''' </summary>
    Sub MostrarRutaDia()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader

        ' Clearing first lets refresh and reload call this repeatedly without duplicating rows. If
        ' the query then fails, the grid stays empty.
        DataGridRuta.Rows.Clear()
        Try
            ' Each folio column is a group_concat of ventainterna IDs from one source branch (16
            ' almacen, 17 comisariato, 36 papeleria) sold to this branch. A sale counts only if it
            ' has status 1 and was created today, or status 2 and was created yesterday, and is
            ' not linked through rutadetalleventa to a ruta with status 1 or 2. ifnull turns an
            ' empty list into 'NO HAY VENTA'. Example: sales 101 (status 1, today) and 105 (status
            ' 2, yesterday) give '101,105', while a status 1 sale from yesterday is left out.
            dr = cnx.consulta(" select id_sucursal,nombre, " & _
                              " ifnull((select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=16 and (status = 1 and date(fechaalta)=   date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)) ) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) ,'NO HAY VENTA') as folioalmacen, " & _
                              " ifnull((select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=17 and (status = 1 and date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliocomisariato,  " & _
                              " ifnull((select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=36 and (status = 1 and date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL)  inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliopapeleria  " & _
                              " from sucursal s where status=1 and venta=1 " & _
                              " AND ID_SUCURSAL NOT IN " & _
                              " (select ID_SUCURSAL from ruta r inner join rutadetalle rd on (r.id_rutasucursal = rd.id_rutasucursal and r.id_ruta = rd.id_ruta)  where r.status=1) " & _
                              " and  (select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=16 and ID_SUCURSALVENTA in (SELECT ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1) and (status = 1 and date(fechaalta)=   date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) " & _
                              " is not null " & _
                              " or " & _
                              "  (select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=17 and ID_SUCURSALVENTA in (SELECT ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1) and (status = 1 and date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) " & _
                              "  is not null " & _
                              "  or " & _
                              "  (select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=36 and ID_SUCURSALVENTA in (SELECT ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1) and (status = 1 and date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) " & _
                              "  is not null  " & _
                              " ; ")
            ' With no matching branch the grid just stays empty; no message is shown.
            If dr.HasRows Then
                While dr.Read()

                    ' The leading 0 leaves the ACEPTAR checkbox unticked. The other values fill
                    ' the columns in order: ID_SUCURSAL, name, FOLIOALMACEN, FOLIOCOMISARIATO,
                    ' FOLIOPAPELERIA. Because of that order, FOLIOCOMISARIATO is cell index 4,
                    ' which ValidarFolioComisariato relies on.
                    DataGridRuta.Rows.Add(0, dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4))

                End While

            End If
            ' The reader is closed before Desconectar, so the connection is no longer busy with an
            ' open reader when it is torn down.
            dr.Close()
            cnx.Desconectar()


        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Errors are only logged under the form name and shown to no one. The grid is left
            ' however far it got.
            cnx.Log(ex.Message, Me.Name, "MostrarRutaDia()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarRutaDia()")
        End Try

    End Sub
    ''' <summary>
    ''' Counts the branches that the extra view would list and shows the number on the CheckExtra
    ''' caption.
    ''' </summary>
    Sub cantidadextra()
        ' Uses the same WHERE as MostrarRutaExtra, including the open-route exclusion that is
        ' commented out inside the SQL, so the caption matches the extra grid's row count.
        ' DevolverCAMPO returns the count as text, ready to concatenate.
        Dim cantidad As String = cnx.DevolverCAMPO(Me.Name, " select count(*) as ventaextra from sucursal s where status=1 and venta=1 " & _
                              " /*AND ID_SUCURSAL NOT IN " & _
                              " (select ID_SUCURSAL from ruta r inner join rutadetalle rd on (r.id_rutasucursal = rd.id_rutasucursal and r.id_ruta = rd.id_ruta)  where r.status=1) */ " & _
                              " and  (select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=16 and ID_SUCURSALVENTA in (SELECT ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1) and (status = 1 and date(fechaalta)=   date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) " & _
                              " is not null " & _
                              " or " & _
                              "  (select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=17 and ID_SUCURSALVENTA in (SELECT ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1) and (status = 1 and date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) " & _
                              "  is not null " & _
                              "  or " & _
                              "  (select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=36 and ID_SUCURSALVENTA in (SELECT ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1) and (status = 1 and date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) " & _
                              "  is not null  " & _
                              " ; ")

        ' The caption is rebuilt from the base text on every call so counts never pile up; with 3
        ' matches it reads 'Ventas Extras(3)'.
        CheckExtra.Text = "Ventas Extras"
        CheckExtra.Text = CheckExtra.Text & "(" & cantidad & ")"
    End Sub

    ''' <summary>
    ''' Same columns and folio filters as MostrarRutaDia, but it also lists branches that already
    ''' have an open route. This lets extra sales be sent on a second route the same day.
    ''' </summary>
    Sub MostrarRutaExtra()
        ' Updates the caption first, so the count is current even if the grid query fails.
        cantidadextra()
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader

        DataGridRuta.Rows.Clear()
        Try
            ' The open-route exclusion on sucursal sits inside an SQL comment here, and that is
            ' the only difference in effect from MostrarRutaDia. The third is-not-null test
            ' aliases ventainterna as v, which gives the same filter.
            dr = cnx.consulta(" select id_sucursal,nombre, " & _
                              " ifnull((select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=16 and (status = 1 and date(fechaalta)=   date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day)) ) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) ,'NO HAY VENTA') as folioalmacen, " & _
                              " ifnull((select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=17 and (status = 1 and date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliocomisariato, " & _
                              "  ifnull((select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=36 and (status = 1 and date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL)  inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2)))  ,'NO HAY VENTA') as foliopapeleria  " & _
                              " from sucursal s where status=1 and venta=1 " & _
                              " /*AND ID_SUCURSAL NOT IN " & _
                              " (select ID_SUCURSAL from ruta r inner join rutadetalle rd on (r.id_rutasucursal = rd.id_rutasucursal and r.id_ruta = rd.id_ruta)  where r.status=1) */ " & _
                              " and  (select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=16 and ID_SUCURSALVENTA in (SELECT ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1) and (status = 1 and date(fechaalta)=   date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) " & _
                              " is not null " & _
                              " or " & _
                              "  (select group_concat( ID_VENTAINTERNA) from ventainterna where id_sucursal=17 and ID_SUCURSALVENTA in (SELECT ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1) and (status = 1 and date(fechaalta)=  date(now()) or (status=2 and date(fechaalta)= date_add(date(now()), interval  - 1 day))) and id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) " & _
                              "  is not null " & _
                              "  or " & _
                              "  (select group_concat( ID_VENTAINTERNA) from ventainterna v where v.id_sucursal=36 and v.ID_SUCURSALVENTA in (SELECT ID_SUCURSAL FROM SUCURSAL WHERE STATUS = 1 AND VENTA = 1) AND (v.status = 1 and date(v.fechaalta)=  date(now()) or (v.status=2 and date(v.fechaalta)= date_add(date(now()), interval  - 1 day))) and v.id_sucursalventa=s.id_sucursal /*)*/ " & _
                              " and v.ID_VENTAINTERNA not in (select id_ventainterna from rutadetalleventa rdv inner join rutadetalle rd on (rd.id_rutadetalle = rdv.id_rutadetalle and rd.ID_RUTADETALLESUCURSAL = rdv.ID_RUTADETALLESUCURSAL) " & _
                              " inner join ruta r on (r.id_ruta = rd.id_ruta and r.ID_RUTASUCURSAL = rd.ID_RUTASUCURSAL) where (r.status=1 or r.status=2))) " & _
                              "  is not null " & _
                              "  ; ")
            ' An empty result leaves the cleared grid empty.
            If dr.HasRows Then
                While dr.Read()
                    ' Same column order as in MostrarRutaDia, so Guardar and
                    ' ValidarFolioComisariato read both views the same way.
                    DataGridRuta.Rows.Add(0, dr.GetValue(0), dr.GetValue(1), dr.GetValue(2), dr.GetValue(3), dr.GetValue(4))
                End While

            End If
            ' Reader closed before the connection is released, as in MostrarRutaDia.
            dr.Close()
            cnx.Desconectar()


        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' The log entry is tagged with the MostrarRutaDia() label; nothing is shown to the
            ' user.
            cnx.Log(ex.Message, Me.Name, "MostrarRutaDia()")
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "MostrarRutaDia()")
        End Try

    End Sub

    ''' <summary>
    ''' Saves one ruta and, for each ticked row, one rutadetalle plus one rutadetalleventa per sale
    ''' ID in its three folio columns. Sales that were still at status 2 are then moved to status 1.
    ''' </summary>
    Sub Guardar()
        Try

            ' Guards against saving a route before an accepting user has been supplied.
            If IDUSer.ToString.Length = 0 Then
                ShowMessage.ShowMsg("Favor de pedir al repartidor que escriba su usuario y contraseña.", ShowMsgImage.Alert)
                Exit Sub
            End If
            ' Only a Yes answer writes anything; any other answer goes to the Else branch, which
            ' clears the accepting-user fields.
            If ShowMessage.ShowMsg("¿Realmente desea guardar la ruta al usuario: '" & NombreUser & "' ?", "", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1, "Ruta") = DialogResult.Yes Then
                ' The transactional connection has to be opened before the transaction starts, and
                ' every write below goes through manipuladorDatosConTransaccion so it joins that
                ' transaction.
                cnx.ConectarTransaccion()
                cnx.iniciarTransaccion()
                ' The value this call returns is used as ID_RUTA for every rutadetalle row below.
                ' The insert uses True here and for rutadetalle, the two writes whose return value
                ' is used.
                Dim last As Integer = cnx.manipuladorDatosConTransaccion("insert into ruta set " & _
                                       " ID_RUTASUCURSAL = 16, " & _
                                       " ID_USUARIO =  " & IDUsuario & ", " & _
                                       " ID_USUARIOSUCURSAL = " & IDUsuarioSucursal & ", " & _
                                       " FECHAALTA = NOW(), STATUS = 1, ID_USUARIOACEPTA = " & IDUSer & ", " & _
                                       " ID_USUARIOACEPTASUCURSAL = " & IDUSerSuc & " ;", True)
                ' The route and all its rows are written in one transaction, so an exception
                ' partway through leaves none of them saved, and the user is told.
                For Each f As DataGridViewRow In DataGridRuta.Rows
                    ' Convert.ToBoolean turns the 0 loaded into an untouched checkbox, or a
                    ' Nothing value, into False, so only rows the user ticked are saved.
                    Dim c As DataGridViewCheckBoxCell = TryCast(f.Cells("ACEPTAR"), DataGridViewCheckBoxCell)
                    If Convert.ToBoolean(c.Value) = True Then
                        ' Each branch on the route gets its own nine-character CODIGO.
                        Dim codigorutadetalle As String = funciones.GenerarCadena(9)
                        Dim ruta As String
                        ' The branch ID is stored on rutadetalle and repeated on each
                        ' rutadetalleventa row.
                        Dim id_sucursal As Integer = f.Cells("ID_SUCURSAL").Value
                        ' The returned value is used as ID_RUTADETALLE for every sale row of this
                        ' branch.
                        ruta = cnx.manipuladorDatosConTransaccion(" insert into rutadetalle set " & _
                                                    " ID_RUTADETALLESUCURSAL = 16, " & _
                                                    " ID_RUTA = " & last & ", " & _
                                                    " ID_RUTASUCURSAL = 16, " & _
                                                    " ID_SUCURSAL = " & id_sucursal & ", " & _
                                                    " FECHAALTA = NOW(), STATUS = 1, CODIGO = '" & codigorutadetalle & "' ;", True)
                        ' The cells hold the strings built by the grid query, either a comma list
                        ' of IDs or the text 'NO HAY VENTA'.
                        Dim strcomisariato As String = f.Cells("FOLIOCOMISARIATO").Value
                        Dim stralmacen As String = f.Cells("FOLIOALMACEN").Value
                        Dim strpapeleria As String = f.Cells("FOLIOPAPELERIA").Value
                        ' Split on commas gives one element per sale; '101,105' yields
                        ' {'101','105'}, and 'NO HAY VENTA' yields a single element that the loops
                        ' skip.
                        Dim separadocomisariato() As String = strcomisariato.Split(",")
                        Dim separadoalmacen() As String = stralmacen.Split(",")
                        Dim separadopapeleria() As String = strpapeleria.Split(",")
                        ' Source 17 sales (the comisariato column). The almacen and papeleria
                        ' loops below repeat this logic with their own source ID.
                        For Each indi As String In separadocomisariato
                            ' The placeholder means this branch has no sales from this source, so
                            ' nothing is written for it.
                            If Trim(indi) = "NO HAY VENTA" Then
                                Continue For
                            Else
                                Dim idsuc As String = ""
                                Dim status As String = 1
                                ' The query filters on id_sucursal=17, so it can return only '17'
                                ' or nothing. An empty result falls back to '17', so idsuc is '17'
                                ' in both cases.
                                idsuc = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from ventainterna where id_ventainterna=" & Trim(indi) & " and id_sucursalventa = " & id_sucursal & " and traspaso=0 and id_sucursal=17;")
                                If idsuc.Length = 0 Then
                                    idsuc = "17"
                                End If
                                ' status is a String, and the comparison with 2 below relies on VB
                                ' converting it. An empty result raises a cast error that ends the
                                ' save in the Catch block, which undoes the whole route.
                                status = cnx.DevolverCAMPO(Me.Name, "select status from ventainterna where id_sucursal=" & idsuc & " and  ID_VENTAINTERNA = " & Trim(indi) & ";")
                                ' Links the sale to this branch's rutadetalle. Once this row
                                ' exists under a ruta with status 1 or 2, the grid queries no
                                ' longer list the sale.
                                cnx.manipuladorDatosConTransaccion("insert into rutadetalleventa set " & _
                                                      " ID_RUTADETALLEVENTASUCURSAL = 16, " & _
                                                      " ID_RUTADETALLE = " & ruta & ", " & _
                                                      " ID_RUTADETALLESUCURSAL = 16, " & _
                                                      " ID_VENTAINTERNA = " & Trim(indi) & ", " & _
                                                     " ID_VENTAINTERNASUCURSAL = " & idsuc & ", " & _
                                                    " STATUS = 1 , FECHAALTA = NOW(), " & _
                                                    " ID_SUCURSAL = " & id_sucursal & " ;", False)
                                ' A status 2 sale reached the list only because it was created
                                ' yesterday. Setting it to 1 and stamping actualizacion and
                                ' ID_SUCURSALACTUALIZA=16 records that it has now been routed.
                                If status = 2 Then
                                    cnx.manipuladorDatosConTransaccion(" update ventainterna set " & _
                                                     " actualizacion = now(), " & _
                                                   " ID_SUCURSALACTUALIZA = 16, " & _
                                                   " status = 1  where " & _
                                                   " ID_VENTAINTERNA = " & Trim(indi) & " and " & _
                                                   " ID_SUCURSAL = " & idsuc & "  ;", False)
                                End If
                            End If
                        Next
                        ' Source 16 sales (the almacen column), handled like the comisariato loop.
                        For Each indi As String In separadoalmacen
                            If Trim(indi) = "NO HAY VENTA" Then
                                Continue For
                            Else
                                Dim idsuc As String = ""
                                Dim status As String = 1
                                ' As with source 17, the result can only be '16' or empty, and an
                                ' empty result falls back to '16'.
                                idsuc = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from ventainterna where id_ventainterna=" & Trim(indi) & " and id_sucursalventa = " & id_sucursal & " and traspaso=0 and id_sucursal=16;")
                                If idsuc.Length = 0 Then
                                    idsuc = "16"
                                End If
                                ' The status read here decides whether the update after the insert
                                ' runs; an empty result fails the cast there and rolls back the
                                ' whole save.
                                status = cnx.DevolverCAMPO(Me.Name, "select status from ventainterna where id_sucursal=" & idsuc & " and  ID_VENTAINTERNA = " & Trim(indi) & ";")
                                cnx.manipuladorDatosConTransaccion(" insert into rutadetalleventa set " & _
                                                          " ID_RUTADETALLEVENTASUCURSAL = 16, " & _
                                                          " ID_RUTADETALLE = " & ruta & ", " & _
                                                          " ID_RUTADETALLESUCURSAL = 16, " & _
                                                          " ID_VENTAINTERNA = " & Trim(indi) & ", " & _
                                                         " ID_VENTAINTERNASUCURSAL = " & idsuc & ", " & _
                                                        " STATUS = 1 , FECHAALTA = NOW(), " & _
                                                        " ID_SUCURSAL = " & id_sucursal & " ;", False)
                                ' Same status 2 to status 1 step as for source 17, scoped to
                                ' ID_SUCURSAL 16.
                                If status = 2 Then
                                    cnx.manipuladorDatosConTransaccion(" update ventainterna set " & _
                                                     " actualizacion = now(), " & _
                                                   " ID_SUCURSALACTUALIZA = 16, " & _
                                                   " status = 1  where " & _
                                                   " ID_VENTAINTERNA = " & Trim(indi) & " and " & _
                                                   " ID_SUCURSAL = " & idsuc & "  ;", False)
                                End If
                            End If
                        Next
                        ' Source 36 sales (the papeleria column), handled like the other two
                        ' loops.
                        For Each indi As String In separadopapeleria
                            If Trim(indi) = "NO HAY VENTA" Then
                                Continue For
                            Else
                                Dim idsuc As String = ""
                                Dim status As String = 1
                                ' As with the other sources, the result can only be '36' or empty,
                                ' and an empty result falls back to '36'.
                                idsuc = cnx.DevolverCAMPO(Me.Name, "select id_sucursal from ventainterna where id_ventainterna=" & Trim(indi) & " and id_sucursalventa = " & id_sucursal & " and traspaso=0 and id_sucursal=36;")
                                If idsuc.Length = 0 Then
                                    idsuc = "36"
                                End If
                                ' Same status lookup as in the other loops, so a missing status
                                ' also ends the save in the Catch block.
                                status = cnx.DevolverCAMPO(Me.Name, "select status from ventainterna where id_sucursal=" & idsuc & " and  ID_VENTAINTERNA = " & Trim(indi) & ";")
                                cnx.manipuladorDatosConTransaccion("insert into rutadetalleventa set " & _
                                                   " ID_RUTADETALLEVENTASUCURSAL = 16, " & _
                                                   " ID_RUTADETALLE = " & ruta & ", " & _
                                                   " ID_RUTADETALLESUCURSAL = 16, " & _
                                                   " ID_VENTAINTERNA = " & Trim(indi) & ", " & _
                                                  " ID_VENTAINTERNASUCURSAL = " & idsuc & ", " & _
                                                 " STATUS = 1 , FECHAALTA = NOW(), " & _
                                                 " ID_SUCURSAL = " & id_sucursal & " ;", False)
                                ' Same status 2 to status 1 step, scoped to ID_SUCURSAL 36.
                                If status = 2 Then
                                    cnx.manipuladorDatosConTransaccion(" update ventainterna set " & _
                                                     " actualizacion = now(), " & _
                                                   " ID_SUCURSALACTUALIZA = 16, " & _
                                                   " status = 1  where " & _
                                                   " ID_VENTAINTERNA = " & Trim(indi) & " and " & _
                                                   " ID_SUCURSAL = " & idsuc & "  ;", False)
                                End If
                            End If
                        Next
                    End If
                Next
                ' Commit happens only after every ticked row and all its sales are written. The
                ' connection is released afterwards.
                cnx.finalizarTransaccion()
                cnx.DesconectarTransaccion()
                ' After saving, the grid reloads in extra mode whatever the checkbox shows. Routed
                ' sales have dropped out of the list, and MostrarRutaExtra refreshes the caption
                ' count again.
                cantidadextra()
                MostrarRutaExtra()
            Else
                ' Declining the save clears the accepting user, so the next attempt has to supply
                ' one again.
                IDUSer = Nothing
                IDUSerSuc = Nothing
                NombreUser = Nothing
            End If
            ' Runs on both the Yes and the No path, so the caption count is refreshed either way.
            cantidadextra()
        Catch ex As MySql.Data.MySqlClient.MySqlException
            ' Rollback comes before the disconnect, so no partial route is kept once the error is
            ' logged.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Guardar()")
            ShowMessage.ShowMsg("No se pudo guardar la ruta, no se guardó ninguna venta en ella.", ShowMsgImage.Alert)
        Catch ex As Exception
            ' Same rollback as the MySQL branch, for any other error such as a failed cast of a
            ' status or ID value.
            cnx.deshacerTransaccion()
            cnx.DesconectarTransaccion()
            cnx.Log(ex.Message, Me.Name, "Guardar()")
            ShowMessage.ShowMsg("No se pudo guardar la ruta, no se guardó ninguna venta en ella.", ShowMsgImage.Alert)
        End Try
    End Sub

    ''' <summary>
    ''' A checkbox edit normally stays uncommitted until the cell loses focus. Committing on every
    ''' dirty change makes CellValueChanged fire as soon as the box is clicked.
    ''' </summary>
    Private Sub DataGridRuta_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridRuta.CurrentCellDirtyStateChanged
        If DataGridRuta.IsCurrentCellDirty Then
            DataGridRuta.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>
    ''' Colours a row while it is ticked, so the operator can see which branches will go on the
    ''' route.
    ''' </summary>
    Private Sub DataGridRuta_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridRuta.CellValueChanged
        ' Row index -1 is the header row, which has no ACEPTAR value to read.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        ' Only the ACEPTAR column affects the colour; edits in other columns are ignored.
        If DataGridRuta.Columns(e.ColumnIndex).Name = "ACEPTAR" Then
            Dim row As DataGridViewRow = DataGridRuta.Rows(e.RowIndex)
            Dim c As DataGridViewCheckBoxCell = TryCast(row.Cells("ACEPTAR"), DataGridViewCheckBoxCell)
            ' Ticked rows turn light blue and unticked rows go back to white.
            If CBool(c.Value) = True Then
                DataGridRuta.CurrentRow.DefaultCellStyle.BackColor = Color.LightBlue

            Else
                DataGridRuta.CurrentRow.DefaultCellStyle.BackColor = Color.White
            End If

        End If
    End Sub

    ''' <summary>
    ''' Also reached through Escape by way of FormRuta_KeyDown.
    ''' </summary>
    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the selection and hands over to FormRutaConfirma; the save itself is not started from
    ''' this handler.
    ''' </summary>
    Private Sub TSInsertar_Click(sender As Object, e As EventArgs) Handles TSInsertar.Click
        ' Run only for its effect on FComisariato; its return value is not used.
        ValidarFolioComisariato()
        If ValidarRuta() = True Then
            ' Reads the LECTOR_HUELLA_PLANTA setting, matched only when its valor is 1, and passes
            ' the result to the confirmation form.
            FormRutaConfirma.lectorHuella = cnx.devolverRegistro(Me.Name, "select valor from configuracionesauditoria where configuracion='LECTOR_HUELLA_PLANTA' and valor=1;")
            FormRutaConfirma.FORM = Me.Name
            FormRutaConfirma.fComisariato = FComisariato
            ' The confirmation dialog is modal, so this handler waits until it is closed.
            FormRutaConfirma.ShowDialog()
        Else
            ' No row was ticked, so the confirmation form is not opened.
            ShowMessage.ShowMsg("Seleccione al menos una sucursal", ShowMsgImage.Alert)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Returns True as soon as it finds one ticked row and False when none is ticked, including
    ''' when the grid is empty.
    ''' </summary>
    Private Function ValidarRuta() As Boolean
        For Each fila As DataGridViewRow In DataGridRuta.Rows
            Dim c As DataGridViewCheckBoxCell = TryCast(fila.Cells("ACEPTAR"), DataGridViewCheckBoxCell)
            If Convert.ToBoolean(c.Value) = True Then
                Return True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Scans the ticked rows for source-17 folios and records a match in FComisariato.
    ''' </summary>
    Private Function ValidarFolioComisariato() As Boolean
        For Each fila As DataGridViewRow In DataGridRuta.Rows
            Dim c As DataGridViewCheckBoxCell = TryCast(fila.Cells("ACEPTAR"), DataGridViewCheckBoxCell)
            If Convert.ToBoolean(c.Value) = True Then
                ' Cell 4 is FOLIOCOMISARIATO, because of the order used in Rows.Add. Any value
                ' other than 'NO HAY VENTA' means the row has at least one source-17 sale.
                If (Not fila.Cells(4) Is DBNull.Value) And fila.Cells(4).Value <> "NO HAY VENTA" Then
                    FComisariato = True
                End If
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' The cancel dialog is modal, and the grid is not reloaded when it closes; TSRefrescar or F5
    ''' reloads it.
    ''' </summary>
    Private Sub TSCancelarRuta_Click(sender As Object, e As EventArgs) Handles TSCancelarRuta.Click
        FormRutaCancela.ShowDialog()
    End Sub

    Private Sub CheckExtra_CheckedChanged(sender As Object, e As EventArgs) Handles CheckExtra.CheckedChanged

    End Sub

    ''' <summary>
    ''' Reloads whichever view CheckExtra selects. The extra view also refreshes the caption count,
    ''' while the day view does not.
    ''' </summary>
    Private Sub TSRefrescar_Click(sender As Object, e As EventArgs) Handles TSRefrescar.Click
        If CheckExtra.Checked = False Then
            MostrarRutaDia()
        Else
            MostrarRutaExtra()
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts reuse the toolbar buttons, so Escape and F5 behave exactly like clicking
    ''' TSSalir and TSRefrescar.
    ''' </summary>
    Private Sub FormRuta_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir.PerformClick()
        End If
        If e.KeyCode = Keys.F5 Then
            TSRefrescar.PerformClick()

        End If
    End Sub
End Class
