' Lists registered barcodes with their article names, narrows them to one creation date, and sends
' the ticked rows to an external label-printing program. Grid data comes from the cnx helper. The
' print button reads the grid's ticks, writes the ticked codes to etiquetas.txt beside the
' executable, then launches ImpresionEtiquetas.exe from that folder. Imprimir splits a code into
' lot and family parts and fills one of two Crystal Reports shown in FormReporte.
Imports DevComponents.DotNetBar
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Public Class FormReimpresionCodigos
    Dim cnx As New ClassConexion
    Private funciones As New ClassFunciones
    Private Sub FormReimpresionCodigos_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Label type is derived in SQL: id_TipoEtiqueta 1 shows as INDIVIDUAL and any other value
        ' as MASTER. The search button reads the name from tipoetiqueta instead.
        Dim sSQL As String = "select id_codigobarra, Codigo, a.nombre, c.fechaalta, if(id_TipoEtiqueta=1,'INDIVIDUAL','MASTER') as TipoEtiqueta from codigobarra c inner Join articulo a ON c.id_articulo = a.id_articulo"
        Try
            Dim dt As DataTable = cnx.DataTable(sSQL)
            dgvCodigos.DataSource = dt
            ' Only the column bound to chk stays editable, so rows can be ticked while the loaded
            ' data cannot be edited.
            For Each dr As DataGridViewColumn In dgvCodigos.Columns
                If dr.DataPropertyName <> "chk" Then
                    dr.ReadOnly = True
                End If
            Next
        Catch exception As Exception
            cnx.Log(exception.Message, Name, "FormReimpresionCodigos_Shown")
        End Try

    End Sub

    Private Sub btnBuscar_Click(sender As Object, e As EventArgs) Handles btnBuscar.Click
        ' Compares only the date part of fechaalta with the picked day, formatted for MySQL by the
        ' helper. The read-only pass from the load handler is not repeated here.
        Dim sSQL As String = "select id_codigobarra, a.nombre,Codigo, c.fechaalta, tipo as tipoetiqueta from codigobarra c inner join tipoetiqueta te on c.id_tipoetiqueta = te.id_tipoetiqueta inner Join articulo a ON c.id_articulo = a.id_articulo where date(c.fechaalta) = '" + funciones.ConvertirFechaaMysql(dtpFecha.Value.Date) + "'"
        Try
            Dim dt As DataTable = cnx.DataTable(sSQL)
            dgvCodigos.DataSource = dt
        Catch exception As Exception
            cnx.Log(exception.Message, Name, "btnBuscar_Click")
        End Try
    End Sub

    Private Sub TSSalir_Click(sender As Object, e As EventArgs) Handles TSSalir.Click
        Me.Dispose()
        Me.Close()
    End Sub

    Private Sub dgvCodigos_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCodigos.CellClick
        ' RowIndex is -1 for header clicks, so those are ignored. Only clicks in column index 1
        ' flip that cell's Boolean.
        If e.RowIndex >= 0 AndAlso dgvCodigos.CurrentCell IsNot Nothing AndAlso dgvCodigos.CurrentCell.ColumnIndex = 1 Then
            If dgvCodigos.Rows(e.RowIndex).Cells(1).Value = True Then
                dgvCodigos.Rows(e.RowIndex).Cells(1).Value = False
            Else
                dgvCodigos.Rows(e.RowIndex).Cells(1).Value = True
            End If
        End If
    End Sub

    Private Sub TSImprimir_Click(sender As Object, e As EventArgs) Handles TSImprimir.Click
        Dim CRCajaMaster As New CrystalReportCodigoCaja
        Dim CRCajaIndividual As New CrystalReportCodigoIndividual
        Dim formProcess As New System.Diagnostics.Process
        Dim nombre As String = ""
        Dim path As String = ""
        Dim Exe As String = ""
        Dim arrayCodigos(1, 1) As String
        Dim contadorImpresion As Integer = 0
        Dim fs As FileStream
        'NOMBRE, RUTA Y EJECUTABLE
        nombre = IO.Path.Combine(Application.StartupPath, "etiquetas.txt")
        Exe = IO.Path.Combine(Application.StartupPath, "ImpresionEtiquetas.exe")
        ' Recreating the file leaves it empty, so the append-mode writer opened next starts from a
        ' blank file.
        If File.Exists(nombre) = False Then
            fs = File.Create(nombre)
        Else
            File.Delete(nombre)
            fs = File.Create(nombre)
        End If
        fs.Close()

        'CREACION DE FILEWRITER Y PATH
        Dim escritor As System.IO.StreamWriter
        escritor = My.Computer.FileSystem.OpenTextFileWriter(nombre, True)

        If dgvCodigos.Rows.Count = 0 Then
            ShowMessage.ShowMsg("NO HAY ETIQUETAS PARA IMPRIMIR. FAVOR DE VERIFICAR", ShowMsgImage.Alert)
            escritor.Close()
            Exit Sub
        End If

        ' The 2x2 buffer holds the code and product of up to two ticked rows. Each full pair
        ' becomes one line.
        ReDim arrayCodigos(1, 1)
        contadorImpresion = 0
        For i As Integer = 0 To (dgvCodigos.Rows.Count - 1) Step 1
            If dgvCodigos.Rows(i).Cells("chk").Value = True Then
                arrayCodigos(contadorImpresion, 0) = dgvCodigos.Rows(i).Cells("codigo").Value
                arrayCodigos(contadorImpresion, 1) = dgvCodigos.Rows(i).Cells("Producto").Value
                contadorImpresion = contadorImpresion + 1
                ' Example: ticked rows A, B, C write 'A|pA|B|pB', leaving C in the buffer.
                If contadorImpresion = 2 Then
                    escritor.WriteLine(arrayCodigos(0, 0) + "|" + arrayCodigos(0, 1) + "|" + arrayCodigos(1, 0) + "|" + arrayCodigos(1, 1))
                    contadorImpresion = 0
                    Erase arrayCodigos
                    ReDim arrayCodigos(1, 1)
                End If
            End If
        Next
        ' An odd leftover row gets two empty trailing fields, so each line keeps four
        ' pipe-separated fields, e.g. 'C|pC||'.
        If contadorImpresion = 1 Then
            escritor.WriteLine(arrayCodigos(0, 0) + "|" + arrayCodigos(0, 1) + "||")
        End If
        escritor.Close()
        ' The writer is closed first so the file is complete before the program starts. The
        ' program is launched even when nothing was ticked.
        Process.Start(Exe)
    End Sub

    Sub Imprimir(ByVal Tipo As String, ByVal Value As String, ByVal Producto As String)
        Dim CRCajaMaster As New CrystalReportCodigoCaja
        Dim CRCajaIndividual As New CrystalReportCodigoIndividual
        Try
            ' Value needs at least 12 characters: '1234567'+'05'+'123' gives lot '1234567', family
            ' id '05', product id '123'. A shorter value throws, and the error is shown by MsgBox.
            Dim lote As String = Value.Substring(0, 7)
            Dim familia_Str As String = Value.Substring(7, 2)
            Dim producto_id As String = Value.Substring(9, 3)

            ' Replaces the family id with the family name from the database.
            familia_Str = cnx.DevolverCAMPO(Me.Name, "select familia from familia where id_familia = " + familia_Str)

            If Tipo = "INDIVIDUAL" Then
                PanelIndividual.Visible = True
                ' Both branches save the panel's background image to the same code.png, which the
                ' report loads through picturepath.
                PanelIndividual.BackgroundImage.Save(Application.StartupPath + "\code.png")
                CRCajaIndividual.SetParameterValue("producto", Producto)
                CRCajaIndividual.SetParameterValue("Lote", lote)
                CRCajaIndividual.SetParameterValue("picturepath", Application.StartupPath + "\code.png")
                FormReporte.CrystalReportViewer1.ReportSource = CRCajaIndividual
                FormReporte.Show()
            Else
                PanelMaster.Visible = True
                PanelMaster.BackgroundImage.Save(Application.StartupPath + "\code.png")
                CRCajaMaster.SetParameterValue("familia", familia_Str)
                CRCajaMaster.SetParameterValue("producto", Producto)
                CRCajaMaster.SetParameterValue("Lote", lote)
                CRCajaMaster.SetParameterValue("picturepath", Application.StartupPath + "\code.png")
                FormReporte.CrystalReportViewer1.ReportSource = CRCajaMaster
                FormReporte.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
