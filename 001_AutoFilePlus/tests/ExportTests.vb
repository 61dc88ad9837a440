Imports AutoFilePlus

Public Class ExportTests
    ' File > Export: the chosen topic, fields (in their order), delimiter and vehicle are written
    ' to the chosen file, a header line first.
    <Fact>
    Public Sub ExportWritesTheChosenFieldsOfTheChosenVehicle()
        Dim f As MainForm = Ui.Main()
        Dim fn As String = IO.Path.Combine(Ui.Home, "fuel-export.txt")
        IO.File.Delete(fn)
        Ui.Run(Sub()
                   Modal.Drive(Of frmExport)(Sub() f.mnuExport.PerformClick(),
                                             Sub(e)
                                                 Assert.Equal({New Drawing.Size(22, 22), New Drawing.Size(22, 22)}, {e.cmdUp.Size, e.cmdDown.Size})
                                                 e.cboExport.SelectedIndex = 0
                                                 e.cboVehicles.SelectedItem = "Family Sedan"
                                                 For Each field As String In {"Fuel Cost", "Date", "Odometer"}
                                                     e.lstFieldsAvailable.ClearSelected()
                                                     e.lstFieldsAvailable.SelectedItem = field
                                                     e.cmdAdd.PerformClick()
                                                 Next
                                                 e.optDLcustom.Checked = True
                                                 e.txtDelim.Text = ";"
                                                 e.lblFilename.Text = fn
                                                 e.cmdExport.PerformClick()
                                             End Sub)
               End Sub)
        Assert.Equal({"Fuel Cost ($);Date;Odometer (miles);", "24.84;01/05/2025;21700;", "26.16;01/19/2025;22010;", "27.2;02/02/2025;22335;"}, IO.File.ReadAllLines(fn))
    End Sub
End Class
