''' <summary>
''' Collects print settings in a dialog. The constructor fills a checklist with the given field
''' names. After the form closes, the caller reads DialogResult, the checked columns and the title,
''' all-rows and fit-width properties. OK and Cancel set the result before closing, and minimizing
''' leaves it unchanged.
''' </summary>
Public Class FormOpcionesImpresion

    Sub New(AVAILABLEFIELDS As List(Of String))
        ' This call is required by the designer.
        InitializeComponent()
        Dim FLDCOUNTER As Integer = 0
        For Each FIELDITEM As String In AVAILABLEFIELDS
            CHKLST.Items.Add(FIELDITEM, False)
            ' Each field is added unchecked and then checked by position, so every field starts
            ' selected. This holds only while the checklist starts empty, so the counter matches
            ' the new item's index.
            CHKLST.SetItemChecked(FLDCOUNTER, True)
            FLDCOUNTER += 1
        Next
    End Sub

    Private Sub FORMOPCIONESIMPRESION_LOAD(SENDER As Object, E As EventArgs) Handles MyBase.Load
        ' Load runs after the constructor, so these defaults override any designer settings.
        RDOALLROWS.Checked = True
        CHKFITTOPAGEWIDTH.Checked = True
    End Sub

    Private Sub BTNCANCEL_CLICK(SENDER As Object, E As EventArgs) Handles BTNCANCEL.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Public Function GETSELECTEDCOLUMNS() As List(Of String)
        Dim SELECTEDFIELDS As New List(Of String)
        ' Checked names come back in checklist order, which is the order passed to the
        ' constructor. If nothing is checked, the list is empty.
        For Each FIELDCHECKED As Object In CHKLST.CheckedItems
            SELECTEDFIELDS.Add(FIELDCHECKED.ToString())
        Next
        Return SELECTEDFIELDS
    End Function

    Public ReadOnly Property PRINTTITLE As String
        Get
            Return TXTTITLE1.Text
        End Get
    End Property

    Public ReadOnly Property PRINTTITLE2 As String
        Get
            Return TXTTITLE2.Text
        End Get
    End Property

    Public ReadOnly Property PRINTALLROWS As Boolean
        Get
            Return RDOALLROWS.Checked
        End Get
    End Property

    Public ReadOnly Property FITTOPAGEWIDTH As Boolean
        Get
            Return CHKFITTOPAGEWIDTH.Checked
        End Get
    End Property

    Private Sub BTNOK_CLICK(SENDER As Object, E As EventArgs) Handles BTNOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BUTTON1_CLICK(SENDER As Object, E As EventArgs) Handles BTNMINIMIZAR.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

End Class
