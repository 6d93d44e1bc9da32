''' <summary>
''' RE-SIZE Form.
''' </summary>
Public Class resizer
    Public myCaller As Form1
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim newsize As String = ComboBox1.Text
        ' "New Size" is the combo box's prompt text, so an unchanged box means no size was picked
        ' and nothing reaches Form1.
        If newsize = "New Size" Then
            MsgBox("Please select a new size.")
            Exit Sub
        End If
        ' The size reaches Form1 only through szrTextBox, not as an argument, so it is set before
        ' ResizeImage is called.
        Form1.szrTextBox.Text = newsize
        Form1.ResizeImage()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub ReloadOriginalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReloadOriginalToolStripMenuItem.Click
        ' Picture1 holds Form1's picture as it was when the window opened.
        Form1.Picturebox1.Image = Picture1.Image
    End Sub

    Private Sub resizer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Taken when the window loads, before any resize made from it, and this is what the Reload
        ' Original menu item puts back.
        Picture1.Image = Form1.Picturebox1.Image
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Exit menu and Button2 both close only this window.
        Me.Close()
    End Sub
End Class
