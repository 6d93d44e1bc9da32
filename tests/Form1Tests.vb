''' <summary>
''' Checks Form1 at start and in a timed run, each test on its own UI thread via OnUiThread and
''' StartForm1, reading private fields by reflection. Without terms Form1 stays idle and
''' screen-sized; with terms the timer runs, and a run is followed by pumping messages until
''' isRunning turns true or the timer stops.
''' </summary>
Public Class Form1Tests
    Private ReadOnly screenSize As Size = Screen.PrimaryScreen.Bounds.Size

    <Fact>
    Sub StartWithoutTermsShowsTheSearchViewWithNoTags()
        OnUiThread(Sub()
                       Dim form1 = StartForm1()
                       Assert.False(TimerOf(form1).Enabled)
                       Assert.Equal(screenSize, form1.Size)
                       Assert.Equal("index.php?page=post&s=tag&q=index&tags=", Field(Of String)(form1, "tagQuery"))
                   End Sub)
    End Sub

    <Fact>
    Sub FourTermsMakeAQueryOfThree()
        OnUiThread(Sub()
                       ' Four terms give a query with only the first three, joined by "+".
                       Dim form1 = StartForm1("foo", "bar", "baz", "qux")
                       Assert.Equal("index.php?page=post&s=tag&q=index&tags=foo+bar+baz", Field(Of String)(form1, "tagQuery"))
                       Assert.True(TimerOf(form1).Enabled)
                   End Sub)
    End Sub

    <Fact>
    Sub ARunFillsTheScreenSnapsItAndEndsOnTheSearchView()
        OnUiThread(Sub()
                       Dim form1 = StartForm1("foo")
                       ' Waits up to 3 seconds for the run to begin before checking that Form1
                       ' fills the screen.
                       PumpUntil(Function() Field(Of Boolean)(form1, "isRunning"), 3)
                       Assert.Equal(screenSize, form1.Size)
                       Dim timer = TimerOf(form1)
                       ' The whole run gets up to 15 seconds; when it ends, the snapshot and the
                       ' form are both expected to be screen-sized.
                       PumpUntil(Function() Not timer.Enabled, 15)
                       Assert.False(timer.Enabled)
                       Assert.Equal(screenSize, form1.Picturebox1.Image.Size)
                       Assert.Equal(screenSize, form1.Size)
                   End Sub)
    End Sub

    <Fact>
    Sub EscapeDuringARunStopsItAndLeavesTheStrip()
        OnUiThread(Sub()
                       Dim form1 = StartForm1("foo")
                       PumpUntil(Function() Field(Of Boolean)(form1, "isRunning"), 3)
                       PressKey(form1.WebBrowser1, Keys.Escape)
                       ' The condition never holds, so this pumps the full 2 seconds for Escape to
                       ' take effect.
                       PumpUntil(Function() False, 2)
                       Assert.False(TimerOf(form1).Enabled)
                       Assert.NotEqual(screenSize, form1.Size)
                       Assert.Equal(10, Field(Of Integer)(form1, "timeCount"))
                   End Sub)
    End Sub
End Class
