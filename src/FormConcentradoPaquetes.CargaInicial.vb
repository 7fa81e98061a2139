' Sets up the package summary form when it loads: it shows the active logo image, fills the
' weekday selector and applies alternating grid colors. A helper refills the shared SucursalTable
' with active selling branches, optionally limited to one branch.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class FormConcentradoPaquetes
    Inherits System.Windows.Forms.Form

#Region "CARGA INICIAL"

    Private Sub FormConcentradoPaquetes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As New DataTable
        dt = cnx.DataTable("SELECT img FROM imagen WHERE status = 1")
        ' Each matching row overwrites imglogo, so the last row returned is the one shown; with no
        ' rows imglogo keeps its earlier value.
        For Each row In dt.Rows()
            imglogo = funciones.Bytes_Imagen(row(0))
        Next
        PictureBox2.Image = imglogo

        ' The combo shows day names while its value is the number, 1 for DOMINGO through 7 for
        ' SABADO.
        cnx.LlenarCombo("select 1 as num_dia, 'DOMINGO' as dia  union select 2 as num_dia, 'LUNES' as dia union select 3 as num_dia, 'MARTES' as dia union select 4 as num_dia, 'MIERCOLES' as dia union select 5 as num_dia, 'JUEVES' as dia union select 6 as num_dia, 'VIERNES' as dia union select 7 as num_dia, 'SABADO' as dia", cmbDia, "dia", "num_dia")
        funciones.AlternarColoresGrid(DataGridConcentradoPedidos)
    End Sub

#End Region

#Region "TABLES"

    Private Sub LlenarTableSucursales(idSuc As Integer)
        Dim consulta As MySql.Data.MySqlClient.MySqlDataReader
        Dim c As String = ""
        Try
            ' Columns are added only on the first call; later calls just clear the rows, so
            ' refilling never re-adds columns.
            If Not SucursalTable.Columns.Contains("ID_SUCURSAL") Then
                With (SucursalTable)
                    .Columns.Add("ID_SUCURSAL", Type.GetType("System.String"))
                    .Columns.Add("CLAVE", Type.GetType("System.String"))
                End With
            Else
                SucursalTable.Rows.Clear()
            End If

            ' An idSuc of zero or less adds no filter and loads every active selling branch; for
            ' example, 5 loads only branch 5.
            If idSuc > 0 Then
                c = " and id_sucursal='" & idSuc & "' "
            End If

            consulta = cnx.consulta("select id_sucursal,clave from sucursal where status = 1 and venta = 1 " & c & ";")
            If (consulta.HasRows) Then
                Do While (consulta.Read = True)
                    SucursalTable.Rows.Add(consulta.GetValue(0), consulta.GetValue(1))
                Loop
            End If
            consulta.Close()
            cnx.Desconectar()
        Catch ex As Exception
            ' Errors are logged with the form name and method, not rethrown.
            cnx.Log(ex.Message, Name, "LlenarTableSucursales()")
        End Try
    End Sub

#End Region

End Class
