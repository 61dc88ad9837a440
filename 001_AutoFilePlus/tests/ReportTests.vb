Imports AutoFilePlus
Imports C1.C1Preview

Public Class ReportTests
    <Fact>
    Public Sub FuelReportListsTheRecordsOfTheRangeUnderTitleAndHeaderWithThePageNumber()
        Dim f As MainForm = Ui.Main()
        Dim moves As Drawing.Size() = Nothing
        Dim lines As List(Of String) = PageLines(Preview(f, Sub(o)
                                                     moves = {o.cmdUp.Size, o.cmdDown.Size}
                                                     Choose(o, 0, False, "Date", "Odometer", "Fuel Cost")
                                                     o.chkPrintDateRange.CheckState = CheckState.Checked
                                                     o.DTPrintStart.Value = #1/1/2025#
                                                     o.DTPrintEnd.Value = #2/28/2025#
                                                 End Sub).Single())
        Assert.Equal({"AutoFile Fuel List", "Vehicle: Family Sedan", "Date | Odometer (miles) | Fuel Cost ($)",
                      "02/02/25 | 22335 | 27.20", "01/19/25 | 22010 | 26.16", "01/05/25 | 21700 | 24.84", "78.20"}, lines.Take(7))
        Assert.EndsWith("| Page 1 of 1", lines.Last())
        Assert.Equal({New Drawing.Size(22, 22), New Drawing.Size(22, 22)}, moves)
    End Sub

    ' The service summary counts every printed row's cost, whether the Total column is printed or
    ' not; a record that fails to print (a NULL note from the handheld) shows the error and leaves
    ' no reader open.
    <Fact>
    Public Sub ServiceSummaryTotalsWithoutTheTotalColumnAndAFailedReportClosesItsReader()
        Dim f As MainForm = Ui.Main()
        Dim lines As List(Of String) = Preview(f, Sub(o) Choose(o, 2, True, "Service / Expense")).SelectMany(AddressOf PageLines).ToList()
        Assert.Contains("0.00 | Unknown", lines)
        Assert.Contains("59.95 | TOTAL", lines)
        Dim key As String = "20250104093015p-9977299.920250301", open As Integer = con.Readers.Count
        Ui.Run(Sub() Value("INSERT INTO AutoFileFuel ([Key], [Date], Notes) VALUES (?, '20250301', NULL)", key))
        Try
            Preview(f, Sub(o) Choose(o, 0, False, "Date", "Notes"))
            Assert.StartsWith("Error in: PrintPreview_Load", Ui.Messages.Last())
            Assert.Equal(open, con.Readers.Count)
        Finally
            Ui.Run(Sub() Value("DELETE FROM AutoFileFuel WHERE [Key]=?", key))
        End Try
    End Sub

    ' Picks topic, the sample vehicle, the summary and the fields in Print Reports.
    Private Shared Sub Choose(ByVal o As frmPrintOptions, ByVal topic As Integer, ByVal summary As Boolean, ByVal ParamArray fields() As String)
        o.cboPrintData.SelectedIndex = topic
        o.cboVehicles.SelectedIndex = o.cboVehicles.FindStringExact("Family Sedan")
        o.chkPrintDateRange.CheckState = CheckState.Unchecked
        o.chkPrintSummary.CheckState = If(summary, CheckState.Checked, CheckState.Unchecked)
        o.cmdNone.PerformClick()
        o.lstFieldsAvailable.ClearSelected()
        For Each n As String In fields
            o.lstFieldsAvailable.SetSelected(o.lstFieldsAvailable.FindStringExact(n), True)
        Next
        o.cmdAddOne.PerformClick()
    End Sub

    ' File > Print Reports set up by choose, then Preview; the preview's pages.
    Private Shared Function Preview(ByVal f As MainForm, ByVal choose As Action(Of frmPrintOptions)) As List(Of List(Of PageItem))
        Dim pages As List(Of List(Of PageItem)) = Nothing
        Dim chosen As Boolean = False
        Ui.Handlers("frmPrintOptions") = Sub(d)
                                             If chosen Then Return
                                             chosen = True
                                             Dim o As frmPrintOptions = d
                                             choose(o)
                                             ' Clicked once this tick is over, so that a later one answers the preview it opens.
                                             o.BeginInvoke(Sub() o.cmdPrint.PerformClick())
                                         End Sub
        Ui.Handlers("PrintPreview") = Sub(d)
                                          pages = CType(d, PrintPreview).C1PrintDocument1.Pages
                                          d.Close()
                                      End Sub
        Ui.Run(Sub() f.mnuPrint.PerformClick())
        Return pages
    End Function

    ' The text of a page, line by line, cells joined.
    Private Shared Function PageLines(ByVal page As List(Of PageItem)) As List(Of String)
        Return page.Where(Function(i) i.Text IsNot Nothing).GroupBy(Function(i) i.Bounds.Y).Select(Function(l) String.Join(" | ", l.Select(Function(i) i.Text))).ToList()
    End Function
End Class
