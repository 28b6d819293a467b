''' <summary>
''' Drives Form1 as a user does: types an address, presses Button2 (Enter) and closes the message box.
''' </summary>
Public Class Form1Tests

    Private boxShown As Boolean

    ''' <summary>
    ''' Converts the address in a fresh folder and returns the one page written there, with its name.
    ''' </summary>
    Private Function Convert(ByVal address As String, ByRef name As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(folder)
        Directory.SetCurrentDirectory(folder)
        Dim form As New henkan.Form1()
        form.Show()
        form.Controls.OfType(Of TextBox)().Single().Text = address
        ' Process.Start of the page fails under Mono, so the "Windows system NG" box comes up.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If open IsNot form Then boxShown = True : open.Close()
                                    Next
                                End Sub
        closer.Start()
        CType(form.AcceptButton, Button).PerformClick()
        closer.Stop()
        form.Close()
        Dim page As String = Directory.GetFiles(folder).Single()
        name = Path.GetFileName(page)
        Return File.ReadAllText(page)
    End Function

    ''' <summary>
    ''' The page as Button2 writes it for pic[...].jpg, one img line per number given.
    ''' </summary>
    Private Function PageOf(ByVal ParamArray numbers() As String) As String
        Return "<html><body>" & vbCrLf &
            String.Concat(numbers.Select(Function(n) "<img src=http://img.test/a/pic" & n & ".jpg>" & vbCrLf)) &
            "</body></html>" & vbCrLf
    End Function

    <Fact>
    Public Sub WritesOnePageWithAnImagePerNumber()
        Dim before As String = DateString & "_" & TimeString.Substring(3, 2) & ".html"
        Dim name As String = Nothing
        Dim page As String = Convert("http://img.test/a/pic[08-11].jpg", name)
        Assert.Contains(name, {before, DateString & "_" & TimeString.Substring(3, 2) & ".html"})
        Assert.Equal(PageOf("08", "09", "10", "11"), page)
        Assert.True(boxShown)
    End Sub

    <Theory>
    <InlineData("[8-11]", "8 9 10 11")>
    <InlineData("[098-101]", "098 099 100 101")>
    <InlineData("[0998-1001]", "0998 0999 1000 1001")>
    <InlineData("[09999-10001]", "09999 10000 10001")>
    <InlineData("[099999-100001]", "099999 100000 100001")>
    Public Sub PadsToTheWidthOfTheStartNumber(ByVal range As String, ByVal numbers As String)
        Assert.Equal(PageOf(numbers.Split(" "c)), Convert("http://img.test/a/pic" & range & ".jpg", Nothing))
    End Sub

    <Fact>
    Public Sub StartAboveEndWritesNoImage()
        Assert.Equal(PageOf(), Convert("http://img.test/a/pic[5-3].jpg", Nothing))
    End Sub
End Class
