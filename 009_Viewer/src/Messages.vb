''' <summary>
''' Message boxes of the Viewer, titled with the product name.
''' </summary>
Module Messages
    Public Sub ErrorMessage(ByVal ex As Exception)
        MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub
End Module
