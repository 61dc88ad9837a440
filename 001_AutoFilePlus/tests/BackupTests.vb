Imports AutoFilePlus

Public Class BackupTests
    ' Runs text with title for its ? on the program's command and connection.
    Private Shared Function Sql(ByVal text As String, ByVal title As String) As Object
        cmd.Parameters.Clear()
        cmd.CommandText = text
        cmd.Parameters.AddWithValue("?", title)
        Sql = cmd.ExecuteScalar()
        cmd.Parameters.Clear()
    End Function

    Private Shared Function Memos(ByVal title As String) As Integer
        Return CInt(Sql("SELECT Count(*) FROM AutoFileMemo WHERE REC_STATUS <> 2 AND Title = ?", title))
    End Function

    <Fact>
    Public Sub RestoreOfTheBackupBringsBackTheBackedUpRecords()
        Dim f As MainForm = Ui.Main()
        Dim folder As String = Ui.Home & "/backup-" & Guid.NewGuid().ToString("N")
        Dim title As String = "Backup memo " & Guid.NewGuid().ToString("N")
        Dim hold As FormClosingEventHandler = Sub(s, e) e.Cancel = True
        IO.Directory.CreateDirectory(folder)
        Try
            ' File > Backup: No to the folder offered, then the folder dialog chooses one.
            Ui.Answers.Enqueue("No")
            Ui.Handlers("DialogForm") = Sub(d)
                                            f.FolderBrowserDialog.SelectedPath = folder
                                            CType(d.AcceptButton, Button).PerformClick()
                                        End Sub
            Ui.Run(Sub()
                       Sql("INSERT INTO AutoFileMemo (Title, Notes) VALUES (?, 'kept')", title)
                       f.mnuBackup.PerformClick()
                   End Sub)
            Dim zip As String = IO.Directory.GetFiles(folder, "AutoFile-*.zip").Single()
            ' File > Restore of that zip, named in the open dialog.
            Ui.Answers.Enqueue("Yes")
            Ui.Handlers("DialogForm") = Sub(d)
                                            d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = zip
                                            CType(d.AcceptButton, Button).PerformClick()
                                        End Sub
            Ui.Run(Sub()
                       delete_record(title, "AutoFileMemo")
                       Assert.Equal(0, Memos(title))
                       ' Restore ends the program to start again on the restored files: the close is
                       ' held off, and con opened and the flag cleared again as the start does.
                       AddHandler f.FormClosing, hold
                       Try
                           f.mnuRestore.PerformClick()
                       Finally
                           RemoveHandler f.FormClosing, hold
                       End Try
                       setup_conn()
                       justRestored = False
                       Assert.Equal(1, Memos(title))
                       delete_record(title, "AutoFileMemo")
                   End Sub)
        Finally
            Ui.Handlers.Remove("DialogForm")
        End Try
    End Sub
End Class
