''' <summary>
''' Lists the registered bread-order increases per branch and records new ones. When the form is
''' shown it fills the grid and the branch combo, which begins with a placeholder row whose id is 0.
''' Saving asks for confirmation and then runs insertarAumento. That method validates the input,
''' maps the product name to an article id and writes a history row. It reads that row's branch
''' back, then updates or inserts the current row for that branch and article. Finally cargar
''' reloads the grid and resets the inputs. The shared sql field is overwritten at each step.
''' </summary>
Public Class FormAumentoPedidoPan
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones
    Dim informacion As New DataTable
    Dim sql As String = ""

    ''' <summary>
    ''' Joins every increase with its branch and article names and shows article 61 as TORTILLA.
    ''' When no rows come back, the grid keeps whatever data source it already had and a message is
    ''' shown instead.
    ''' </summary>
    Private Sub llenarInformacion()
        Try
            sql = "SELECT
s.nombre AS SUCURSAL,
CASE WHEN a.id_articulo = 61 THEN 'TORTILLA' ELSE a.nombre END AS PRODUCTO,
ap.fecha_inicio AS INICIO,
ap.fecha_fin AS FIN,
ap.fecha_alta AS ALTA,
ap.cantidad AS AUMENTO,
ap.tipo_aumento AS TIPO
FROM aumentopedidopan ap
INNER JOIN sucursal s ON ap.id_sucursal = s.id_sucursal
INNER JOIN articulo a ON ap.id_articulo = a.id_articulo"
            informacion = cnx.DataTable(sql)
            If informacion.Rows.Count > 0 Then
                dgvInformacion.DataSource = informacion
            Else
                ShowMessage.ShowMsg("No hay información.")
            End If
            ' Alternate row colors are applied whether or not new data was bound.
            funciones.AlternarColoresGrid(dgvInformacion)
        Catch ex As Exception
            ' Failures here are only logged, so the user sees no message.
            cnx.Log(ex.Message, Me.Name, "llenarInformacion")
        End Try
    End Sub

    Private Sub insertarAumento()
        Try
            ' Validation runs before the product mapping, so a valid form with an unmapped product
            ' still ends below without saving.
            If Not validar(cmbTipoAumento.SelectedItem) Then Exit Sub
            Dim fechaInicio As String = funciones.ConvertirFechaaMysql(dtpFechaInicio.Value)
            Dim fechaFin As String = funciones.ConvertirFechaaMysql(dtpFechaFin.Value)
            Dim id_articulo As Integer
            ' Only these three product names are mapped to article ids. Any other selection leaves
            ' without writing anything and without a message.
            Select Case cmbProducto.SelectedItem
                Case "PAN COLCHON"
                    id_articulo = 217
                Case "TORTILLA"
                    id_articulo = 61 'tortilla
                Case "PAN BAGUETTE"
                    id_articulo = 309
                Case Else
                    Exit Sub
            End Select
            ' The text is parsed as a decimal, so non-numeric input throws before anything is
            ' written and the error is logged and shown to the user.
            Dim cantidad As String = Decimal.Parse(txtCantidad.Text).ToString(System.Globalization.CultureInfo.InvariantCulture)
            ' This is the id_sucursal bound to the combo. The placeholder's value 0 never reaches
            ' this line because validar rejects index 0.
            Dim id_sucursal As Integer = cmbSucursal.SelectedValue
            Dim tipo_aumento As String = cmbTipoAumento.SelectedItem
            Dim id_usuario As Integer = IDUsuario
            Dim status As Integer = 1
            sql = "INSERT INTO aumentopedidopan_historico
(id_sucursal, id_usuario, id_articulo, fecha_inicio, fecha_fin, fecha_alta, cantidad, tipo_aumento, status)
VALUES (" & id_sucursal & "," & id_usuario & "," & id_articulo & ",'" & fechaInicio & "','" & fechaFin & "',CURDATE()," & cantidad & ",'" & tipo_aumento & "'," & status & ")"
            ' The second argument is True, and the returned value is used below as the key of the
            ' history row just written.
            Dim id As Integer = cnx.manipuladorDatos(sql, True)
            'verificamos si la sucursal ya tiene aumento para hacer update o insert 
            sql = "SELECT id_sucursal FROM aumentopedidopan_historico WHERE id_aumentopedidopan_historico = " & id
            ' The branch is taken from the stored history row rather than from the id_sucursal
            ' local.
            Dim dtAumento As String = cnx.DevolverCAMPO(Me.Name, sql)
            sql = "SELECT * FROM aumentopedidopan WHERE id_sucursal = " & dtAumento & " AND id_articulo = " & id_articulo
            Dim bdtAumento As DataTable = cnx.DataTable(sql)
            ' If a current row exists for the same branch and article, it is overwritten. The
            ' history table keeps every increase, while aumentopedidopan holds only the latest
            ' one. The update leaves status untouched.
            If bdtAumento.Rows.Count > 0 Then
                sql = "UPDATE aumentopedidopan SET id_usuario = '" & id_usuario & "', fecha_inicio = '" & _
                fechaInicio & "', fecha_fin = '" & fechaFin & "', fecha_alta = CURDATE(), cantidad = '" & _
                cantidad & "', tipo_aumento = '" & tipo_aumento & "' WHERE id_sucursal = " & dtAumento & " AND id_articulo = " & id_articulo
            Else
                sql = "INSERT INTO aumentopedidopan
(id_sucursal, id_usuario, id_articulo, fecha_inicio, fecha_fin, fecha_alta, cantidad, tipo_aumento, status)
VALUES (" & id_sucursal & "," & id_usuario & "," & id_articulo & ",'" & fechaInicio & "','" & fechaFin & "',CURDATE()," & cantidad & ",'" & tipo_aumento & "'," & status & ")"
            End If
            cnx.manipuladorDatos(sql, False)
            ' The grid reloads and the inputs reset only after every write has succeeded. On an
            ' exception the user's entries stay in place.
            cargar()
        Catch ex As Exception
            cnx.Log(ex.Message, Me.Name, "insertarAumento")
            ShowMessage.ShowMsg("No se pudo guardar el aumento. Favor de verificar", ShowMsgImage.Critical)
        End Try
    End Sub
    Private Sub cargar()
        llenarInformacion()
        dtpFechaInicio.Value = Date.Now
        dtpFechaFin.Value = Date.Now
        cmbProducto.SelectedIndex = 0
        txtCantidad.Text = ""
        cmbSucursal.SelectedIndex = 0
        cmbTipoAumento.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Returns False at the first failing check, in order: dates, amount, branch. Equal start and
    ''' end values pass, because only a strictly earlier end is rejected.
    ''' </summary>
    Private Function validar(ByVal tipoAumento As String) As Boolean
        If dtpFechaFin.Value < dtpFechaInicio.Value Then
            ShowMessage.ShowMsg("La fecha final no puede ser menor a la inicial. Favor de verificar", ShowMsgImage.Critical)
            Return False
        End If
        If txtCantidad.Text = "" Then
            ' The selected increase type names the missing field in the message.
            ShowMessage.ShowMsg("Falta ingresar " & tipoAumento & ". Favor de verificar", ShowMsgImage.Critical)
            Return False
        End If
        If cmbSucursal.SelectedIndex = 0 Then
            ShowMessage.ShowMsg("Seleccione una sucursal. Favor de verificar", ShowMsgImage.Critical)
            Return False
        End If
        Return True
    End Function

    Private Sub FormAumentoPedidoPan_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        llenarInformacion()
        ' validar treats combo index 0 as "no branch selected".
        cnx.LlenarCombo("SELECT 0 AS id_sucursal,'SELECCIONE UNA SUCURSAL' AS nombre UNION " & _
            "SELECT id_sucursal,nombre FROM sucursal where status = 1 and venta = 1", cmbSucursal, "nombre", "id_sucursal")
        cmbProducto.SelectedIndex = 0
        cmbTipoAumento.SelectedIndex = 0
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub cmbTipoAumento_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoAumento.SelectedIndexChanged
        ' Index 0 is the percentage type and any other index is an absolute amount. Only the label
        ' changes.
        If cmbTipoAumento.SelectedIndex = 0 Then
            lblCantidad.Text = "Porcentaje"
        Else
            lblCantidad.Text = "Cantidad"
        End If
    End Sub

    Private Sub TSGuardar_Click(sender As Object, e As EventArgs) Handles TSGuardar.Click
        ' The save runs only when the user answers Yes.
        If ShowMessage.ShowMsg("Realizar aumento", "Una vez realizado el movimiento no se podrán realizar modificaciones y este afectará los pedidos." & _
                               "¿Desea Continuar?", ShowMsgButtons.YesNo, ShowMsgDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
            insertarAumento()
        End If
    End Sub
End Class
