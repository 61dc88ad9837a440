Imports AutoFilePlus

Public Class ImportTests
    ' File > Import: the older version's .cdb set brings in a vehicle and its fuel record, then a
    ' CSV file of fuel rows (a first column quoted) is read through the field mapping into that
    ' vehicle (the trips follow from the odometers); MainForm shows the imported records. A CSV
    ' import for no vehicle is refused.
    <Fact>
    Public Sub ImportReadsTheOldCdbSetAndACsvFileAndShowsTheRecords()
        Dim f As MainForm = Ui.Main()
        ' The trailing slash is needed because the old-version file name is appended straight onto
        ' dir when the import is set up.
        Dim dir As String = IO.Path.Combine(Ui.Home, "cdb") & "/", csv As String = Ui.Home & "/fuel.csv"
        IO.Directory.CreateDirectory(dir)
        WriteOldVersionData(dir)
        ' The CSV has a header row (skipped by chkHeader), a quoted odometer, a cost with a
        ' currency sign and a two-digit year. The imported trips come from the odometers: 5300 -
        ' 5000 = 300 and 5420 - 5300 = 120.
        IO.File.WriteAllText(csv, "Odometer,Date,Fuel Qty,Fuel Cost" & vbCrLf & """5300"",03/29/2024,10,$32.00" & vbCrLf & "5420,4/5/24,4,13.60" & vbCrLf)
        Ui.Run(Sub()
                   Import(f, Sub(i)
                                 i.optFormatOldVersion.Checked = True
                                 i.lblFilename.Text = dir & "AutoFileVeh.cdb"
                             End Sub)
                   Import(f, Sub(i)
                                 i.optFormatCSV.Checked = True
                                 i.cboImport.SelectedIndex = 0
                                 ' Each field is selected on its own and added in the CSV's column
                                 ' order, so the mapping lines up with the file's columns.
                                 For Each field As String In {"Odometer", "Date", "Fuel Qty", "Fuel Cost"}
                                     i.lstFieldsAvailable.ClearSelected()
                                     i.lstFieldsAvailable.SelectedItem = field
                                     i.cmdAdd.PerformClick()
                                 Next
                                 i.chkHeader.Checked = True
                                 i.cboDateFmt.SelectedIndex = 0
                                 i.cboVehicles.SelectedItem = "Test Old Car"
                                 i.lblFilename.Text = csv
                             End Sub)
                   ' The reader count is taken here so the refused import can be shown to leave no
                   ' reader open on the shared connection.
                   Dim open As Integer = con.Readers.Count
                   Modal.Drive(Of frmImport)(Sub() f.mnuImport.PerformClick(),
                                             Sub(i)
                                                 ' Index -1 clears the vehicle box, so the import has
                                                 ' no target and must be refused.
                                                 i.cboVehicles.SelectedIndex = -1
                                                 i.lblFilename.Text = csv
                                                 i.cmdImport.PerformClick()
                                             End Sub)
                   Assert.StartsWith("A valid vehicle was not selected.", Ui.Messages.Last())
                   Assert.Equal(open, con.Readers.Count)
                   ' The grid shows only the selected vehicle's records, so the imported vehicle
                   ' is picked before reading its rows.
                   f.cboVehicles.SelectedItem = "Test Old Car"
                   Dim rows As New List(Of String)
                   ' Row 0 is the header. Columns 0, 1, 2 and 5 give date, odometer, trip and
                   ' cost.
                   For r As Integer = 1 To f.gridViewer.Rows.Count - 1
                       rows.Add(f.gridViewer.Item(r, 0) & " " & f.gridViewer.Item(r, 1) & " " & f.gridViewer.Item(r, 2) & " " & f.gridViewer.Item(r, 5))
                   Next
                   ' The sample vehicle is selected again so later tests find the main window as
                   ' they expect.
                   f.cboVehicles.SelectedItem = "Family Sedan"
                   ' The rows come newest first, with the old-version record last, and "$32.00" is
                   ' stored as 32.00.
                   Assert.Equal({"04/05/24 005420 120 13.60", "03/29/24 005300 300 32.00", "03/15/24 005000 250 30.40"}, rows)
               End Sub)
    End Sub

    ''' <summary>
    ''' Opens the Import dialog from the menu, checks the arrow button sizes, applies setup, then
    ''' presses Import. The closing message is read only after the dialog has closed.
    ''' </summary>
    Private Sub Import(ByVal f As MainForm, ByVal setup As Action(Of frmImport))
        Modal.Drive(Of frmImport)(Sub() f.mnuImport.PerformClick(),
                                  Sub(i)
                                      Assert.Equal({New Drawing.Size(22, 22), New Drawing.Size(22, 22)}, {i.cmdUp.Size, i.cmdDown.Size})
                                      setup(i)
                                      i.cmdImport.PerformClick()
                                  End Sub)
        Assert.Equal("Import Complete", Ui.Messages.Last())
    End Sub
End Class
