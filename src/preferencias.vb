''' <summary>
''' The preferences window (Configuraciones); its title and label are built in InitializeComponent.
''' </summary>
Public Class preferencias

End Class
