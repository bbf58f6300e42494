Public Class เลือกโฟลเดอร์
    Private Sub เลือกโฟลเดอร์_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Demonstrate populating the treeview at run time
        Dim TN As New TreeNode
        Try
            'Fill in some info for the root node
            TN.ImageIndex = 0
            TN.SelectedImageIndex = 0
            TN.Text = "Desktop"
            Me.TreeView1.Nodes.Add(TN)
            ' The child node gives the root an expand button.
            TN.Nodes.Add("c")
        Catch ex As Exception
            ' End after the message quits the whole application, not just this dialog.
            MsgBox("Cannot create initial node:" + ex.ToString)
            End
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

End Class
