Imports System.Text
Imports System.Windows.Forms


Partial Public Class Form1
    Private Sub BrowserAppear()
        Dim html As HtmlDocument = Nothing
        Dim element As HtmlElement = Nothing

        Me.Size = New Size(screenSize.Width, screenSize.Height)

    End Sub

    Private Sub ParamSearch()
        Dim count As Integer = 0
    End Sub

    Private Sub ToBrowser()
        ' Stops the timer so no capture tick fires while the search view fills the screen.
        Me.timer.Stop()
        Dim searchKeywords As StringBuilder

        Me.Size = New Size(screenSize.Width, screenSize.Height)


    End Sub


End Class
