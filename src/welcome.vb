''' <summary>
''' The welcome window that Form1_Load shows; its title and label are built in InitializeComponent.
''' </summary>
Public Class welcome

End Class
