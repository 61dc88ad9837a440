Imports AutoFilePlus

Public Class StartupTests
    <Fact>
    Public Sub FirstRunSetsUpTheDataFolderAndShowsTheSampleVehicle()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   Assert.Equal(Ui.Home & "\AutoFile\", dataPath)
                   Assert.True(IO.File.Exists(IO.Path.Combine(Ui.Home, "AutoFile", "AutoFilePlus.mdb")))
                   Assert.Contains("first time", Ui.Messages(0))
                   ' The trial starts: its end date is kept in the INI file, and the title says so.
                   Assert.NotEqual("", ReadINI("Main", "Parameter1", "", INIfile))
                   Assert.Contains("Evaluation Version", f.Text)
                   Assert.Equal("Family Sedan", f.cboVehicles.Text)
                   Assert.Equal("Fuel Records:", f.lblGridTitle.Text)
               End Sub)
        Assert.DoesNotContain(Ui.Messages.Take(Ui.StartMessages), Function(m) m.Contains("rror"))
        ' The trial notice shows its buttons whole.
        Ui.Run(Sub() Modal.Drive(Of frmNag)(AddressOf show_trial_info, Sub(n) Assert.True(n.cmdContinue.Bottom <= n.ClientSize.Height, "buttons cut off")))
    End Sub
End Class
