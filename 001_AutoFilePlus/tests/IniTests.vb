Imports AutoFilePlus

Public Class IniTests
    <Fact>
    Public Sub GraphRangeComesBackWhenTheGraphOpensAgain()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   f.mnuGraph.PerformClick()
                   Dim g As frmGraph = Global.AutoFilePlus.My.MyProject.Forms.frmGraph
                   g.DTGraphStart.Value = #3/4/2023#
                   g.DTGraphEnd.Value = #5/6/2024#
                   ' Topic index 2 is the one listed as "Service Cost by Month", which the
                   ' reopened form must show again.
                   g.lstTopics.SelectedIndex = 2
                   g.cmdGraph.PerformClick()
                   g.cmdClose.PerformClick()
                   f.mnuGraph.PerformClick()
                   ' The form instance is fetched again after reopening instead of reusing g.
                   g = Global.AutoFilePlus.My.MyProject.Forms.frmGraph
                   ' Only the date parts are compared, so any time the pickers carry does not
                   ' matter.
                   Assert.Equal(#3/4/2023#, g.DTGraphStart.Value.Date)
                   Assert.Equal(#5/6/2024#, g.DTGraphEnd.Value.Date)
                   Assert.Equal("Service Cost by Month", g.lstTopics.Text)
                   g.cmdClose.PerformClick()
               End Sub)
    End Sub

    <Fact>
    Public Sub TrialDateOfTheFirstRunIsReadBackUnexpired()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   ' The stored value is read first so that, after the check, it can be shown not
                   ' to have been rewritten.
                   Dim stored As String = ReadINI("Main", "Parameter1", "", INIfile)
                   ' Setting expired to -1 first means a 0 afterwards can only come from
                   ' check_exp_date.
                   expired = -1
                   check_exp_date()
                   ' Read back, not written anew: the check of the stored date ran.
                   Assert.Equal(0, expired)
                   Assert.Equal(stored, ReadINI("Main", "Parameter1", "", INIfile))
                   ' fExpDate is parsed as MM/dd/yyyy with the invariant culture, so the result
                   ' does not depend on the machine's locale.
                   Dim ends As Date = Date.ParseExact(fExpDate, "MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture)
                   ' The evaluation end must fall 14 to 15 days after today.
                   Assert.InRange((ends - Today).TotalDays, 14, 15)
                   Assert.False(registered)
                   Assert.Contains("Evaluation Version", f.Text)
               End Sub)
    End Sub
End Class
