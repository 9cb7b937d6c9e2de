''' <summary>
''' The splash screen shown by My.Application while Form1 loads; its title and label are built in InitializeComponent.
''' </summary>
Public Class splash

End Class
