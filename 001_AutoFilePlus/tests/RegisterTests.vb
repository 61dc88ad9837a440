Imports AutoFilePlus

Public Class RegisterTests
    ' Help > Register: a code that check_reg_code rejects, also one that is not a number, is
    ' refused with a message, and the copy stays unregistered with nothing stored.
    <Fact>
    Public Sub RegisterRefusesAWrongCodeAndStoresNothing()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   Dim rows As Integer = count_records("AutoFileReg")
                   For Each code As String In {"12345", "12ab"}
                       Dim seen As Integer = Ui.Messages.Count
                       Modal.Drive(Of frmRegister)(Sub() f.mnuRegister.PerformClick(),
                                                   Sub(r)
                                                       r.txtName.Text = "Test User"
                                                       r.txtCode.Text = code
                                                       r.cmdOK.PerformClick()
                                                       Assert.True(r.Visible)
                                                   End Sub)
                       Assert.Contains("does not match", Ui.Messages(seen))
                       Assert.False(registered)
                   Next
                   Assert.Equal(rows, count_records("AutoFileReg"))
                   Assert.True(f.mnuRegister.Available)
               End Sub)
    End Sub
End Class
