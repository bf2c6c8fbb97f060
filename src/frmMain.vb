''' <summary>
''' MDI parent whose menu items show the default book-search and book-return forms as its child
''' windows.
''' </summary>
Public Class frmMain

    Private Sub mnuBookSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBookSelect.Click
        frmBookSelect.MdiParent = Me
        frmBookSelect.Show()
    End Sub

    Private Sub mnuBookReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBookReturn.Click
        frmBookReturn.MdiParent = Me
        frmBookReturn.Show()
    End Sub
End Class
