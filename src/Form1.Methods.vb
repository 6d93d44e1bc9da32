' Builds the tag search from command-line arguments, opens it in the embedded browser at full
' screen size, and shrinks the captured snapshot on request; ParamSearch must fill tagQuery before
' ToBrowser reads it.
Imports System.Text
Imports System.Windows.Forms


Partial Public Class Form1
    Private Sub BrowserAppear()
        Dim html As HtmlDocument = Nothing
        Dim element As HtmlElement = Nothing

        Me.Size = New Size(screenSize.Width, screenSize.Height)
        ToBrowser()
    End Sub

    Private Sub ParamSearch()
        ' At most three arguments are joined, so "a b c d" appends "a+b+c" to tagQuery.
        Dim count As Integer = Math.Min(My.Application.CommandLineArgs.Count, TAG_SEARCH_COUNT)
        tagArray = My.Application.CommandLineArgs.Take(count).ToArray()
        tagQuery &= String.Join(TAG_SEARCH_DELIMETER, tagArray)
    End Sub

    Private Sub ToBrowser()
        Me.timer.Stop()
        Dim searchUrl As New StringBuilder("http://www")
        searchUrl.Append(SEARCH_DOMAIN).Append("/").Append(tagQuery)

        Me.Size = New Size(screenSize.Width, screenSize.Height)
        WebBrowser1.Navigate(searchUrl.ToString())
    End Sub

    ''' <summary>
    ''' Reduces the snapshot by the percentage in szrTextBox, as the Resize Snapshot window sets it.
    ''' </summary>
    Public Sub ResizeImage()
        Dim percent As Integer = CInt(szrTextBox.Text)
        Dim image As Image = Picturebox1.Image
        ' Integer division truncates: 25 percent on 800 by 600 gives 600 by 450.
        Picturebox1.Image = New Bitmap(image, image.Width * (100 - percent) \ 100, image.Height * (100 - percent) \ 100)
    End Sub


End Class
