' Stand-in for the Silverlight runtime and browser plug-in: only what this project calls.
Namespace Global.System.Windows
    Public Class StartupEventArgs
    End Class

    Public Class RoutedEventArgs
    End Class

    Public Class ApplicationUnhandledExceptionEventArgs
        Public ExceptionObject As Exception
        Public Handled As Boolean
    End Class

    Public Class Deployment
        Public Shared ReadOnly Current As New Deployment
        Public ReadOnly Dispatcher As New Dispatcher
    End Class

    Public Class Dispatcher
        ''' <summary>
        ''' BeginInvoke runs the delegate at once on the calling thread in this stub, unlike
        ''' Silverlight, which queues it for the UI thread.
        ''' </summary>
        Public Sub BeginInvoke(d As [Delegate], ParamArray args As Object())
            d.DynamicInvoke(args)
        End Sub
    End Class

    Public Class Application
        Public Event Startup As EventHandler(Of StartupEventArgs)
        Public Event [Exit] As EventHandler
        Public Event UnhandledException As EventHandler(Of ApplicationUnhandledExceptionEventArgs)
        Public RootVisual As UserControl

        ' Plays the plug-in: starts the application, then clicks the given pages.
        Public Sub Run(pages As String())
            Perform(Sub()
                        RaiseEvent Startup(Me, New StartupEventArgs)
                        RootVisual.RaiseLoaded()
                    End Sub)
            Dim pager = CType(RootVisual.Content, Grid).Children.OfType(Of RadDataPager)().First()
            For Each page In pages
                Perform(Sub() pager.PageIndex = CInt(page) - 1)
            Next
            RaiseEvent [Exit](Me, EventArgs.Empty)
        End Sub

        Private Sub Perform(action As Action)
            Try
                action()
            Catch ex As Exception
                Dim e As New ApplicationUnhandledExceptionEventArgs With {.ExceptionObject = ex}
                RaiseEvent UnhandledException(Me, e)
                If Not e.Handled Then Throw
            End Try
            Console.WriteLine(RootVisual.Content)
        End Sub
    End Class
End Namespace

Namespace Global.System.Windows.Controls
    Public Class UserControl
        Public Event Loaded As EventHandler(Of RoutedEventArgs)
        Public Content As Object

        Friend Sub RaiseLoaded()
            RaiseEvent Loaded(Me, New RoutedEventArgs)
        End Sub
    End Class

    Public Class Grid
        Public Background As Object
        Public ReadOnly RowDefinitions As New List(Of RowDefinition)
        Public ReadOnly Children As New List(Of Object)

        ''' <summary>
        ''' Lists the children one per line in this stub; Silverlight's Grid keeps the default
        ''' ToString, which gives the type name.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return String.Join(vbLf, Children)
        End Function
    End Class

    Public Class RowDefinition
        Public Height As String
    End Class
End Namespace

Namespace Global.System.Windows.Browser
    ' Eval writes the browser's script to standard error.
    Public Class HtmlPage
        Public Shared ReadOnly Window As New HtmlPage

        Public Sub Eval(script As String)
            Console.Error.WriteLine(script)
        End Sub
    End Class
End Namespace
