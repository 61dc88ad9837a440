Imports AutoFilePlus
Imports C1.C1Preview

Public Class ReportTests
    <Fact>
    Public Sub FuelReportListsTheRecordsOfTheRangeUnderTitleAndHeaderWithThePageNumber()
        Dim f As MainForm = Ui.Main()
        Dim pages As List(Of List(Of PageItem)) = Nothing
        Dim chosen As Boolean = False
        Dim moves As Drawing.Size() = Nothing
        Ui.Handlers("frmPrintOptions") = Sub(d)
                                             If chosen Then Return
                                             chosen = True
                                             Dim o As frmPrintOptions = d
                                             moves = {o.cmdUp.Size, o.cmdDown.Size}
                                             o.cboPrintData.SelectedIndex = 0
                                             o.cboVehicles.SelectedIndex = o.cboVehicles.FindStringExact("Family Sedan")
                                             o.chkPrintDateRange.CheckState = CheckState.Checked
                                             o.chkPrintSummary.CheckState = CheckState.Unchecked
                                             o.DTPrintStart.Value = #1/1/2025#
                                             o.DTPrintEnd.Value = #2/28/2025#
                                             o.cmdNone.PerformClick()
                                             o.lstFieldsAvailable.ClearSelected()
                                             For Each n As String In {"Date", "Odometer", "Fuel Cost"}
                                                 o.lstFieldsAvailable.SetSelected(o.lstFieldsAvailable.FindStringExact(n), True)
                                             Next
                                             o.cmdAddOne.PerformClick()
                                             ' Clicked once this tick is over, so that a later one answers the preview it opens.
                                             o.BeginInvoke(Sub() o.cmdPrint.PerformClick())
                                         End Sub
        Ui.Handlers("PrintPreview") = Sub(d)
                                          pages = CType(d, PrintPreview).C1PrintDocument1.Pages
                                          d.Close()
                                      End Sub
        Ui.Run(Sub() f.mnuPrint.PerformClick())
        ' The text of the page, line by line, cells joined.
        Dim lines As List(Of String) = pages.Single().Where(Function(i) i.Text IsNot Nothing).GroupBy(Function(i) i.Bounds.Y).Select(Function(l) String.Join(" | ", l.Select(Function(i) i.Text))).ToList()
        Assert.Equal({"AutoFile Fuel List", "Vehicle: Family Sedan", "Date | Odometer (miles) | Fuel Cost ($)",
                      "02/02/25 | 22335 | 27.20", "01/19/25 | 22010 | 26.16", "01/05/25 | 21700 | 24.84", "78.20"}, lines.Take(7))
        Assert.EndsWith("| Page 1 of 1", lines.Last())
        Assert.Equal({New Drawing.Size(22, 22), New Drawing.Size(22, 22)}, moves)
    End Sub
End Class
