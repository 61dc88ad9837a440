Imports AutoFilePlus
Imports Microsoft.Win32

Public Class PreferencesTests
    ' Edit > Preferences: units, currency and a flag are stored in AutoFilePrefs and read back by
    ' the dialog, the views use them, and the sync mode goes to the registry value JaldeNo reads.
    <Fact>
    Public Sub PreferencesAreStoredReadBackAndUsedByTheViews()
        Dim f As MainForm = Ui.Main()
        Ui.Run(Sub()
                   Dim shown As String = ""
                   Prefs(f, Sub(p)
                                p.txtCurrency.Text = "EUR"
                                p.cboDistance.Text = "km"
                                p.chkAutoAdd.Checked = True
                                ' Sync index 1 is written to the registry as "pc_overwrites", and
                                ' index 0 as "normal".
                                p.cboSyncMode.SelectedIndex = 1
                                p.cmdSave.PerformClick()
                            End Sub)
                   ' Try/Finally puts back "$", miles, no auto-add and the first sync mode even if
                   ' an assertion fails, because the other tests expect those defaults.
                   Try
                       Assert.Equal("EUR", get_pref("AutoFilePrefs", "currency_symbol"))
                       Assert.Equal("km", get_pref("AutoFilePrefs", "units_distance"))
                       Assert.Equal("1", get_pref("AutoFilePrefs", "auto_add"))
                       Assert.Equal("pc_overwrites", Registry.CurrentUser.OpenSubKey("Software\QuareNo\AutoFile").GetValue("sync_mode"))
                       f.cboVehicles.SelectedItem = "Family Sedan"
                       f.cmdFuel.PerformClick()
                       ' Row 0 of the grid holds the column headers, which take their unit and
                       ' currency from the stored preferences.
                       Assert.Equal("Odometer (km)", f.gridViewer.Item(0, 1))
                       Assert.Equal("Cost (EUR)", f.gridViewer.Item(0, 5))
                       ' The odometer is shown zero-padded to six digits.
                       Assert.Equal("035945", f.gridViewer.Item(1, 1))
                       Assert.Equal("Cost (EUR):", f.lblFuelCost.Text)
                   Finally
                       Prefs(f, Sub(p)
                                    ' Records what the reopened dialog reads back before resetting
                                    ' it. The result is concatenated as currency, distance,
                                    ' checkbox state and sync index, and is checked only after the
                                    ' Finally, so the restore always runs first.
                                    shown = p.txtCurrency.Text & p.cboDistance.Text & p.chkAutoAdd.Checked & p.cboSyncMode.SelectedIndex
                                    p.txtCurrency.Text = "$"
                                    p.cboDistance.Text = "miles"
                                    p.chkAutoAdd.Checked = False
                                    p.cboSyncMode.SelectedIndex = 0
                                    p.cmdSave.PerformClick()
                                End Sub)
                       ' Redrawing the fuel view puts the headers back to the default units and
                       ' currency.
                       f.cmdFuel.PerformClick()
                   End Try
                   Assert.Equal("EURkmTrue1", shown)
                   Assert.Equal("normal", Registry.CurrentUser.OpenSubKey("Software\QuareNo\AutoFile").GetValue("sync_mode"))
               End Sub)
    End Sub

    ''' <summary>
    ''' Opens Preferences from the main menu and runs work inside the dialog through Modal.Drive.
    ''' </summary>
    Private Sub Prefs(ByVal f As MainForm, ByVal work As Action(Of frmPreferences))
        Modal.Drive(Of frmPreferences)(Sub() f.mnuPrefs.PerformClick(), work)
    End Sub
End Class
