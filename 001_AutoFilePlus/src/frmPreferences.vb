' A preferences dialog that fills its controls from stored preferences, snapshots what it showed,
' and on save writes every setting back and refreshes the shared globals. Load runs first: it sets
' combo defaults, applies any non-empty stored value through CommonMod.get_pref, then copies each
' control into an old_ field. Save passes each old_ value with the new control value to
' CommonMod.save_pref, copies the controls into the globals, derives the short unit labels and
' calls load_db_prefs. The synchronize mode is kept apart from prefs_table, as a string in the
' current user's registry mapped to combo indices 0 to 2.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Win32
Friend Class frmPreferences
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Snapshots of the controls taken at the end of Load, handed to save_pref as the previous
	''' value of each setting; they stay Nothing if Load fails before reaching them.
	''' </summary>
	Private old_confirm_del As String
	Private old_backup_DBs As String
	Private old_currency_symbol As String
	Private old_date_format As String
	Private old_date_sep As String
	Private old_units_distance As String
	Private old_units_volume As String
	Private old_units_economy As String
	Private old_remind_time As String
	Private old_remind_units As String
	Private old_remind_distance As String
	Private old_auto_add As String
	Private old_remind_time_on As String
	Private old_remind_dist_on As String

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Try
			' Check boxes are stored as their numeric check state in text, so a checked box saves
			' "1" and an unchecked one "0".
			CommonMod.save_pref(prefs_table, "confirm_del", old_confirm_del, VB6.Format(chkDelete.CheckState, "0"))
			CommonMod.save_pref(prefs_table, "backup_DBs", old_backup_DBs, VB6.Format(chkBackup.CheckState, "0"))
			CommonMod.save_pref(prefs_table, "currency_symbol", old_currency_symbol, txtCurrency.Text)
			CommonMod.save_pref(prefs_table, "date_format", old_date_format, cboDateFmt.Text)
			CommonMod.save_pref(prefs_table, "date_sep", old_date_sep, cboDateSep.Text)
			CommonMod.save_pref(prefs_table, "units_distance", old_units_distance, cboDistance.Text)
			CommonMod.save_pref(prefs_table, "units_volume", old_units_volume, cboVolume.Text)
			CommonMod.save_pref(prefs_table, "units_economy", old_units_economy, cboEconomy.Text)
			CommonMod.save_pref(prefs_table, "remind_time", old_remind_time, txtRemindTime.Text)
			CommonMod.save_pref(prefs_table, "remind_units", old_remind_units, cboRemindUnits.Text)
			CommonMod.save_pref(prefs_table, "remind_distance", old_remind_distance, txtRemindDistance.Text)
			CommonMod.save_pref(prefs_table, "auto_add", old_auto_add, VB6.Format(chkAutoAdd.CheckState, "0"))
			CommonMod.save_pref(prefs_table, "remind_time_on", old_remind_time_on, VB6.Format(chkRemindTime.CheckState, "0"))
			CommonMod.save_pref(prefs_table, "remind_dist_on", old_remind_dist_on, VB6.Format(chkRemindDistance.CheckState, "0"))
			' Globals change only after every save_pref call has returned; if one throws, the
			' globals keep their old values and the Finally block still closes the form.
			confirm_del = VB6.Format(chkDelete.CheckState, "0")
			backup_DBs = VB6.Format(chkBackup.CheckState, "0")
			currency_symbol = txtCurrency.Text
			date_format = cboDateFmt.Text
			date_sep = cboDateSep.Text
			units_distance = cboDistance.Text
			units_volume = cboVolume.Text
			units_economy = cboEconomy.Text
			remind_time = txtRemindTime.Text
			remind_units = cboRemindUnits.Text
			remind_distance = txtRemindDistance.Text
			auto_add = VB6.Format(chkAutoAdd.CheckState, "0")
            remind_time_on = VB6.Format(chkRemindTime.CheckState, "0")
            remind_dist_on = VB6.Format(chkRemindDistance.CheckState, "0")

            ' Only the exact text "Liters" gives "L"; any other volume, including an empty one,
            ' gives "gal".
            If units_volume = "Liters" Then
                units_volume_short = "L"
            Else
                units_volume_short = "gal"
            End If

			' The short distance label is the first two characters, so "Kilometers" would give
			' "Ki"; a one-character value is returned whole.
			units_distance_short = VB.Left(units_distance, 2)

            ' "L/100km" maps to "L/hk", and any text other than the two tested values falls
            ' through to "mpg".
            If units_economy = "km/L" Then
                units_economy_short = "km/L"
            ElseIf units_economy = "L/100km" Then
                units_economy_short = "L/hk"
            Else
                units_economy_short = "mpg"
            End If
            ' Reads them back as at start-up, which also puts the currency on the entry labels.
            load_db_prefs()

            ' Synchronize mode
            ' ================
            Dim mode As String = "normal"
            ' Index 2 and index 1 are exclusive, so the order of these tests does not matter;
            ' index 0 or no selection (-1) keeps "normal".
            If cboSyncMode.SelectedIndex = 2 Then mode = "device_overwrites"
            If cboSyncMode.SelectedIndex = 1 Then mode = "pc_overwrites"
            Dim subKey As RegistryKey
            ' CreateSubKey opens the key or creates it, so the first save works even when the key
            ' does not exist yet.
            subKey = Registry.CurrentUser.CreateSubKey("Software\QuareNo\AutoFile")
            subKey.SetValue("sync_mode", mode)
            subKey.Close()

		Catch excep As Exception
			' The error is reported and the dialog closes anyway, so a failed save is not retried
			' here.
			CommonMod.ShowError(excep, "cmdSave_Click")
		Finally
			Me.Close()
		End Try
	End Sub
	
	Private Sub frmPreferences_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Try
			' Each combo gets its first item as a default before stored values are applied, so an
			' empty preference leaves that default showing.
			cboDateFmt.SelectedIndex = 0
			cboDateSep.SelectedIndex = 0
			cboDistance.SelectedIndex = 0
			cboVolume.SelectedIndex = 0
			cboEconomy.SelectedIndex = 0
			cboRemindUnits.SelectedIndex = 0
			
			Dim pref_val As String = ""
            pref_val = CommonMod.get_pref(prefs_table, "currency_symbol")
            If pref_val <> "" Then txtCurrency.Text = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "date_format")
            If pref_val <> "" Then cboDateFmt.Text = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "date_sep")
            If pref_val <> "" Then cboDateSep.Text = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "units_distance")
            If pref_val <> "" Then cboDistance.Text = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "units_volume")
            If pref_val <> "" Then cboVolume.Text = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "units_economy")
            If pref_val <> "" Then cboEconomy.Text = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "remind_distance")
            If pref_val <> "" Then txtRemindDistance.Text = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "remind_time")
            If pref_val <> "" Then txtRemindTime.Text = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "remind_units")
            If pref_val <> "" Then cboRemindUnits.Text = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "remind_time_on")
            ' Under Option Strict Off the stored text converts to Boolean implicitly, "1" giving
            ' True and "0" giving False; text that cannot convert raises an exception, which skips
            ' all later fields and the snapshots.
            If pref_val <> "" Then chkRemindTime.Checked = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "remind_dist_on")
            If pref_val <> "" Then chkRemindDistance.Checked = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "auto_add")
            If pref_val <> "" Then chkAutoAdd.Checked = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "confirm_del")
            If pref_val <> "" Then chkDelete.Checked = pref_val
            pref_val = CommonMod.get_pref(prefs_table, "backup_DBs")
            If pref_val <> "" Then chkBackup.Checked = pref_val

            ' Snapshots come from the controls, not from get_pref, so a setting with no stored
            ' value records the default the form displayed.
            old_confirm_del = VB6.Format(chkDelete.CheckState, "0")
            old_backup_DBs = VB6.Format(chkBackup.CheckState, "0")
            old_currency_symbol = txtCurrency.Text
            old_date_format = cboDateFmt.Text
            old_date_sep = cboDateSep.Text
            old_units_distance = cboDistance.Text
            old_units_volume = cboVolume.Text
            old_units_economy = cboEconomy.Text
            old_remind_time = txtRemindTime.Text
            old_remind_units = cboRemindUnits.Text
            old_remind_distance = txtRemindDistance.Text
            old_auto_add = VB6.Format(chkAutoAdd.CheckState, "0")
            old_remind_time_on = VB6.Format(chkRemindTime.CheckState, "0")
            old_remind_dist_on = VB6.Format(chkRemindDistance.CheckState, "0")

            ' Load Sync mode
            ' ================
            Dim currentMode As String = "normal"
            Dim subKey As RegistryKey
            ' OpenSubKey returns Nothing when the key is absent, which leaves the mode at "normal"
            ' without creating the key.
            subKey = Registry.CurrentUser.OpenSubKey("Software\QuareNo\AutoFile")
            If Not subKey Is Nothing Then
                ' The second argument is returned when the value is missing, and the Object result
                ' is converted to String implicitly.
                currentMode = subKey.GetValue("sync_mode", "normal")
                subKey.Close()
            End If
            ' An unrecognized stored mode selects index 0, the same as "normal".
            If currentMode = "device_overwrites" Then
                cboSyncMode.SelectedIndex = 2
            ElseIf currentMode = "pc_overwrites" Then
                cboSyncMode.SelectedIndex = 1
            Else
                cboSyncMode.SelectedIndex = 0
            End If
			
		Catch excep As Exception
			' An exception here stops loading part way, so controls after the failing line keep
			' their defaults and the old_ fields may be unset.
			CommonMod.ShowError(excep, "frmPreferences_Load")
		End Try
	End Sub
End Class
