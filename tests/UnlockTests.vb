Imports System.IO

Public Class UnlockTests
    <Fact>
    Sub OnAnEmptyRegistryTheUnlockWindowComesFirstAndTheFifthPressLogsOffAndEnds()
        ' GetTempFileName makes an empty file; SHUTDOWN_LOG points the program there, set before
        ' the UI thread starts so the run sees it.
        Dim log As String = Path.GetTempFileName()
        Environment.SetEnvironmentVariable("SHUTDOWN_LOG", log)
        OnUiThread(Sub()
                       Dim forms = SnapshotMagic.My.MyProject.Forms
                       Dim form1DidNothing As Boolean
                       Dim tries As New List(Of String)
                       AddHandler forms.secure.Shown,
                           Sub()
                               Dim secure = forms.secure
                               ' While the Unlock window is up, Form1's _timer field still holds
                               ' Nothing.
                               form1DidNothing = TimerOf(forms.Form1) Is Nothing
                               secure.codeentrybox.Text = "wrong"
                               ' Five wrong codes in a row; counttries is read after each press
                               ' and should count 1 to 5.
                               For press As Integer = 1 To 5
                                   secure.Button1.PerformClick()
                                   tries.Add(secure.counttries.Text)
                               Next
                           End Sub
                       ' Returns once the program has ended.
                       SnapshotMagic.My.MyProject.Application.Run(New String() {})
                       Assert.True(form1DidNothing)
                       Assert.Equal({"1", "2", "3", "4", "5"}, tries)
                   End Sub)
        ' The test thread has no forms, so PumpUntil here just polls, up to 5 seconds, until the
        ' log is written.
        PumpUntil(Function() File.ReadAllText(log) <> "", 5)
        Assert.Equal("shutdown -l -t 00", File.ReadAllText(log).Trim())
    End Sub

    <Fact>
    Sub CancelClearsTheCodeAndHidesTheWindowAndForm1GoesOn()
        OnUiThread(Sub()
                       Dim forms = SnapshotMagic.My.MyProject.Forms
                       AddHandler forms.secure.Shown,
                           Sub()
                               forms.secure.codeentrybox.Text = "wrong"
                               forms.secure.Button2.PerformClick()
                           End Sub
                       ' Show brings up the Unlock window, whose Shown handler types a code and
                       ' presses Cancel before the asserts run.
                       forms.Form1.Show()
                       Assert.Equal("", forms.secure.codeentrybox.Text)
                       Assert.False(forms.secure.Visible)
                       Assert.True(forms.Form1.Enabled)
                   End Sub)
    End Sub
End Class
