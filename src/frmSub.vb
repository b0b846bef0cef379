''' <summary>
''' The popup for each QSO: Label1 shows the county, Label2 whether it is confirmed.
''' </summary>
Public Class frmSub

End Class
