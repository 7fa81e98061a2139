''' <summary>
''' Records cash movements: each time the form is shown, it clears the inputs and fills the cash-box
''' and movement-type combos from rows with status 1. Keystrokes in the quantity box pass through
''' the shared helper filters, and Escape closes the form through the exit button's handler.
''' </summary>
Public Class FormMovimientosCaja
    Dim cnx As New ClassConexion
    Dim funciones As New ClassFunciones

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Close()
    End Sub

    Private Sub txtCantidad_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCantidad.KeyPress
        funciones.TAB(e)
        funciones.SoloNumeros(e)
        funciones.SoloUnPunto(Trim(txtCantidad.Text), e)
    End Sub
    Private Sub FormMovimientosCaja_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            TSSalir_Click(sender, e)
        End If

    End Sub

    Private Sub FormMovimientosCaja_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        txtCantidad.Text = ""
        ' id_caja is selected twice so the combo displays the id itself as its text.
        cnx.LlenarCombo("select id_caja,id_caja as descripcion from caja where status=1", cmbCaja, "descripcion", "id_caja")
        cmbCaja.SelectedValue = 0

        cnx.LlenarCombo("select id_tipomovimientocaja,descripcion from tipomovimientocaja where status=1", cmbMovimiento, "descripcion", "id_tipomovimientocaja")
        cmbMovimiento.SelectedValue = 0


        txtDetalle.Text = ""
    End Sub
End Class
