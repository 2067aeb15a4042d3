''' <summary>
''' Shows a DataTable in DGVFiles: the file list of a run, or an image's metadata items.
''' </summary>
Public Class FormViewData

End Class
