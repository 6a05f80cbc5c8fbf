''' <summary>
''' Plain data holder for the names and age shown per grid row.
''' </summary>
Public Class SampleEntity

    Public Property FirstName() As String
    Public Property LastName() As String
    Public Property Age() As Integer

End Class
