' Takes an unlock code plus a first and second name; the right code stores the joined name in the
' current user's registry, and IsUnlocked reports whether that value exists. Failed tries are
' counted in the counttries text box, and the fifth click logs the user off.
Imports Microsoft.Win32
Public Class secure

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' counttries must hold an integer, since CInt throws on empty or non-numeric text;
        ' starting at 0, the fifth click makes x equal 5.
        Dim x As Integer = CInt(counttries.Text)
        x = 1 + x
        counttries.Text = CStr(x)
        If x = 5 Then
            ' The "-l -t 00" arguments ask shutdown to log off at once.
            System.Diagnostics.Process.Start("shutdown", "-l -t 00")
            Application.Exit()

        End If
        If codeentrybox.Text = "UNLOCK_CODE_PLACEHOLDER" Then
            saveinfo()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        codeentrybox.Text = ""
        ' Hiding, not closing, keeps the counter's value for the next showing.
        Me.Hide()
    End Sub

    ''' <summary>
    ''' True once saveinfo has written the name.
    ''' </summary>
    Public Shared Function IsUnlocked() As Boolean
        Using rgkeyatl1 As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Snapshot Magic\\Username")
            Return rgkeyatl1 IsNot Nothing AndAlso rgkeyatl1.GetValue("84rtyqshg") IsNot Nothing
        End Using
    End Function

    Public Sub saveinfo()
        ' Joined with no separator, so "Ann" and "Lee" store "AnnLee".
        Dim username As String = firstnamebox.Text.ToString + secndnambox.Text.ToString
        Dim rgkeyatl1 As RegistryKey = Registry.CurrentUser.OpenSubKey("SOFTWARE\\Snapshot Magic\\Username", True)
        ' The key is opened writable if it exists, else created.
        If CBool(rgkeyatl1 Is Nothing) Then
            rgkeyatl1 = Registry.CurrentUser.CreateSubKey("SOFTWARE\\Snapshot Magic\\Username")
        End If
        rgkeyatl1.SetValue("84rtyqshg", username)
        rgkeyatl1.Close()
        MsgBox("Program unlocked. Congratulations" & Chr(13) & "Please restart the progam.")
    End Sub
End Class
