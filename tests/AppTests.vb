Imports System.IO
Imports Xunit

Public Class AppTests
    ''' <summary>
    ''' Captures standard output and error while the app runs with a single page number to click.
    ''' </summary>
    Private Shared Function Start(page As String) As String()
        Dim out As New StringWriter, err As New StringWriter
        Console.SetOut(out)
        Console.SetError(err)
        SilverlightTestRadGrid.App.Main({page})
        Return {out.ToString(), err.ToString()}
    End Function

    ''' <summary>
    ''' Expected text for one page: number 3 gives rows User21 to User30, then the pager line.
    ''' </summary>
    Private Shared Function Page(number As Integer) As String
        Return $"FirstName{vbTab}LastName{vbTab}Age{vbLf}" &
            String.Concat(Enumerable.Range(number * 10 - 9, 10).Select(Function(i) $"User{i}{vbTab}User{i}{vbTab}20{vbLf}")) &
            $"Page {number} of 10{vbLf}"
    End Function

    <Fact>
    Public Sub ListsTheUsersTenToAPage()
        Assert.Equal(Page(1) & Page(3), Start("3")(0))
    End Sub

    <Fact>
    Public Sub ReportsAnErrorAsOneScriptAndKeepsThePage()
        ' Page 11 exceeds the ten pages, so the click fails, page 1 prints again and standard
        ' error gets the script.
        Dim output = Start("11")
        Assert.Equal(Page(1) & Page(1), output(0))
        Assert.Matches("^throw new Error\(""Unhandled Error in Silverlight Application [^\n]+""\);\n$", output(1))
    End Sub
End Class
