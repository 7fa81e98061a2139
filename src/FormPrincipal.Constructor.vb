' Holds the main form's helper objects and flags, builds its controls through InitializeComponent,
' and releases its components when disposed.
Imports System.Net.Mail
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing
Imports System.Deployment.Application
Imports System.ComponentModel

Partial Public Class FormPrincipal
    Inherits Form

    ''' <summary>
    ''' Field initializers run before the constructor body, so these helpers exist before any
    ''' control is built.
    ''' </summary>
    Dim correo As New ClassCorreo
    Public UpdateKey As New ClassWebService
    Public Funciones As New ClassFunciones
    Dim cnx As New ClassConexion
    Dim perfil As New ClassPerfiles
    Dim ventas As New ClassVentaAC
    Dim inventario As New ClassInventario
    Dim EnviaTotales As New ClassEnviaCorreoTotales
    Public finProceso As Boolean = False
    Dim InvFisico As Integer = 0
    Dim CorreoSuceso As New ClassCorreoSucesos

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Finally lets the base form dispose even if disposing components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
