' Written by hand for the Silverlight build, from MainPage.xaml.
Partial Public Class MainPage
    Friend LayoutRoot As Grid
    Friend grvItems As RadGridView
    Friend pagerItems As RadDataPager

    Private Sub InitializeComponent()
        LayoutRoot = New Grid With {.Background = "White"}
        LayoutRoot.RowDefinitions.AddRange({New RowDefinition With {.Height = "*"}, New RowDefinition With {.Height = "Auto"}})
        grvItems = New RadGridView With {.AutoGenerateColumns = True}
        pagerItems = New RadDataPager With {.Source = grvItems.Items, .PageSize = 10}
        LayoutRoot.Children.AddRange({grvItems, pagerItems})
        Content = LayoutRoot
    End Sub
End Class
