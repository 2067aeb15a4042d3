' Refreshes a 120x120 thumbnail whenever the new-filename label changes, loading the image from
' that path and copying the path into the preview form's save-to label; a label of "." skips both.
Partial Public Class FormM
    Inherits System.Windows.Forms.Form

    Private Sub LblNewFilename_TextChanged(sender As Object, e As EventArgs) Handles LblNewFilename.TextChanged
        If LblNewFilename.Text <> "." Then
            PBxThumbnail.WaitOnLoad = False
            Dim callb As New System.Drawing.Image.GetThumbnailImageAbort(AddressOf ThumbnailCallback)
            ' Disposing the source after thumbnailing releases the file lock that FromFile holds.
            Using SourceImage As System.Drawing.Image = System.Drawing.Image.FromFile(LblNewFilename.Text)
                ' Frees the previous thumbnail before replacing it.
                If PBxThumbnail.Image IsNot Nothing Then PBxThumbnail.Image.Dispose()
                PBxThumbnail.Image = SourceImage.GetThumbnailImage(120, 120, callb, Nothing)
            End Using
            'Put new Filename into preview form part:
            FrmPreview.LblSaveTo.Text = LblNewFilename.Text
            FrmPreview.LblSaveTo.Update()
        End If
    End Sub

    Public Function ThumbnailCallback() As Boolean
        Return False
    End Function

    Private Sub LblSaveTo_TextChanged(sender As Object, e As EventArgs)
    End Sub

End Class
