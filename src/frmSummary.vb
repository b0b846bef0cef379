''' <summary>
''' The class body is empty and holds no code of its own.
''' </summary>
Public Class frmSummary

End Class
