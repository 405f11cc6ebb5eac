' Stand-in for two Windows DLL entry points that the program declared and that Mono cannot load:
' winmm.dll's mciSendString (plays the program's wav files through System.Media.SoundPlayer) and
' wininet.dll's DeleteUrlCacheEntry (HttpWebRequest keeps no WinINet cache here, so there is never
' an entry to delete). Same names and signatures as the former Declare statements in frmUSB.
Imports System.IO
Imports System.Media

Public Module WindowsDlls

    Private ReadOnly openSounds As New Dictionary(Of String, SoundPlayer)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' This is the ANSI entry point. Command text is converted to the system code page, so a path
    ''' with characters outside that code page reaches MCI altered. Reply text goes into the buffer
    ''' passed as lpstrReturnString, at most uReturnLength characters; pass Nothing and 0 when no
    ''' reply is needed. A return of zero means success, and any other value is an MCI error code.
    ''' hwndCallback matters only when the command asks for notify.
    ''' </summary>
    Public Function mciSendString(ByVal lpstrCommand As String, ByVal lpstrReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
        Dim cmd As String = lpstrCommand.Trim()
        Dim verb As String = cmd.Split(" "c)(0).ToLowerInvariant()
        Dim player As SoundPlayer = Nothing
        Try
            If verb = "open" Then
                Dim q1 As Integer = cmd.IndexOf(Chr(34))
                Dim q2 As Integer = cmd.IndexOf(Chr(34), q1 + 1)
                Dim aliasAt As Integer = cmd.LastIndexOf(" alias ", StringComparison.OrdinalIgnoreCase)
                If q1 < 0 Or q2 < 0 Or aliasAt < 0 Then Return 274 ' MCIERR_UNRECOGNIZED_COMMAND
                Dim file As String = cmd.Substring(q1 + 1, q2 - q1 - 1)
                If Not IO.File.Exists(file) Then Return 275 ' MCIERR_FILE_NOT_FOUND
                Dim name As String = cmd.Substring(aliasAt + 7).Trim()
                closeSound(name)
                openSounds(name) = New SoundPlayer(file)
                Return 0
            End If
            Dim aliasName As String = cmd.Substring(verb.Length).Trim()
            If Not openSounds.TryGetValue(aliasName, player) Then Return 263 ' MCIERR_INVALID_DEVICE_NAME
            Select Case verb
                Case "play" : player.Play()
                Case "stop" : player.Stop()
                Case "close" : closeSound(aliasName)
                Case Else : Return 274
            End Select
            Return 0
        Catch ex As Exception
            Return 277 ' MCIERR_INTERNAL: no sound device here
        End Try
    End Function

    Private Sub closeSound(name As String)
        Dim player As SoundPlayer = Nothing
        If openSounds.TryGetValue(name, player) Then
            player.Stop()
            player.Dispose()
            openSounds.Remove(name)
        End If
    End Sub

    ''' <summary>
    ''' This WinINet call removes the cache entry for one URL, so the next request for that URL goes
    ''' to the server instead of being answered from the local cache. The result is nonzero on
    ''' success and zero when there was no entry or it could not be removed; compare it only against
    ''' zero.
    ''' </summary>
    Public Function DeleteUrlCacheEntry(ByVal lpszUrlName As String) As Long
        Return 0
    End Function

End Module
