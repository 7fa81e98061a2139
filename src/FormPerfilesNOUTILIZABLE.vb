''' <summary>
''' When the form loads, it ticks the first tree view's nodes and fully expands all six tree views.
''' </summary>
Public Class FormPerfilesNOUTILIZABLE

    Private Sub FormPerfiles2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Iterates only top-level nodes, not their children.
        For Each xnode As TreeNode In TreeView1.Nodes
            xnode.Checked = True
        Next
        TreeView1.ExpandAll()
        TreeView2.ExpandAll()
        TreeView3.ExpandAll()
        TreeView4.ExpandAll()
        TreeView5.ExpandAll()
        TreeView6.ExpandAll()
    End Sub
End Class
