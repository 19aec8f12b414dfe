Imports System.IO

''' <summary>
''' Drives the program's startup end to end, first in-process by calling MainModule.Main on STA
''' threads from UI and answering its connection prompt, then as two real processes launched through
''' a copy of mono-sgen and watched with xdotool. In-process, No must end the run with no
''' DownloaderForm open, and Yes must reach a DownloaderForm whose version label gets filled in.
''' With processes, the second start must show the "ELVONIA AVL Browser" window and stay alive.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub ConnectionPrompt_NoEndsAndYesGoesOnToTheUpdateCheck()
        OnOwnThread(Sub()
                        ' Answering returns the caption of every box it answered, so this
                        ' single-element array shows that one prompt appeared and nothing followed
                        ' it.
                        Assert.Equal(New String() {"Important!"}, Answering(DialogResult.No, AddressOf MainModule.Main).ToArray())
                        Assert.Empty(Application.OpenForms.OfType(Of DownloaderForm)())
                    End Sub)
        ' No's Application.Exit ends every later message loop of its thread, so Yes runs on another.
        OnOwnThread(Sub()
                        Dim Seen As DownloaderForm = Nothing
                        ' The timer fires every 100 ms, so the check on the label keeps a tick
                        ' from acting before the update check has replaced "- - -". Only then does
                        ' it record the form and click Exit.
                        Handling(Of DownloaderForm)(Sub(Downloader)
                                                        If Downloader.lblVersionNumber.Text <> "- - -" Then
                                                            Seen = Downloader
                                                            Downloader.btnExit.PerformClick()
                                                        End If
                                                    End Sub,
                                    Sub() Answering(DialogResult.Yes, AddressOf MainModule.Main))
                        ' Seen stays Nothing if no tick ever saw the label filled before Main
                        ' returned.
                        Assert.NotNull(Seen)
                    End Sub)
    End Sub

    ''' <summary>
    ''' Starts the program twice as the README does, through a copy of mono-sgen named ELVONIAAVL.
    ''' </summary>
    <Fact>
    Public Sub SecondStart_ShowsAlreadyRunning()
        Dim Folder As String = AppDomain.CurrentDomain.BaseDirectory
        Dim Launcher As String = Path.Combine(Folder, "ELVONIAAVL")
        ' The copy is made once and then reused by later runs.
        If Not File.Exists(Launcher) Then File.Copy("/usr/bin/mono-sgen", Launcher)
        ' Waiting for chmod keeps the launch below from starting before the file is executable.
        Process.Start("chmod", "+x """ & Launcher & """").WaitForExit()
        Dim First As Process = Process.Start(Launcher, """" & Path.Combine(Folder, "ELVONIAAVL.exe") & """")
        Dim Second As Process = Nothing
        Try
            ' The first instance must have its prompt up before the second is started.
            Assert.True(WaitForWindow("Important!"))
            Second = Process.Start(Launcher, """" & Path.Combine(Folder, "ELVONIAAVL.exe") & """")
            Assert.True(WaitForWindow("ELVONIA AVL Browser"))
            Assert.False(Second.HasExited)
        Finally
            ' Both processes are killed even when an assertion fails. Second is Nothing if the
            ' first wait failed.
            First.Kill()
            If Not Second Is Nothing AndAlso Not Second.HasExited Then Second.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' Runs xdotool up to 100 times with 200 ms between runs, about 20 seconds plus the searches'
    ''' own time. The ^ and $ anchors make the name match the whole title. Title is inserted as it
    ''' stands, so any regex characters in it keep their meaning.
    ''' </summary>
    Private Shared Function WaitForWindow(ByVal Title As String) As Boolean
        For Attempt As Integer = 1 To 100
            Dim Search As New ProcessStartInfo("xdotool", "search --name ""^" & Title & "$""")
            Search.UseShellExecute = False
            Search.RedirectStandardOutput = True
            Using Xdotool As Process = Process.Start(Search)
                Dim Found As String = Xdotool.StandardOutput.ReadToEnd()
                Xdotool.WaitForExit()
                ' xdotool prints one window id per line, so any non-blank output means a window
                ' was found.
                If Found.Trim() <> "" Then Return True
            End Using
            Threading.Thread.Sleep(200)
        Next
        Return False
    End Function

End Class
