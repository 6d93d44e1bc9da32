Imports System.Collections.ObjectModel
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Microsoft.VisualBasic.ApplicationServices

' The forms share one X display and Application.Exit closes every form: one test at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own forms on a thread of their own, as its UI thread.
''' </summary>
Module Driver
    ''' <summary>
    ''' Runs body on a fresh UI thread, whose My.Application and default forms (My.Forms) are its own.
    ''' </summary>
    Sub OnUiThread(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Try
                                     body()
                                 Catch ex As Exception
                                     failure = ex
                                 Finally
                                     For Each form As Form In Application.OpenForms.OfType(Of Form)().ToArray()
                                         form.Dispose()
                                     Next
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Assert.True(ui.Join(TimeSpan.FromSeconds(60)), "The UI thread did not end.")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Shows Form1 as the program starts it with these terms on its command line. On an empty
    ''' registry the Unlock window comes first; it is cancelled as a user would.
    ''' </summary>
    Function StartForm1(ByVal ParamArray terms As String()) As SnapshotMagic.Form1
        GetType(ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(SnapshotMagic.My.MyProject.Application, New ReadOnlyCollection(Of String)(terms))
        Dim forms = SnapshotMagic.My.MyProject.Forms
        AddHandler forms.secure.Shown, Sub() forms.secure.Button2.PerformClick()
        forms.Form1.Show()
        Return forms.Form1
    End Function

    ''' <summary>
    ''' Runs the message loop until condition holds or the seconds are up.
    ''' </summary>
    Sub PumpUntil(ByVal condition As Func(Of Boolean), ByVal seconds As Double)
        Dim deadline As DateTime = DateTime.Now.AddSeconds(seconds)
        Do Until condition() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    Function Field(Of T)(ByVal target As Object, ByVal name As String) As T
        Return CType(target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target), T)
    End Function

    ''' <summary>
    ''' Form1's WithEvents timer, whose value the compiler keeps in _timer.
    ''' </summary>
    Function TimerOf(ByVal form1 As SnapshotMagic.Form1) As System.Windows.Forms.Timer
        Return Field(Of System.Windows.Forms.Timer)(form1, "_timer")
    End Function

    ''' <summary>
    ''' A key pressed while target has the focus, handed on as the key message is.
    ''' </summary>
    Sub PressKey(ByVal target As Control, ByVal key As Keys)
        Dim keyDown As Message = Message.Create(target.Handle, &H100, New IntPtr(key), IntPtr.Zero)
        GetType(Control).GetMethod("ProcessKeyMessage", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {keyDown})
    End Sub

    ''' <summary>
    ''' A mouse click on a control that has no PerformClick.
    ''' </summary>
    Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub
End Module
