' Stand-in for the two Windows DLL functions that the program declares: ShellExecute (shell32.dll)
' and PlaySound (winmm.dll). Neither DLL is to be had under Mono; these do the same work with the
' system's opener (xdg-open) and System.Media.SoundPlayer, with the same parameters and return values.
Imports System.Diagnostics
Imports System.IO

Namespace WindowsApi

    Public Module Shell32
        ''' <summary>Opens a URL, or a file resolved against lpDirectory. Above 32 on success, 2 for a
        ''' missing file, 31 when nothing could open it.</summary>
        Public Function ShellExecute(ByVal hwnd As Integer, ByVal lpOperation As String, ByVal lpFile As String, ByVal lpParameters As String, ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer
            Dim target As String = lpFile
            If Not lpFile.Contains("://") Then
                target = Path.Combine(If(lpDirectory, ""), lpFile).Replace("\"c, Path.DirectorySeparatorChar)
                If Not File.Exists(target) Then Return 2
            End If
            Try
                Process.Start("xdg-open", """" & target & """")
                Return 42
            Catch ex As Exception
                Return 31
            End Try
        End Function
    End Module

    Public Module Winmm
        Public Const SND_ASYNC As Integer = &H1
        Public Const SND_FILENAME As Integer = &H20000

        ''' <summary>Plays a WAV file named by lpszName when SND_FILENAME is set; 1 when it was found and
        ''' started, 0 otherwise. No sound device is no error.</summary>
        Public Function PlaySound(ByVal lpszName As String, ByVal hModule As Integer, ByVal dwFlags As Integer) As Integer
            If (dwFlags And SND_FILENAME) = 0 OrElse lpszName Is Nothing Then Return 0
            Dim file As String = lpszName.Replace("\"c, Path.DirectorySeparatorChar)
            If Not IO.File.Exists(file) Then Return 0
            Try
                Dim player As New Media.SoundPlayer(file)
                If (dwFlags And SND_ASYNC) <> 0 Then player.Play() Else player.PlaySync()
                Return 1
            Catch ex As Exception
                Return 0
            End Try
        End Function
    End Module
End Namespace
