''' <summary>
''' Displays the image file whose path is written into LblSaveTo in the preview picture box,
''' reloading it on each change of that label's text while ShowPreview is True.
''' </summary>
Public Class FrmPreview

    Private Sub FrmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LblSaveTo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LblSaveTo.TextChanged
        Try
            If ShowPreview = True Then
                ' A lone "." counts as no path, so the current preview stays as it is.
                If LblSaveTo.Text = "." Then
                Else
                    Dim image1 As Image
                    image1 = Image.FromFile(LblSaveTo.Text)
                    ' The previous image is released, and with it the lock on its file.
                    If PBxPreview.Image IsNot Nothing Then PBxPreview.Image.Dispose()
                    PBxPreview.Image = image1
                    Me.Invalidate()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
