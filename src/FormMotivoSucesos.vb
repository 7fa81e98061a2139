' Lets the user choose an event type and a reason filtered by that type, and returns the choice
' through shared variables. llenadoCombos must run first, because it stores the reason query that
' the type-change handler rebuilds.
Imports System.Windows.Forms

Public Class FormMotivoSucesos
    Public Titulo As String
    Dim cnx As New ClassConexion
    Dim Value As Boolean
    Public Modificacion, Cancelacion As Boolean
    Dim ConsultaMotivo As String
    Public Sub llenadoCombos(ByVal QuerySuceso As String, ByVal QueryMotivo As String)
        cnx.LlenarCombo(QuerySuceso, ComboTipoSuceso, "descripcion", "ID")
        ' No space is inserted before Where, so the caller's query must already end with one.
        QueryMotivo = QueryMotivo & "Where id_tiposuceso = " & ComboTipoSuceso.SelectedValue
        cnx.LlenarCombo(QueryMotivo, ComboMotivo, "descripcion", "ID")
        ConsultaMotivo = QueryMotivo
    End Sub
    Private Sub btnCancelar_Click(sender As Object, e As EventArgs) Handles btnCancelar.Click
        Sucesos = False
        SucesosID = 0
        IDSucesosMotivo = 0
        Me.Close()
    End Sub

    Private Sub btnAceptar_Click(sender As Object, e As EventArgs) Handles btnAceptar.Click
        SucesosID = CInt(ComboTipoSuceso.SelectedValue)
        IDSucesosMotivo = CInt(ComboMotivo.SelectedValue)
        Sucesos = True
        Me.Close()
    End Sub

    Private Sub ComboTipoSuceso_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboTipoSuceso.SelectionChangeCommitted
        ' The text before the first capital W is kept, which drops the Where clause added in
        ' llenadoCombos. A filter for the newly committed type is then appended.
        Dim partes = ConsultaMotivo.Split("W"c)
        Dim consultaMotivos As String = partes(0) & " where id_tiposuceso = " & ComboTipoSuceso.SelectedValue
        cnx.LlenarCombo(consultaMotivos, ComboMotivo, "descripcion", "ID")
    End Sub

    Private Sub FormMotivoSucesos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitulo.Text = Titulo
    End Sub
End Class
