''' <summary>
''' Tests the Resize Snapshot window opened from Form1's picture. OpenOnSnapshot starts Form1
''' without terms, puts a 1024x768 bitmap in Picturebox1, clicks it and returns the default resizer
''' from My.Forms; Form1 comes back through ByRef. Each OK is expected to shrink the current
''' picture, and Reload Original to put back the very Image object.
''' </summary>
Public Class ResizerTests
    ''' <summary>
    ''' Form1 after a run, with a 1024x768 snapshot, and the Resize Snapshot window opened by a click on it.
    ''' </summary>
    Private Shared Function OpenOnSnapshot(ByRef form1 As SnapshotMagic.Form1) As SnapshotMagic.resizer
        form1 = StartForm1()
        form1.Picturebox1.Image = New Bitmap(1024, 768)
        Click(form1.Picturebox1)
        Return SnapshotMagic.My.MyProject.Forms.resizer
    End Function

    <Fact>
    Sub AClickOnTheSnapshotOpensTheWindowOwnedByForm1()
        OnUiThread(Sub()
                       Dim form1 As SnapshotMagic.Form1 = Nothing
                       Dim resizer = OpenOnSnapshot(form1)
                       Assert.True(resizer.Visible)
                       Assert.Same(form1, resizer.Owner)
                   End Sub)
    End Sub

    <Fact>
    Sub APickedPercentageAndOkReduceForm1sPicture()
        OnUiThread(Sub()
                       Dim form1 As SnapshotMagic.Form1 = Nothing
                       Dim resizer = OpenOnSnapshot(form1)
                       resizer.ComboBox1.Text = "25"
                       resizer.Button1.PerformClick()
                       ' Taking 25 percent off 1024x768 gives 768x576.
                       Assert.Equal(New Size(768, 576), form1.Picturebox1.Image.Size)
                       resizer.ComboBox1.Text = "50"
                       resizer.Button1.PerformClick()
                       ' 50 percent of 768x576 gives 384x288, so each pick applies to the current
                       ' picture, not the original.
                       Assert.Equal(New Size(384, 288), form1.Picturebox1.Image.Size)
                   End Sub)
    End Sub

    <Fact>
    Sub ReloadOriginalRestoresThePictureAndExitClosesTheWindow()
        OnUiThread(Sub()
                       Dim form1 As SnapshotMagic.Form1 = Nothing
                       Dim resizer = OpenOnSnapshot(form1)
                       Dim original = form1.Picturebox1.Image
                       resizer.ComboBox1.Text = "25"
                       resizer.Button1.PerformClick()
                       resizer.ReloadOriginalToolStripMenuItem.PerformClick()
                       ' Same checks the very object, not an equal copy.
                       Assert.Same(original, form1.Picturebox1.Image)
                       resizer.ExitToolStripMenuItem.PerformClick()
                       ' Exit disposes the window rather than hiding it.
                       Assert.True(resizer.IsDisposed)
                   End Sub)
    End Sub
End Class
