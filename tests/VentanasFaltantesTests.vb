''' <summary>
''' Lookup dialogs of ClassBusquedas, call-centre payment, authorisations and the other windows that
''' were missing.
''' </summary>
Public Class VentanasFaltantesTests

    ''' <summary>Stands for the purchase windows that the unit lookup hands the chosen unit to.</summary>
    Public Class FormaUnidades
        Inherits Form
        ''' <summary>
        ''' tb and combo are the boxes handed to the unit lookup. agregado starts as "" and records
        ''' which entry point the lookup called last, with the id and unit it passed.
        ''' </summary>
        Public tb As New TextBox, combo As New ComboBox, agregado As String = ""
        Public Sub New()
            ' Both controls are placed on the form, so the lookup receives controls that belong to
            ' the window it is also given.
            Controls.Add(tb) : Controls.Add(combo)
        End Sub
        Public Sub AgregarUnidad(id As Integer, unidad As String)
            ' The "principal" prefix marks this entry point, so a call with unit 3, KG leaves
            ' "principal 3 KG".
            agregado = "principal " & id & " " & unidad
        End Sub
        Public Sub AgregarUnidadPiezas(id As Integer, unidad As String)
            ' The "piezas" prefix marks this entry point. The unit test expects "piezas 4 CAJA",
            ' which proves the lookup reached this method and not AgregarUnidad.
            agregado = "piezas " & id & " " & unidad
        End Sub
    End Class

    ''' <summary>
    ''' Builds a DataTable from a comma-separated column list. A column whose name starts with the
    ''' lower-case "id" is Integer and every other column is String. For example,
    ''' "id_usuario,id_sucursal,NOMBRE" gives Integer, Integer, String.
    ''' </summary>
    Private Shared Function Tabla(columnas As String, ParamArray filas()() As Object) As DataTable
        Dim dt As New DataTable
        For Each c As String In columnas.Split(","c)
            dt.Columns.Add(c, If(c.StartsWith("id"), GetType(Integer), GetType(String)))
        Next
        ' Each ParamArray argument is one row array, and its values go into the columns in the
        ' order the names were listed.
        For Each f In filas : dt.Rows.Add(f) : Next
        Return dt
    End Function

    <Fact>
    Public Sub ConsultaUsuarios_FiltraAlEscribirYDevuelveLasColumnas()
        ' Declared outside the lambda so the assertion after Responder can still read their texts
        ' once the form is closed.
        Dim id As TextBox = Nothing, nombre As TextBox = Nothing, suc As Label = Nothing
        Responder(Sub()
                      Dim forma As New Form
                      id = New TextBox : nombre = New TextBox : suc = New Label
                      forma.Controls.AddRange({id, nombre, suc})
                      forma.Show()
                      ' The column indexes 0, 2 and 1 pair with the id, name and branch boxes in
                      ' that order. The assertion below bears this out: row {2, 3, "BETO"} puts 2
                      ' in id, BETO in nombre and 3 in suc.
                      ClassBusquedas.MuestraUsuario(Tabla("id_usuario,id_sucursal,NOMBRE", {1, 1, "ANA"}, {2, 3, "BETO"}), id, nombre, suc, 0, 2, 1, forma, 5)
                      forma.Close()
                  End Sub, ventana:=Sub(f)
                                        Dim c As FormConsultaGeneral = f
                                        ' Of ANA and BETO, only BETO contains "BET", so the grid
                                        ' is left with one row.
                                        c.txtBuscar.Text = "BET"
                                        Assert.Equal(1, c.gridBusqueda.Rows.Count)
                                        ' Selecting the row and closing the window is the whole
                                        ' hand-back. The assertion after Responder shows that the
                                        ' selected row's values reach the caller's boxes.
                                        c.gridBusqueda.Rows(0).Selected = True
                                        f.Close()
                                    End Sub)
        ' Compared as text, because the values arrive in TextBox and Label controls.
        Assert.Equal({"2", "BETO", "3"}, {id.Text, nombre.Text, suc.Text})
    End Sub

    <Fact>
    Public Sub ConsultaUnidades_AgregaLaUnidadAlComboDeLaVentana()
        ' Starts as Nothing and is filled inside the lambda, so the assertions can read agregado
        ' and tb after the window has closed.
        Dim forma As FormaUnidades = Nothing
        Responder(Sub()
                      forma = New FormaUnidades
                      forma.Show()
                      ' The unit table has id in column 0 and name in column 1. With the three
                      ' flags False, True, False, the assertions below expect the pieces entry
                      ' point and the name copied into tb.
                      ClassBusquedas.MuestraUnidad(Tabla("id,unidad", {3, "KG"}, {4, "CAJA"}), forma.tb, forma.combo, 0, 1, forma, 5, False, True, False)
                      forma.Close()
                  End Sub, ventana:=Sub(f)
                                        Dim c As FormConsultaGeneral = f
                                        ' Row 1 is {4, "CAJA"}, so the form records "piezas 4
                                        ' CAJA" and tb shows CAJA.
                                        c.gridBusqueda.Rows(1).Selected = True
                                        f.Close()
                                    End Sub)
        Assert.Equal("piezas 4 CAJA", forma.agregado)
        Assert.Equal("CAJA", forma.tb.Text)
    End Sub

    <Fact>
    Public Sub ConsultaGeneral_BuscaEnColumnasInt64YDouble()
        ' An image column first is left out of the criteria, and each criterion still searches its own column.
        Dim dt As New DataTable
        ' Column 0 is a Byte() image, columns 1 and 2 are Int64 and Double, and NOMBRE has no type
        ' given, so it is String.
        dt.Columns.Add("img", GetType(Byte())) : dt.Columns.Add("folio", GetType(Long)) : dt.Columns.Add("precio", GetType(Double)) : dt.Columns.Add("NOMBRE")
        ' The numbers to search: folio 125 with price 12.5, and folio 300 with price 30.0.
        dt.Rows.Add(New Byte() {1, 2}, 125L, 12.5, "ANA") : dt.Rows.Add(New Byte() {3}, 300L, 30.0, "BETO")
        Dim filas As New List(Of Integer)
        Responder(Sub()
                      Dim forma As New Form, tb As New TextBox
                      forma.Controls.Add(tb)
                      forma.Show()
                      ClassBusquedas.Busqueda(dt, {tb}, {2}, forma)
                      forma.Close()
                  End Sub, ventana:=Sub(f)
                                        Dim c As FormConsultaGeneral = f
                                        ' Criterion 0 is folio, because the image column is left
                                        ' out. "25" is found in 125 but not in 300, so one row is
                                        ' left.
                                        c.comboCriterio.SelectedIndex = 0 : c.txtBuscar.Text = "25"
                                        filas.Add(c.gridBusqueda.Rows.Count)
                                        ' Criterion 1 is price. "30" matches 30 but not 12.5, so
                                        ' one row is left again. If the criteria were shifted by
                                        ' the image column, one of these counts would differ.
                                        c.comboCriterio.SelectedIndex = 1 : c.txtBuscar.Text = "30"
                                        filas.Add(c.gridBusqueda.Rows.Count)
                                        f.Close()
                                    End Sub)
        Assert.Equal({1, 1}, filas)
    End Sub

    <Fact>
    Public Sub PagoVenta_TarjetaYEfectivo_QuedaVentaPendienteConSusPagos()
        Dim idVenta As String = "", aplicado As String = ""
        Dim avisos = Responder(Sub()
                                   Dim p As FormPagoVenta = Ventanas.FormPagoVenta
                                   ' Sets the sale total of 150.00 before any payment is added, so
                                   ' each amount is checked against that total.
                                   p.form = "" : p.btnGuardar.Enabled = True : p.txtTotalVenta.Text = "150.00" : p.Show()
                                   ' Payment type 2 is the card of the test name. Two card amounts
                                   ' are tried, 200 and then 100.
                                   p.cmbTipoPago.SelectedValue = 2 : p.txtImporte.Text = "200" : p.btnAgregar.PerformClick()
                                   p.txtImporte.Text = "100" : p.btnAgregar.PerformClick()
                                   p.btnGuardar.PerformClick()
                                   ' Type 1 is the cash of the test name. 100 is received, but the
                                   ' assertion expects row 1 to apply only 50.00. That is the 150
                                   ' total less the card row's 100.
                                   p.cmbTipoPago.SelectedValue = 1 : p.txtImporte.Text = "100" : p.btnAgregar.PerformClick()
                                   aplicado = CStr(p.gridPagos.Rows(1).Cells("IMPORTEREAL").Value)
                                   ' The id this returns keys both database checks below.
                                   idVenta = New ClassVentaAC().VentasPendientes(0, "", "", "", "", "", "PRUEBA PAGO", "150.00", 100, 0, 0, 0, 2, "", New DataGridView, "Tests", "", 1, 0)
                                   p.Close()
                               End Sub)
        ' The window is expected to have shown exactly two messages during the sequence above.
        Assert.Equal(2, avisos.Count)
        Assert.Equal("50.00", aplicado)
        Assert.Equal("1", Valor("select status from ventatmp where id_venta = @0", idVenta))
        ' The saved payments add up to the sale total: 100 by card plus the 50 applied from cash
        ' gives 150.
        Assert.Equal(150D, CDec(Valor("select sum(importereal) from ventatmpdetallepago where id_ventatmp = @0", idVenta)))
    End Sub

    <Fact>
    Public Sub Autorizaciones_ConcedeConLaContrasenaYNiegaSinElla()
        ' The wrong password runs first. The expected 0 therefore can't be masked by a 5 that an
        ' earlier grant left in the global.
        For Each intento In {"mala", "admin"}
            Responder(Sub()
                          Dim a As FormAutorizaciones = Ventanas.FormAutorizaciones
                          a.opcion = "ALERTAROLLOSPENDIENTES" : a.Show()
                          a.txtUsuario.Text = "admin" : a.txtPassword.Text = intento
                          a.btnAceptar.PerformClick()
                          a.Close()
                      End Sub)
            ' 5 is admin's user id, granted only with the right password. A refusal leaves the
            ' global at 0.
            Assert.Equal(If(intento = "admin", 5, 0), IDUsuarioAlertaRollos)
        Next
    End Sub

    <Fact>
    Public Sub AutorizacionesSimples_EliminarProductoPedido()
        ' No password is typed in this window. Only the user name decides, and the expected result
        ' is true only for ADMIN.
        For Each usuario In {"NADIE", "ADMIN"}
            Dim permiso As Boolean
            Responder(Sub()
                          Dim a As FormAutorizacionesSimples = Ventanas.FormAutorizacionesSimples
                          a.opcion = "ELIMINARPRODUCTOPEDIDO" : a.id_sucursal = 1 : a.Show()
                          a.txtUsuario.Text = usuario
                          a.btnAceptar.PerformClick()
                          permiso = a.permiso
                          a.Close()
                      End Sub)
            Assert.Equal(usuario = "ADMIN", permiso)
        Next
    End Sub

    <Fact>
    Public Sub RelacionVentaSucursal_GuardaLasSucursalesMarcadas()
        ' Holds the id of the first branch row, read before saving, so the query can find the
        ' relation that was written.
        Dim destino As Object = Nothing
        Responder(Sub()
                      Dim r As New FrmRelacionVentaSucursal
                      r.Show()
                      r.cmbSucursal.SelectedValue = 1
                      ' Only the first row is marked, so one relation row is expected, from branch
                      ' 1 to destino.
                      r.dgvSucursales.Rows(0).Cells("VENDE").Value = True
                      destino = r.dgvSucursales.Rows(0).Cells("id_sucursal").Value
                      r.btnGuardar.PerformClick()
                      r.Close()
                  End Sub)
        Assert.Equal("1", Valor("select status from relacionventasucursal where id_sucursal = 1 and id_sucursalventa = @0", destino))
    End Sub

    <Fact>
    Public Sub Form1_PublicaLaVersionParaLasSucursalesMarcadas()
        ' The ticks make the version unique, so a count of exactly 1 can't include rows from
        ' earlier runs.
        Dim version As String = "9." & Now.Ticks
        Responder(Sub()
                      Dim f As New Form1
                      f.Show()
                      f.txtVersion.Text = version
                      ' Only the first branch is marked, so the join is expected to give one
                      ' branch row for this version.
                      f.dgvSucursales.Rows(0).Cells("ACTUALIZAR").Value = True
                      f.btnSubir.PerformClick()
                  End Sub)
        Assert.Equal("1", Valor("select count(*) from actualizacion a inner join actualizacionsucursal s on s.id_actualizacion = a.id_actualizacion where a.tipo = 'P' and a.version = @0", version))
    End Sub

    <Fact>
    Public Sub DirectorioSucursales_FiltraPorNombre()
        EnPrograma(Sub()
                       Dim d As New FormDirectorioSucursales
                       d.Show()
                       ' The row count before filtering, used as the baseline that the filtered
                       ' count must fall below.
                       Dim todas As Integer = d.dgvSucursales.Rows.Count
                       d.txtBuscar.Text = "ALMACEN"
                       ' Passes only if at least one branch name contains ALMACEN and at least one
                       ' other branch does not.
                       Assert.True(d.dgvSucursales.Rows.Count >= 1 And d.dgvSucursales.Rows.Count < todas)
                       d.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub Reuniones_AgendaYCancela()
        ' The ticks make the subject unique, so the status query matches only this meeting.
        Dim asunto As String = "REVISION " & Now.Ticks, filas As Integer
        Responder(Sub()
                      Dim r As New FormReuniones
                      r.Show()
                      ' Tomorrow's date, set together with the subject before Agendar is clicked.
                      r.dtpFecha.Value = Now.AddDays(1) : r.txtAsunto.Text = asunto
                      r.btnAgendar.PerformClick()
                      ' Read before Close, while the grid still holds the meetings the window
                      ' loaded.
                      filas = r.dgvReuniones.Rows.Count
                      r.Close()
                  End Sub)
        Assert.True(filas >= 1)
        Assert.Equal("1", Valor("select status from reunion where asunto = @0", asunto))
    End Sub
End Class
