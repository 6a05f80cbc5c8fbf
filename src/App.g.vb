' Written by hand for the Silverlight build, from App.xaml; Main plays the plug-in's start.
Partial Public Class App
    Private Sub InitializeComponent()
    End Sub

    Public Shared Sub Main(pages As String())
        Call New App().Run(pages)
    End Sub
End Class
