Imports AutoFilePlus

''' <summary>
''' Drives File &gt; Export through the frmExport dialog against the seeded database and checks the
''' written file line by line. The first test adds fields in a chosen order with a custom delimiter.
''' The second inserts rows holding NULL, lets one export fail on a NULL odometer, and checks the
''' error, the open-reader count and the partial file. It then exports memos with a NULL text, and
''' removes its inserted rows in a Finally block.
''' </summary>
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
                                                 ' Each field is selected alone before it is added,
                                                 ' so the output columns follow this order rather
                                                 ' than the list's order.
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
        ' Header names carry their units and every line ends with the delimiter; 27.2 shows that a
        ' cost is not padded to two decimals.
        Assert.Equal({"Fuel Cost ($);Date;Odometer (miles);", "24.84;01/05/2025;21700;", "26.16;01/19/2025;22010;", "27.2;02/02/2025;22335;"}, IO.File.ReadAllLines(fn))
    End Sub

    ' Rows from the handheld may hold NULL: a NULL odometer fails the export, which shows the
    ' error, keeps the lines written and releases file and reader; a NULL text is written empty.
    <Fact>
    Public Sub ExportFailingOnANullNumberKeepsTheLinesWrittenAndWritesANullTextEmpty()
        Dim f As MainForm = Ui.Main()
        Dim fuel As String = IO.Path.Combine(Ui.Home, "null-fuel.txt"), memo As String = IO.Path.Combine(Ui.Home, "null-memo.txt")
        Dim key As String = "20250104093015p-9977299.920250301"
        Dim choose As Action(Of frmExport, Integer, String(), String) =
            Sub(e, topic, fields, fn)
                ' Another topic first, so that the field lists are built afresh.
                e.cboExport.SelectedIndex = 3 - topic
                ' Topic 0 first selects 3, and topic 3 first selects 0, so the selection always
                ' changes.
                e.cboExport.SelectedIndex = topic
                e.cboVehicles.SelectedItem = "Family Sedan"
                For Each field As String In fields
                    e.lstFieldsAvailable.ClearSelected()
                    e.lstFieldsAvailable.SelectedItem = field
                    e.cmdAdd.PerformClick()
                Next
                e.optDLcomma.Checked = True
                e.lblFilename.Text = fn
                ' Deleting the file first means the lines read back come only from this export.
                IO.File.Delete(fn)
                e.cmdExport.PerformClick()
            End Sub
        Ui.Run(Sub()
                   Value("INSERT INTO AutoFileMemo (Title, Notes) VALUES (?, NULL)", "ExpTest memo")
                   Value("INSERT INTO AutoFileFuel ([Key], [Date], Odometer) VALUES (?, '20250301', NULL)", key)
                   Try
                       ' The count is taken before the export so the later check shows the failing
                       ' export leaves no extra reader open.
                       Dim open As Integer = con.Readers.Count
                       Ui.Handlers("frmExport") = Sub(d)
                                                      ' The handler removes itself at once, so it acts on
                                                      ' this opening only and not on the memo export
                                                      ' below.
                                                      Ui.Handlers.Remove("frmExport")
                                                      ' BeginInvoke posts the choices to run once the
                                                      ' dialog is processing messages.
                                                      d.BeginInvoke(Sub() choose(d, 0, {"Date", "Odometer"}, fuel))
                                                  End Sub
                       f.mnuExport.PerformClick()
                       Assert.StartsWith("Error in: cmdExport_click", Ui.Messages.Last())
                       Assert.Equal(open, con.Readers.Count)
                       ' The rows written before the NULL odometer row stay in the file, with the
                       ' comma delimiter and the header.
                       Assert.Equal({"Date,Odometer (miles),", "01/05/2025,21700,", "01/19/2025,22010,", "02/02/2025,22335,"}, IO.File.ReadAllLines(fuel))
                       Modal.Drive(Of frmExport)(Sub() f.mnuExport.PerformClick(), Sub(e) choose(e, 3, {"Memo Title", "Memo Text"}, memo))
                       ' The line holds the title, then the NULL text as an empty field, then the
                       ' trailing delimiter.
                       Assert.Equal("ExpTest memo,,", IO.File.ReadAllLines(memo).Last())
                   Finally
                       ' This runs even when an assertion fails, so the seeded tables stay as the
                       ' other tests expect them.
                       Value("DELETE FROM AutoFileMemo WHERE Title=?", "ExpTest memo")
                       Value("DELETE FROM AutoFileFuel WHERE [Key]=?", key)
                   End Try
               End Sub)
    End Sub
End Class
