' When the page loads, fills the grid with 100 generated SampleEntity rows.
Imports System.Windows
Imports System.Windows.Controls

Partial Public Class MainPage
    Inherits UserControl

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub loadItems()
        Dim theItems As New List(Of SampleEntity)
        For i As Integer = 1 To 100
            ' Both names get the same counter, so i = 3 gives User3 User3, and every Age is 20.
            theItems.Add(New SampleEntity() With {.FirstName = "User" + i.ToString(), .LastName = "User" + i.ToString(), .Age = 20})
        Next

        grvItems.ItemsSource = theItems
    End Sub

    Private Sub MainPage_Loaded(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        loadItems()
    End Sub
End Class
