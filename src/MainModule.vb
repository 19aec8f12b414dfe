' Starts the application: sets the en-GB culture, stops if another process with the same name
' runs, asks the user to confirm an internet connection, then runs a downloader form and, once it
' raises RunAVLRequested, the browser form. Three module flags pass state between the loop and the
' event handler.
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports System.Diagnostics
Imports System.Globalization

Module MainModule
	Private Const VERSION As String = "08.09.26"
	Private _DForm As DownloaderForm
	Private msg As String = "This software requires your internet connection to be active. Otherwise its functionality will be affected." & vbLf & _
	vbCr & " Do you wish to continue?"

    Sub Main()
        Try

            Dim Process As Process = _
                Process.GetCurrentProcess

            ' Set Current Culture so as all equipments work with En-GB 
            Application.CurrentCulture = New System.Globalization.CultureInfo("en-GB")


            Dim Processes As Process() = _
                Process.GetProcessesByName(Process.ProcessName)

            ' The list includes the current process, so a length above one means another instance
            ' is running.
            If Processes.Length > 1 Then
                MessageBox.Show("The ELVONIA AVL Browser Tool is already running", "ELVONIA AVL Browser", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            Else
				' Any answer but Yes exits.
				If (MsgBox(msg, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Important!") = MsgBoxResult.Yes) Then

					While bReload
						' Example: a downloader closed without a request leaves bUpdated True and
						' bLoadBrowser False, so the loop exits; after a request, bLoadBrowser is
						' True and the browser branch runs.
						If (bUpdated And (Not bLoadBrowser)) Then Exit While
                        _DForm = New DownloaderForm(VERSION)
                        AddHandler _DForm.RunAVLRequested, AddressOf OnRunAVLRequested
                        If Not bLoadBrowser Then
                            bUpdated = True
                            Application.Run(_DForm)
                        Else
                            BrowserForm = New AVLBrowserMainForm
                            BrowserForm.VersionString = VERSION
                            bReload = False
                            Application.Run(BrowserForm)
                        End If
                    End While

				Else
					Application.Exit()
				End If
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub




    Private Sub OnRunAVLRequested()
        RemoveHandler _DForm.RunAVLRequested, AddressOf OnRunAVLRequested
        ' The flag is set before Close, so when the downloader's Application.Run returns, the next
        ' loop pass takes the browser branch.
        bLoadBrowser = True
        _DForm.Close()
    End Sub

    Private bReload As Boolean = True
    Private bLoadBrowser As Boolean = False
    Private bUpdated As Boolean = False

    Private BrowserForm As AVLBrowserMainForm

End Module
