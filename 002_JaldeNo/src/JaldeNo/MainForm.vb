' Checks three product keys in the current user's registry. For each product whose database file
' exists and whose install type is "WM", it points the shared fields pc_data_path and pc_db at
' that database and runs the product's sync routine. A flag records whether any sync counted, and
' if none did, the form hides and asks the application to exit. Afterwards it shows completion,
' reveals the close button and starts a countdown timer whose Tag holds the remaining ticks.
Namespace JaldeNo
Public Class MainForm

    Private Sub MainForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            Dim ok_to_sync As Boolean = False
            ' Run once the form is shown (Mono puts no form on the screen from inside Load), so
            ' progress and log stay visible while the synchronization calls below run in this handler.

            pc_data_path = ""
            Dim reg As Microsoft.Win32.RegistryKey
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\QuareNo\AutoFile")
            If Not reg Is Nothing Then
                pc_data_path = CStr(reg.GetValue("data_path", ""))
                pc_db = "AutoFilePlus.mdb"
                ' pc_db is appended straight onto data_path, so the stored path must already end
                ' with a directory separator for the file check to pass.
                If pc_data_path <> "" And My.Computer.FileSystem.FileExists(pc_data_path & pc_db) = True Then
                    If CStr(reg.GetValue("install_type", "")) = "WM" Then
                        ok_to_sync = True
                        ' The sync routines take no arguments, so pc_data_path and pc_db must be
                        ' set before each call.
                        Autofile_Sync()
                    End If
                End If
                reg.Close()
            End If

            pc_data_path = ""
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\QuareNo\InfoSafe")
            If Not reg Is Nothing Then
                pc_data_path = CStr(reg.GetValue("data_path", ""))
                pc_db = "InfoSafePlus.mdb"
                If pc_data_path <> "" And My.Computer.FileSystem.FileExists(pc_data_path & pc_db) = True Then
                    If CStr(reg.GetValue("install_type", "")) = "WM" Then
                        ok_to_sync = True
                        InfoSafe_Sync()
                    End If
                End If
                reg.Close()
            End If

            pc_data_path = ""
            reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\QuareNo\PDACookbook")
            If Not reg Is Nothing Then
                pc_data_path = CStr(reg.GetValue("data_path", ""))
                pc_db = "PDACookbookPlus.mdb"
                If pc_data_path <> "" And My.Computer.FileSystem.FileExists(pc_data_path & pc_db) = True Then
                    If CStr(reg.GetValue("install_type", "")) = "WM" Then
                        ' Unlike the other two products, ok_to_sync is set after this call, from
                        ' the value sync_mode holds when PDACookbook_Sync returns.
                        PDACookbook_Sync()
                        If sync_mode <> "disabled" Then
                            ok_to_sync = True
                        End If
                    End If
                End If
                reg.Close()
            End If

            If ok_to_sync = False Then
                Me.Visible = False
                Application.Exit()
            End If
            lblSync.Text = "Synchronizing Complete"
            progBar.Value = 0
            cmdClose.Visible = True
            cmdClose.Refresh()
            lblClosing.Visible = True
            ' Tag holds the countdown, and each tick converts it back to an Integer and decrements
            ' it.
            tmrClose.Tag = 6
            tmrClose.Enabled = True
        Catch ex As Exception
            ' filenum is a shared file number, so the error goes to that file as well as to the
            ' message box.
            PrintLine(filenum, "Startup Error: " & ex.Message)
            MessageBox.Show(ex.Message, "Startup Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        End
    End Sub


    Private Sub tmrClose_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrClose.Tick
        ' Starting from 6, the sixth tick brings Tag to 0, shows "Closing in 0 seconds..." and
        ' ends the process, so the countdown is counted in ticks whatever the timer's Interval.
        tmrClose.Tag = CStr(CInt(tmrClose.Tag) - 1)
        lblClosing.Text = "Closing in " & CStr(tmrClose.Tag) & " seconds..."
        If CInt(tmrClose.Tag) < 1 Then
            tmrClose.Enabled = False
            End
        End If
    End Sub
End Class
End Namespace
