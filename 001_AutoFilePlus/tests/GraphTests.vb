Imports AutoFilePlus

Public Class GraphTests
    ''' <summary>File > Graph Data for the sample vehicle from December 2024 to February 2025, drawn
    ''' on the given topic. Runs on the UI thread.</summary>
    Private Shared Function Draw(ByVal f As MainForm, ByVal topic As Integer) As frmGraph
        f.mnuGraph.PerformClick()
        Dim g As frmGraph = Global.AutoFilePlus.My.MyProject.Forms.frmGraph
        g.cboVehicles.SelectedIndex = g.cboVehicles.FindStringExact("Family Sedan")
        g.DTGraphStart.Value = #12/1/2024#
        g.DTGraphEnd.Value = #2/28/2025#
        g.lstTopics.SelectedIndex = topic
        g.cmdGraph.PerformClick()
        Return g
    End Function

    <Fact>
    Public Sub DrawPlotsTheFuelEconomyOfTheRangeAndSaveWritesTheImageOrReportsItCannot()
        Dim f As MainForm = Ui.Main()
        Dim file As String = Ui.Home & "/graph-" & Guid.NewGuid().ToString("N") & ".gif"
        ' The save dialog opens on the file name the form holds.
        Ui.Handlers("DialogForm") = Sub(d) CType(d.AcceptButton, Button).PerformClick()
        Try
            Ui.Run(Sub()
                       Dim g As frmGraph = Draw(f, 0)
                       Dim s = g.C1Chart1.ChartGroups.Group0.ChartData.SeriesList(0)
                       Assert.Equal({#2/2/2025#, #1/19/2025#, #1/5/2025#}, s.X.Cast(Of Date)())
                       Assert.Equal({29.3, 28.4, 28.7}, s.Y.Cast(Of Double)())
                       g.CommonDialog1Save.FileName = file
                       g.cmdSave.PerformClick()
                       ' A file that cannot be written is reported.
                       g.CommonDialog1Save.FileName = "/proc/graph.gif"
                       g.cmdSave.PerformClick()
                       Assert.StartsWith("Error in: cmdSave_Click", Ui.Messages.Last())
                       g.cmdClose.PerformClick()
                   End Sub)
        Finally
            Ui.Handlers.Remove("DialogForm")
        End Try
        Using img As Drawing.Image = Drawing.Image.FromFile(file)
            Assert.Equal(Drawing.Imaging.ImageFormat.Gif.Guid, img.RawFormat.Guid)
        End Using
    End Sub

    <Fact>
    Public Sub DistanceByMonthGivesNoDistanceToAMonthBeforeTheFirstReading()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   Dim g As frmGraph = Draw(f, 3)
                   ' December has no reading; January runs from 21700 to February's 22335.
                   Assert.Equal({0.0, 635.0, 0.0}, g.C1Chart1.ChartGroups.Group0.ChartData.SeriesList(0).Y.Cast(Of Double)())
                   g.cmdClose.PerformClick()
               End Sub)
    End Sub
End Class
