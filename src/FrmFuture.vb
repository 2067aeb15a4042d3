''' <summary>
''' Declares a public class that adds no fields, methods or behaviour.
''' </summary>
Public Class FrmFuture


End Class
