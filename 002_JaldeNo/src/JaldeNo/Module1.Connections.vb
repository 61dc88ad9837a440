' Opens the desktop and device database connections and counts rows in a table on either side.
' setup_connections has to succeed before the counting functions are called, because they use the
' module-level con_pc and con_device connections that it opens. setup_connections also binds the
' shared commands cmd_pc, cmd_pc2 and cmd_device to those connections. Errors raised while opening
' are written to the file filenum and shown to the user, and the function returns False.
Option Strict On
Option Explicit On 
Imports OpenNETCF.Desktop.Communication
Imports Primeworks.Data.SqlCe
Imports Primeworks.IO.Compression
Imports Primeworks.Remote

Namespace JaldeNo
Partial Module Module1

#Region " Shared routines "
    ''' <summary>
    ''' Needs con_pc to be open already. The table name is joined straight into the SQL, so it must
    ''' be a valid table name.
    ''' </summary>
    Public Function count_pc_records(ByVal table As String) As Integer

        Dim cmd As New OleDb.OleDbCommand
        cmd.Connection = con_pc
        cmd.CommandText = "Select Count(*) As TotalRecs FROM " & table
        count_pc_records = CInt(cmd.ExecuteScalar())
        cmd.Dispose()

    End Function
    ''' <summary>
    ''' Works like count_pc_records, but against the device database through con_device.
    ''' </summary>
    Public Function count_device_records(ByVal table As String) As Integer

        Dim cmd As New SqlCeCommand
        cmd.Connection = con_device
        cmd.CommandText = "Select Count(*) As TotalRecs FROM " & table
        count_device_records = CInt(cmd.ExecuteScalar())
        cmd.Dispose()

    End Function
    Public Function setup_connections() As Boolean

        ' Starts at False, so any caught failure leaves the result False. Only a complete run
        ' through the inner Try sets it to True.
        setup_connections = False

        Try

            Try
                ' The desktop connection opens first. If the device step fails afterwards, con_pc
                ' is left open.
                con_pc.ConnectionString = connectionstring_pc
                con_pc.Open()
                cmd_pc.Connection = con_pc
                cmd_pc.CommandType = CommandType.Text
                cmd_pc2.Connection = con_pc
                cmd_pc2.CommandType = CommandType.Text
                con_device.ConnectionString = connectionstring_device
                con_device.License = New Primeworks.Data.License("Example Licensee", "<LICENSE-KEY>")
                ' The pipe is set to a 240000 ms (4 minute) timeout over USB before Open is
                ' called.
                con_device.Pipe.Timeout = 240000
                con_device.Pipe.ConnectionType = PipeConnectionType.USB
                con_device.Open()
                cmd_device.Connection = con_device
                cmd_device.CommandType = CommandType.Text

                setup_connections = True
            Catch ex As SqlCeException
                PrintLine(filenum, "Setup_Connections Error: " & ex.Message)
                If ex.Message <> "" Then MessageBox.Show(ex.Message, "Synchronizer SqlCeException Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                MainForm.BringToFront()
            Catch ex As Exception
                PrintLine(filenum, "Setup_Connections Error: " & ex.Message)
                ' Errors are told apart by exact message text. Any other wording goes to the
                ' generic dialog.
                If ex.Message = "RAPI timed out waiting for device." Then
                    MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "Make sure that your device is connected and on.", "Synchronizer Exception Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ElseIf ex.Message = "The server DLL is missing." Then
                    MainForm.txtLog.Text &= ex.Message & " Please install the application to the device again." & vbCrLf
                ElseIf ex.Message.StartsWith("Cannot open d", StringComparison.Ordinal) Then
                    MainForm.txtLog.Text &= ex.Message & " on device." & vbCrLf
                ElseIf ex.Message = "RapiInit failed." Then
                    MessageBox.Show(ex.Message & vbCrLf & vbCrLf & "The database may not exist on the device.", "Synchronizer Exception Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show(ex.Message, "Synchronizer Exception Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

                MainForm.BringToFront()
            End Try 

        Finally
            ' Runs on success and on failure, so the form repaints and pending window messages are
            ' processed after any dialog.
            MainForm.Refresh()
            Application.DoEvents()
        End Try

    End Function

#End Region

End Module
End Namespace
