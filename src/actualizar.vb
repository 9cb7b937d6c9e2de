''' <summary>
''' The updates window (Actualizaciones > Descargar Actualizaciones); its title and label are built in InitializeComponent.
''' </summary>
Public Class actualizar

End Class
