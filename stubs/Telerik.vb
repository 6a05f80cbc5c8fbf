' Stand-in for Telerik's RadGridView and RadDataPager: only what this project calls.
Namespace Global.Telerik.Windows.Controls
    Public Class RadGridView
        Public AutoGenerateColumns As Boolean
        Public ItemsSource As IEnumerable
        Public PageSize, PageIndex As Integer
        ''' <summary>
        ''' Items gives the grid itself in this stub, unlike Telerik, whose Items is a separate item
        ''' collection.
        ''' </summary>
        Public ReadOnly Property Items As RadGridView = Me

        Public Overrides Function ToString() As String
            Dim rows = ItemsSource.Cast(Of Object)()
            Dim columns = If(AutoGenerateColumns, rows.First().GetType().GetProperties(), {})
            Dim lines = rows.Skip(PageIndex * PageSize).Take(PageSize).Select(Function(row) String.Join(vbTab, columns.Select(Function(c) c.GetValue(row))))
            Return String.Join(vbLf, lines.Prepend(String.Join(vbTab, columns.Select(Function(c) c.Name))))
        End Function
    End Class

    Public Class RadDataPager
        Public Source As RadGridView

        Public WriteOnly Property PageSize As Integer
            Set(value As Integer)
                Source.PageSize = value
            End Set
        End Property

        Public WriteOnly Property PageIndex As Integer
            Set(value As Integer)
                If value < 0 OrElse value >= PageCount Then Throw New ArgumentOutOfRangeException(NameOf(PageIndex))
                Source.PageIndex = value
            End Set
        End Property

        Private Function PageCount() As Integer
            Return Math.Ceiling(Source.ItemsSource.Cast(Of Object)().Count() / Source.PageSize)
        End Function

        Public Overrides Function ToString() As String
            Return $"Page {Source.PageIndex + 1} of {PageCount}"
        End Function
    End Class
End Namespace
