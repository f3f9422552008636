''' <summary>
''' The dark overlay dlgStartupSetup centres over itself while the PC hibernates.
''' </summary>
Public Class Opaquer

End Class
