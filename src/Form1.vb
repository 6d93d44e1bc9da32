' Runs an unlock check, then takes one of two paths. With no command-line tags it opens the search
' page directly. With tags, a one-second timer expands the form to full screen and captures the
' screen into Picturebox1 on each tick, then collapses the form and opens the browser. timeCount,
' isRunning and isPaused are shared by the tick handler, the Escape key and the start and stop
' routines, and the window sits as a one-pixel strip whenever it is not capturing or browsing.
Imports System.Text
Imports replacer = System.Text.RegularExpressions.Regex
Public Class Form1
    Const SEARCH_DOMAIN As String = ".gelbooru.com"
    Const CAPTURE_INTERVAL As Integer = 10

    Private timeCount As Integer
    Private screenSize As Rectangle = Screen.PrimaryScreen.Bounds

    Private fileBuilder As StringBuilder
    Private blacklistTags As New List(Of String)(0)

    Private isRunning As Boolean = False
    Private isPaused As Boolean = False

    Private Const TAG_SEARCH_FORMAT As String = "index.php?page=post&s=tag&q=index&tags="
    Private Const TAG_SEARCH_WATERMARK As String = "://"
    Private Const TAG_SEARCH_END As String = "+"
    Private Const TAG_SEARCH_DELIMETER As String = "+"
    Private Const TAG_SEARCH_COUNT As Integer = 3
    Private tagQuery As String = TAG_SEARCH_FORMAT
    Private tagArray As String() = Nothing

    Private WithEvents timer As Timer

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Until the program is unlocked, the Unlock window comes before anything else.
        If Not secure.IsUnlocked() Then
            secure.ShowDialog()
            ' Mono re-enables the forms that a dialog disabled only when it closes, and Cancel hides it.
            Me.Enabled = True
        End If
        Me.Size = New Size(screenSize.Width, 1)
        timeCount = CAPTURE_INTERVAL

        'timer initialization
        timer = New Timer(New System.ComponentModel.Container)
        timer.Interval = 1000
        timer.Start()
        ' Start sets Enabled to True, so this disables it again; ticks only begin if arguments
        ' exist.
        timer.Enabled = False
        'timer setting if got queries
        If Not (My.Application.CommandLineArgs Is Nothing OrElse My.Application.CommandLineArgs.Count = 0) Then
            ParamSearch()
            AddHandler timer.Tick, AddressOf SNAPSHOTTING
            timer.Enabled = True
        Else
            ToBrowser()
        End If

    End Sub

    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape AndAlso isRunning = True Then
            Me.timer.Enabled = False
            Me.isPaused = True
            Me.isRunning = False
            StopupSequence()
        End If
    End Sub
    ''' <summary>
    ''' Setting TopMost on and off raises the form above other windows without leaving it
    ''' permanently topmost.
    ''' </summary>
    Private Sub ToppingAndBottoming(ByVal sender As Object, ByVal e As EventArgs) Handles Me.LostFocus, Me.Paint
        TopMost = True
        TopMost = False
    End Sub

    Private Sub SNAPSHOTTING(ByVal sender As Object, ByVal e As EventArgs)

        ' Starting from timeCount 10, the first tick starts, decrements to 9 and snaps; ticks two
        ' to nine snap down to 1, and the tenth tick reaches 0 and stops, giving nine snapshots.
        If timeCount = CAPTURE_INTERVAL AndAlso Me.isRunning = False Then 'START!
            Me.StartupSequence()
        End If
        Me.timeCount -= 1 'SNAPSHOOOOOOOOOOOOOOOT!!!
        If timeCount = 0 AndAlso Me.isRunning Then ' Delayed Stopping
            StopupSequence()
            Exit Sub
        ElseIf isRunning Then ' Delayed Starting
            SnapSequence()
        End If
    End Sub
    Private Sub StartupSequence()
        Me.isRunning = True
        Me.Size = New Size(screenSize.Width, screenSize.Height)
    End Sub
    Private Sub StopupSequence()
        ' After Escape, only the form is collapsed and the count reset; the timer stays disabled
        ' and its Tick handler remains attached.
        If isPaused Then
            isPaused = False
            Me.Size = New Size(screenSize.Width, 1)
            timeCount = CAPTURE_INTERVAL
            Exit Sub
        End If
        Me.Size = New Size(screenSize.Width, 1)

        isRunning = False
        timer.Enabled = False
        RemoveHandler timer.Tick, AddressOf SNAPSHOTTING

        BrowserAppear()
    End Sub
    Private Sub SnapSequence()
        'SNAP
        Dim snapshot As New Bitmap(screenSize.Width, screenSize.Height)
        Using g As Graphics = Graphics.FromImage(snapshot)
            ' Copies the whole primary screen, from its bounds origin, into the bitmap at its
            ' top-left corner.
            g.CopyFromScreen(screenSize.Location, Point.Empty, screenSize.Size)
        End Using
        Picturebox1.Image = snapshot
    End Sub

    Private Sub Picturebox1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Picturebox1.Click
        ' Owned by Form1, so it stays in front when Form1 raises itself.
        resizer.Show(Me)
    End Sub


End Class
